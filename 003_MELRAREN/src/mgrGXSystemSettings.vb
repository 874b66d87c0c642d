' Wraps access to the system settings record kept by prvGXSystemSettings. It reads and saves that
' record inside a transaction, formats version numbers, holds an audit number for the session, and
' reads values from another data file through a supplied clsDbHelper.
Imports GARDENIA

Friend Class mgrGXSystemSettings

#Region "Data Access"

    Public Shared Function Settings() As clsGXSystemSettings
        Return prvGXSystemSettings.GetRecord()
    End Function

    ''' <summary>
    ''' The database is updated first and then the provider's kept record, so later Settings() calls
    ''' see the change. On failure the error is recorded and False is returned.
    ''' </summary>
    Public Shared Function UpdateSystemSettings(ByVal obj As clsGXSystemSettings) As Boolean

        Try

            Using objTrans As clsDbTransaction = glbConnections.Connection.CreateTransaction

                If (obj.IsValidForUpdate() = False) Then Return False
                prvGXSystemSettings.Update(obj)
                prvGXSystemSettings.SetRecord(obj)
                objTrans.Commit()

            End Using

        Catch exError As Exception

            glbError.SetError(exError, -1)
            Return False

        End Try

        Return True

    End Function

    Public Shared Function GetVersionNumber() As Integer
        Return prvGXSystemSettings.GetVersionNumber
    End Function

    Public Shared Function GetVersionString(ByVal intNumber As Integer) As String

        ' Only the first six digits are used. Any number of 100000 or less yields an empty string.
        If (intNumber > 100000) Then
            ' Example: 201506 is 2015 version 6.
            Return String.Format("{0}-{1}", CStr(intNumber).Substring(0, 4), CStr(intNumber).Substring(4, 2))
        End If

        ' Default to returning empty string.
        Return String.Empty

    End Function

    ''' <summary>
    ''' Holds the next audit number read at the last ResetSession call, and is 0 until ResetSession
    ''' is first called.
    ''' </summary>
    Private Shared mintSessionAuditNumber As Integer

    Public Shared Sub ResetSession()
        mintSessionAuditNumber = prvGXTransactions.GetNextAuditNumber()
    End Sub

    Public Shared Function GetSessionAuditNumber() As Integer
        Return mintSessionAuditNumber
    End Function

    ''' <summary>
    ''' Clears the kept record before and after reading, so the result is freshly loaded and the
    ''' next Settings() call also reloads.
    ''' </summary>
    Public Shared Function GetRecordNoCache() As clsGXSystemSettings

        prvGXSystemSettings.ResetRecord()
        Dim objSettings As clsGXSystemSettings = prvGXSystemSettings.GetRecord
        prvGXSystemSettings.ResetRecord()
        Return objSettings

    End Function

    Public Shared Sub SetLastBackedUp(ByVal strDirectory As String)
        Dim objSettings As clsGXSystemSettings = Settings()
        objSettings.LastBackedUpLocation = strDirectory
        objSettings.LastBackedUpTime = Date.Now()
        ' The Boolean result is ignored, so a failed save is only recorded through glbError.
        UpdateSystemSettings(objSettings)
    End Sub

    Public Shared Function GetOtherVersionNumber(ByVal obj As clsDbHelper) As Integer
        Return prvGXSystemSettings.GetOtherVersionNumber(obj)
    End Function

    Public Shared Function GetOtherDataFileDividerDate(ByVal obj As clsDbHelper) As Date

        Return prvGXSystemSettings.GetOtherDataFileDividerDate(obj)

    End Function

    Public Shared Function GetOtherDataFileAccountantsCopyID(ByVal obj As clsDbHelper) As String

        Return prvGXSystemSettings.GetOtherDataFileAccountantCopyID(obj)

    End Function

#End Region

End Class
