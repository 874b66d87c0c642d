''' <summary>
''' Reports of the Report Console and the Setup menu: the five-year cash flow (grid), the cover page,
''' the account references; over a 1,000.00 sale and 250.00 of fuel in 2025.
''' </summary>
Public Class ConsoleReportTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub New()
        Journal(#3/1/2025#, "101000", "401000", 1000D)
        Journal(#4/1/2025#, "506000", "101000", 250D)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub CashFlowShowsTheYearsIncomeAndExpense()
        For Each objSection In {("401000", "C"), ("506000", "M")}   ' the sections the cash flow setup gives them
            Dim objAccount = mgrGXAccounts.GetAccountByAccountNumber(CInt(objSection.Item1))
            objAccount.CashFlowSections = objSection.Item2
            Assert.True(mgrGXAccounts.UpdateAccount(objAccount), glbError.ErrorMessage)
        Next
        Dim dlg As New frmCashFlow5YearRptDlg
        Assert.True(dlg.InitializeForm())
        Assert.True(dlg.GenerateGrid(), glbError.ErrorMessage)
        Dim str = GridText(dlg)
        Assert.Contains("Total Income" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "1000", str)   ' 2025 is the last column
        Assert.EndsWith(vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "0" & vbTab & "750" & vbTab, str)             ' net cash flow
    End Sub

    <Fact>
    Public Sub CoverPageCarriesTheTitleAndName()
        Dim dlg As New frmCoverPageRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.txtTitle.Text = "Year End 2025"
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.StartsWith("Year End 2025" & vbLf & "Test Farm", PaperText(dlg))
    End Sub

    <Fact>
    Public Sub AccountReferencesListTheMandatoryAccounts()
        Dim dlg As New frmAccountReferenceRptDlg
        Assert.True(dlg.InitializeForm())
        dlg.chkMandatory.Checked = True
        Assert.True(dlg.Generate(), glbError.ErrorMessage)
        Assert.Contains("5060-00" & vbLf & "Fuel", PaperText(dlg))
    End Sub

    ''' <summary>
    ''' The transaction journal grid grouped on the GST remittance prints its group rows when the first
    ''' entry of a group has no remittance number (a list that leaves the number unset).
    ''' </summary>
    <Fact>
    Public Sub TransactionGridGroupedOnGstRemittancePrintsEntriesWithoutANumber()
        Dim objFilter As New clsReportTransactionFilter
        objFilter.FilterByDate(#1/1/2025#, #12/31/2025#)
        Dim lst As List(Of clsLinqTransaction) = utlRptLinq.GetReportData_Transaction(objFilter, True)
        lst.ForEach(Sub(t) t.GSTRemittanceNo = Nothing)
        Using frm As frmReportGrid2 = utlRptGrids.FillGridTransactions(lst)
            Dim flx As agxXtraGridRptView = CType(frm.flxReportControl.MainView, agxXtraGridRptView)
            flx.agxGroupOn(flx.Columns.Cast(Of agxXtraGridRptView.ReportColumn)().First(Function(c) c.FieldName = "GSTRemittanceNo"))
            Assert.Contains("1,000.00", PrintedPdf.TextOfPreviewPrint(Sub() flx.agxPrint()))
        End Using
    End Sub

End Class
