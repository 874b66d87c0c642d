' Handles the budget form's option controls (fiscal year, visible column, accounting method,
' enterprise filter and date range), the charts, the tree context menu and the reports. Each
' option handler writes its choice into shared settings on clsLinqBudgetLine, such as FiscalYear,
' UseCash, EnterpriseSplits and DateRange, and then refreshes totals. Every handler does nothing
' while mblnLoading is set, so loading the form does not recompute totals. Context menu handlers
' get the tree node and the budget line from the DXMenuItem Tag. clsTreeOpShowHide sets each tree
' node's visibility from its budget line.
Imports AE.DevX.Utils

Imports DevExpress.XtraTreeList.Nodes

Imports DevExpress.Utils.Menu
Imports DevExpress.XtraTreeList.Menu
Imports DevExpress.XtraTreeList.Nodes.Operations
Imports DevExpress.XtraCharts
Imports DevExpress.XtraTreeList

Partial Class frmBudget
    Inherits frmBaseDevX
    Implements IAEForm

    Public Enum menmColType As Integer
        Normal = 0
        Currency = 1
        Percent = 2
    End Enum

    Private Enum menmEditStatus As Integer
        Add = 0
        EditDelete = 1
        Excluded = 2
    End Enum

    Public Enum menmUnboundCols As Integer
        Buttons = 0
    End Enum

#Region "Fiscal Year"

    ''' <summary>
    ''' Stores the selected fiscal year in the shared clsLinqBudgetLine.FiscalYear, then labels the
    ''' twelve month buttons by calendar month counted from the fiscal year's first month. For
    ''' example, with a July start, ckbMonth1 gets the text for 7, ckbMonth6 for 12 and ckbMonth7
    ''' for 1, because AddMonths rolls into the next year.
    ''' </summary>
    Private Sub SetFiscalYear()

        Dim objFY = mgrGXFiscalYears.GetFiscalYears(CStr(cboFiscalYear.EditValue))

        clsLinqBudgetLine.FiscalYear = objFY
        Dim datFiscalYearBegin As Date = clsLinqBudgetLine.FiscalYear.FiscalYearBegin

        ckbMonth1.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.Month))
        ckbMonth2.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(1).Month))
        ckbMonth3.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(2).Month))
        ckbMonth4.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(3).Month))
        ckbMonth5.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(4).Month))
        ckbMonth6.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(5).Month))
        ckbMonth7.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(6).Month))
        ckbMonth8.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(7).Month))
        ckbMonth9.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(8).Month))
        ckbMonth10.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(9).Month))
        ckbMonth11.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(10).Month))
        ckbMonth12.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.MonthButton, CStr(datFiscalYearBegin.AddMonths(11).Month))


        ' A button is enabled only when the fiscal year returns a range for that period with the
        ' GL-dates flag off. Periods or quarters with no range stay disabled.
        EnableMonth(ckbMonth1, objFY, 1)
        EnableMonth(ckbMonth2, objFY, 2)
        EnableMonth(ckbMonth3, objFY, 3)
        EnableMonth(ckbMonth4, objFY, 4)
        EnableMonth(ckbMonth5, objFY, 5)
        EnableMonth(ckbMonth6, objFY, 6)
        EnableMonth(ckbMonth7, objFY, 7)
        EnableMonth(ckbMonth8, objFY, 8)
        EnableMonth(ckbMonth9, objFY, 9)
        EnableMonth(ckbMonth10, objFY, 10)
        EnableMonth(ckbMonth11, objFY, 11)
        EnableMonth(ckbMonth12, objFY, 12)

        EnableQuarter(ckbQuarter1, objFY, 1)
        EnableQuarter(ckbQuarter2, objFY, 2)
        EnableQuarter(ckbQuarter3, objFY, 3)
        EnableQuarter(ckbQuarter4, objFY, 4)
    End Sub

    ''' <summary>
    ''' Enabled exactly when GetRangeForPeriod returns a non-Nothing range for the period.
    ''' </summary>
    Private Sub EnableMonth(ctl As DevExpress.XtraEditors.CheckButton, objFY As clsGXFiscalYears, intPeriod As Integer)

        ctl.Enabled = (objFY.GetRangeForPeriod(intPeriod, False) IsNot Nothing)
    End Sub

    ''' <summary>
    ''' Same rule as EnableMonth, but for quarters 1 to 4 through GetRangeForQuarter.
    ''' </summary>
    Private Sub EnableQuarter(ctl As DevExpress.XtraEditors.CheckButton, objFY As clsGXFiscalYears, intQuarter As Integer)

        ctl.Enabled = (objFY.GetRangeForQuarter(intQuarter, False) IsNot Nothing)
    End Sub

