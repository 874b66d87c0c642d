' Reads and saves the system settings record through prvGXSystemSettings. Updates check, write,
' store and commit inside one transaction, as the payroll settings manager does. The class also
' formats the stored version number and reads version and file details from another database
' through a clsDbHelper. It keeps a per-session audit number taken from prvGXTransactions.
Option Explicit On
Option Strict On

Namespace AEDB
Friend Class mgrGXSystemSettings

#Region "Members"

	Private Shared mintSessionAuditNumber As Integer

#End Region

#Region "Access methods"

	Public Shared Function Settings() As clsGXSystemSettings
		Return prvGXSystemSettings.GetRecord()
	End Function

#End Region

#Region "Update methods"

	Public Shared Function UpdateSystemSettings(obj As clsGXSystemSettings) As Boolean
		Dim tran As clsDbTransaction
		Try
			tran = glbConnections.Connection.CreateTransaction
			Using (tran)
				If Not obj.IsValidForUpdate Then Return False
				prvGXSystemSettings.Update(obj)
				prvGXSystemSettings.SetRecord(obj)
				tran.Commit()
			End Using
		Catch ex As Exception
			glbError.SetError(ex, -1, "", "", "")
			Return False
		End Try
		Return True
	End Function

	Public Shared Function GetVersionNumber() As Integer
		Return prvGXSystemSettings.GetVersionNumber()
	End Function

	Public Shared Function GetVersionString() As String
		Dim intVersionNumber As Integer
		intVersionNumber = GetVersionNumber()
		Return GetVersionString(intVersionNumber)
	End Function

	Public Shared Function GetVersionString(ByVal intNumber As Integer) As String
		' Values above 100000 have at least six digits, which both Substring calls need. Only the
		' first six digits are used, so 123456 and 1234567 both give "1234-56". Smaller values
		' give an empty string.
		If intNumber > 100000 Then
			Return String.Format("{0}-{1}", CStr(intNumber).Substring(0, 4), CStr(intNumber).Substring(4, 2))
		Else
			Return String.Empty
		End If
	End Function

	Public Shared Sub ResetSession()
		' Until this runs, GetSessionAuditNumber returns 0, the Integer default.
		mintSessionAuditNumber = prvGXTransactions.GetNextAuditNumber
	End Sub

	Public Shared Function GetSessionAuditNumber() As Integer
		Return mintSessionAuditNumber
	End Function

	Public Shared Function GetRecordNoCache() As clsGXSystemSettings
		Dim objSystem As clsGXSystemSettings
		' Resetting before the read forces a fresh load. Resetting after it leaves no record held
		' for the next Settings call.
		prvGXSystemSettings.ResetRecord()
		objSystem = prvGXSystemSettings.GetRecord()
		prvGXSystemSettings.ResetRecord()
		Return objSystem
	End Function

	Public Shared Sub SetLastBackedUp(strDirectory As String)
		Dim objSettings As clsGXSystemSettings
		' Changes the object that Settings returns, then saves it through UpdateSystemSettings so
		' it is checked and committed.
		objSettings = Settings()
		objSettings.LastBackedUpLocation = strDirectory
		objSettings.LastBackedUpTime = Now
		UpdateSystemSettings(objSettings)
	End Sub

	Public Shared Function GetOtherVersionNumber(obj As clsDbHelper) As Integer
		GetOtherVersionNumber = prvGXSystemSettings.GetOtherVersionNumber(obj)
	End Function

	Public Shared Function GetOtherDataFileDividerDate(obj As clsDbHelper) As Date
		GetOtherDataFileDividerDate = prvGXSystemSettings.GetOtherDataFileDividerDate(obj)
	End Function

	Public Shared Function GetOtherDataFileAccountantsCopyID(obj As clsDbHelper) As String
		GetOtherDataFileAccountantsCopyID = prvGXSystemSettings.GetOtherDataFileAccountantCopyID(obj)
	End Function

#End Region

End Class
End Namespace
