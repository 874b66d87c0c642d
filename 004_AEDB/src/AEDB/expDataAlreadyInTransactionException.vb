' An exception for an attempt to begin a transaction while one is already open, always with a
' fixed message.
Namespace AEDB
Class expDataAlreadyInTransactionException
    Inherits System.Exception

    Public Overrides ReadOnly Property Message() As String
        Get
            Return "Already in a transaction. Cannot start another one."
        End Get
    End Property

End Class
End Namespace