#End Region

#Region "Show Column"

    Private Sub cboShowColumn_EditValueChanged(sender As Object, e As EventArgs) Handles cboShowColumn.EditValueChanged
        ' The guard keeps column visibility from changing while the form is still loading its
        ' settings.
        If Not mblnLoading Then SetShowColumn()
    End Sub

    Private Sub SetShowColumn()
        SetShowColumn(treIncome)
        SetShowColumn(treExpense)
    End Sub

    ''' <summary>
    ''' Reads the columns by position, so both trees must keep the actual column at index 12 and the
    ''' budget column at index 14. A value of 2 shows actual and hides budget, and any other value
    ''' does the reverse, so exactly one of the two is visible.
    ''' </summary>
    Private Sub SetShowColumn(ctl As TreeList)
        Dim colActual = ctl.Columns(12)
        Dim colBudget = ctl.Columns(14)

        Dim blnShowActual As Boolean = CInt(cboShowColumn.EditValue) = 2

        colActual.Visible = blnShowActual
        colBudget.Visible = Not blnShowActual

    End Sub

#End Region

#Region "Accounting Method"

    Private Sub cboAccountingMethod_EditValueChanged(sender As Object, e As EventArgs) Handles cboAccountingMethod.EditValueChanged

        If Not mblnLoading Then
            SetAccountingMethod()
            UpdateTotals()
        End If
    End Sub

    Private Sub SetAccountingMethod()
        clsLinqBudgetLine.UseCash = cboAccountingMethod.EditValue Is "C"
    End Sub

#End Region

#Region "Enterprises"

    ''' <summary>
    ''' Order matters: the shared splits are replaced first, so the show/hide pass and the totals
    ''' both use the new enterprise selection.
    ''' </summary>
    Private Sub cboEnterprises_EditValueChanged(sender As Object, e As EventArgs) Handles cboEnterprises.EditValueChanged
        If Not mblnLoading Then
            SetEnterpriseSplits()
            UpdateShowHide()
            UpdateTotals()
        End If
    End Sub

    Private Sub SetEnterpriseSplits()
        clsLinqBudgetLine.EnterpriseSplits = GetEnterpriseSplits()
    End Sub

    ''' <summary>
    ''' Returns the descriptions of the checked items. It returns Nothing when every item is
    ''' checked, which means no enterprise filter. With 3 items and 2 checked it returns 2 names;
    ''' with all 3 checked it returns Nothing; with none checked it returns an empty list, not
    ''' Nothing.
    ''' </summary>
    Public Function GetEnterprises() As List(Of String)

        Dim lstEnterprises As New List(Of String)

        For Each itm As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cboEnterprises.Properties.Items
            If itm.CheckState = CheckState.Checked Then lstEnterprises.Add(itm.Description)
        Next

        If lstEnterprises.Count < cboEnterprises.Properties.Items.Count Then
            Return lstEnterprises
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Follows the same all-checked rule as GetEnterprises but collects item values and turns them
    ''' into a split dictionary. A Nothing result leaves the shared EnterpriseSplits unset, so no
    ''' split is applied.
    ''' </summary>
    Public Function GetEnterpriseSplits() As Dictionary(Of String, Decimal)

        Dim lstEnterprises As New List(Of String)

        For Each itm As DevExpress.XtraEditors.Controls.CheckedListBoxItem In cboEnterprises.Properties.Items
            If itm.CheckState = CheckState.Checked Then lstEnterprises.Add(itm.Value.ToString)
        Next

        If lstEnterprises.Count < cboEnterprises.Properties.Items.Count Then
            Return prvGXEnterpriseSplits.GetAccountsSplitsSummaryDictionary(lstEnterprises)
        End If

        Return Nothing

    End Function

#End Region


