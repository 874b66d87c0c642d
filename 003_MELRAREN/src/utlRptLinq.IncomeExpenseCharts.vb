' Builds chart rows for income and expense reports, one row per fiscal period. The first function
' walks a date range period by period and sums income and expense balances from
' GetReportData_IncomeExpenseGeneral. The second walks a range of period numbers and sums five
' yearly columns for either income or expense from GetReportData_IncomeExpense5YearForChart. In
' both, the cash flag picks cash amounts over ordinary balances.
Imports System.Data.SqlClient
Imports System.Web.UI
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.PageReportModel
Imports System.Data.Linq.SqlClient

Partial Friend Class utlRptLinq

#Region "Income Expense Charts"

    Public Shared Function GetReportData_IncomeExpenseChart(dteStartDate As Date, dteEndDate As Date, objYear As clsGXFiscalYears, blnIsCash As Boolean, enterprises As List(Of String), lstInvAdjustAccountIds As List(Of String)) As List(Of clsLinqIncExpChart)
        Dim lstReturn As New List(Of clsLinqIncExpChart)
        Dim rptRow As clsLinqIncExpChart
        Dim dteTempDate = dteStartDate

        ' Do...Loop While runs the body before testing, so at least one row is returned even when
        ' the start date is after the end date.
        Do
            ' The fiscal year is looked up on every pass, so the range may cross a year boundary;
            ' the period number then comes from the new year.
            Dim objTempYear = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dteTempDate)
            Dim intPeriod = objTempYear.GetPeriodForDate(dteTempDate)
            Dim dtePeriodRange = objTempYear.GetRangeForPeriod(intPeriod, False)

            ' Clipping to the requested range makes the first and last rows partial. With
            ' calendar-month periods, 15 Mar to 10 May gives 15–31 Mar, all of April, and 1–10
            ' May.
            rptRow = New clsLinqIncExpChart With _
                {
                    .Period = intPeriod,
                    .StartDate = New Date(Math.Max(dtePeriodRange.StartDate.Ticks, dteStartDate.Ticks)),
                    .EndDate = New Date(Math.Min(dtePeriodRange.EndDate.Ticks, dteEndDate.Ticks))
                }

            Dim lstBalances As List(Of clsGXAccountBalance) = GetReportData_IncomeExpenseGeneral(rptRow.StartDate, rptRow.EndDate, False, blnIsCash, enterprises, lstInvAdjustAccountIds)
            ' Rows with ClassCode "H" or "T" are dropped before any summing.
            Dim customBalances = lstBalances.Where(Function(bal) bal.ClassCode <> "H" And bal.ClassCode <> "T")

            ' Sum over an empty sequence yields 0, so a period with no matching accounts still
            ' gets a row with zero income and expense.
            If blnIsCash Then
                rptRow.Income = customBalances.Where(Function(bal) bal.AccountCategory = mgrGXStatic.genmAccountCategory.Income).Sum(Function(bal) bal.CashBalance)
                rptRow.Expense = customBalances.Where(Function(bal) bal.AccountCategory = mgrGXStatic.genmAccountCategory.Expense).Sum(Function(bal) bal.CashBalance)
            Else
                rptRow.Income = customBalances.Where(Function(bal) bal.AccountCategory = mgrGXStatic.genmAccountCategory.Income).Sum(Function(bal) bal.Balance)
                rptRow.Expense = customBalances.Where(Function(bal) bal.AccountCategory = mgrGXStatic.genmAccountCategory.Expense).Sum(Function(bal) bal.Balance)
            End If

            lstReturn.Add(rptRow)

            ' Steps from the unclipped period end, not the clipped one, so the next pass starts on
            ' the following period's first day. The loop ends once that day passes dteEndDate.
            dteTempDate = DateAdd(DateInterval.Day, 1, dtePeriodRange.EndDate)

        Loop While dteTempDate <= dteEndDate

        Return lstReturn

    End Function


#End Region

#Region "Income Expense 5 Year Chart"
    ''' <summary>
    ''' One row per period number from intStartPeriod to intEndPeriod inclusive; if the start is
    ''' greater than the end, an empty list is returned.
    ''' </summary>
    Public Shared Function GetReportData_IncomeExpense5YearChart(intStartPeriod As Integer, intEndPeriod As Integer, blnIsCash As Boolean, blnIsIncome As Boolean,
                                                                 lstEnterpriseIDs As List(Of String), lstInvAdjustAccountIDs As List(Of String)) As List(Of clsLinqIncExp5YearChart)
        Dim dteStartDate, dteEndDate As Date
        ' Stays an empty dictionary when no enterprise IDs are given, and is passed on in that
        ' state.
        Dim dctEnterpriseIDs As New Dictionary(Of String, Decimal)

        Dim lstReturn As New List(Of clsLinqIncExp5YearChart)
        Dim lstAccounts As List(Of clsGXAccounts)

        ' Only accounts of the chosen category are passed on, so the later category filter matches
        ' what was fetched.
        If blnIsIncome Then
            lstAccounts = mgrGXAccounts.GetAccountsByCategory(mgrGXStatic.genmAccountCategory.Income)
        Else
            lstAccounts = mgrGXAccounts.GetAccountsByCategory(mgrGXStatic.genmAccountCategory.Expense)
        End If

        If lstEnterpriseIDs IsNot Nothing Then
            dctEnterpriseIDs = prvGXEnterpriseSplits.GetAccountsSplitsSummaryDictionary(lstEnterpriseIDs)
        End If

        Dim rptRow As clsLinqIncExp5YearChart

        For intPeriod As Integer = intStartPeriod To intEndPeriod
            dteStartDate = mgrGXFiscalYears.GetPeriodBegDateFix(intPeriod, Nothing)
            dteEndDate = mgrGXFiscalYears.GetPeriodEndDateFix(intPeriod, Nothing)

            ' CurrentYear holds the period's end date.
            rptRow = New clsLinqIncExp5YearChart With {.Period = intPeriod, .CurrentYear = dteEndDate, .StartDate = dteStartDate, .EndDate = dteEndDate}

            Dim lstPrevYearData = GetReportData_IncomeExpense5YearForChart(dteStartDate, dteEndDate, blnIsCash, lstAccounts, dctEnterpriseIDs)

            ' hitM is a plain query over the list, so each Where and Sum below enumerates it
            ' again. Year1 feeds Present, and Year2 to Year5 feed Historical1 to Historical4.
            Dim hitM = From hit In lstPrevYearData Select hit

            If blnIsIncome Then
                rptRow.Present = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Income).Sum(Function(q) q.Year1)
                rptRow.Historical1 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Income).Sum(Function(q) q.Year2)
                rptRow.Historical2 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Income).Sum(Function(q) q.Year3)
                rptRow.Historical3 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Income).Sum(Function(q) q.Year4)
                rptRow.Historical4 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Income).Sum(Function(q) q.Year5)
            Else
                rptRow.Present = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Expense).Sum(Function(q) q.Year1)
                rptRow.Historical1 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Expense).Sum(Function(q) q.Year2)
                rptRow.Historical2 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Expense).Sum(Function(q) q.Year3)
                rptRow.Historical3 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Expense).Sum(Function(q) q.Year4)
                rptRow.Historical4 = hitM.Where(Function(q) q.Category = mgrGXStatic.genmAccountCategory.Expense).Sum(Function(q) q.Year5)
            End If

            lstReturn.Add(rptRow)
        Next

        Return lstReturn
    End Function


#End Region

End Class
