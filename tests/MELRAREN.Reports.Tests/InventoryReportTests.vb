''' <summary>
''' The inventory report: 100 units of grain worth 250.00 brought in as the startup year's
''' opening balance (the opening balances screen's save).
''' </summary>
Public Class InventoryReportTests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets a fresh data file, disposed after the test.
    ''' </summary>
    Private ReadOnly mobjFile As New NewDataFile

    Public Sub New()
        ' The opening balances of the startup year, keyed by account ID.
        Dim dic = mgrGXBalances.GetOpeningBalances(mgrGXFiscalYears.GetStartupFiscalYear)
        dic(Acct("120000")).Balance = 250D
        dic(Acct("120000")).Quantity = 100D
        ' Account 301000 takes the same 250.00 that the grain account gets.
        dic(Acct("301000")).Balance = 250D
        Dim objProcess As New mgrGXTransactionsProcess
        Assert.True(objProcess.ProcessOpeningBalances(dic, "", False, False), glbError.ErrorMessage)
        ' Inserts the header and details that ProcessOpeningBalances built.
        Assert.True(mgrGXTransactions.InsertTransaction(objProcess.GetHeader, objProcess.GetDetails, False), glbError.ErrorMessage)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub InventorySummaryShowsTheUnitsAndValue()
        Dim dlg As New frmInventoryRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.optAccountAll.Checked = True
        dlg.optSummary.Checked = True
        dlg.txtAsAtDate.AEValue = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        ' The unit value comes from 250.00 ÷ 100 = 2.50.
        Assert.Contains("Grain Inventory" & vbLf & "100.000" & vbLf & "bu" & vbLf & "2.50" & vbLf & "250.00", PaperText(dlg))
        ' Detail mode reads the date range as well as the as-at date, so the range is set before
        ' generating again.
        dlg.optDetail.Checked = True
        dlg.ctlDateRange.agxDateFrom = #1/1/2025#
        dlg.ctlDateRange.agxDateTo = #12/31/2025#
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Contains("Total" & vbLf & "100.000" & vbLf & "250.00", PaperText(dlg))
    End Sub

End Class
