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
        Using tmr As New Timer With {.Interval = 50}
            AddHandler tmr.Tick, Sub()
                                     For Each frmPreview In Application.OpenForms.OfType(Of PrintPreviewDialog)().Where(Function(f) f.Visible).ToList()
                                         frmPreview.Refresh()   ' the pages are shown, then the toolbar's Print is pressed
                                         Dim bar = frmPreview.Controls.OfType(Of ToolBar)().First()
                                         GetType(ToolBar).GetMethod("OnButtonClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(bar, {New ToolBarButtonClickEventArgs(bar.Buttons(0))})
                                         frmPreview.Close()
                                     Next
                                 End Sub
            tmr.Start()
            Assert.Contains("Machinery Repairs", PrintedPdf.TextOf(Sub() CType(frm.flxReportControl.MainView, agxXtraGridRptView).agxPrint()))
        End Using
    End Sub

End Class
