' Defines two exceptions. One packs an error code, field and row into a tab-separated message, and
' one always reports a fixed message about an over-long string.
#Region "Custom Exceptions"
Friend Class expTransactionProcessing
    Inherits System.Exception
    Public Sub New(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, ByVal intErrorRow As Integer)
        MyBase.New(intErrorCode & vbTab & intErrorField & vbTab & intErrorRow)
    End Sub
End Class

Friend Class expBusinessModelStringTooLong
    Inherits System.Exception

    Public Overrides ReadOnly Property Message() As String
        Get
            Return "String is too long for this property."
        End Get
    End Property

End Class
#End Region
