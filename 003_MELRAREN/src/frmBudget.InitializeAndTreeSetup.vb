' Builds the budget form at startup: InitializeForm runs a fixed sequence of captions, control
' lists, combo defaults, data loading, tree binding, charts and edit mode. Data flows from the
' account managers into two flat budget-line lists, one for income and one for expense. Each list
' is matched against a budget dictionary for the selected fiscal year and then bound to its tree.
' The order of calls matters: GetBudgetData reads the fiscal year that LoadCombos selects, and
' SetupTreeCols binds lists that GetAccounts and GetBudgetData must already have filled.
Imports System.Windows.Forms
Imports DevExpress.Data
Imports DevExpress.Utils
Imports DevExpress.XtraCharts
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes
Imports DevExpress.XtraTreeList.Nodes.Operations
Imports DevExpress.XtraTreeList.StyleFormatConditions
Imports DevExpress.XtraTreeList.Columns
Imports System.Collections.Generic
Imports System.Linq
Imports AEClasses.Buttons
Imports AEClasses.Labels
Imports AECommon.FormsAndControls
Imports AECommon.HelpingHands
Imports AEFBudgetBS
Imports AEFDateBS
Imports AEFAccountBS
Imports AEFEnterprisesBS


Partial Friend Class frmBudget
    Inherits frmBaseDevX
    Implements IAEForm

    ''' <summary>
    ''' Returns False only when AESetupBase fails, and then no other step runs; otherwise every step
    ''' runs and the result is True.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        'Initiates common elements
        If AESetupBase(Me) = False Then Return False

        SetGuiStrings()

        SetupControls()

        ' Must come before GetBudgetData, which reads cboFiscalYear.EditValue, and LoadCombos is
        ' where that value is first set.
        LoadCombos()


        ' The lists built here are the ones the GetBudgetData overload walks, so the two calls
        ' must stay in this order.
        GetAccounts()
        GetBudgetData()

        ' Key and parent field names are set here, before SetupTreeCols assigns the DataSource, so
        ' the hierarchy exists as soon as the data is bound.
        SetupTree(treIncome)
        SetupTree(treExpense)

        SetupTreeCols(treIncome, mlstBudgetLineIncome)
        SetupTreeCols(treExpense, mlstBudgetLineExpense)

        SetupChart(chtIncome, utlMsg.GetString(utlMsgBase.frmBudget.chtIncome))
        SetupChart(chtExpense, utlMsg.GetString(utlMsgBase.frmBudget.chtExpense))

        ' Headers and charts are refreshed only after both trees hold their budget data.
        UpdateHeaders()
        UpdateCharts()

        UpdateEditMode(treIncome)
        UpdateEditMode(treExpense)

        Call AEResizeInitialize() 'do resizing stuff

        ' Cleared only at the very end, after every control has been filled and given its default
        ' value.
        mblnLoading = False

        Return True
    End Function

    ''' <summary>
    ''' Captions come from utlMsg lookups; the three "of" labels for income, expense and net all
    ''' share the same HeaderOf text.
    ''' </summary>
    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(utlMsgBase.frmBudget.Budgets)

        btnClose.Text = utlMsg.GetString(utlMsgBase.Common.ButtonClose)
        btnGenerate.Text = utlMsg.GetString(utlMsgBase.frmBudget.GenerateGraphs)
        btnGenerateGrid.Text = utlMsg.GetString(utlMsgBase.Common.ButtonGenerate)

        ckbEditBudgetIncome.Text = utlMsg.GetString(utlMsgBase.frmBudget.ckbEditBudgetIncome)
        ckbEditBudgetExpense.Text = utlMsg.GetString(utlMsgBase.frmBudget.ckbEditBudgetExpense)

        ckbQuarter1.Text = utlMsg.GetString(utlMsgBase.frmBudget.ckbQuarter1)
        ckbQuarter2.Text = utlMsg.GetString(utlMsgBase.frmBudget.ckbQuarter2)
        ckbQuarter3.Text = utlMsg.GetString(utlMsgBase.frmBudget.ckbQuarter3)
        ckbQuarter4.Text = utlMsg.GetString(utlMsgBase.frmBudget.ckbQuarter4)
        ckbFiscalYear.Text = utlMsg.GetString(utlMsgBase.frmBudget.ckbFiscalYear)

        lblDateType.Text = utlMsg.GetString(utlMsgBase.frmBudget.lblDateType)
        ' Unlike the other captions, this one uses GetStringAddColon.
        lblAccountingMethod.Text = utlMsg.GetStringAddColon(utlMsgBase.Common.Method)
        lblEnterprises.Text = utlMsg.GetString(utlMsgBase.Reports.RptEnterprise)
        lblFiscalYear.Text = utlMsg.GetString(utlMsgBase.Common.FiscalYear)
        lblShowColumn.Text = utlMsg.GetString(utlMsgBase.frmBudget.lblShowColumn)
        lblExpenseHeader.Text = utlMsg.GetString(utlMsgBase.frmBudget.TotalBudget)
        lblExpenseHeaderOf.Text = utlMsg.GetString(utlMsgBase.frmBudget.HeaderOf)
        lblIncomeHeader.Text = utlMsg.GetString(utlMsgBase.Common.Budget)
        lblIncomeHeaderOf.Text = utlMsg.GetString(utlMsgBase.frmBudget.HeaderOf)
        lblNet.Text = utlMsg.GetString(utlMsgBase.Common.NetIncome)
        lblNetOf.Text = utlMsg.GetString(utlMsgBase.frmBudget.HeaderOf)

    End Sub
    ''' <summary>
    ''' The enterprise selector is hidden when the preference is off, but the cboEnterprises combo
    ''' is still filled by LoadCombos.
    ''' </summary>
    Private Sub SetupControls()
        If mgrGXPreferences.Settings.ShowEnterprises = False Then
            lblEnterprises.Visible = False
            cboEnterprises.Visible = False
        End If

        ' The check boxes are grouped by period, and mlstDateControls gets months, then quarters,
        ' then the year. That gives indices 0 to 11 for months, 12 to 15 for quarters and 16 for
        ' the fiscal year. Calling this again would add every control a second time.
        mlstMonthControls.Add(ckbMonth1)
        mlstMonthControls.Add(ckbMonth2)
        mlstMonthControls.Add(ckbMonth3)
        mlstMonthControls.Add(ckbMonth4)
        mlstMonthControls.Add(ckbMonth5)
        mlstMonthControls.Add(ckbMonth6)
        mlstMonthControls.Add(ckbMonth7)
        mlstMonthControls.Add(ckbMonth8)
        mlstMonthControls.Add(ckbMonth9)
        mlstMonthControls.Add(ckbMonth10)
        mlstMonthControls.Add(ckbMonth11)
        mlstMonthControls.Add(ckbMonth12)
        mlstQuarterControls.Add(ckbQuarter1)
        mlstQuarterControls.Add(ckbQuarter2)
        mlstQuarterControls.Add(ckbQuarter3)
        mlstQuarterControls.Add(ckbQuarter4)
        mlstYearControls.Add(ckbFiscalYear)
        mlstDateControls.AddRange(mlstMonthControls)
        mlstDateControls.AddRange(mlstQuarterControls)
        mlstDateControls.AddRange(mlstYearControls)

    End Sub

    ''' <summary>
    ''' All four lookups share one setup: no header, no footer, no best-fit sizing and a fixed popup
    ''' 20 pixels narrower than the box (a 150-wide box gets a 130-wide popup). Defaults are the
    ''' Range date type, the Progress show-column option and accounting method "C".
    ''' </summary>
    Private Sub LoadCombos()
        'populate date type
        cboDateType.Properties.DataSource = mgrGXStatic.StIList(mgrGXStatic.genmIStatic.DateType)
        cboDateType.Properties.ValueMember = GARDENIA.AEListItemInteger.menmFields.ID.ToString
        cboDateType.Properties.DisplayMember = GARDENIA.AEListItemInteger.menmFields.Description.ToString
        cboDateType.Properties.Columns.Add(New LookUpColumnInfo(GARDENIA.AEListItemInteger.menmFields.Description.ToString))
        cboDateType.Properties.PopupWidth = cboDateType.Width - 20
        cboDateType.Properties.PopupFormMinSize = New System.Drawing.Size(cboDateType.Width - 20, 0)
        cboDateType.Properties.BestFitMode = BestFitMode.None
        cboDateType.Properties.ShowHeader = False
        cboDateType.Properties.ShowFooter = False
        cboDateType.Properties.PopupSizeable = False
        cboDateType.Properties.UseDropDownRowsAsMaxCount = True
        ' The date type default is set directly, without a follow-up call like the accounting
        ' method, enterprise and fiscal year selections receive.
        cboDateType.EditValue = mgrGXStatic.genmDateType.Range

        'populate show columntype
        cboShowColumn.Properties.DataSource = mgrGXStatic.StIList(mgrGXStatic.genmIStatic.BudgetShowColumn)
        cboShowColumn.Properties.ValueMember = GARDENIA.AEListItemInteger.menmFields.ID.ToString
        cboShowColumn.Properties.DisplayMember = GARDENIA.AEListItemInteger.menmFields.Description.ToString
        cboShowColumn.Properties.Columns.Add(New LookUpColumnInfo(GARDENIA.AEListItemInteger.menmFields.Description.ToString))
        cboShowColumn.Properties.PopupWidth = cboShowColumn.Width - 20
        cboShowColumn.Properties.PopupFormMinSize = New System.Drawing.Size(cboShowColumn.Width - 20, 0)
        cboShowColumn.Properties.BestFitMode = BestFitMode.None
        cboShowColumn.Properties.ShowHeader = False
        cboShowColumn.Properties.ShowFooter = False
        cboShowColumn.Properties.PopupSizeable = False
        cboShowColumn.Properties.UseDropDownRowsAsMaxCount = True
        cboShowColumn.EditValue = mgrGXStatic.genmBudgetShowColumn.Progress

        'populate account method type
        cboAccountingMethod.Properties.DataSource = mgrGXStatic.StSList(mgrGXStatic.genmSStatic.AccountingMethod)
        cboAccountingMethod.Properties.ValueMember = GARDENIA.AEListItemString.menmFields.ID.ToString
        cboAccountingMethod.Properties.DisplayMember = GARDENIA.AEListItemString.menmFields.Description.ToString
        cboAccountingMethod.Properties.Columns.Add(New LookUpColumnInfo(GARDENIA.AEListItemString.menmFields.Description.ToString))
        cboAccountingMethod.Properties.PopupWidth = cboAccountingMethod.Width - 20
        cboAccountingMethod.Properties.PopupFormMinSize = New System.Drawing.Size(cboAccountingMethod.Width - 20, 0)
        cboAccountingMethod.Properties.BestFitMode = BestFitMode.None
        cboAccountingMethod.Properties.ShowHeader = False
        cboAccountingMethod.Properties.ShowFooter = False
        cboAccountingMethod.Properties.PopupSizeable = False
        cboAccountingMethod.Properties.UseDropDownRowsAsMaxCount = True
        cboAccountingMethod.EditValue = "C"

        ' Runs after EditValue is set so it sees the "C" default.
        SetAccountingMethod()

        'populate enterprises
        cboEnterprises.Properties.DataSource = mgrGXEnterprises.GetListActive()
        cboEnterprises.Properties.DisplayMember = clsGXEnterprises.menmFields.Description.ToString
        cboEnterprises.Properties.ValueMember = clsGXEnterprises.menmFields.EnterpriseID.ToString
        ' The enterprise editor's properties are cast to the popup-container type only to hide the
        ' popup's close button.
        CType(cboEnterprises.Properties, DevExpress.XtraEditors.Repository.RepositoryItemPopupContainerEdit).ShowPopupCloseButton = False
        ' Every active enterprise starts checked, and the splits are computed from that full
        ' selection.
        cboEnterprises.CheckAll()
        SetEnterpriseSplits()

        'populate Fiscal Year dropdown
        cboFiscalYear.Properties.DataSource = mgrGXFiscalYears.GetFiscalYearsExcludeFirstAscending
        cboFiscalYear.Properties.ValueMember = clsGXFiscalYears.menmFields.FiscalYearID.ToString
        cboFiscalYear.Properties.DisplayMember = clsGXFiscalYears.menmFieldsExtra.DropDownString.ToString
        cboFiscalYear.Properties.Columns.Add(New LookUpColumnInfo(clsGXFiscalYears.menmFieldsExtra.DropDownString.ToString))
        cboFiscalYear.Properties.PopupWidth = cboFiscalYear.Width - 20
        cboFiscalYear.Properties.PopupFormMinSize = New System.Drawing.Size(cboFiscalYear.Width - 20, 0)
        cboFiscalYear.Properties.BestFitMode = BestFitMode.None
        cboFiscalYear.Properties.ShowHeader = False
        cboFiscalYear.Properties.ShowFooter = False
        cboFiscalYear.Properties.PopupSizeable = False
        cboFiscalYear.Properties.UseDropDownRowsAsMaxCount = True
        ' Defaults to the current fiscal year, chosen from a list that leaves out the first fiscal
        ' year.
        cboFiscalYear.EditValue = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearID
        SetFiscalYear()

        'set check button
        ckbFiscalYear.Checked = True
        mckbActiveDate = ckbFiscalYear
        SetDateRange()
    End Sub

    ''' <summary>
    ''' The tree builds its hierarchy from a flat list, nesting each row whose ParentAccountID
    ''' equals another row's AccountID under that row. The handlers are added on every call, so
    ''' calling this twice on the same tree would run each handler twice per event.
    ''' </summary>
    Private Sub SetupTree(ByVal ctl As DevExpress.XtraTreeList.TreeList)
        ctl.KeyFieldName = "AccountID"
        ctl.ParentFieldName = "ParentAccountID"

        ctl.OptionsBehavior.AllowExpandOnDblClick = False

        ' Recursive checking stays enabled even though check boxes are hidden a few lines below.
        ctl.OptionsBehavior.AllowRecursiveNodeChecking = True

        ' An open editor is not closed when the tree loses focus.
        ctl.OptionsBehavior.CloseEditorOnLostFocus = False

        ctl.OptionsBehavior.PopulateServiceColumns = True 'set this property to treat columns points

        ctl.OptionsView.AutoWidth = False

        ctl.OptionsView.FocusRectStyle = DrawFocusRectStyle.None

        ctl.OptionsView.ShowCheckBoxes = False

        ctl.OptionsView.ShowHorzLines = False

        ctl.OptionsView.ShowIndicator = False

        ctl.OptionsView.ShowVertLines = False

        ctl.RowHeight = 20

        AddHandler ctl.DoubleClick, AddressOf tre_DoubleClick

        AddHandler ctl.CustomNodeCellEdit, AddressOf tre_CustomNodeCellEdit

        AddHandler ctl.CustomDrawNodeCell, AddressOf tre_CustomDrawNodeCell
        AddHandler ctl.NodeCellStyle, AddressOf tre_NodeCellStyle
        AddHandler ctl.PopupMenuShowing, AddressOf tre_PopupMenuShowing
        AddHandler ctl.ShowingEditor, AddressOf tre_ShowingEditor

    End Sub

    ''' <summary>
    ''' Columns are generated from the clsLinqBudgetLine list and then addressed by position. The
    ''' index-to-field notes therefore depend on that class's property order, and reordering its
    ''' properties would hide or caption the wrong columns.
    ''' </summary>
    Private Sub SetupTreeCols(ByVal ctl As DevExpress.XtraTreeList.TreeList, ByVal lst As List(Of clsLinqBudgetLine))
        ctl.DataSource = lst
        ctl.Columns(0).Visible = False 'AccountID
        ctl.Columns(1).Visible = False 'ParentID
        ctl.Columns(8).Visible = False 'AcctCategoryID
        ctl.Columns(2).Visible = False 'Level
        ctl.Columns(3).Visible = False 'NodeType
        ctl.Columns(6).Visible = False 'BudgetID
        ctl.Columns(7).Visible = False 'BudgetLineID
        ' Column 14 is hidden here and still gets a caption and currency format below;
        ' SetTeeListColumnDefaults does not touch Visible, so the column stays hidden.
        ctl.Columns(17).Visible = False 'Level1
        ctl.Columns(5).Visible = False 'Total
        ctl.Columns(13).Visible = False 'PriorAmt
        ctl.Columns(14).Visible = False 'PriorVersusActual
        ctl.Columns(15).Visible = False 'YearTotal$
        ctl.Columns(16).Visible = False 'YearTotal%
        ctl.Columns(11).Visible = False 'EndingAmt%

        ' The visible bound columns are 4 (account, 330 wide), 9 (actual), 10 (budget) and 12
        ' (percent), each 90 wide apart from the account column.
        SetTeeListColumnDefaults(ctl.Columns(4), utlMsg.GetString(utlMsgBase.Common.Account), 330, menmColType.Normal)
        SetTeeListColumnDefaults(ctl.Columns(9), utlMsg.GetString(utlMsgBase.Common.Actual), 90, menmColType.Currency)
        SetTeeListColumnDefaults(ctl.Columns(10), utlMsg.GetString(utlMsgBase.frmBudget.Budgets), 90, menmColType.Currency)
        ' The caption is the BudgetShowColumn static text for entry 2; column 14 uses entry 1.
        SetTeeListColumnDefaults(ctl.Columns(12), mgrGXStatic.StText(mgrGXStatic.genmIStatic.BudgetShowColumn, 2), 90, menmColType.Percent)

        SetTeeListColumnDefaults(ctl.Columns(14), mgrGXStatic.StText(mgrGXStatic.genmIStatic.BudgetShowColumn, 1), 90, menmColType.Currency)

        ' Adds an unbound 40-wide column named after menmUnboundCols.Buttons. It has no field, so
        ' it holds only the button editors.
        Dim colButton As DevExpress.XtraTreeList.Columns.TreeListColumn = ctl.Columns.Add
        colButton.Name = menmUnboundCols.Buttons.ToString
        colButton.Width = 40

        ' Both button editors are registered in the tree's RepositoryItems but assigned to no
        ' column here; their Name values, taken from menmEditStatus, are what tell them apart.
        Dim ctlButtonEditDelete As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        ctlButtonEditDelete = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        ctlButtonEditDelete.Name = menmEditStatus.EditDelete.ToString
        ' DisableTextEditor leaves only the buttons clickable, with no typed text.
        ctlButtonEditDelete.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ' The editor's default first button is repurposed as delete, and a second button is added
        ' for edit; both raise tre_EditButtonClick.
        ctlButtonEditDelete.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Close 'delete
        ctlButtonEditDelete.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Right)) 'edit
        ctl.RepositoryItems.Add(ctlButtonEditDelete)
        AddHandler ctlButtonEditDelete.ButtonClick, AddressOf tre_EditButtonClick

        Dim ctlButtonAdd As DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        ctlButtonAdd = New DevExpress.XtraEditors.Repository.RepositoryItemButtonEdit
        ctlButtonAdd.Name = menmEditStatus.Add.ToString
        ctlButtonAdd.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        ' Same pattern for adding: the first button becomes add and a second button is added for
        ' save, both handled by tre_AddButtonClick.
        ctlButtonAdd.Buttons(0).Kind = DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph 'add
        ctlButtonAdd.Buttons.Add(New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Up)) 'save
        ctl.RepositoryItems.Add(ctlButtonAdd)
        AddHandler ctlButtonAdd.ButtonClick, AddressOf tre_AddButtonClick

        ' Runs after binding, so every account level is expanded once the tree first shows.
        ctl.ExpandAll()

    End Sub
    ''' <summary>
    ''' Makes a column read-only, unfocusable and fixed in place but resizable, then applies the
    ''' caption, width and format.
    ''' </summary>
    Private Sub SetTeeListColumnDefaults(ByVal objCol As TreeListColumn, ByVal strCaption As String, ByVal intColWidth As Integer, ByVal intColType As menmColType)
        objCol.OptionsColumn.AllowEdit = False
        objCol.OptionsColumn.AllowMove = False
        objCol.OptionsColumn.AllowSize = True
        objCol.OptionsColumn.AllowFocus = False
        objCol.Width = intColWidth
        objCol.Caption = strCaption

        Select Case intColType
            Case menmColType.Currency
                objCol.Format.FormatType = FormatType.Numeric
                ' "c2" is culture currency with two decimals, so 1234.5 shows as 1,234.50 with the
                ' culture's currency symbol.
                objCol.Format.FormatString = "c2"
            Case menmColType.Percent
                objCol.Format.FormatType = FormatType.Numeric
                ' "p1" multiplies by 100 and keeps one decimal, so 0.256 shows as 25.6 with a
                ' percent sign.
                objCol.Format.FormatString = "p1"
            Case menmColType.Normal
                'do nothing
        End Select

    End Sub

    ''' <summary>
    ''' Replaces both lists outright, each built by GetGridStructure from the budget accounts of one
    ''' category.
    ''' </summary>
    Private Sub GetAccounts()
        mlstBudgetLineIncome = GetGridStructure(mgrGXAccounts.GetBudgetAccounts(mgrGXStatic.genmAccountCategory.Income), mgrGXStatic.genmAccountCategory.Income)
        mlstBudgetLineExpense = GetGridStructure(mgrGXAccounts.GetBudgetAccounts(mgrGXStatic.genmAccountCategory.Expense), mgrGXStatic.genmAccountCategory.Expense)
    End Sub
    ''' <summary>
    ''' Loads the fiscal year's budgets keyed by account ID. If none exist, the global error is
    ''' cleared, InitializeYear is tried and the dictionary is reloaded. If InitializeYear fails,
    ''' the error is shown and work continues with the empty dictionary, so every line receives
    ''' Nothing.
    ''' </summary>
    Private Sub GetBudgetData()
        mdicBudget = mgrGXBudget.GetBudgetDictionaryByFiscalYearID(CStr(cboFiscalYear.EditValue))
        If mdicBudget.Count = 0 Then
            Call glbError.ClearError()
            If mgrGXBudget.InitializeYear(CStr(cboFiscalYear.EditValue)) Then
                mdicBudget = mgrGXBudget.GetBudgetDictionaryByFiscalYearID(CStr(cboFiscalYear.EditValue))
            Else
                Call glbError.ShowError()
            End If
        End If
        ' Both lists are matched against the same dictionary.
        GetBudgetData(mlstBudgetLineIncome)
        GetBudgetData(mlstBudgetLineExpense)
    End Sub
    ''' <summary>
    ''' Every line gets a SetBudget call: its matching budget when its AccountID is a key in the
    ''' dictionary, and Nothing otherwise.
    ''' </summary>
    Private Sub GetBudgetData(ByVal lst As List(Of clsLinqBudgetLine))
        For Each objBudgetLine As clsLinqBudgetLine In lst
            'Get budget if exists, otherwise null
            If mdicBudget.ContainsKey(objBudgetLine.AccountID) Then
                objBudgetLine.SetBudget(mdicBudget(objBudgetLine.AccountID))
            Else
                objBudgetLine.SetBudget(Nothing)
            End If
        Next
    End Sub

End Class
