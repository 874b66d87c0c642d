' Builds data for a T1163 report from account balances over a date range and sums it.
' GetReportData_T1163 maps income and expense accounts (numbers 400000–599999, class D or S) to
' T1163 codes and attaches each account's balance. SumT1163List then totals those rows per report
' line. The gross income and expense sums need rows that still carry AccountCategory, which only
' GetReportData_T1163 sets.
Partial Class utlRptLinq

#Region " T1163 queries "

    Friend Shared Function GetReportData_T1163(dteStartDate As Date, dteEndDate As Date, isCash As Boolean) As List(Of clsLinqT1163)
        Dim balances = mgrGXBalances.GetAccountBalancesCash(dteStartDate, dteEndDate).Values.ToList

        Dim lstIncomeExpense = balances.Where(Function(b) b.AccountNumber >= 400000 And b.AccountNumber <= 599999 And (b.ClassCode = "D" Or b.ClassCode = "S")).Select(Function(b) b)

        Dim lstT1163s As List(Of clsLinqT1163)
        Using ctx As clsDbDataContext = glbConnections.Connection.CreateDataContext()
            ' The inner join drops accounts with no T1163 code. A code whose AccountType is "IE"
            ' takes the account's own TypeCode instead.
            lstT1163s = (From a In ctx.Accounts Join t In ctx.T1163Codes On a.T1163CodeID Equals t.T1163CodeID
                Where a.AccountNumber >= 400000 And a.AccountNumber <= 599999 And (a.ClassCode = "D" Or a.ClassCode = "S")
                Select New clsLinqT1163 With {.AccountID = a.AccountID, .AccountNumber = a.AccountNumber, .Description = t.Description, .T1163CodeID = t.T1163CodeID,
                .LineCode = t.Code, .ReportSection = t.ReportSection, .AccountType = If(t.AccountType = "IE", a.TypeCode, t.AccountType)}).ToList
        End Using

        ' Joining on AccountID keeps only accounts that appear in both the balances and the code
        ' mapping. isCash chooses which balance GetBalance returns.
        Return (From b In balances Join t In lstT1163s On b.AccountID Equals t.AccountID
            Order By t.AccountType Descending, t.ReportSection, t.LineCode
            Select New clsLinqT1163 With {.Description = t.Description, .LineCode = t.LineCode, .AccountType = t.AccountType, .ReportSection = t.ReportSection, .Balance = b.GetBalance(isCash), .AccountCategory = b.AccountCategory}).ToList
    End Function

    Friend Shared Function SumT1163List(lstData As List(Of clsLinqT1163)) As List(Of clsLinqT1163)
        ' Rows with equal type, section, line code and description become one row. Totals of zero
        ' are dropped, so balances of 100 and -100 on one line remove it.
        Return lstData.GroupBy(Function(l) New With {Key l.AccountType, Key l.ReportSection, Key l.LineCode, Key l.Description}, Function(l) l, (Function(a, b) New With {a.AccountType, a.ReportSection, a.LineCode, a.Description, .Group = b})) _
        .Select(Function(a) New clsLinqT1163 With {.Description = a.Description, .LineCode = a.LineCode, .AccountType = a.AccountType, .ReportSection = a.ReportSection, .Balance = a.Group.Sum(Function(b) b.Balance)}) _
        .Where(Function(q) q.Balance <> 0).OrderByDescending(Function(q) q.AccountType).ThenBy(Function(q) q.ReportSection).ThenBy(Function(q) q.LineCode).ToList
    End Function

    Friend Shared Function SumGrossFarmIncomeAmount(lstData As List(Of clsLinqT1163)) As Decimal
        ' Sum over Decimal? gives 0 for an empty selection, and GetValueOrDefault then returns a
        ' plain Decimal.
        Return lstData.Where(Function(l) l.AccountCategory = mgrGXStatic.genmAccountCategory.Income).Select(Function(l) CType(l.Balance, Decimal?)).Sum.GetValueOrDefault
    End Function

    Friend Shared Function SumGrossFarmExpenseAmount(lstData As List(Of clsLinqT1163)) As Decimal
        Return lstData.Where(Function(l) l.AccountCategory = mgrGXStatic.genmAccountCategory.Expense).Select(Function(l) CType(l.Balance, Decimal?)).Sum.GetValueOrDefault
    End Function

#End Region

End Class
