''' <summary>
''' The financial statements (income and expense, balance sheet, net worth, trial
''' balance; transactions, general ledger, bank, cash
''' reconciliation) over a sale and two expenses recorded in the current fiscal year.
''' </summary>
Public Class StatementTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub New()
        Journal(#3/1/2025#, "101000", "401000", 1000D)   ' grain sold, into the bank
        Journal(#4/1/2025#, "506000", "101000", 250D)    ' fuel paid
        Journal(#5/1/2025#, "513000", "101000", 40D)     ' interest paid
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub TrialBalanceListsEachAccountsBalanceAndEqualTotals()
        Dim dlg As New frmTrialBalanceRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.txtAsAtDate.AEValue = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PaperText(dlg)
        Assert.Contains("Bank" & vbLf & "710", str)
        Assert.Contains("Fuel" & vbLf & "250", str)
        Assert.Contains("1000" & vbLf & "1000", str)      ' debits = credits
    End Sub

    <Fact>
    Public Sub TrialBalancePrintsItsFirstRowClearOfTheHeadingsLine()
        Dim dlg As New frmTrialBalanceRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.txtAsAtDate.AEValue = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PrintedPdf.TextOf(Sub() PrintPaper(dlg), "-bbox")
        Dim dblTop = Val(Text.RegularExpressions.Regex.Match(str, "yMin=""([\d.]+)""[^>]*>Bank<").Groups(1).Value)
        Assert.True(dblTop - 2.377 * 72 >= 0.75, dblTop.ToString())   ' the heading's ruled line, 2.377 in down the page, over the first row's top
    End Sub

    <Fact>
    Public Sub IncomeStatementNetsTheSaleAgainstTheExpenses()
        Dim dlg As New frmIncExpRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.AgxDateRange1.agxDateFrom = #1/1/2025#
        dlg.AgxDateRange1.agxDateTo = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PaperText(dlg)
        Assert.Contains("Grain Sales" & vbLf & "1,000.00", str)
        Assert.Contains("Total Expenses" & vbLf & "290.00", str)
        Assert.Contains("Total Expenses" & vbLf & "290" & vbLf & "710", str)   ' net income
        dlg.cboReportStyle.AEValue = mgrGXStatic.genmIncExpReportStyle.FiveYear
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Contains("NET INCOME (LOSS)" & vbLf & "710", PaperText(dlg))   ' five-year: each account added once
    End Sub

    <Fact>
    Public Sub IncomeStatementLineOpensItsAccountsLedgerForTheDates()
        Dim dlg As New frmIncExpRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.AgxDateRange1.agxDateFrom = #4/1/2025#
        dlg.AgxDateRange1.agxDateTo = #4/30/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        ClickPaper(dlg, "Fuel")
        Dim str = ShownPaperText()
        Assert.StartsWith("Test Farm" & vbLf & "2025-04-01 - 2025-04-30" & vbLf & "5060  5060", str)   ' the ledger of Fuel alone, for the report's dates
        Assert.Contains("Entry" & vbLf & "250.00", str)
    End Sub

    <Fact>
    Public Sub BalanceSheetShowsTheBankAndTheYearsEarnings()
        Dim dlg As New frmBalanceRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.InRange(dlg.txtAsAtDate.AEValue, #1/1/2025#, #12/31/2025#)   ' the date offered lies in a fiscal year
        dlg.txtAsAtDate.AEValue = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PaperText(dlg)
        Assert.Contains("Bank", str)
        Assert.Contains("710.00", str)
        Assert.Contains("TOTAL LIABILITIES AND EQUITY" & vbLf & "710.00", str)   ' the group totals are added
    End Sub

    <Fact>
    Public Sub NetWorthIsAssetsLessLiabilities()
        Dim dlg As New frmNetWorthRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.txtEndDate.AEValue = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Contains("NET WORTH" & vbLf & "710", PaperText(dlg))
    End Sub

    <Fact>
    Public Sub NetWorthChartByMonthShowsThePageBehindItsPlot()
        Journal(#6/1/2025#, "506000", "201000", 3000D)   ' fuel on account: net worth below zero
        Dim dlg As New frmNetWorthRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.optChartCurrentYear.Checked = True
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Equal(0, CInt(PaperImage(dlg).GetPixel(60, 40).A))   ' an empty spot of the plot, where the axis text and grid show on the page
        Assert.Contains(Date.Today.ToString("yyyy-MM-dd"), PrintedPdf.TextOf(Sub() PrintPaper(dlg)))   ' the footer's print date, at the foot of the landscape Letter page
    End Sub

    <Fact>
    Public Sub GeneralLedgerRunsEachAccountsEntriesToItsBalance()
        Dim dlg As New frmGeneralLedgerRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.ctlDateRange.agxDateFrom = #1/1/2025#
        dlg.ctlDateRange.agxDateTo = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PaperText(dlg)
        Assert.Contains("Fuel", str)
        Assert.Contains("710.00", str)
        Assert.Contains("2025-04-01", PrintedPdf.TextOf(Sub() PrintPaper(dlg)))   ' the date prints on its line
    End Sub

    <Fact>
    Public Sub GeneralLedgerBringsLastYearsEarningsForward()
        Assert.True(mgrGXFiscalYears.InsertNewFiscalYear(#1/1/2026#, #12/31/2026#), CStr(glbError.ErrorCode))
        Dim objRE = mgrGXMandatoryAccountSettings.Settings.GetRetainedEarningsAccount
        Dim lst = utlRptLinq.GetReportData_GeneralLedger(New clsReportGeneralLedgerFilter(#1/1/2026#, #12/31/2026#, True))
        Assert.Contains(lst, Function(q) q.AccountID = objRE.AccountID And q.TransactionDate = #1/1/2026# And q.Amount = 710D)   ' 2025's net income, brought forward
    End Sub

    <Fact>
    Public Sub TransactionReportListsEachEntryWithItsLines()
        Dim dlg As New frmTransactionRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PaperText(dlg)
        Assert.Contains("Grain Sales", str)
        Assert.Contains("250.00", str)
        Assert.Contains("250.00", PrintedPdf.TextOf(Sub() PrintPaper(dlg)))   ' landscape: the Debit and Credit columns print
    End Sub

    <Fact>
    Public Sub TransactionReportPrintsEachPageAtTheFirstsSize()
        For intDay As Integer = 1 To 10
            Journal(#6/1/2025#.AddDays(intDay), "506000", "101000", 10D)
        Next
        Dim dlg As New frmTransactionRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Dim str = PrintedPdf.TextOf(Sub() PrintPaper(dlg), "-bbox")
        Dim lstCredit = Text.RegularExpressions.Regex.Matches(str, "<word xMin=""([\d.]+)"" yMin=""[\d.]+"" xMax=""([\d.]+)"".*>Credit<").Cast(Of Text.RegularExpressions.Match)().Select(Function(m) m.Groups(1).Value & " " & m.Groups(2).Value).ToList()
        Assert.Equal(2, lstCredit.Count)             ' the heading's Credit on each of the two pages
        Assert.Equal(lstCredit(0), lstCredit(1))     ' in the same place on page 2 as on page 1
    End Sub

    ''' <summary>
    ''' The transactions report's period list, opened as Alt+Down opens it on the fiscal year: Down and Return, queued as
    ''' the display queues keys for the editor, which keeps the focus while its list is open, pick the
    ''' next period (the year's first quarter), and the from/to dates follow.
    ''' </summary>
    <Fact>
    Public Sub TransactionReportsPeriodListTakesDownAndReturn()
        Dim dlg As New frmTransactionRptDlg
        Assert.True(dlg.InitializeForm())
        AddHandler dlg.Shown, Sub()
                                  dlg.chkDate.Checked = True
                                  dlg.ctlDateRange.cboDateRange.Focus()
                                  dlg.ctlDateRange.cboDateRange.ShowPopup()
                                  For Each enmKey In {Keys.Down, Keys.Enter}
                                      PostMessage(dlg.ctlDateRange.cboDateRange.Handle, &H100, New IntPtr(enmKey))
                                  Next
                                  dlg.BeginInvoke(New Action(AddressOf dlg.Close))
                              End Sub
        dlg.ShowDialog()
        Assert.Equal({#1/1/2025#, #3/31/2025#}, {dlg.ctlDateRange.agxDateFrom, dlg.ctlDateRange.agxDateTo})
    End Sub

    <Fact>
    Public Sub BankReportListsEachBankEntryOnItsSide()
        Dim dlg As New frmBankRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.bizBankAccount.AEValue = Acct("101000")
        dlg.agxDateRange.agxDateFrom = #1/1/2025#
        dlg.agxDateRange.agxDateTo = #12/31/2025#
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        Dim str = GridText(dlg)
        Assert.Contains("D" & vbTab & "1000", str)
        Assert.Contains("C" & vbTab & "250", str)
    End Sub

    <Fact>
    Public Sub CashReconciliationListsTheIncomeAndExpenseAccounts()
        Dim dlg As New frmCashReconciliationRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.AgxDateRange.agxDateFrom = #1/1/2025#
        dlg.AgxDateRange.agxDateTo = #12/31/2025#
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        Dim str = GridText(dlg)
        Assert.Contains("Grain Sales" & vbTab & "1000", str)
        Assert.Contains("Total Expenses" & vbTab & "290", str)
    End Sub

End Class
