Namespace AEDB
Friend Class mgrGXPreferences

#Region "Date Routines"

	Public Shared Function Settings() As clsGXPreferences
		Return prvGXPreferences.GetRecord()
	End Function

	Public Shared Sub Refresh()
		prvGXPreferences.ResetRecord()
	End Sub

	''' <summary>
	''' When blnAlreadyInTransaction is True, the caller owns the transaction and must commit it.
	''' Nothing is committed here.
	''' </summary>
	Public Shared Function UpdatePreferences(ByVal obj As clsGXPreferences, Optional ByVal blnAlreadyInTransaction As Boolean = False) As Boolean
		Dim tran As clsDbTransaction
		Try
			If blnAlreadyInTransaction Then
				If Not UpdatePrivate(obj) Then Return False
			Else
				tran = glbConnections.Connection.CreateTransaction
				Using tran
					If Not UpdatePrivate(obj) Then Return False
					tran.Commit()
				End Using
			End If
		Catch ex As Exception
			glbError.SetError(ex, -1, "", "", "")
			Return False
		End Try
		Return True
	End Function

	Private Shared Function UpdatePrivate(ByVal obj As clsGXPreferences) As Boolean
		If Not obj.IsValidForUpdate() Then Return False
		prvGXPreferences.Update(obj)
		prvGXPreferences.SetRecord(obj)
		Return True
	End Function

	''' <summary>
	''' A DefaultDate of 2 takes the last entered transaction date, except for source "PS". The
	''' result is then forced into the current fiscal year. For example, with a January 1 to
	''' December 31 year, February 3 of the next year gives December 31.
	''' </summary>
	Public Shared Function GetDefaultDate(ByVal strSource As String) As Date
		Dim objGXFiscalYear As clsGXFiscalYears
		objGXFiscalYear = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
		GetDefaultDate = glbConstants.cndtEmptyDate
		If Settings.DefaultDate = 2 And strSource <> "PS" Then
			GetDefaultDate = prvGXTransactions.GetLastEnteredDate()
		End If
		' The empty-date fallback must come before the fiscal-year checks, or the empty date would
		' be moved to the year begin.
		If GetDefaultDate = glbConstants.cndtEmptyDate Then
			GetDefaultDate = Now
		End If
		If GetDefaultDate < objGXFiscalYear.FiscalYearBegin Then
			GetDefaultDate = objGXFiscalYear.FiscalYearBegin
		End If
		If GetDefaultDate > objGXFiscalYear.FiscalYearEnd Then
			GetDefaultDate = objGXFiscalYear.FiscalYearEnd
		End If
	End Function

#End Region

End Class
End Namespace
