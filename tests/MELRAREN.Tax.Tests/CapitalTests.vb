''' <summary>
''' The capital asset schedule, the CCA schedule and the GST audit grid, as
''' their report dialogs generate them, over a tractor (class 8) bought this year by cheque.
''' </summary>
Public Class CapitalTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub New()
        Dim objEight As clsGXCCASchedule = mgrGXCCASchedule.GetDictionaryCCASchedulesAll().Values.First(Function(x) x.ClassNumber = "8")
        Dim objTractor As New clsGXCapitalAssets With {.CCAScheduleID = objEight.CCAScheduleID, .Description = "Tractor",
            .PurchaseDate = #6/1/2025#, .OriginalCost = 10000D, .AdjustedCost = 10000D, .BusinessPercent = 100}
        Assert.True(mgrGXCapitalAssets.InsertCapitalAsset(objTractor), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        Record("W", #6/1/2025#, 154000, 10000D, 500D, 0D, objTractor.CapitalAssetID, "C")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    ''' <summary>The year's CCA setup gives every class its row for the year (the CCA dialog opens it first otherwise).</summary>
    Private Shared Sub SetUpTheYear()
        Using frm As New frmCapitalCostAllowanceSetup
            Assert.True(frm.InitializeForm(mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearID), glbError.ErrorMessage)
            ' Shown and closed as the dialog does, so its resize timer stops with it.
            frm.Show()
            frm.Close()
        End Using
    End Sub

    Private Shared Function Cells(ByVal tbl As DataTable, ByVal ParamArray arrColumns As String()) As String()
        Return tbl.Rows.Cast(Of DataRow).Select(Function(r) String.Join(" ", arrColumns.Select(Function(c) r(c).ToString()))).ToArray()
    End Function

    <Fact>
    Public Sub CapitalAssetScheduleListsTheTractorWithItsPurchase()
        Using dlg As New frmCapitalAssetRptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Assert.Equal({"8 Tractor 1 10000"}, Cells(GridRows(dlg), "ClassNumber", "AssetDescription", "PurchaseAuditNumber", "BusinessPortion"))
        End Using
    End Sub

    ''' <summary>
    ''' Class 8 at the maximum 20%: the 10,000 bought this year takes the half-year rule, so the
    ''' base is 5,000, the claim 1,000 and the closing UCC 9,000.
    ''' </summary>
    <Fact>
    Public Sub CCAScheduleClaimsTheClassRateOnHalfTheYearsPurchase()
        SetUpTheYear()
        Using dlg As New frmCCAScheduleRptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Dim row As DataRow = GridRows(dlg).Rows.Cast(Of DataRow).Single(Function(r) CDec(r("Col1ClassNumberOrAssetDescription")) = 8D)
            Assert.Equal((10000D, 5000D, 20D, 1000D, 9000D), (CDec(row("Col3Purchase")), CDec(row("Col16HalfOf")), CDec(row("Col18RateCCA")), CDec(row("Col19ClaimCCA")), CDec(row("Col20UCCEndOfYear"))))
        End Using
    End Sub

    ''' <summary>
    ''' T2042 with the maximum CCA chosen: the year's class 8 claim (1,000) is the capital cost
    ''' allowance line 9936, and comes off the net income.
    ''' </summary>
    <Fact>
    Public Sub T2042ClaimsTheYearsMaximumCCAOnItsLine()
        SetUpTheYear()
        CodeOtherAccountsForT2042()
        Using dlg As New frmT2042RptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            dlg.optMaximum.Checked = True
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Dim str As String = PaperText(dlg)
            Assert.Contains("9936" & vbLf & "1000", str)
            Assert.Contains("9946" & vbLf & "-1000", str)
        End Using
    End Sub

    <Fact>
    Public Sub GSTAuditListsEachLineOfTheTaxedChequeInTheRange()
        Using dlg As New frmGSTAuditRptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            dlg.ctlDateRange.agxDateFrom = #1/1/2025#
            dlg.ctlDateRange.agxDateTo = #12/31/2025#
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Assert.Equal({"1 Bank  10500", "1 Machinery and Equipment 10000 ", "1 GST Paid 500 "}, Cells(GridRows(dlg), "AuditNo", "AccountName", "Debit", "Credit"))
            ' A range with no taxed lines has nothing to show.
            dlg.ctlDateRange.agxDateTo = #5/31/2025#
            Assert.False(dlg.Generate())
            Assert.Equal(CInt(utlMsgBase.Reports.ErRptNothingtodo), glbError.ErrorCode)
        End Using
    End Sub

End Class