#Region "Date Ranges"

    ''' <summary>
    ''' Changing the date type reruns SetDateButtons, because type 2 checks a run of buttons rather
    ''' than one, and the range must be rebuilt with the matching GL-dates flag.
    ''' </summary>
    Private Sub cboDateType_EditValueChanged(sender As Object, e As EventArgs) Handles cboDateType.EditValueChanged
        If Not mblnLoading Then
            SetDateButtons()
            SetDateRange()
            UpdateTotals()
        End If
    End Sub

    ''' <summary>
    ''' The clicked button becomes the active date. mblnChangingDateRange blocks re-entry, because
    ''' SetDateButtons changes Checked on these same buttons and would otherwise fire this handler
    ''' again for each one.
    ''' </summary>
    Private Sub ckbDateRanges_CheckedChanged(sender As Object, e As EventArgs) Handles _
                                                ckbMonth1.CheckedChanged, ckbMonth2.CheckedChanged,
                                                ckbMonth3.CheckedChanged, ckbMonth4.CheckedChanged,
                                                ckbMonth5.CheckedChanged, ckbMonth6.CheckedChanged,
                                                ckbMonth7.CheckedChanged, ckbMonth8.CheckedChanged,
                                                ckbMonth9.CheckedChanged, ckbMonth10.CheckedChanged,
                                                ckbMonth11.CheckedChanged, ckbMonth12.CheckedChanged,
                                                ckbQuarter1.CheckedChanged, ckbQuarter2.CheckedChanged,
                                                ckbQuarter3.CheckedChanged, ckbQuarter4.CheckedChanged,
                                                ckbFiscalYear.CheckedChanged
        If Not mblnLoading Then
            If Not mblnChangingDateRange Then
                mckbActiveDate = CType(sender, DevExpress.XtraEditors.CheckButton)
                SetDateButtons()
                SetDateRange()
                UpdateTotals()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears every date button and checks the active one. When the date type is 2, it also checks
    ''' every control in mlstDateControls whose right edge is at or left of the active button's
    ''' right edge. This depends on screen layout: with months laid out left to right and ckbMonth3
    ''' active, months 1 to 3 end up checked.
    ''' </summary>
    Private Sub SetDateButtons()

        mblnChangingDateRange = True

        mlstDateControls.ForEach(Sub(x) x.Checked = False)
        mckbActiveDate.Checked = True

        If CInt(cboDateType.EditValue) = 2 Then
            Dim lstForClicked = mlstDateControls.FindAll(Function(x) (x.Location.X + x.Width) <= mckbActiveDate.Location.X + mckbActiveDate.Width)

            lstForClicked.ForEach(Sub(x) x.Checked = True)
        End If

        mblnChangingDateRange = False
    End Sub

    Private Sub SetDateRange()
        clsLinqBudgetLine.DateRange = GetDateRange()
    End Sub

    ''' <summary>
    ''' Maps the active button to a period or quarter of the freshly loaded fiscal year. Date type 2
    ''' passes True as the GL-dates flag. ckbFiscalYear, or any button not matched below, falls
    ''' through to the full-year range.
    ''' </summary>
    Private Function GetDateRange() As GARDENIA.AEDateRange
        Dim objFY = mgrGXFiscalYears.GetFiscalYears(CStr(cboFiscalYear.EditValue))
        Dim blnGLDates As Boolean = CInt(cboDateType.EditValue) = 2

        If mckbActiveDate Is ckbMonth1 Then Return objFY.GetRangeForPeriod(1, blnGLDates)
        If mckbActiveDate Is ckbMonth2 Then Return objFY.GetRangeForPeriod(2, blnGLDates)
        If mckbActiveDate Is ckbMonth3 Then Return objFY.GetRangeForPeriod(3, blnGLDates)
        If mckbActiveDate Is ckbMonth4 Then Return objFY.GetRangeForPeriod(4, blnGLDates)
        If mckbActiveDate Is ckbMonth5 Then Return objFY.GetRangeForPeriod(5, blnGLDates)
        If mckbActiveDate Is ckbMonth6 Then Return objFY.GetRangeForPeriod(6, blnGLDates)
        If mckbActiveDate Is ckbMonth7 Then Return objFY.GetRangeForPeriod(7, blnGLDates)
        If mckbActiveDate Is ckbMonth8 Then Return objFY.GetRangeForPeriod(8, blnGLDates)
        If mckbActiveDate Is ckbMonth9 Then Return objFY.GetRangeForPeriod(9, blnGLDates)
        If mckbActiveDate Is ckbMonth10 Then Return objFY.GetRangeForPeriod(10, blnGLDates)
        If mckbActiveDate Is ckbMonth11 Then Return objFY.GetRangeForPeriod(11, blnGLDates)
        If mckbActiveDate Is ckbMonth12 Then Return objFY.GetRangeForPeriod(12, blnGLDates)

        If mckbActiveDate Is ckbQuarter1 Then Return objFY.GetRangeForQuarter(1, blnGLDates)
        If mckbActiveDate Is ckbQuarter2 Then Return objFY.GetRangeForQuarter(2, blnGLDates)
        If mckbActiveDate Is ckbQuarter3 Then Return objFY.GetRangeForQuarter(3, blnGLDates)
        If mckbActiveDate Is ckbQuarter4 Then Return objFY.GetRangeForQuarter(4, blnGLDates)

        Return objFY.GetRangeForYear()

    End Function

