' Builds report data from database queries and in-memory lists. Each query method opens its own
' data context and materializes its results before that context is disposed.
' EmployeeYTD_AddCPP2QPP2 works only on a list it is given, without touching the database.
Partial Friend Class utlRptLinq

	Friend Shared Function GetCustomRemittancePeriodList(ByVal strTag As String, ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXPayrollRemittances)
		Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
			' Keeps only type-4 remittances that have a paycheque detail whose deduction carries
			' strTag, sorted newest first by start date, stop date, then number; ToDictionary
			' throws if an ID repeats.
			Return (From pr In dc.PayrollRemittances Where pr.RemittanceType = 4 And (From pcd In dc.PayChequeDetails Join d In dc.Deductions On pcd.DeductionID Equals d.DeductionID Where pcd.PayrollRemittanceID = pr.PayrollRemittanceID And d.Tag = strTag).Any Order By pr.StartDate Descending, pr.StopDate Descending, pr.PayrollRemittanceNumber Descending).ToDictionary(Function(X) X.PayrollRemittanceID, Function(Y) Y)
		End Using
	End Function

	Friend Shared Function GetReportData_Bank(ByVal AccountId As String, ByVal startDate As Date, ByVal endDate As Date) As List(Of clsLinqBank)
		Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
			' Opening-balance transactions are excluded and both date bounds are inclusive; the
			' cleared flag becomes one of two message strings, keyed on "Y".
			Return (From t In dc.Transactions Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID Where Not t.IsOpeningBalance And td.AccountID = AccountId And (t.TransactionDate >= startDate And t.TransactionDate <= endDate) Select q = New clsLinqBank With {.Amount = td.Amount, .Column = td.Column, .Description = td.Description, .Reference = t.Reference, .TransactionDate = t.TransactionDate, .Audit = t.AuditNumber, .ItemClearedOnBankRec = If(td.ItemClearedOnBankRec = "Y", utlMsg.GetString(-962955443, "", "", ""), utlMsg.GetString(-2019711922, "", "", ""))} Order By q.TransactionDate, q.Reference).ToList
		End Using
	End Function

	Friend Shared Function EmployeeYTD_AddCPP2QPP2(ByVal employeeYtds As List(Of clsLinqEmployeeYTD)) As List(Of clsLinqEmployeeYTD)
		' The matches are copied into a separate list, so inserting into employeeYtds does not
		' disturb this loop.
		Dim cppList As List(Of clsLinqEmployeeYTD) = (From x In employeeYtds Where x.DeductionType = "C" Or x.DeductionType = "D").ToList
		For Each i As clsLinqEmployeeYTD In cppList
			Dim newCPP2QPP2 As clsLinqEmployeeYTD = i.Clone
			newCPP2QPP2.DeductionType = IIf(newCPP2QPP2.DeductionType = "C", "CPP2", "QPP2")
			' Changes the caller's list in place, putting each copy right after its source: [C, X]
			' becomes [C, CPP2, X].
			employeeYtds.Insert(employeeYtds.IndexOf(i) + 1, newCPP2QPP2)
		Next
		Return employeeYtds
	End Function

	Friend Shared Function GetReportData_CCASchedule(ByVal strFiscalYearID As String) As List(Of clsLinqCCADepreciation)
		Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
			' ToList runs the query before the Using block disposes the context.
			Return QueryCCADepreciation(dc, strFiscalYearID).ToList
		End Using
	End Function

End Class
