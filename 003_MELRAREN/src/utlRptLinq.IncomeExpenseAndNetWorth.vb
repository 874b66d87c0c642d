' Builds report rows for income and expense reports and for net worth reports, using account
' balance dictionaries keyed by account ID from mgrGXBalances. The income and expense methods
' either filter and sort balances, or lay out five yearly amounts per account and scale them by
' split percentages. The net worth methods pick accounts below 300000, shift liability numbers up
' by 100000 and sort the rows. BuildNetWorthListWithTotals then slots in the capital asset rows
' and their total, and fills subtotals on total rows. The chart methods all call one date range
' helper that sums asset and liability net worth balances from the start of the least recent
' fiscal year up to each end date.
Imports AEF.db
Imports AEFC1FlexGridLib
Imports System.Linq.Expressions

Partial Friend Class utlRptLinq

#Region " Income Expense General "

    ''' <summary>
    ''' Returns the reportable income and expense balances for the range, ordered for printing.
    ''' blnIsDetail only decides whether class S rows are kept. lstInvAdjustAccountIDs and blnIsCash
    ''' are passed straight to the balance manager.
    ''' </summary>
    Public Shared Function GetReportData_IncomeExpenseGeneral(dteStart As DateTime, dteEnd As DateTime, _
                                                       blnIsDetail As Boolean, blnIsCash As Boolean, _
                                                       lstEnterpriseIDs As List(Of String), lstInvAdjustAccountIDs As List(Of String)) As List(Of clsGXAccountBalance)
        ' lstInvAdjustAccountIDs Added 1/14/19
        Dim lstAccountBalances As Dictionary(Of String, clsGXAccountBalance)

        Using db = glbConnections.Connection.CreateDataContext()

            ' The branch turns on Nothing, not on count: an empty list still takes the enterprise
            ' path, which leaves out historical entries.
            If Not lstEnterpriseIDs Is Nothing Then
                ' We have enterprises so do not include historical entries
                lstAccountBalances = mgrGXBalances.GetIncomeExpenseBalancesByEnterpriseRemoveZeros(dteStart, dteEnd, lstInvAdjustAccountIDs, lstEnterpriseIDs, blnIsCash)
            Else
                ' We have no enterprises so include historical entries
                lstAccountBalances = mgrGXBalances.GetIncomeExpenseBalances(dteStart, dteEnd, lstInvAdjustAccountIDs, blnIsCash, True)
            End If

            ' Only types I, E, M, D and S with account numbers from 300000 up (past the balance sheet) are reported.
            Dim qryBalances = From bal In lstAccountBalances.Values _
                              Where (bal.TypeCode = "I" Or bal.TypeCode = "E" Or bal.TypeCode = "M" Or bal.TypeCode = "D" Or bal.TypeCode = "S") _
                                    And (bal.AccountNumber >= 300000)

            ' Summary mode drops class S rows after the type and number filter, so detail mode
            ' returns a superset of summary mode.
            If blnIsDetail = False Then
                qryBalances = From bal In qryBalances _
                              Where bal.ClassCode <> "S"
            End If

            ' The query over the dictionary values runs only here, at ToList. Sorting by category
            ' first groups accounts of the same category, then orders them by number within each
            ' group.
            Return (From bal In qryBalances
                    Order By bal.AccountCategory, bal.AccountNumber).ToList()

        End Using

    End Function

#End Region

#Region " Income Expense 5 Year for Chart "

    ''' <summary>
    ''' Returns one row per class D or S account in lstAccounts, with five yearly columns. Year1
    ''' covers the given range, and each later column covers the same range moved back one more
    ''' year. An account missing from a year's balances keeps the property's default for that
    ''' column.
    ''' </summary>
    Public Shared Function GetReportData_IncomeExpense5YearForChart(dteStart As DateTime, dteEnd As DateTime, blnIsCash As Boolean, lstAccounts As List(Of clsGXAccounts), dicSplits As Dictionary(Of String, Decimal)) As List(Of clsLinqIncExp5Year)
        Dim lstAmounts As New List(Of clsLinqIncExp5Year)
        Dim intYear As Integer
        Dim arrHistoricals(5) As Dictionary(Of String, clsGXAccountBalance)
        Dim arrAmounts As clsLinqIncExp5Year
        Dim dteStartOffset As DateTime
        Dim dteEndOffset As DateTime

        ' For example, a range ending 2020-12-31 gives intYear 2 an end date of 2018-12-31, which
        ' fills Year3.
        For intYear = 0 To 4
            ' Get 5 year historical amounts for each of the years
            dteEndOffset = dteEnd.AddYears(-intYear)
            dteStartOffset = dteStart.AddYears(-intYear)

            ' Both dates must fall in some fiscal year, historical ones included; otherwise that
            ' year gets an empty dictionary, so every lookup below misses. VB's And evaluates both
            ' checks.
            If mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteEndOffset, False) And _
                mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteStartOffset, False) Then
                If blnIsCash Then
                    arrHistoricals(intYear) = mgrGXBalances.GetAccountBalancesCash(dteStartOffset, dteEndOffset)
                Else
                    arrHistoricals(intYear) = mgrGXBalances.GetAccountBalances(dteStartOffset, dteEndOffset)
                End If
            Else
                arrHistoricals(intYear) = New Dictionary(Of String, clsGXAccountBalance)
            End If
        Next

        ' Accounts of any other class are skipped and produce no row at all.
        For Each acct As clsGXAccounts In lstAccounts
            If acct.ClassCode = "D" Or acct.ClassCode = "S" Then

                arrAmounts = New clsLinqIncExp5Year With {
                    .AccountId = acct.AccountID,
                    .AccountNumber = acct.AccountNumber,
                    .Category = mgrGXAccounts.GetCategoryForType(acct.TypeCode),
                    .ClassCode = acct.ClassCode,
                    .Description = acct.Description,
                    .TypeCode = acct.TypeCode
                }

                ' Get the values
                If blnIsCash Then
                    ' The cash flag picks CashBalance here, to match GetAccountBalancesCash having
                    ' filled the dictionaries above; otherwise Balance is read from
                    ' GetAccountBalances data.
                    If arrHistoricals(0).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year1 = arrHistoricals(0).Item(acct.AccountID).CashBalance
                    End If
                    If arrHistoricals(1).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year2 = arrHistoricals(1).Item(acct.AccountID).CashBalance
                    End If
                    If arrHistoricals(2).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year3 = arrHistoricals(2).Item(acct.AccountID).CashBalance
                    End If
                    If arrHistoricals(3).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year4 = arrHistoricals(3).Item(acct.AccountID).CashBalance
                    End If
                    If arrHistoricals(4).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year5 = arrHistoricals(4).Item(acct.AccountID).CashBalance
                    End If
                Else
                    If arrHistoricals(0).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year1 = arrHistoricals(0).Item(acct.AccountID).Balance
                    End If
                    If arrHistoricals(1).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year2 = arrHistoricals(1).Item(acct.AccountID).Balance
                    End If
                    If arrHistoricals(2).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year3 = arrHistoricals(2).Item(acct.AccountID).Balance
                    End If
                    If arrHistoricals(3).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year4 = arrHistoricals(3).Item(acct.AccountID).Balance
                    End If
                    If arrHistoricals(4).ContainsKey(acct.AccountID) Then
                        arrAmounts.Year5 = arrHistoricals(4).Item(acct.AccountID).Balance
                    End If
                End If

                ' Split percent
                If dicSplits.ContainsKey(acct.AccountID) Then
                    ' The split is stored as a percentage, so 1000.00 with a split of 25 becomes
                    ' 1000.00 × 0.25 = 250.00 before rounding. dicSplits must be non-null, because
                    ' ContainsKey is called on it for every account.
                    arrAmounts.Year1 = utlCmn.Round(arrAmounts.Year1 * (dicSplits(acct.AccountID) / 100))
                    arrAmounts.Year2 = utlCmn.Round(arrAmounts.Year2 * (dicSplits(acct.AccountID) / 100))
                    arrAmounts.Year3 = utlCmn.Round(arrAmounts.Year3 * (dicSplits(acct.AccountID) / 100))
                    arrAmounts.Year4 = utlCmn.Round(arrAmounts.Year4 * (dicSplits(acct.AccountID) / 100))
                    arrAmounts.Year5 = utlCmn.Round(arrAmounts.Year5 * (dicSplits(acct.AccountID) / 100))
                End If

                ' Save the amounts for the account
                lstAmounts.Add(arrAmounts)

            End If
        Next

        Return lstAmounts

    End Function

#End Region

#Region " Net Worth "

    ''' <summary>
    ''' Returns the opening amount for a fiscal year. For the least recent year it is the historical
    ''' retained earnings balance. For any later year it is the previous year's current earnings
    ''' balance, plus, when the business type is not C, the previous-year balances of all P and D
    ''' type accounts.
    ''' </summary>
    Private Shared Function GetVirtualTransactionAmount(objFiscalYear As clsGXFiscalYears) As Decimal
        Dim dicFirstBalances As Dictionary(Of String, clsGXAccountBalance)
        Dim objFiscalYearFirst As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear()


        ' The first fiscal year is recognised by comparing begin dates with the least recent
        ' fiscal year.
        If objFiscalYear.FiscalYearBegin = objFiscalYearFirst.FiscalYearBegin Then
            ' We are doing the first fiscal year

            ' Get the balances for the first fiscal year and return the amount for the Retained Earnings account
            dicFirstBalances = mgrGXBalances.GetAccountBalancesHistoricalsOnly(objFiscalYear)
            ' Item throws if the retained earnings account ID has no entry in the historical
            ' balances.
            Return dicFirstBalances.Item(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance

        Else

            ' We are not doing the first fiscal year
            Dim lstP As List(Of clsGXAccounts)
            Dim lstD As List(Of clsGXAccounts)
            Dim decReturnValue As Decimal
            Dim objFiscalYearPrevious As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(objFiscalYear)

            ' Get the balances for the previous fiscal year
            dicFirstBalances = mgrGXBalances.GetAccountBalances(objFiscalYearPrevious)

            ' Return the amount for the Current Earnings account
            decReturnValue = dicFirstBalances.Item(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID).Balance

            ' Only add virtual transactions if the type of business is not a corporation
            If mgrGXBusinessInformation.Settings.TypeOfBusiness <> "C" Then

                ' Add all the Drawing and Personal balances from the previous fiscal year
                ' to the balance
                lstP = mgrGXAccounts.GetAccountsByType("P", True)
                lstD = mgrGXAccounts.GetAccountsByType("D", True)

                ' Each P account's balance is looked up through GetBalanceForAccount in the
                ' previous year's dictionary and summed; the D accounts below are handled the same
                ' way.
                decReturnValue += lstP.Sum(Function(acct As clsGXAccounts) GetBalanceForAccount(acct.AccountID, dicFirstBalances))

                decReturnValue += lstD.Sum(Function(acct As clsGXAccounts) GetBalanceForAccount(acct.AccountID, dicFirstBalances))

            End If

            Return decReturnValue

        End If

    End Function

    ''' <summary>
    ''' Summary net worth from cash-basis balances: accounts below 300000, excluding type C.
    ''' Liability numbers gain 100000 (for example 210000 becomes 310000), which changes their order
    ''' within the category and how they compare with mcintCapitalAssetAccountNumberStart in
    ''' BuildNetWorthListWithTotals. Heading H and total T rows get Col1 of 0 but are kept even when
    ''' zero, so the layout survives. Class S rows are dropped, and other zero rows are removed.
    ''' </summary>
    Friend Shared Function GetReportData_NetWorthSummary(dteStartDate As Date, dteEndDate As Date) As List(Of clsLinqNetWorth)
        Dim dicAccounts As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalancesCash(dteStartDate, dteEndDate)
        Dim qry = From bal In dicAccounts.Values Where bal.AccountNumber < 300000 And bal.TypeCode <> "C"
                Select New clsLinqNetWorth With {.AccountNumber = If(bal.AccountCategory = mgrGXStatic.genmAccountCategory.Liabilities, bal.AccountNumber + 100000, bal.AccountNumber),
                                                .ClassCode = bal.ClassCode,
                                                .Description = bal.Description,
                                                .Col1 = If(bal.ClassCode = "H" Or bal.ClassCode = "T", 0, bal.NetWorthBalance),
                                                .Col2 = 0D,
                                                .Category = bal.AccountCategory}

        Return BuildNetWorthListWithTotals((From q In qry
            Where q.ClassCode <> "S" _
             And ((q.Col1 <> 0) Or (q.ClassCode = "H" Or q.ClassCode = "T"))
            Order By q.Category, q.AccountNumber, q.ClassCode),
                GetCapitalAssetBalances(dteEndDate))

    End Function

    ''' <summary>
    ''' Detail net worth works like the summary, with three differences: class S rows stay, zero
    ''' balances are filtered before projection, and class P rows, like H and T, get a Col1 of 0 but
    ''' are always kept.
    ''' </summary>
    Friend Shared Function GetReportData_NetWorthDetail(dteStartDate As Date, dteEndDate As Date) As List(Of clsLinqNetWorth)
        Dim dicAccounts As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalancesCash(dteStartDate, dteEndDate)
        Dim qry = From bal In dicAccounts.Values Where bal.AccountNumber < 300000 And
                        bal.TypeCode <> "C" And
                        (bal.NetWorthBalance <> 0 Or (bal.ClassCode = "H" Or bal.ClassCode = "T"))
                Select New clsLinqNetWorth With {.AccountNumber = If(bal.AccountCategory = mgrGXStatic.genmAccountCategory.Liabilities, bal.AccountNumber + 100000, bal.AccountNumber),
                                                .ClassCode = bal.ClassCode,
                                                .Description = bal.Description,
                                                .Col1 = If(bal.ClassCode = "H" Or bal.ClassCode = "P" Or bal.ClassCode = "T", 0, bal.NetWorthBalance),
                                                .Col2 = 0D,
                                                .Category = bal.AccountCategory}

        ' The zero test is repeated on the projected Col1, because H, P and T rows now carry zero
        ' there and need the class exception to stay.
        Return BuildNetWorthListWithTotals((From q In qry
                Where (q.Col1 <> 0 Or ((q.ClassCode = "H" Or q.ClassCode = "P" Or q.ClassCode = "T"))) And q.TypeCode <> "C"
                Order By q.Category, q.AccountNumber, q.ClassCode),
                    GetCapitalAssetBalances(dteEndDate))

    End Function

    ''' <summary>
    ''' Walks the ordered rows and copies each one, keeping a running subtotal. Class D, P and S
    ''' rows add Col1 to it. A T row takes the subtotal into Col2 and resets it to zero. For
    ''' example, D 500, then S 300, then T gives that T a Col2 of 800, and the next group starts
    ''' from 0. Capital asset rows are inserted only if some row's number exceeds
    ''' mcintCapitalAssetAccountNumberStart.
    ''' </summary>
    Private Shared Function BuildNetWorthListWithTotals(lstBalances As IEnumerable(Of clsLinqNetWorth), lstCapitalAssets As IEnumerable(Of clsLinqNetWorth)) As List(Of clsLinqNetWorth)
        Dim lstReports As New List(Of clsLinqNetWorth)
        Dim blnCapitalAssetTotalAdded As Boolean = False
        Dim decSubTotal As Decimal = 0
        Dim objNew As clsLinqNetWorth

        For Each bal As clsLinqNetWorth In lstBalances

            ' The flag makes sure the capital asset block, and its total numbered 299900, is
            ' inserted just once, right before the first row past
            ' mcintCapitalAssetAccountNumberStart.
            If blnCapitalAssetTotalAdded = False _
                    And bal.AccountNumber > mcintCapitalAssetAccountNumberStart Then

                ' Add all the fixed assets account balances up for a total
                For Each assetBal As clsLinqNetWorth In lstCapitalAssets
                    decSubTotal += assetBal.Col1
                    lstReports.Add(assetBal)
                Next

                ' Put in the total
                lstReports.Add(New clsLinqNetWorth With {
                    .AccountNumber = 299900,
                    .ClassCode = "T",
                    .TypeCode = "C",
                    .Category = mgrGXStatic.genmAccountCategory.Assets,
                    .Description = utlMsg.GetString(utlMsgBase.Reports.RptTotal, "", "", "").ToUpper,
                    .Col1 = 0,
                    .Col2 = decSubTotal})

                ' The subtotal is reset right after this block, so capital asset amounts never
                ' reach the next T row of the main list.
                blnCapitalAssetTotalAdded = True

                ' reset subtotal
                decSubTotal = 0

            End If

            ' Add each of the accounts amount up for a total
            objNew = New clsLinqNetWorth
            ' Fresh objects are filled from the input rows, and Col2 is set here whatever the
            ' input held.
            With objNew
                .AccountNumber = bal.AccountNumber
                .ClassNumber = bal.ClassNumber
                .ClassCode = bal.ClassCode
                .TypeCode = bal.TypeCode
                .Category = bal.Category
                .Description = bal.Description
                .Col1 = bal.Col1
                If bal.ClassCode = "D" Or bal.ClassCode = "P" Or bal.ClassCode = "S" Then
                    decSubTotal += bal.Col1
                    .Col2 = 0
                ElseIf bal.ClassCode = "T" Then
                    .Col2 = decSubTotal
                    decSubTotal = 0
                Else
                    .Col2 = 0
                End If
            End With

            lstReports.Add(objNew)
        Next

        Return lstReports

    End Function

    ''' <summary>
    ''' Returns one chart point per month of the fiscal year. Each point is cumulative, running from
    ''' the least recent fiscal year's begin date to that month's end. For a year from April 1 to
    ''' March 31, the end dates are April 30, May 31 and so on to March 31. Adding a day then gives
    ''' April 1, which ends the loop.
    ''' </summary>
    Friend Shared Function GetReportData_NetWorthChartListByMonth(objFiscalYear As clsGXFiscalYears) As List(Of clsLinqNetWorthChart)
        Dim lstData As New List(Of clsLinqNetWorthChart)
        Dim dteStartDate As DateTime = mgrGXFiscalYears.GetLeastRecentFiscalYear().FiscalYearBegin
        Dim dteEndDate As DateTime

        dteEndDate = objFiscalYear.FiscalYearBegin

        Do While dteEndDate <= objFiscalYear.FiscalYearEnd
            dteEndDate = dteEndDate.EndOfMonth
            ' Clamping keeps the last point on the fiscal year end when the year does not end on a
            ' month end.
            If dteEndDate > objFiscalYear.FiscalYearEnd Then
                dteEndDate = objFiscalYear.FiscalYearEnd
            End If
            lstData.Add(GetReportData_NetWorthChartByDateRange(dteStartDate, dteEndDate))
            ' Adding a day moves to the first day of the next month, so the next EndOfMonth call
            ' lands on that month's end.
            dteEndDate = dteEndDate.AddDays(1)
        Loop

        Return lstData
    End Function

    ''' <summary>
    ''' Merges up to five yearly points, each as at dteAsAt moved back intYear years. Any date
    ''' before the first fiscal year begins stops the loop, so the earlier years are never merged.
    ''' FiveYearStartDate is still set four years back either way.
    ''' </summary>
    Friend Shared Function GetReportData_NetWorthChartFiveYear(dteAsAt As DateTime) As clsLinqNetWorthChart
        Dim objReturn As New clsLinqNetWorthChart
        Dim dteStartDate As DateTime = mgrGXFiscalYears.GetLeastRecentFiscalYear().FiscalYearBegin
        Dim dteEndDate As DateTime

        For intYear As Integer = 0 To 4
            dteEndDate = dteAsAt.AddYears(-intYear)
            If dteEndDate < dteStartDate Then
                Exit For
            End If

            objReturn.MergeYear(intYear, GetReportData_NetWorthChartByDateRange(dteStartDate, dteEndDate))
        Next

        objReturn.FiveYearStartDate = dteAsAt.AddYears(-4)
        objReturn.ReportDate = dteAsAt

        Return objReturn
    End Function

    ''' <summary>
    ''' Returns one cumulative chart point. Assets are class D and S accounts numbered 100000 to
    ''' 199999. Liabilities are class D and S accounts from mcintCapitalAssetAccountNumberStart to
    ''' 299999. Net worth is their difference: for example, assets of 50000 and liabilities of 20000
    ''' give 30000. Heading and total classes are excluded, so nothing is counted twice.
    ''' </summary>
    Private Shared Function GetReportData_NetWorthChartByDateRange(dteStartDate As DateTime, dteEndDate As DateTime) As clsLinqNetWorthChart
        Dim decTotalAssets As Decimal = 0
        Dim decTotalLiabilities As Decimal = 0
        Dim objReturn As New clsLinqNetWorthChart
        Dim dicAccounts As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalancesCash(dteStartDate, dteEndDate)

        ' Get the current assets
        decTotalAssets = dicAccounts.Values _
            .Where(Function(b) b.AccountNumber >= 100000 And b.AccountNumber <= 199999 And (b.ClassCode = "D" Or b.ClassCode = "S")) _
            .Select(Function(b) b.NetWorthBalance) _
            .Sum()

        decTotalLiabilities = dicAccounts.Values _
            .Where(Function(b) b.AccountNumber >= mcintCapitalAssetAccountNumberStart And b.AccountNumber <= 299999 And (b.ClassCode = "D" Or b.ClassCode = "S")) _
            .Select(Function(b) b.NetWorthBalance) _
            .Sum()

        ' ReportDate holds the point's end date, and FiveYearStartDate holds the start of the
        ' cumulative range.
        objReturn.ReportDate = dteEndDate
        objReturn.FiveYearStartDate = dteStartDate
        objReturn.Assets = decTotalAssets
        objReturn.Liabilities = decTotalLiabilities
        objReturn.NetWorth = decTotalAssets - decTotalLiabilities

        Return objReturn
    End Function

#End Region

End Class