#End Region

#Region "Charts"

    ''' <summary>
    ''' Applies styling, adds a title and attaches the point-drawing handler. Each call adds another
    ''' title and another handler, so call it once per chart.
    ''' </summary>
    Private Sub SetupChart(cht As DevExpress.XtraCharts.ChartControl, strTitle As String)

        cht.AppearanceName = "Pastel Kit"
        cht.BackColor = mcolEnabled

        With cht
            .BorderOptions.Visibility = DevExpress.Utils.DefaultBoolean.False

            With .Legend
                .BackColor = Color.Transparent
                .Border.Visibility = DevExpress.Utils.DefaultBoolean.False
                .MaxHorizontalPercentage = 100

                .Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
                .AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Left
                .AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
            End With

            Dim chtTitle As New DevExpress.XtraCharts.ChartTitle

            chtTitle.Text = strTitle
            chtTitle.Alignment = StringAlignment.Center
            chtTitle.Antialiasing = True
            chtTitle.Dock = DevExpress.XtraCharts.ChartTitleDockStyle.Top
            chtTitle.Font = New Font("Segoe UI", 10, FontStyle.Bold Or FontStyle.Italic)
            chtTitle.TextColor = Color.DimGray

            cht.Titles.Add(chtTitle)

            AddHandler .CustomDrawSeriesPoint, AddressOf cht_CustomDrawSeriesPoint
        End With

    End Sub

    ''' <summary>
    ''' Each chart is rebuilt from its own line list and uses its header label's text as the title.
    ''' </summary>
    Private Sub UpdateCharts()
        UpdateChart(chtIncome, mlstBudgetLineIncome, lblIncomeHeader.Text)
        UpdateChart(chtExpense, mlstBudgetLineExpense, lblExpenseHeader.Text)
    End Sub

    ''' <summary>
    ''' The point's Tag must hold a clsLinqBudgetLine. The legend shows that line's account
    ''' description in proper case.
    ''' </summary>
    Private Sub cht_CustomDrawSeriesPoint(sender As Object, e As CustomDrawSeriesPointEventArgs)

        Dim objBudget = CType(e.SeriesPoint.Tag, clsLinqBudgetLine)

        e.LegendFont = Me.Font
        e.LegendText = StrConv(objBudget.GetAccount.Description, VbStrConv.ProperCase)

    End Sub

#End Region

#Region "Context Menu"

    ''' <summary>
    ''' Each menu handler recovers the clsMenuData placed in the clicked item's Tag when the menu
    ''' was built.
    ''' </summary>
    Private Sub mnu_AddBudget(sender As Object, e As EventArgs)
        Dim menu As clsMenuData = CType(CType(sender, DXMenuItem).Tag, clsMenuData)
        AddBudget(menu.Budget)
    End Sub

    Private Sub mnu_EditBudget(sender As Object, e As System.EventArgs)
        Dim menu As clsMenuData = CType(CType(sender, DXMenuItem).Tag, clsMenuData)
        EditBudget(menu.Budget)
    End Sub

    Private Sub mnu_DeleteBudget(sender As Object, e As EventArgs)
        Dim menu As clsMenuData = CType(CType(sender, DXMenuItem).Tag, clsMenuData)
        DeleteBudget(menu.Budget)
        ' After deletion, the node's visibility follows ShowInBudget, so a line that no longer
        ' belongs in the budget disappears from the tree.
        menu.Node.Visible = menu.Budget.ShowInBudget

    End Sub

    Private Sub mnu_TransactionReport(sender As Object, e As System.EventArgs)
        Dim menu As clsMenuData = CType(CType(sender, DXMenuItem).Tag, clsMenuData)
        TransactionReport(menu.Budget)
    End Sub

    ''' <summary>
    ''' Holds the tree node and budget line for the clicked row. It is set only through the
    ''' constructor and read through read-only properties.
    ''' </summary>
    Private Class clsMenuData
        Private mctlNode As TreeListNode
        Public ReadOnly Property Node As TreeListNode
            Get
                Return mctlNode
            End Get
        End Property
        Private mobjBudget As clsLinqBudgetLine
        Public ReadOnly Property Budget As clsLinqBudgetLine
            Get
                Return mobjBudget
            End Get
        End Property
        Public Sub New(ctlNode As TreeListNode, objBudget As clsLinqBudgetLine)
            mctlNode = ctlNode
            mobjBudget = objBudget
        End Sub
    End Class

    ''' <summary>
    ''' Builds the ledger report for the line's actual accounts over the shared DateRange, passing
    ''' the inverse of the shared UseCash setting. The viewer opens only if the report produced
    ''' content.
    ''' </summary>
    Private Sub TransactionReport(obj As clsLinqBudgetLine)
        Dim frm As New frmGeneralLedgerRptDlg()
        frm.ShowReportQuiet(obj.GetAccountsInActualList, clsLinqBudgetLine.DateRange, Not clsLinqBudgetLine.UseCash)

        With frm.ReportViewer
            If .HasContent Then
                .Show()
            End If

        End With
    End Sub

