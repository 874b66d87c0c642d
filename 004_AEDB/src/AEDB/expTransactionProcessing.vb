' An exception whose message joins an error code, field and row as tab-separated text.
Namespace AEDB
Class expTransactionProcessing
    Inherits System.Exception

    Public Sub New(ByVal intErrorCode As Integer, ByVal intErrorField As Integer, ByVal intErrorRow As Integer)
        ' For example, arguments 5, 2 and 10 give the message "5", tab, "2", tab, "10".
        MyBase.New(intErrorCode & vbTab & intErrorField & vbTab & intErrorRow)
    End Sub
End Class

End Namespace
