' Reads and saves the payroll settings record held by prvGXPayrollSettings. Each update checks the
' object, writes it, stores it as the current record and commits, all inside one transaction. Any
' exception is passed to glbError and reported as False.
Namespace AEDB
Friend Class mgrGXPayrollSettings

#Region "Access functions"

	Public Shared Function Settings() As clsGXPayrollSettings
		Return prvGXPayrollSettings.GetRecord
	End Function

#End Region

#Region "Update and change functions"

	Public Shared Function UpdatePayrollSettings(obj As clsGXPayrollSettings, intVacationRatesUsed As Integer) As Boolean
		Dim tran As clsDbTransaction
		Try
			tran = glbConnections.Connection.CreateTransaction
			Using (tran)
				' Returning here leaves the Using block without calling Commit, so nothing is
				' written.
				If Not obj.IsValidForUpdate(intVacationRatesUsed) Then Return False
				prvGXPayrollSettings.Update(obj)
				prvGXPayrollSettings.SetRecord(obj)
				tran.Commit()
			End Using
		Catch ex As Exception
			glbError.SetError(ex, -1, "", "", "")
			Return False
		End Try
		Return True
	End Function

	Public Shared Function UpdatePayrollSettings(obj As clsGXPayrollSettings) As Boolean
		Dim tran As clsDbTransaction
		Try
			tran = glbConnections.Connection.CreateTransaction
			Using (tran)
				If Not obj.IsValidForUpdate() Then Return False
				prvGXPayrollSettings.Update(obj)
				prvGXPayrollSettings.SetRecord(obj)
				tran.Commit()
			End Using
		Catch ex As Exception
			glbError.SetError(ex, -1, "", "", "")
			Return False
		End Try
		Return True
	End Function

	Public Shared Function VacationPayUsed() As Boolean
		' True when any of the three vacation rates is nonzero. For example, rates 0, 0 and 4 give
		' True.
		If (Settings.VacationRate1 = 0 And _
		  	 Settings.VacationRate2 = 0 And _
		  	 Settings.VacationRate3 = 0) Then
			Return False
		Else
			Return True
		End If
	End Function

#End Region

End Class
End Namespace
