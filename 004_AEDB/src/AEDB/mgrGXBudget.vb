Namespace AEDB
''' <summary>
''' Budget rows (copied from MELRAREN's mgrGXBudget, the part AEDB calls).
''' </summary>
Friend Class mgrGXBudget

	Public Shared Function GetBudgetListByFiscalYear(ByVal strFiscalYearID As String) As List(Of clsGXBudget)
		GetBudgetListByFiscalYear = prvGXBudget.GetListByFiscalYearID(strFiscalYearID)
	End Function

End Class
End Namespace
