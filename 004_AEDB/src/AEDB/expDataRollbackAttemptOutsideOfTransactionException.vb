' An exception for a rollback attempted with no transaction begun, whose message is fixed whatever
' it is constructed with.
Namespace AEDB
Class expDataRollbackAttemptOutsideOfTransactionException
    Inherits System.Exception

    Public Overrides ReadOnly Property Message() As String
        Get
            Return "Attempted to Rollback with no Begin Transaction"
        End Get
    End Property

End Class
End Namespace