#End Region

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

#Region "Reports"

    ''' <summary>
    ''' Income lines come first, then expense lines, each filtered by ShowInBudget, so hidden lines
    ''' are left out of both reports.
    ''' </summary>
    Private Function GetAllBudget() As List(Of clsLinqBudgetLine)
        Dim lst As New List(Of clsLinqBudgetLine)

        lst.AddRange(mlstBudgetLineIncome.FindAll(Function(x) x.ShowInBudget()))
        lst.AddRange(mlstBudgetLineExpense.FindAll(Function(x) x.ShowInBudget()))

        Return lst
    End Function

    ''' <summary>
    ''' Feeds the report the visible lines, the current date range, the accounting method code, the
    ''' enterprise filter (Nothing when all are selected) and the totals already held in the form's
    ''' fields.
    ''' </summary>
    Private Sub btnGenerate_Click(sender As Object, e As EventArgs) Handles btnGenerate.Click
        Dim rpt As New rptBudget
        Dim frm As New frmReportViewer

        Try
            rpt.DataSource = GetAllBudget()
            rpt.ReportDates = GetDateRange()
            rpt.AccountingMethod = CStr(cboAccountingMethod.EditValue)

            rpt.Enterprises = GetEnterprises()

            rpt.IncomeActual = mdecIncomeActual
            rpt.IncomeBudget = mdecIncomeBudget

            rpt.ExpenseActual = mdecExpenseActual
            rpt.ExpenseBudget = mdecExpenseBudget

            rpt.NetActual = mdecNetActual
            rpt.NetBudget = mdecNetBudget

            rpt.Run()

            frm.Text = rpt.GetTitle
            frm.Viewer1.Document = rpt.Document
            frm.ShowDialog()

        Catch ex As Exception
            ' On failure the error is shown to the user. Finally still disposes both the viewer
            ' form and the report.
            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()

        Finally
            frm.Dispose()
            rpt.Dispose()

        End Try

    End Sub

    Private Sub frmBudget_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.MinimumSize = New Size(950, 700)
    End Sub

    ''' <summary>
    ''' Turns CalculateActuals off while the grid is built, then restores the saved DateRange and
    ''' turns actuals back on. This way the form keeps working with the user's selected range
    ''' afterwards.
    ''' </summary>
    Private Sub btnGenerateGrid_Click(sender As Object, e As EventArgs) Handles btnGenerateGrid.Click
        Dim dtrDateRange = clsLinqBudgetLine.DateRange
        clsLinqBudgetLine.CalculateActuals = False

        utlRptGrids.FillGridBudget(GetAllBudget(), clsLinqBudgetLine.FiscalYear).Show()
        clsLinqBudgetLine.DateRange = dtrDateRange
        clsLinqBudgetLine.CalculateActuals = True
    End Sub

#End Region

End Class

''' <summary>
''' A tree operation applied to each node. With show-all set, every node becomes visible; otherwise
''' a node is visible only when its bound line's ShowInBudget is true.
''' </summary>
Friend Class clsTreeOpShowHide
    Inherits TreeListOperation

    Private mblnShowAll As Boolean

    Public Sub New(blnShowAll As Boolean)
        mblnShowAll = blnShowAll
    End Sub

    Public Overrides Sub Execute(nod As TreeListNode)
        ' Each node's data record must be a clsLinqBudgetLine. The cast runs even in show-all
        ' mode, where the record is not used.
        Dim objBudget As clsLinqBudgetLine = CType(nod.TreeList.GetDataRecordByNode(nod), clsLinqBudgetLine)

        If True = mblnShowAll Then
            nod.Visible = True
        Else
            nod.Visible = objBudget.ShowInBudget
        End If
    End Sub
End Class
