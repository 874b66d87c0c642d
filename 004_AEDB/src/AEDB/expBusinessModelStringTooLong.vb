' An exception for a string too long for a property, always reporting the same fixed message.
Namespace AEDB
Class expBusinessModelStringTooLong
    Inherits System.Exception

    Public Overrides ReadOnly Property Message() As String
        Get
            Return "String is too long for this property."
        End Get
    End Property
End Class
End Namespace
