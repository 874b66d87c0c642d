''' <summary>
''' The loan report: 5,000.00 borrowed into the bank on 2025-02-01, 1,000.00 of it repaid on
''' 2025-06-01; the loan stands at 4,000.00 at the year's end.
''' </summary>
Public Class LoanReportTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh data file, disposed after the test.
    ''' </summary>
    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub LoanSummaryShowsAdditionsPaymentsAndTheBalance()
        ' Journal looks accounts up by number, so the first loan account's number is taken rather
        ' than its ID.
        Dim strLoan As String = mgrGXAccounts.GetAccountsByType(mgrGXStatic.genmAccountType.Loan, True).First().AccountNumber
        ' Borrowing credits the loan, and the repayment below debits it.
        Journal(#2/1/2025#, "101000", strLoan, 5000D)
        Journal(#6/1/2025#, strLoan, "101000", 1000D)
        Dim dlg As New frmLoanRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.optAccountAll.Checked = True
        dlg.optSummary.Checked = True
        dlg.ctlDateRange.agxDateFrom = #1/1/2025#
        dlg.ctlDateRange.agxDateTo = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        ' The closing figure is 0.00 + 5,000.00 − 1,000.00 = 4,000.
        Assert.Contains("Loans" & vbLf & "0.00" & vbLf & "5,000.00" & vbLf & "1,000.00" & vbLf & "4000", PaperText(dlg))   ' opening, additions, payments, closing
        dlg.optDetail.Checked = True
        ' The same dialog is generated again with its other settings kept, so only the mode
        ' changes.
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Contains("2025-06-01" & vbLf & "Entry" & vbLf & "1,000.00" & vbLf & "4000", PaperText(dlg))
    End Sub

    <Fact>
    Public Sub LoanDetailGridsAuditNumberOpensItsTransaction()
        Dim strLoan As String = mgrGXAccounts.GetAccountsByType(mgrGXStatic.genmAccountType.Loan, True).First().AccountNumber
        ' Distinct descriptions let the drilled-down report show which entry it opened.
        Journal(#2/1/2025#, "101000", strLoan, 5000D, "Borrowed")
        Journal(#6/1/2025#, strLoan, "101000", 1000D, "Repaid")
        Dim dlg As New frmLoanRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.optAccountAll.Checked = True
        dlg.optDetail.Checked = True
        dlg.ctlDateRange.agxDateFrom = #1/1/2025#
        dlg.ctlDateRange.agxDateTo = #12/31/2025#
        ' GenerateGrid fills the grid that ClickGrid needs, rather than paged output.
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        ' Audit number 2 is the second entry inserted, the repayment.
        ClickGrid(dlg, "AuditNumber", "2")
        Assert.Contains("#2" & vbLf & " R1" & vbLf & "2025-06-01" & vbLf & "Repaid", ShownPaperText())   ' the repayment's transaction report
    End Sub

End Class
