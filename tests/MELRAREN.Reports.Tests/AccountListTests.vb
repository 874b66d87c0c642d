''' <summary>
''' The account listings of the Setup menu: the chart of accounts (grid).
''' </summary>
Public Class AccountListTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub ChartOfAccountsGridListsTheStarterAccounts()
        Dim dlg As New frmChartOfAccountsRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        Dim str = GridText(dlg)
        Assert.Contains("Grain Sales", str)
        Assert.Contains("Machinery Repairs", str)
    End Sub

    ''' <summary>The grid report's Print shows the printer's pages in a preview, whose Print puts them on the printer.</summary>
    <Fact>
    Public Sub ChartOfAccountsGridPrintsOnThePrinter()
        Dim dlg As New frmChartOfAccountsRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        Dim frm As frmReportGrid2 = GetType(agxReportViewer).GetProperty("mfrmReportGrid", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(dlg.ReportViewer)
        Assert.Contains("Machinery Repairs", PrintedPdf.TextOfPreviewPrint(Sub() CType(frm.flxReportControl.MainView, agxXtraGridRptView).agxPrint()))
    End Sub

End Class
