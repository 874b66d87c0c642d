' Builds account-reference report rows for cash-flow sections and inventory accounts and appends
' them to a list the caller supplies. Each routine opens its own data context and tags its rows
' with their section, so row order follows call order and then query order.
Imports AEF.DB
Imports System.Data.Linq
Partial Friend Class utlRptLinq
	Private Shared Sub GetReportDataAccountReferenceCashFlow(ByVal lst As List(Of clsLinqAccountReference))
		Using linq = glbConnections.Connection.CreateDataContext()
			'cash flow
			For intX = Asc("B") To Asc("X")
				Dim strCol1 As String = Chr(intX)
				Dim strCol2 = String.Format(mgrGXStatic.StText(mgrGXStatic.genmSStatic.CashflowSection, strCol1), String.Empty)

				lst.AddRange((From objAccount In linq.Accounts Where objAccount.CashFlowSections.Contains(strCol1) Order By objAccount.AccountNumber).Select(Function(x) New clsLinqAccountReference() With {.AccountSection = clsLinqAccountReference.enmSection.CASHFLOW, _
					.Col1 = strCol1, _
					.Col2 = strCol2, _
					.AccountNumber = x.AccountNumber, _
					.AccountDescription = x.Description}).ToList)
			Next

			' Accounts of class D or S with no section letters go last, under a "---- " marker.
			lst.AddRange((From objAccount In linq.Accounts Where objAccount.CashFlowSections.Length = 0 And (objAccount.ClassCode = "D" Or objAccount.ClassCode = "S") Order By objAccount.AccountNumber).Select(Function(x) New clsLinqAccountReference() With {.AccountSection = clsLinqAccountReference.enmSection.CASHFLOW, _
					.Col1 = "---- ", _
					.Col2 = utlMsg.GetString(2090839795, "", "", ""), _
					.AccountNumber = x.AccountNumber, _
					.AccountDescription = x.Description}).ToList)
		End Using

	End Sub
	Private Shared Sub GetReportDataAccountReferenceInventory(ByVal lst As List(Of clsLinqAccountReference))
		Using linq = glbConnections.Connection.CreateDataContext()
			' This left join pairs each V-type D or S account with every account that names it as
			' InventoryAccountID. An account with no such partner gets one row whose partner is
			' Nothing.
			lst.AddRange((From inv In linq.Accounts _
						  From a In linq.Accounts.Where(Function(X) X.InventoryAccountID = inv.AccountID).DefaultIfEmpty() _
						  Where inv.TypeCode = "V" And (inv.ClassCode = "D" Or inv.ClassCode = "S") _
						  Select inv, a, blnIsRef = a IsNot Nothing _
						  Order By If(blnIsRef, inv.AccountNumber, Integer.MaxValue) Ascending, If(blnIsRef, a.AccountNumber, inv.AccountNumber) Ascending _
						 ).AsEnumerable().Select(Function(I) New clsLinqAccountReference() With {.AccountSection = clsLinqAccountReference.enmSection.INVENTORY, _
							  .Col1 = If(I.blnIsRef, I.inv.AccountNumberString, "---- "), _
							  .Col2 = If(I.blnIsRef, I.inv.Description, utlMsg.GetString(-1297363021, "", "", "")), _
							  .AccountNumber = If(I.blnIsRef, I.a.AccountNumber, I.inv.AccountNumber), _
							  .AccountDescription = If(I.blnIsRef, I.a.Description, I.inv.Description)}).ToList)
		End Using
	End Sub
End Class
