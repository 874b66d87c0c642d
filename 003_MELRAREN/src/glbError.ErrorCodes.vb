Partial Friend Class glbError

#Region "Error Codes"

    ''' <summary>
    ''' Codes that utlGXDatabase.OpenDatabase leaves in ErrorCode, so that its callers can tell a
    ''' cancel (nothing shown) and the write-protection and licence refusals (shown with
    ''' ShowError) from every other failure. They have no text in the message table; they only
    ''' need to differ from every message number.
    ''' </summary>
    Friend Enum enmErrorCode
        DataAccessOperationCancelled = 1
        DatabaseWriteProtected = 2
        GX_LicenseNotCurrent = 3
    End Enum

#End Region

End Class
