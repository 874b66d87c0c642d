' Builds the result grids and charts for four benchmarking reports: average sale price, efficiency
' measures, financial ratios and cost of production. Event handlers on each tab react to changed
' options and call that tab's GenerateReport routine. That routine asks mobjReports to compute a
' summary list from the tab's selections, then a Display routine rebuilds the grid from that list
' in a single-year or multi-year layout. The generate routines shown here do nothing while
' mblnLoading is set, and dialog handlers set mobjDirtyHelper.IsDirty only when the dialog returns
' OK. Cost of production handlers keep commodity, crop year and quantity in step, using
' mblnRefreshing to silence the year combo while its list is rebuilt.
Partial Class frmBenchmarking
    Inherits frmBase

#Region "Average Sale Price"

    ''' <summary>
    ''' Rebuilds flxResultsASP as three columns (account ID, description, amount) for the year of
    ''' txtEndDateASP, one row per entry in mobjReports.lstASPSummary.
    ''' </summary>
    Private Sub DisplayAverageSalePriceCurrentYear()

        ' Redraw stays off through the reset, column setup and row filling, and is switched back
        ' on at the end, so the grid repaints once instead of after every change.
        flxResultsASP.agxRedrawOff()
        flxResultsASP.agxReset()
        flxResultsASP.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 10, True)
        flxResultsASP.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 40, True)
        flxResultsASP.agxAddCol(agxFlexGridBenchmarking.meStyle.iStringRight, 50, True)

        mstrCurrentReportTitle = utlMsg.GetString(utlMsgBase.frmBenchmarking.lblMenuASP, "", "", "")
        flxResultsASP.agxAddRowTitle(mstrCurrentReportTitle)

        Dim strGridHeader As String
        ' The header is one comma-separated field per column, so it needs exactly three fields for
        ' the three columns added above; the third field is the end date's year, e.g. 2023.
        strGridHeader = utlMsg.GetString(utlMsgBase.Reports.RptAccount, "", "", "") & "," & utlMsg.GetString(utlMsgBase.Reports.RptAccount, "", "", "") & "," & txtEndDateASP.AEValue.Year

        flxResultsASP.agxAddRowHeader(strGridHeader)

        For Each objLAFR As clsLinqBenchmarking_ASP In mobjReports.lstASPSummary

            flxResultsASP.agxAddRow()

            flxResultsASP(flxResultsASP.agxLastRow(), 0) = objLAFR.ReportAccountID
            flxResultsASP(flxResultsASP.agxLastRow(), 1) = objLAFR.ReportDescription

            ' Rows whose ClassCode is "P" show a description but no amount.
            If objLAFR.ClassCode = "P" Then
                flxResultsASP(flxResultsASP.agxLastRow(), 2) = String.Empty
            Else
                flxResultsASP(flxResultsASP.agxLastRow(), 2) = objLAFR.AmountStringYear
            End If

        Next

        flxResultsASP.agxRedrawOn()

    End Sub

    ''' <summary>
    ''' Multi-year variant: intYears is the number of year columns after the two fixed ones, and
    ''' strGridHeader is appended straight after the second header field with no separator, so it
    ''' must begin with its own comma and hold one field per year.
    ''' </summary>
    Private Sub DisplayAverageSalePrice5Year(ByVal intYears As Integer, ByVal strGridHeader As String)

        flxResultsASP.agxRedrawOff()
        flxResultsASP.agxReset()
        flxResultsASP.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 10, True)
        flxResultsASP.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 50, True)

        For intYearCounter As Integer = 0 To intYears - 1
            flxResultsASP.agxAddCol(agxFlexGridBenchmarking.meStyle.iStringRight, 20, True)
        Next

        mstrCurrentReportTitle = utlMsg.GetString(utlMsgBase.frmBenchmarking.lblMenuASP, "", "", "")
        flxResultsASP.agxAddRowTitle(mstrCurrentReportTitle)
        flxResultsASP.agxAddRowHeader(utlMsg.GetString(utlMsgBase.Reports.RptAccount, "", "", "") & "," & utlMsg.GetString(utlMsgBase.Reports.RptAccount, "", "", "") & strGridHeader)

        For Each objLAFR As clsLinqBenchmarking_ASP In mobjReports.lstASPSummary

            flxResultsASP.agxAddRow()

            flxResultsASP(flxResultsASP.agxLastRow(), 0) = objLAFR.ReportAccountID
            flxResultsASP(flxResultsASP.agxLastRow(), 1) = objLAFR.ReportDescription

            ' For "P" rows only column 2 is cleared; the remaining year columns are never written
            ' and stay empty.
            If objLAFR.ClassCode = "P" Then
                flxResultsASP(flxResultsASP.agxLastRow(), 2) = String.Empty
            Else
                ' Walks from the oldest year to the current one so the oldest lands leftmost:
                ' column = intYears - 1 - counter + 2. With intYears = 5, counter 4 goes to column
                ' 2 (YearMinus4) and counter 0 to column 6 (Year); with intYears = 3, counter 2
                ' goes to column 2 (YearMinus2). Counters above 4 match no Case and leave their
                ' cell empty.
                For intYearCounter As Integer = intYears - 1 To 0 Step -1
                    Select Case intYearCounter
                        Case 4
                            flxResultsASP(flxResultsASP.agxLastRow(), intYears - 1 - intYearCounter + 2) = objLAFR.AmountStringYearMinus4
                        Case 3
                            flxResultsASP(flxResultsASP.agxLastRow(), intYears - 1 - intYearCounter + 2) = objLAFR.AmountStringYearMinus3
                        Case 2
                            flxResultsASP(flxResultsASP.agxLastRow(), intYears - 1 - intYearCounter + 2) = objLAFR.AmountStringYearMinus2
                        Case 1
                            flxResultsASP(flxResultsASP.agxLastRow(), intYears - 1 - intYearCounter + 2) = objLAFR.AmountStringYearMinus1
                        Case 0
                            flxResultsASP(flxResultsASP.agxLastRow(), intYears - 1 - intYearCounter + 2) = objLAFR.AmountStringYear
                    End Select
                Next
            End If

        Next

        flxResultsASP.agxRedrawOn()

    End Sub
#End Region

#Region "Efficiency Measures"

    ''' <summary>
    ''' Opens the expense category editor on mlstExpenseCategoriesEM and
    ''' mlstExpenseCategoryAccountsEM plus the available expense accounts; the report is marked
    ''' dirty and regenerated only when the dialog returns OK.
    ''' </summary>
    Private Sub lnkExpensesEM_Click(sender As Object, e As EventArgs) Handles lnkExpensesEM.Click

        Dim frmExpenses As New frmBenchmarkingExpense
        frmExpenses.InitializeForm(mlstExpenseCategoriesEM, mlstExpenseCategoryAccountsEM, mobjReports.GetExpenseAccounts, utlMsg.GetString(utlMsgBase.Reports.RptExpenses, String.Empty, String.Empty, String.Empty))

        If frmExpenses.ShowDialog = DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportEM()
        End If

    End Sub

    Private Sub lnkEnterprisesEM_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkEnterprisesEM.LinkClicked

        SelectEnterprisesEM()

    End Sub

    ''' <summary>
    ''' EnableForm runs before regeneration so the form state follows the new checkbox value;
    ''' GenerateReportEM then picks the one- or five-year display from the same checkbox.
    ''' </summary>
    Private Sub chkShowFiveYearEM_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowFiveYearEM.CheckedChanged

        EnableForm()
        GenerateReportEM()

    End Sub

    ''' <summary>
    ''' One handler serves both the cash and accrual option buttons; GenerateReportEM reads only
    ''' optMethodCashEM.Checked, so accrual is simply "cash not checked".
    ''' </summary>
    Private Sub CashAccrualDirtyEM(sender As System.Object, e As System.EventArgs) Handles optMethodCashEM.Click, optMethodAccrualEM.Click

        GenerateReportEM()

    End Sub

    Private Sub chkShowChartEM_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowChartEM.CheckedChanged

        GenerateReportEM()

    End Sub

    Private Sub cboYearEM_AEModified(sender As Object, e As EventArgs) Handles cboYearEM.AEModified

        GenerateReportEM()

    End Sub

    ''' <summary>
    ''' Lets the user edit mlstEnterpriseEM in a multi-select dialog; as with the expense link,
    ''' dirty flag and regeneration happen only on OK.
    ''' </summary>
    Private Sub SelectEnterprisesEM()

        Dim frmEnterprisesSelect As frmEnterpriseSelectMulti

        frmEnterprisesSelect = New frmEnterpriseSelectMulti
        frmEnterprisesSelect.InitializeForm(mlstEnterpriseEM, -1)

        If frmEnterprisesSelect.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportEM()
        End If

    End Sub

    ''' <summary>
    ''' Does nothing while mblnLoading is set, so handlers fired during form setup do not compute
    ''' reports. blnCreateReport defaults to False for the interactive refreshes above and is passed
    ''' through unchanged to GenEfficiencyMeasures. The display routine is chosen by the same
    ''' five-year checkbox passed to the computation, keeping the summary list and the layout
    ''' consistent.
    ''' </summary>
    Private Sub GenerateReportEM(Optional ByVal blnCreateReport As Boolean = False)

        If mblnLoading = False Then
            Cursor.Current = Cursors.WaitCursor
            mobjReports.GenEfficiencyMeasures(optMethodCashEM.Checked, cboYearEM.AEValue, mlstExpenseCategoryAccountsEM, mlstEnterpriseEM, mdicEnterpriseSplitsPUC, mlstExpenseCategoriesEM, chkShowFiveYearEM.Checked, blnCreateReport)

            If chkShowFiveYearEM.Checked Then
                DisplayEfficiencyMeasures5Year()
            Else
                DisplayEfficiencyMeasures()
            End If

            ' mblnEMGenerated and the cursor reset are only reached after both the computation and
            ' the display complete without an exception.
            mblnEMGenerated = True
            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Single-year layout of seven columns: colour swatch, category, expense, "/", income, "=",
    ''' ratio, so each row reads as an equation such as 500 / 2,000 = 25%.
    ''' </summary>
    Private Sub DisplayEfficiencyMeasures()

        flxResultsEM.agxRedrawOff()
        flxResultsEM.agxReset()
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 5, True)
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 35, True)
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 20, True)
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iStringRight, 6, True)
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iCurrency, 20, True)
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iStringRight, 6, True)
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iPercent, 25, True)

        mstrCurrentReportTitle = utlMsg.GetString(utlMsgBase.Reports.RptEfficiencyMeasuresReport, "", "", "")
        flxResultsEM.agxAddRowTitle(mstrCurrentReportTitle)

        ' The doubled commas leave the header blank over the "/" and "=" operator columns, keeping
        ' the seven header fields aligned with the seven columns.
        flxResultsEM.agxAddRowHeader(
            utlMsg.GetString(utlMsgBase.Reports.RptTotal, "", "", "") & "," &
            utlMsg.GetString(utlMsgBase.Reports.RptTotal, "", "", "") & "," &
            utlMsg.GetString(utlMsgBase.Reports.RptExpense1, "", "", "") & ",," &
            utlMsg.GetString(utlMsgBase.Reports.RptIncome, "", "", "") & ",," &
            utlMsg.GetString(utlMsgBase.Reports.RptRatio, "", "", ""))

        For Each objBE As clsLinqBenchmarking_EM In mobjReports.lstEMSummary

            flxResultsEM.agxAddRow()
            ' Column 0 holds no text; it only gets the row's back colour from objBE.Colour.
            flxResultsEM.agxSetCellBackColorBold(flxResultsEM.agxLastRow(), 0, objBE.Colour)
            flxResultsEM(flxResultsEM.agxLastRow(), 1) = objBE.Category
            flxResultsEM(flxResultsEM.agxLastRow(), 2) = objBE.Expense
            flxResultsEM(flxResultsEM.agxLastRow(), 3) = "/"
            flxResultsEM(flxResultsEM.agxLastRow(), 4) = objBE.Income
            flxResultsEM(flxResultsEM.agxLastRow(), 5) = "="
            flxResultsEM(flxResultsEM.agxLastRow(), 6) = objBE.Ratio

        Next

        flxResultsEM.agxRedrawOn()

        ' The pie chart is set up and shown only when chkShowChartEM is checked; otherwise the
        ' chart control is hidden.
        If chkShowChartEM.Checked Then
            mobjReports.SetupEfficiencyMeasuresPieChart(chtResultsEM)
            chtResultsEM.Visible = True
        Else
            chtResultsEM.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Five-year layout: a category column plus one percent column per year. Only indexes 3, 5, 7,
    ''' 9 and 11 of the colour array are used, so it needs at least 12 entries.
    ''' </summary>
    Private Sub DisplayEfficiencyMeasures5Year()

        Dim intColours() As Integer = mgrGXReports.GetColours(14)
        Dim intTotalYears As Integer = 0
        Dim objLinq As clsLinqBenchmarking_EM = New clsLinqBenchmarking_EM
        If mobjReports.lstEMSummary IsNot Nothing AndAlso mobjReports.lstEMSummary.Count > 0 Then
            objLinq = mobjReports.lstEMSummary(0)
            ' TotalYears and GridHeader are read from the first summary row and used for every
            ' row. When the list is Nothing or empty, intTotalYears stays 0 and one year column is still
            ' added.
            intTotalYears = objLinq.TotalYears - 1
        End If

        flxResultsEM.agxRedrawOff()
        flxResultsEM.agxReset()
        flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 40, True)

        ' Runs 0 To intTotalYears, giving TotalYears columns in all; for TotalYears = 5,
        ' intTotalYears = 4 and columns 1 to 5 are added.
        For intYearCounter As Integer = 0 To intTotalYears
            flxResultsEM.agxAddCol(agxFlexGridBenchmarking.meStyle.iPercent, 14, True)
        Next

        mstrCurrentReportTitle = utlMsg.GetString(utlMsgBase.Reports.RptEfficiencyMeasuresReport, "", "", "")
        flxResultsEM.agxAddRowTitle(mstrCurrentReportTitle)

        flxResultsEM.agxAddRowHeader(
            utlMsg.GetString(utlMsgBase.Reports.RptTotal, "", "", "") &
            objLinq.GridHeader)

        Dim intIndexColumn As Integer
        ' Colours the header cells, since agxLastRow is still the header row here. Column =
        ' intTotalYears - counter + 1: with intTotalYears = 4, counter 4 gives column 1 with
        ' intColours(3) and counter 0 gives column 5 with intColours(11). With intTotalYears = 2,
        ' counter 2 gives column 1 with intColours(7), so the current year always gets
        ' intColours(11).
        For intYearCounter As Integer = intTotalYears To 0 Step -1
            intIndexColumn = intTotalYears - intYearCounter + 1
            Select Case intYearCounter
                Case 4
                    flxResultsEM.agxSetCellBackColorBold(flxResultsEM.agxLastRow(), intIndexColumn, intColours(3))
                Case 3
                    flxResultsEM.agxSetCellBackColorBold(flxResultsEM.agxLastRow(), intIndexColumn, intColours(5))
                Case 2
                    flxResultsEM.agxSetCellBackColorBold(flxResultsEM.agxLastRow(), intIndexColumn, intColours(7))
                Case 1
                    flxResultsEM.agxSetCellBackColorBold(flxResultsEM.agxLastRow(), intIndexColumn, intColours(9))
                Case 0
                    flxResultsEM.agxSetCellBackColorBold(flxResultsEM.agxLastRow(), intIndexColumn, intColours(11))
            End Select
        Next

        For Each objBE As clsLinqBenchmarking_EM In mobjReports.lstEMSummary

            flxResultsEM.agxAddRow()
            flxResultsEM(flxResultsEM.agxLastRow(), 0) = objBE.Category

            ' Uses the same counter-to-column mapping as the header loop, so each Ratio value sits
            ' under its coloured year heading; RatioMinus4 is the leftmost and Ratio the
            ' rightmost.
            For intYearCounter As Integer = intTotalYears To 0 Step -1
                intIndexColumn = intTotalYears - intYearCounter + 1
                Select Case intYearCounter
                    Case 4
                        flxResultsEM(flxResultsEM.agxLastRow(), intIndexColumn) = objBE.RatioMinus4
                    Case 3
                        flxResultsEM(flxResultsEM.agxLastRow(), intIndexColumn) = objBE.RatioMinus3
                    Case 2
                        flxResultsEM(flxResultsEM.agxLastRow(), intIndexColumn) = objBE.RatioMinus2
                    Case 1
                        flxResultsEM(flxResultsEM.agxLastRow(), intIndexColumn) = objBE.RatioMinus1
                    Case 0
                        flxResultsEM(flxResultsEM.agxLastRow(), intIndexColumn) = objBE.Ratio
                End Select
            Next
        Next

        flxResultsEM.agxRedrawOn()

        ' In five-year mode the bar chart is always set up and shown, whatever chkShowChartEM
        ' says; it receives intTotalYears, which is the year count minus one.
        mobjReports.SetupEfficiencyMeasuresBarChart(chtResultsEM, intTotalYears)
        chtResultsEM.Visible = True

    End Sub

#End Region

#Region "Financial Ratios"

    Private Sub chkShowFiveYearFR_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowFiveYearFR.CheckedChanged

        EnableForm()
        GenerateReportFR()

    End Sub

    ''' <summary>
    ''' Each of the three account links edits one of the FR account lists through
    ''' frmAccountSelectMulti, passing a list type that matches that list; the report is marked
    ''' dirty and regenerated only on OK.
    ''' </summary>
    Private Sub lnkCurrentAssetsFR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCurrentAssetsFR.LinkClicked

        Dim frmAccounts As frmAccountSelectMulti

        frmAccounts = New frmAccountSelectMulti
        frmAccounts.InitializeForm(mlstCurrentAssetsFR, mgrGXStatic.genmAccountListType.FinancialRatiosCurrentAssets)

        If frmAccounts.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportFR()
        End If

    End Sub

    Private Sub lnkCurrentLiabilitiesFR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCurrentLiabilitiesFR.LinkClicked

        Dim frmAccounts As frmAccountSelectMulti

        frmAccounts = New frmAccountSelectMulti
        frmAccounts.InitializeForm(mlstCurrentLiabilitiesFR, mgrGXStatic.genmAccountListType.FinancialRatiosCurrentLiabilities)

        If frmAccounts.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportFR()
        End If

    End Sub

    Private Sub lnkCashEquivalentFR_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCashEquivalentsFR.LinkClicked

        Dim frmAccounts As frmAccountSelectMulti

        frmAccounts = New frmAccountSelectMulti
        frmAccounts.InitializeForm(mlstCashEquivalentsFR, mgrGXStatic.genmAccountListType.FinancialRatiosCashEquivalents)

        If frmAccounts.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportFR()
        End If

    End Sub

    ''' <summary>
    ''' Gated on mobjDirtyTemp rather than mobjDirtyHelper, so a modification event that leaves
    ''' mobjDirtyTemp clear does not regenerate the report.
    ''' </summary>
    Private Sub txtEndDateFR_AEModified(sender As Object, e As EventArgs) Handles txtEndDateFR.AEModified

        If mobjDirtyTemp.IsDirty Then GenerateReportFR()

    End Sub

    ''' <summary>
    ''' Book and fair market value share one handler; only optBookValueFR.Checked reaches
    ''' GenFinancialRatios, and EnableForm runs first as with the five-year checkbox.
    ''' </summary>
    Private Sub BookFairDirty(sender As Object, e As EventArgs) Handles optFairMarketValueFR.Click, optBookValueFR.Click

        EnableForm()
        GenerateReportFR()

    End Sub

    Private Sub CashAccrualDirty(sender As Object, e As EventArgs) Handles optMethodCashFR.Click, optMethodAccrualFR.Click

        GenerateReportFR()

    End Sub

    ''' <summary>
    ''' The reporting period runs from the start of the fiscal year containing the end date to the
    ''' end date itself. intTotalYears and strGridHeaderTitle are passed to GenFinancialRatios and
    ''' then handed on to DisplayFinancialRatios5Year, so the five-year layout uses whatever they
    ''' hold after that call (0 and empty if left untouched).
    ''' </summary>
    Private Sub GenerateReportFR(Optional ByVal blnCreateReport As Boolean = False)

        If mblnLoading = False Then
            Dim dtStartDateFR As Date
            Dim dtEndDateFR As Date
            Dim intTotalYears As Integer

            dtEndDateFR = txtEndDateFR.AEValue
            dtStartDateFR = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtEndDateFR).FiscalYearBegin

            Cursor.Current = Cursors.WaitCursor

            Dim strGridHeaderTitle As String
            strGridHeaderTitle = String.Empty

            mobjReports.GenFinancialRatios(optMethodCashFR.Checked, optBookValueFR.Checked, dtStartDateFR, dtEndDateFR, mlstCurrentAssetsFR, mlstCurrentLiabilitiesFR, mlstCashEquivalentsFR, chkShowFiveYearFR.Checked, blnCreateReport, intTotalYears, strGridHeaderTitle)

            If chkShowFiveYearFR.Checked Then
                DisplayFinancialRatios5Year(intTotalYears, strGridHeaderTitle)
            Else
                DisplayFinancialRatios()
            End If

            mblnFRGenerated = True
            Cursor.Current = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' For each ratio it adds four rows: a header, a description row, an image row and a blank
    ''' spacer. pnlRatio is reused for every ratio, so its labels must be filled before DrawToBitmap
    ''' captures it; drawing first would show the previous ratio's figures.
    ''' </summary>
    Private Sub DisplayFinancialRatios()

        Dim bmp As Bitmap = Nothing

        flxResultsFR.agxRedrawOff()
        flxResultsFR.agxReset()
        flxResultsFR.agxAlternateOff()
        pnlRatio.Width = 1900 'Display full width of screen on grid

        ' Column 0 has width 0; it carries a "Y" marker on each description row.
        flxResultsFR.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 0, False)
        flxResultsFR.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 100, True)

        mstrCurrentReportTitle = utlMsg.GetString(utlMsgBase.Reports.RptFinancialRatiosReport, "", "", "")
        flxResultsFR.agxAddRowTitle(mstrCurrentReportTitle)
        flxResultsFR.agxSetCellBackColorBold(flxResultsFR.agxLastRow(), 1, Color.FromArgb(230, 230, 230).ToArgb())

        For Each objFR As clsLinqBenchmarking_FR In mobjReports.lstFRSummary

            flxResultsFR.agxAddRowHeader(objFR.RatioName & " - " & objFR.RatioCategory)
            flxResultsFR.agxAddRow()

            flxResultsFR(flxResultsFR.agxLastRow(), 0) = "Y"
            flxResultsFR(flxResultsFR.agxLastRow(), 1) = objFR.RatioDescription

            lblRatioLabelFR.Text = objFR.RatioName
            lblNumeratorLabelFR.Text = objFR.NumeratorDescription
            ' Positive amounts show grouping and two decimals and negatives go in parentheses
            ' without a minus: -1234.5 becomes "(1,234.50)". Because every digit is "#", zero
            ' renders as ".00".
            lblNumeratorFR.Text = objFR.Numerator.ToString("##,###,###.00;(##,###,###.00)")
            lblDenominatorLabelFR.Text = objFR.DenominatorDescription
            lblDenominatorFR.Text = objFR.Denominator.ToString("##,###,###.00;(##,###,###.00)")
            ' Ratio is shown with four fixed decimals, e.g. 1.5 becomes "1.5000".
            lblRatioFR.Text = objFR.Ratio.ToString("0.0000")

            flxResultsFR.agxAddRow()
            ' A new bitmap the size of the panel is made for each ratio, and the row height is set
            ' to the panel height so the whole image fits in its row.
            bmp = New Bitmap(pnlRatio.Width, pnlRatio.Height)
            pnlRatio.DrawToBitmap(bmp, New Rectangle(0, 0, pnlRatio.Width, pnlRatio.Height))
            flxResultsFR.Rows(flxResultsFR.agxLastRow).Height = pnlRatio.Height
            flxResultsFR.SetCellImage(flxResultsFR.agxLastRow(), 1, bmp)

            flxResultsFR.agxAddRow()

        Next
        flxResultsFR.agxAutoSize()
        flxResultsFR.agxRedrawOn()

        ' The financial ratio chart is not used in the single-year layout.
        chtResultsFR.Visible = False

    End Sub

    ''' <summary>
    ''' Here intYears is the highest years-back offset, not a column count: the loop 0 To intYears
    ''' adds intYears + 1 ratio columns. strGridHeader follows the "ratio name" header text
    ''' directly, so it must begin with a comma.
    ''' </summary>
    Private Sub DisplayFinancialRatios5Year(ByVal intYears As Integer, ByVal strGridHeader As String)

        Dim intColours() As Integer = mgrGXReports.GetColours(14)
        Dim intIndexColumn As Integer
        Dim strUnit As String = String.Empty

        flxResultsFR.agxRedrawOff()
        flxResultsFR.agxReset()

        flxResultsFR.agxAddCol(agxFlexGridBenchmarking.meStyle.iString, 40, True)

        For intYearCounter As Integer = 0 To intYears
            flxResultsFR.agxAddCol(agxFlexGridBenchmarking.meStyle.iRatio, 14, True)
        Next

        mstrCurrentReportTitle = utlMsg.GetString(utlMsgBase.Reports.RptFinancialRatiosReport, "", "", "")
        flxResultsFR.agxAddRowTitle(mstrCurrentReportTitle)

        flxResultsFR.agxAddRowHeader(utlMsg.GetString(utlMsgBase.frmBenchmarking.RatioName, "", "", "") & strGridHeader)

        ' Same oldest-first mapping as the efficiency measures grid, but with even colour indexes:
        ' with intYears = 4, offset 4 gives column 1 with intColours(2) and offset 0 gives column
        ' 5 with intColours(10).
        For YearsBack As Integer = intYears To 0 Step -1
            intIndexColumn = intYears - YearsBack + 1
            Select Case YearsBack
                Case 4
                    flxResultsFR.agxSetCellBackColorBold(flxResultsFR.agxLastRow(), intIndexColumn, intColours(2))
                Case 3
                    flxResultsFR.agxSetCellBackColorBold(flxResultsFR.agxLastRow(), intIndexColumn, intColours(4))
                Case 2
                    flxResultsFR.agxSetCellBackColorBold(flxResultsFR.agxLastRow(), intIndexColumn, intColours(6))
                Case 1
                    flxResultsFR.agxSetCellBackColorBold(flxResultsFR.agxLastRow(), intIndexColumn, intColours(8))
                Case 0
                    flxResultsFR.agxSetCellBackColorBold(flxResultsFR.agxLastRow(), intIndexColumn, intColours(10))
            End Select
        Next

        For Each objFR As clsLinqBenchmarking_FR In mobjReports.lstFRSummary

            flxResultsFR.agxAddRow()
            flxResultsFR(flxResultsFR.agxLastRow(), 0) = objFR.RatioName & " - " & objFR.RatioCategory

            For YearsBack As Integer = intYears To 0 Step -1
                intIndexColumn = intYears - YearsBack + 1
                Select Case YearsBack
                    Case 4
                        flxResultsFR(flxResultsFR.agxLastRow(), intIndexColumn) = objFR.RatioMinus4
                    Case 3
                        flxResultsFR(flxResultsFR.agxLastRow(), intIndexColumn) = objFR.RatioMinus3
                    Case 2
                        flxResultsFR(flxResultsFR.agxLastRow(), intIndexColumn) = objFR.RatioMinus2
                    Case 1
                        flxResultsFR(flxResultsFR.agxLastRow(), intIndexColumn) = objFR.RatioMinus1
                    Case 0
                        flxResultsFR(flxResultsFR.agxLastRow(), intIndexColumn) = objFR.Ratio
                End Select

            Next
        Next

        flxResultsFR.agxRedrawOn()

        ' Unlike the efficiency measures chart, this one is made visible before
        ' SetupFinancialRatiosBarChart fills it.
        chtResultsFR.Visible = True
        mobjReports.SetupFinancialRatiosBarChart(chtResultsFR, intYears)
    End Sub

