' Declares the callback signatures AEImport uses to report progress start, messages and
' completion, plus a private two-level error severity.
Namespace AEDB
Partial Public Class AEImport

    Public Delegate Sub UpdateProgressEventHandler(ByVal strMessage As String)
    Public Delegate Sub UpdateProgressDoneEventHandler(ByVal strMessage As String)
    Public Delegate Sub UpdateProgressBeginEventHandler()

    Private Enum menmErrType
        intInfoOnly = 1
        intAbort = 2
    End Enum

End Class
End Namespace
