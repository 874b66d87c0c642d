''' <summary>
''' Reads and saves the single payroll-settings record. UpdatePayrollSettings validates against the
''' number of vacation rates in use and writes inside a transaction. It replaces the held record
''' only after Commit, then broadcasts iPayrollSettingsChanged; a failure returns False through
''' SetError. VacationPayUsed is True when any of the three vacation rates is nonzero.
''' </summary>
Friend Class mgrGXPayrollSettings
	Public Shared Function Settings() As clsGXPayrollSettings
        Return prvGXPayrollSettings.GetRecord
    End Function
    Public Shared Function UpdatePayrollSettings(obj As clsGXPayrollSettings, intVacationRatesUsed As Integer) As Boolean
		Try
            Using T As clsDbTransaction = glbConnections.Connection.CreateTransaction
                If Not obj.IsValidForUpdate(intVacationRatesUsed) Then
                    Return False
                End If
                prvGXPayrollSettings.Update(obj)
                T.Commit()
                prvGXPayrollSettings.SetRecord(obj)
            End Using
        Catch ex As Exception
			SetError(ex)
			Return False
		End Try
        mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iPayrollSettingsChanged)
        Return True
	End Function
    Public Shared Function VacationPayUsed() As Boolean
        If Settings.VacationRate1 = 0 And Settings.VacationRate2 = 0 And Settings.VacationRate3 = 0 Then Return False
        Return True
    End Function

End Class