#End Region

#Region "Cost of Production"

    ''' <summary>
    ''' The quantity is reloaded for the newly chosen commodity before the report is regenerated, so
    ''' the report uses that commodity's quantity rather than the previous one.
    ''' </summary>
    Private Sub cboCommodityCOP_AEModified(sender As Object, e As EventArgs) Handles cboCommodityCOP.AEModified

        SetQuantityCOP()
        GenerateReportCOP()

    End Sub

    Private Sub cboYearCOP_AEModified(sender As Object, e As EventArgs) Handles cboYearCOP.AEModified

        ' RefreshCropYearCOP sets mblnRefreshing while it rebuilds and reselects the year list, so
        ' changes made during that rebuild skip this handler; RefreshAfterEditCOP calls
        ' SetQuantityCOP and GenerateReportCOP itself afterwards.
        If mblnRefreshing Then Exit Sub

        'selected year has changed so update qty and generate the report
        SetQuantityCOP()
        GenerateReportCOP()

    End Sub

    Private Sub ctxtQuantityCOP_Leave(sender As Object, e As EventArgs) Handles ctxtQuantityCOP.Leave

        ' Commits the typed text into the control's value before the dirty check, so leaving the
        ' field uses the quantity just typed.
        CType(sender, C1.Win.C1Input.C1NumericEdit).UpdateValueWithCurrentText()
        If mobjDirtyTemp.IsDirty Then GenerateReportCOP()

    End Sub

    Private Sub ctxtQuantityCOP_KeyPress(sender As Object, e As KeyPressEventArgs) Handles ctxtQuantityCOP.KeyPress

        'Need to process Enter key since it changes focus
        If e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Enter) And mobjDirtyTemp.IsDirty Then GenerateReportCOP()

    End Sub

    Private Sub ctxtQuantityCOP_Validated(sender As Object, e As EventArgs) Handles ctxtQuantityCOP.Validated

        ' An empty or zero quantity is replaced by 1, so after validation the quantity is never
        ' blank or 0; e.g. typing 0 leaves 1. Negative values are kept.
        If ctxtQuantityCOP.ValueIsDbNull Then ctxtQuantityCOP.Value = 1

        If Val(ctxtQuantityCOP.Value) = 0.0# Then
            ctxtQuantityCOP.Value = 1
        End If

    End Sub

    ''' <summary>
    ''' Unlike the EM and FR five-year checkboxes, this one regenerates without calling EnableForm.
    ''' </summary>
    Private Sub chkShowFiveYearCOP_CheckedChanged(sender As Object, e As EventArgs) Handles chkShowFiveYearCOP.CheckedChanged

        GenerateReportCOP()

    End Sub

    ''' <summary>
    ''' If the commodity list form cannot initialise, the error is shown and nothing is refreshed.
    ''' Otherwise the screen is refreshed however the dialog was closed, because the list may have
    ''' been edited.
    ''' </summary>
    Private Sub lnkCommoditiesCOP_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkCommoditiesCOP.LinkClicked

        Dim frmCommodities As New frmCommodityList

        If frmCommodities.InitializeForm = False Then
            glbError.ShowError()
            Exit Sub
        End If

        frmCommodities.ShowDialog()
        RefreshAfterEditCOP()

    End Sub

    Private Sub lnkTransactionsCOP_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkTransactionsCOP.LinkClicked

        Dim frmCommodityDetail As New frmCommodityDetailEdit

        If frmCommodityDetail.InitializeForm = False Then
            glbError.ShowError()
            Exit Sub
        End If

        frmCommodityDetail.ShowDialog()
        RefreshAfterEditCOP()

    End Sub

    ''' <summary>
    ''' Passes the same expense category fields that lnkExpensesEM_Click uses, so the cost of
    ''' production and efficiency measures tabs share one set of expense categories.
    ''' </summary>
    Private Sub lnkExpensesCOP_Click(sender As Object, e As EventArgs) Handles lnkExpensesCOP.Click

        Dim frmExpenses As New frmBenchmarkingExpense
        frmExpenses.InitializeForm(mlstExpenseCategoriesEM, mlstExpenseCategoryAccountsEM, mobjReports.GetExpenseAccounts, utlMsg.GetString(utlMsgBase.Reports.RptExpenses, String.Empty, String.Empty, String.Empty))

        If frmExpenses.ShowDialog = DialogResult.OK Then
            mobjDirtyHelper.IsDirty = True
            GenerateReportCOP()
        End If

    End Sub

    ''' <summary>
    ''' The order matters: years and commodities are rebuilt first, SetQuantityCOP then reads both
    ''' new selections, and only then is the report generated.
    ''' </summary>
    Private Sub RefreshAfterEditCOP()

        'commodities or the quantity either have changed or may have changed so refresh entire screen
        RefreshCropYearCOP()
        RefreshCommoditiesCOP()
        SetQuantityCOP()
        GenerateReportCOP()

    End Sub

    ''' <summary>
    ''' Rebuilds the crop year list while keeping the current selection if it still exists. A saved
    ''' value of 0 counts as no selection. When the list comes back empty, a default list built from
    ''' the current fiscal year is loaded instead.
    ''' </summary>
    Private Sub RefreshCropYearCOP()

        Dim intSelectedCropYear As Integer
        Dim blnIsDirty As Boolean

        mblnRefreshing = True
        intSelectedCropYear = cboYearCOP.AEValue
        blnIsDirty = mobjDirtyHelper.IsDirty
        cboYearCOP.AESetup(mgrGXCommodities.GetCropYearsAsListItems)

        'check for empty crop years, in which case add a default to the list
        If cboYearCOP.AECount = 0 Then
            cboYearCOP.AESetup(mgrGXCommodities.GetDefaultCropYearsAsListItem(mgrGXBusinessInformation.Settings.CurrentFiscalYearID))
        End If

        'select the year if it has not changed otherwise the first year
        If intSelectedCropYear <> 0 AndAlso cboYearCOP.AEContainsValue(intSelectedCropYear) Then
            cboYearCOP.AEValue = intSelectedCropYear
            ' Reselecting the same year restores the dirty flag saved earlier, so a refresh with
            ' no real change does not leave the report dirty; when the first year is selected
            ' instead, the flag is not restored.
            mobjDirtyHelper.IsDirty = blnIsDirty
        Else
            If cboYearCOP.AECount > 0 Then
                cboYearCOP.AESelectFirst()
            End If
        End If

        mblnRefreshing = False

    End Sub

    ''' <summary>
    ''' Same keep-or-select-first pattern as the crop years, with an empty ID meaning no previous
    ''' selection; if the rebuilt list is empty, nothing is selected.
    ''' </summary>
    Private Sub RefreshCommoditiesCOP()

        'Commodities can be renamed but previous selection is unknown as renaming may just be new name
        Dim strSelectedCommodityID As String
        Dim blnIsDirty As Boolean

        strSelectedCommodityID = cboCommodityCOP.AEValue
        blnIsDirty = mobjDirtyHelper.IsDirty
        cboCommodityCOP.AESetup(mgrGXCommodities.GetCommoditiesAsListItems)

        'select the commodity if it has not changed otherwise the first commodity
        If strSelectedCommodityID <> String.Empty AndAlso cboCommodityCOP.AEContainsValue(strSelectedCommodityID) Then
            cboCommodityCOP.AEValue = strSelectedCommodityID
            mobjDirtyHelper.IsDirty = blnIsDirty
        ElseIf cboCommodityCOP.AECount > 0 Then
            cboCommodityCOP.AESelectFirst()
        End If

    End Sub

    ''' <summary>
    ''' With no commodity the quantity is 1 and the unit label is blank; otherwise it loads the
    ''' stored quantity for the selected commodity and crop year plus that commodity's quantity
    ''' label.
    ''' </summary>
    Private Sub SetQuantityCOP()

        Dim strSelectedCommodityID As String

        strSelectedCommodityID = cboCommodityCOP.AEValue
        If strSelectedCommodityID = String.Empty Then
            ctxtQuantityCOP.agxValue = 1
            lblQuantityLabelCOP.Text = ""
        Else
            'set the quantity for the commodity/year or 1
            ctxtQuantityCOP.agxValue = mgrGXCommoditiesProduction.GetCommodityQuantity(strSelectedCommodityID, cboYearCOP.AEValue)
            lblQuantityLabelCOP.Text = mgrGXCommodities.GetByKey(strSelectedCommodityID).QuantityLabel
        End If

        ' A stored quantity of 0 is shown as 1, matching the rule applied when the user validates
        ' the field.
        If ctxtQuantityCOP.agxValue = 0 Then
            ctxtQuantityCOP.agxValue = 1
        End If

    End Sub

#End Region

End Class
