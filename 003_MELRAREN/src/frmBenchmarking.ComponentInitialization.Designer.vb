Partial Class frmBenchmarking
    Inherits frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBenchmarking))
        Me.pnlSteps = New System.Windows.Forms.Panel()
        Me.lblMenuCOP = New System.Windows.Forms.Label()
        Me.lblMenuFR = New System.Windows.Forms.Label()
        Me.lblMenuEM = New System.Windows.Forms.Label()
        Me.lblMenuASP = New System.Windows.Forms.Label()
        Me.lblMenuPUC = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFocusOnColor = New System.Windows.Forms.Label()
        Me.lblFocusOffColor = New System.Windows.Forms.Label()
        Me.lblBackColour = New System.Windows.Forms.Label()
        Me.imgGraphics = New System.Windows.Forms.ImageList(Me.components)
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpPUC = New System.Windows.Forms.TabPage()
        Me.pnlCriteriaPUC = New System.Windows.Forms.Panel()
        Me.cboYearPUC = New AEDropDownFiscal()
        Me.lblOptionsPUC = New System.Windows.Forms.Label()
        Me.chkShowFiveYearPUC = New GARDENIA.AECheckEdit()
        Me.lblTypeOfReportPUC = New System.Windows.Forms.Label()
        Me.lnkIncomeAccountsPUC = New System.Windows.Forms.LinkLabel()
        Me.lnkExpenseAccountsPUC = New System.Windows.Forms.LinkLabel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.optMethodAccrualPUC = New System.Windows.Forms.RadioButton()
        Me.optMethodCashPUC = New System.Windows.Forms.RadioButton()
        Me.cboQuantityLabelPUC = New GARDENIA.AEMemorized()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optTypeSummaryPUC = New System.Windows.Forms.RadioButton()
        Me.optTypeAccountPUC = New System.Windows.Forms.RadioButton()
        Me.optTypeEnterprisePUC = New System.Windows.Forms.RadioButton()
        Me.ctxtQuantityPUC = New C1.Win.C1Input.C1NumericEdit()
        Me.lnkEnterprisesPUC = New System.Windows.Forms.LinkLabel()
        Me.lblAccountMethodPUC = New System.Windows.Forms.Label()
        Me.lblProductionUnitsPUC = New System.Windows.Forms.Label()
        Me.lblAccountsPUC = New System.Windows.Forms.Label()
        Me.flxResultsPUC = New agxFlexGridBenchmarking()
        Me.tbpASP = New System.Windows.Forms.TabPage()
        Me.flxResultsASP = New agxFlexGridBenchmarking()
        Me.pnlCriteriaASP = New System.Windows.Forms.Panel()
        Me.txtEndDateASP = New GARDENIA.AEDateEdit()
        Me.txtStartDateASP = New GARDENIA.AEDateEdit()
        Me.chkShowFiveYearASP = New GARDENIA.AECheckEdit()
        Me.lnkIncomeAccountsASP = New System.Windows.Forms.LinkLabel()
        Me.lblDateRengeASP = New System.Windows.Forms.Label()
        Me.lblAccountsASP = New System.Windows.Forms.Label()
        Me.lblOptionsASP = New System.Windows.Forms.Label()
        Me.lnkDateRangeASP = New System.Windows.Forms.LinkLabel()
        Me.chkShowZeroBalancesASP = New GARDENIA.AECheckEdit()
        Me.lblToASP = New System.Windows.Forms.Label()
        Me.lblFromASP = New System.Windows.Forms.Label()
        Me.tbpEM = New System.Windows.Forms.TabPage()
        Me.chtResultsEM = New C1.Win.C1Chart.C1Chart()
        Me.flxResultsEM = New agxFlexGridBenchmarking()
        Me.pnlCriteriaEM = New System.Windows.Forms.Panel()
        Me.cboYearEM = New AEDropDownFiscal()
        Me.chkShowChartEM = New GARDENIA.AECheckEdit()
        Me.lblAccountingMethodEM = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optMethodAccrualEM = New System.Windows.Forms.RadioButton()
        Me.optMethodCashEM = New System.Windows.Forms.RadioButton()
        Me.lblOptionsEM = New System.Windows.Forms.Label()
        Me.chkShowFiveYearEM = New GARDENIA.AECheckEdit()
        Me.lblExpenseAccountsEM = New System.Windows.Forms.Label()
        Me.lblEnterprisesEM = New System.Windows.Forms.Label()
        Me.lnkEnterprisesEM = New System.Windows.Forms.LinkLabel()
        Me.lnkExpensesEM = New System.Windows.Forms.LinkLabel()
        Me.tbpFR = New System.Windows.Forms.TabPage()
        Me.chtResultsFR = New C1.Win.C1Chart.C1Chart()
        Me.pnlCriteriaFR = New System.Windows.Forms.Panel()
        Me.txtEndDateFR = New GARDENIA.AEDateEdit()
        Me.lblOptionsFR = New System.Windows.Forms.Label()
        Me.chkShowFiveYearFR = New GARDENIA.AECheckEdit()
        Me.lblAccountingMethodFR = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.optBookValueFR = New System.Windows.Forms.RadioButton()
        Me.optFairMarketValueFR = New System.Windows.Forms.RadioButton()
        Me.lnkCashEquivalentsFR = New System.Windows.Forms.LinkLabel()
        Me.lblValuesFR = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.optMethodAccrualFR = New System.Windows.Forms.RadioButton()
        Me.optMethodCashFR = New System.Windows.Forms.RadioButton()
        Me.lnkCurrentAssetsFR = New System.Windows.Forms.LinkLabel()
        Me.lblAsAtDateFR = New System.Windows.Forms.Label()
        Me.lnkCurrentLiabilitiesFR = New System.Windows.Forms.LinkLabel()
        Me.lblAccountsFR = New System.Windows.Forms.Label()
        Me.flxResultsFR = New agxFlexGridBenchmarking()
        Me.pnlRatio = New System.Windows.Forms.Panel()
        Me.lblEquals3FR = New System.Windows.Forms.Label()
        Me.lblRatioLabelFR = New System.Windows.Forms.Label()
        Me.lblLine2FR = New System.Windows.Forms.Label()
        Me.lblLine1FR = New System.Windows.Forms.Label()
        Me.lblNumeratorLabelFR = New System.Windows.Forms.Label()
        Me.lblDenominatorLabelFR = New System.Windows.Forms.Label()
        Me.lblNumeratorFR = New System.Windows.Forms.Label()
        Me.lblDenominatorFR = New System.Windows.Forms.Label()
        Me.lblRatioFR = New System.Windows.Forms.Label()
        Me.lblEquals1FR = New System.Windows.Forms.Label()
        Me.lblEquals2FR = New System.Windows.Forms.Label()
        Me.tbpCOP = New System.Windows.Forms.TabPage()
        Me.flxResultsCOP = New agxFlexGridBenchmarking()
        Me.chtResultsCOP = New C1.Win.C1Chart.C1Chart()
        Me.pnlCriteriaCOP = New System.Windows.Forms.Panel()
        Me.cboYearCOP = New GARDENIA.AEDropDownInteger()
        Me.ctxtQuantityCOP = New agxTextBoxNumeric()
        Me.lblQuantityLabelCOP = New System.Windows.Forms.Label()
        Me.lnkTransactionsCOP = New System.Windows.Forms.LinkLabel()
        Me.lblQuantityCOP = New System.Windows.Forms.Label()
        Me.lblCommodityCOP = New System.Windows.Forms.Label()
        Me.cboCommodityCOP = New GARDENIA.AEDropDownString()
        Me.lblProductionPeriodCOP = New System.Windows.Forms.Label()
        Me.chkShowFiveYearCOP = New GARDENIA.AECheckEdit()
        Me.lblExpenseAccountsCOP = New System.Windows.Forms.Label()
        Me.lnkCommoditiesCOP = New System.Windows.Forms.LinkLabel()
        Me.lnkExpensesCOP = New System.Windows.Forms.LinkLabel()
        Me.pnlBorder = New System.Windows.Forms.Panel()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnGenerate = New GARDENIA.AEButton()
        Me.btnCriteria = New GARDENIA.AEButton()
        Me.pnlSteps.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tbpPUC.SuspendLayout()
        Me.pnlCriteriaPUC.SuspendLayout()
        CType(Me.cboYearPUC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowFiveYearPUC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.cboQuantityLabelPUC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        CType(Me.ctxtQuantityPUC, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxResultsPUC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpASP.SuspendLayout()
        CType(Me.flxResultsASP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCriteriaASP.SuspendLayout()
        CType(Me.txtEndDateASP.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDateASP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDateASP.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartDateASP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowFiveYearASP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowZeroBalancesASP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpEM.SuspendLayout()
        CType(Me.chtResultsEM, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxResultsEM, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCriteriaEM.SuspendLayout()
        CType(Me.cboYearEM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowChartEM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.chkShowFiveYearEM.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpFR.SuspendLayout()
        CType(Me.chtResultsFR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCriteriaFR.SuspendLayout()
        CType(Me.txtEndDateFR.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndDateFR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowFiveYearFR.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.Panel4.SuspendLayout()
        CType(Me.flxResultsFR, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlRatio.SuspendLayout()
        Me.tbpCOP.SuspendLayout()
        CType(Me.flxResultsCOP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtResultsCOP, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCriteriaCOP.SuspendLayout()
        CType(Me.cboYearCOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtQuantityCOP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCommodityCOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowFiveYearCOP.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSteps
        '
        Me.pnlSteps.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.pnlSteps.Controls.Add(Me.lblMenuCOP)
        Me.pnlSteps.Controls.Add(Me.lblMenuFR)
        Me.pnlSteps.Controls.Add(Me.lblMenuEM)
        Me.pnlSteps.Controls.Add(Me.lblMenuASP)
        Me.pnlSteps.Controls.Add(Me.lblMenuPUC)
        Me.pnlSteps.Location = New System.Drawing.Point(0, 0)
        Me.pnlSteps.Name = "pnlSteps"
        Me.pnlSteps.Size = New System.Drawing.Size(209, 515)
        Me.pnlSteps.TabIndex = 0
        '
        'lblMenuCOP
        '
        Me.lblMenuCOP.BackColor = System.Drawing.Color.Transparent
        Me.lblMenuCOP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenuCOP.ForeColor = System.Drawing.Color.White
        Me.lblMenuCOP.Location = New System.Drawing.Point(3, 95)
        Me.lblMenuCOP.Name = "lblMenuCOP"
        Me.lblMenuCOP.Size = New System.Drawing.Size(203, 20)
        Me.lblMenuCOP.TabIndex = 134
        Me.lblMenuCOP.Text = "!! Cost of Production!!"
        Me.lblMenuCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuFR
        '
        Me.lblMenuFR.BackColor = System.Drawing.Color.Transparent
        Me.lblMenuFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenuFR.ForeColor = System.Drawing.Color.White
        Me.lblMenuFR.Location = New System.Drawing.Point(3, 72)
        Me.lblMenuFR.Name = "lblMenuFR"
        Me.lblMenuFR.Size = New System.Drawing.Size(203, 20)
        Me.lblMenuFR.TabIndex = 133
        Me.lblMenuFR.Text = "!! Financial Ratios!!"
        Me.lblMenuFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuEM
        '
        Me.lblMenuEM.BackColor = System.Drawing.Color.Transparent
        Me.lblMenuEM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenuEM.ForeColor = System.Drawing.Color.White
        Me.lblMenuEM.Location = New System.Drawing.Point(3, 49)
        Me.lblMenuEM.Name = "lblMenuEM"
        Me.lblMenuEM.Size = New System.Drawing.Size(203, 20)
        Me.lblMenuEM.TabIndex = 2
        Me.lblMenuEM.Text = "!! Efficiency Measures!!"
        Me.lblMenuEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuASP
        '
        Me.lblMenuASP.BackColor = System.Drawing.Color.Transparent
        Me.lblMenuASP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenuASP.ForeColor = System.Drawing.Color.White
        Me.lblMenuASP.Location = New System.Drawing.Point(3, 26)
        Me.lblMenuASP.Name = "lblMenuASP"
        Me.lblMenuASP.Size = New System.Drawing.Size(203, 20)
        Me.lblMenuASP.TabIndex = 1
        Me.lblMenuASP.Text = "!! Average Sale Price!!"
        Me.lblMenuASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMenuPUC
        '
        Me.lblMenuPUC.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lblMenuPUC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblMenuPUC.ForeColor = System.Drawing.Color.White
        Me.lblMenuPUC.Location = New System.Drawing.Point(3, 3)
        Me.lblMenuPUC.Name = "lblMenuPUC"
        Me.lblMenuPUC.Size = New System.Drawing.Size(203, 20)
        Me.lblMenuPUC.TabIndex = 0
        Me.lblMenuPUC.Text = "!! Production Unit Costing!!"
        Me.lblMenuPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Location = New System.Drawing.Point(648, 524)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 23)
        Me.Label5.TabIndex = 132
        Me.Label5.Visible = False
        '
        'lblFocusOnColor
        '
        Me.lblFocusOnColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblFocusOnColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFocusOnColor.Location = New System.Drawing.Point(592, 524)
        Me.lblFocusOnColor.Name = "lblFocusOnColor"
        Me.lblFocusOnColor.Size = New System.Drawing.Size(52, 23)
        Me.lblFocusOnColor.TabIndex = 131
        Me.lblFocusOnColor.Visible = False
        '
        'lblFocusOffColor
        '
        Me.lblFocusOffColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lblFocusOffColor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblFocusOffColor.Location = New System.Drawing.Point(480, 524)
        Me.lblFocusOffColor.Name = "lblFocusOffColor"
        Me.lblFocusOffColor.Size = New System.Drawing.Size(52, 23)
        Me.lblFocusOffColor.TabIndex = 130
        Me.lblFocusOffColor.Visible = False
        '
        'lblBackColour
        '
        Me.lblBackColour.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lblBackColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblBackColour.Location = New System.Drawing.Point(536, 524)
        Me.lblBackColour.Name = "lblBackColour"
        Me.lblBackColour.Size = New System.Drawing.Size(52, 23)
        Me.lblBackColour.TabIndex = 129
        Me.lblBackColour.Visible = False
        '
        'imgGraphics
        '
        Me.imgGraphics.ImageStream = CType(resources.GetObject("imgGraphics.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgGraphics.TransparentColor = System.Drawing.Color.Transparent
        Me.imgGraphics.Images.SetKeyName(0, "")
        Me.imgGraphics.Images.SetKeyName(1, "")
        Me.imgGraphics.Images.SetKeyName(2, "")
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpPUC)
        Me.tabMain.Controls.Add(Me.tbpASP)
        Me.tabMain.Controls.Add(Me.tbpEM)
        Me.tabMain.Controls.Add(Me.tbpFR)
        Me.tabMain.Controls.Add(Me.tbpCOP)
        Me.tabMain.Location = New System.Drawing.Point(207, -23)
        Me.tabMain.Multiline = True
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(739, 539)
        Me.tabMain.TabIndex = 1
        Me.tabMain.TabStop = False
        '
        'tbpPUC
        '
        Me.tbpPUC.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpPUC.Controls.Add(Me.pnlCriteriaPUC)
        Me.tbpPUC.Controls.Add(Me.flxResultsPUC)
        Me.tbpPUC.Location = New System.Drawing.Point(4, 23)
        Me.tbpPUC.Name = "tbpPUC"
        Me.tbpPUC.Size = New System.Drawing.Size(731, 512)
        Me.tbpPUC.TabIndex = 1
        Me.tbpPUC.Text = "!!tbpStep1!!"
        Me.tbpPUC.UseVisualStyleBackColor = True
        '
        'pnlCriteriaPUC
        '
        Me.pnlCriteriaPUC.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlCriteriaPUC.Controls.Add(Me.cboYearPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lblOptionsPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.chkShowFiveYearPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lblTypeOfReportPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lnkIncomeAccountsPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lnkExpenseAccountsPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.Panel3)
        Me.pnlCriteriaPUC.Controls.Add(Me.cboQuantityLabelPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.Panel2)
        Me.pnlCriteriaPUC.Controls.Add(Me.ctxtQuantityPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lnkEnterprisesPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lblAccountMethodPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lblProductionUnitsPUC)
        Me.pnlCriteriaPUC.Controls.Add(Me.lblAccountsPUC)
        Me.pnlCriteriaPUC.Location = New System.Drawing.Point(-1, 0)
        Me.pnlCriteriaPUC.Name = "pnlCriteriaPUC"
        Me.pnlCriteriaPUC.Size = New System.Drawing.Size(209, 512)
        Me.pnlCriteriaPUC.TabIndex = 143
        '
        'cboYearPUC
        '
        Me.cboYearPUC.Location = New System.Drawing.Point(20, 379)
        Me.cboYearPUC.Name = "cboYearPUC"
        Me.cboYearPUC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYearPUC.Size = New System.Drawing.Size(168, 20)
        Me.cboYearPUC.TabIndex = 143
        '
        'lblOptionsPUC
        '
        Me.lblOptionsPUC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOptionsPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOptionsPUC.Location = New System.Drawing.Point(4, 353)
        Me.lblOptionsPUC.Name = "lblOptionsPUC"
        Me.lblOptionsPUC.Size = New System.Drawing.Size(200, 20)
        Me.lblOptionsPUC.TabIndex = 142
        Me.lblOptionsPUC.Text = "!!Options!!"
        Me.lblOptionsPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkShowFiveYearPUC
        '
        Me.chkShowFiveYearPUC.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Horizontal
        Me.chkShowFiveYearPUC.EnterMoveNextControl = True
        Me.chkShowFiveYearPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowFiveYearPUC.Location = New System.Drawing.Point(20, 404)
        Me.chkShowFiveYearPUC.Name = "chkShowFiveYearPUC"
        Me.chkShowFiveYearPUC.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkShowFiveYearPUC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowFiveYearPUC.Properties.Appearance.Options.UseFont = True
        Me.chkShowFiveYearPUC.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowFiveYearPUC.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowFiveYearPUC.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowFiveYearPUC.Properties.Caption = "!!Show 5 Year Comparison!!!!!!!"
        Me.chkShowFiveYearPUC.Properties.FullFocusRect = True
        Me.chkShowFiveYearPUC.Size = New System.Drawing.Size(180, 34)
        Me.chkShowFiveYearPUC.TabIndex = 5
        '
        'lblTypeOfReportPUC
        '
        Me.lblTypeOfReportPUC.BackColor = System.Drawing.Color.Transparent
        Me.lblTypeOfReportPUC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblTypeOfReportPUC.ForeColor = System.Drawing.Color.Black
        Me.lblTypeOfReportPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTypeOfReportPUC.Location = New System.Drawing.Point(4, 4)
        Me.lblTypeOfReportPUC.Name = "lblTypeOfReportPUC"
        Me.lblTypeOfReportPUC.Size = New System.Drawing.Size(200, 20)
        Me.lblTypeOfReportPUC.TabIndex = 1
        Me.lblTypeOfReportPUC.Text = "!!Type of Report!!"
        Me.lblTypeOfReportPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkIncomeAccountsPUC
        '
        Me.lnkIncomeAccountsPUC.AutoSize = True
        Me.lnkIncomeAccountsPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkIncomeAccountsPUC.Location = New System.Drawing.Point(20, 212)
        Me.lnkIncomeAccountsPUC.Name = "lnkIncomeAccountsPUC"
        Me.lnkIncomeAccountsPUC.Size = New System.Drawing.Size(149, 15)
        Me.lnkIncomeAccountsPUC.TabIndex = 1
        Me.lnkIncomeAccountsPUC.TabStop = True
        Me.lnkIncomeAccountsPUC.Text = "!!Select Income Accounts!!"
        Me.lnkIncomeAccountsPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkExpenseAccountsPUC
        '
        Me.lnkExpenseAccountsPUC.AutoSize = True
        Me.lnkExpenseAccountsPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkExpenseAccountsPUC.Location = New System.Drawing.Point(20, 232)
        Me.lnkExpenseAccountsPUC.Name = "lnkExpenseAccountsPUC"
        Me.lnkExpenseAccountsPUC.Size = New System.Drawing.Size(156, 15)
        Me.lnkExpenseAccountsPUC.TabIndex = 2
        Me.lnkExpenseAccountsPUC.TabStop = True
        Me.lnkExpenseAccountsPUC.Text = "!!Select Expense Accounts!!"
        Me.lnkExpenseAccountsPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.optMethodAccrualPUC)
        Me.Panel3.Controls.Add(Me.optMethodCashPUC)
        Me.Panel3.Location = New System.Drawing.Point(20, 136)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(144, 44)
        Me.Panel3.TabIndex = 140
        '
        'optMethodAccrualPUC
        '
        Me.optMethodAccrualPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodAccrualPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodAccrualPUC.Location = New System.Drawing.Point(0, 0)
        Me.optMethodAccrualPUC.Name = "optMethodAccrualPUC"
        Me.optMethodAccrualPUC.Size = New System.Drawing.Size(144, 24)
        Me.optMethodAccrualPUC.TabIndex = 0
        Me.optMethodAccrualPUC.Text = "!!Accrual!!"
        '
        'optMethodCashPUC
        '
        Me.optMethodCashPUC.Checked = True
        Me.optMethodCashPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodCashPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodCashPUC.Location = New System.Drawing.Point(0, 20)
        Me.optMethodCashPUC.Name = "optMethodCashPUC"
        Me.optMethodCashPUC.Size = New System.Drawing.Size(144, 24)
        Me.optMethodCashPUC.TabIndex = 1
        Me.optMethodCashPUC.TabStop = True
        Me.optMethodCashPUC.Text = "!!Cash!!"
        '
        'cboQuantityLabelPUC
        '
        Me.cboQuantityLabelPUC.AEValue = Nothing
        Me.cboQuantityLabelPUC.Location = New System.Drawing.Point(20, 315)
        Me.cboQuantityLabelPUC.Name = "cboQuantityLabelPUC"
        Me.cboQuantityLabelPUC.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboQuantityLabelPUC.Size = New System.Drawing.Size(168, 20)
        Me.cboQuantityLabelPUC.TabIndex = 4
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optTypeSummaryPUC)
        Me.Panel2.Controls.Add(Me.optTypeAccountPUC)
        Me.Panel2.Controls.Add(Me.optTypeEnterprisePUC)
        Me.Panel2.Location = New System.Drawing.Point(20, 24)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(184, 64)
        Me.Panel2.TabIndex = 139
        '
        'optTypeSummaryPUC
        '
        Me.optTypeSummaryPUC.Checked = True
        Me.optTypeSummaryPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optTypeSummaryPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optTypeSummaryPUC.Location = New System.Drawing.Point(0, 0)
        Me.optTypeSummaryPUC.Name = "optTypeSummaryPUC"
        Me.optTypeSummaryPUC.Size = New System.Drawing.Size(184, 24)
        Me.optTypeSummaryPUC.TabIndex = 0
        Me.optTypeSummaryPUC.TabStop = True
        Me.optTypeSummaryPUC.Text = "!!Summary!!"
        '
        'optTypeAccountPUC
        '
        Me.optTypeAccountPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optTypeAccountPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optTypeAccountPUC.Location = New System.Drawing.Point(0, 20)
        Me.optTypeAccountPUC.Name = "optTypeAccountPUC"
        Me.optTypeAccountPUC.Size = New System.Drawing.Size(184, 24)
        Me.optTypeAccountPUC.TabIndex = 1
        Me.optTypeAccountPUC.Text = "!!By Account!!"
        '
        'optTypeEnterprisePUC
        '
        Me.optTypeEnterprisePUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optTypeEnterprisePUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optTypeEnterprisePUC.Location = New System.Drawing.Point(0, 40)
        Me.optTypeEnterprisePUC.Name = "optTypeEnterprisePUC"
        Me.optTypeEnterprisePUC.Size = New System.Drawing.Size(184, 24)
        Me.optTypeEnterprisePUC.TabIndex = 2
        Me.optTypeEnterprisePUC.Text = "!!By Enterprise!!"
        '
        'ctxtQuantityPUC
        '
        Me.ctxtQuantityPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.ctxtQuantityPUC.Location = New System.Drawing.Point(20, 288)
        Me.ctxtQuantityPUC.Name = "ctxtQuantityPUC"
        Me.ctxtQuantityPUC.Size = New System.Drawing.Size(80, 21)
        Me.ctxtQuantityPUC.TabIndex = 3
        Me.ctxtQuantityPUC.Tag = Nothing
        Me.ctxtQuantityPUC.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lnkEnterprisesPUC
        '
        Me.lnkEnterprisesPUC.AutoSize = True
        Me.lnkEnterprisesPUC.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkEnterprisesPUC.Location = New System.Drawing.Point(36, 88)
        Me.lnkEnterprisesPUC.Name = "lnkEnterprisesPUC"
        Me.lnkEnterprisesPUC.Size = New System.Drawing.Size(120, 15)
        Me.lnkEnterprisesPUC.TabIndex = 0
        Me.lnkEnterprisesPUC.TabStop = True
        Me.lnkEnterprisesPUC.Text = "!!Select Enterprises!!"
        Me.lnkEnterprisesPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountMethodPUC
        '
        Me.lblAccountMethodPUC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccountMethodPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountMethodPUC.Location = New System.Drawing.Point(4, 116)
        Me.lblAccountMethodPUC.Name = "lblAccountMethodPUC"
        Me.lblAccountMethodPUC.Size = New System.Drawing.Size(200, 20)
        Me.lblAccountMethodPUC.TabIndex = 2
        Me.lblAccountMethodPUC.Text = "!!Accounting Method!!"
        Me.lblAccountMethodPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProductionUnitsPUC
        '
        Me.lblProductionUnitsPUC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblProductionUnitsPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProductionUnitsPUC.Location = New System.Drawing.Point(4, 260)
        Me.lblProductionUnitsPUC.Name = "lblProductionUnitsPUC"
        Me.lblProductionUnitsPUC.Size = New System.Drawing.Size(200, 20)
        Me.lblProductionUnitsPUC.TabIndex = 6
        Me.lblProductionUnitsPUC.Text = "!!Production Units!!"
        Me.lblProductionUnitsPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountsPUC
        '
        Me.lblAccountsPUC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccountsPUC.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountsPUC.Location = New System.Drawing.Point(4, 188)
        Me.lblAccountsPUC.Name = "lblAccountsPUC"
        Me.lblAccountsPUC.Size = New System.Drawing.Size(200, 20)
        Me.lblAccountsPUC.TabIndex = 3
        Me.lblAccountsPUC.Text = "!!Accounts!!"
        Me.lblAccountsPUC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flxResultsPUC
        '
        Me.flxResultsPUC.ColumnInfo = "10,1,0,0,0,95,Columns:0{Width:0;}	1{Width:0;}	2{Width:0;}	3{Width:0;}	4{Width:0;}	5{W" &
    "idth:0;}	6{Width:0;}	7{Width:0;}	8{Width:0;}	"
        Me.flxResultsPUC.Location = New System.Drawing.Point(213, 4)
        Me.flxResultsPUC.Name = "flxResultsPUC"
        Me.flxResultsPUC.Rows.DefaultSize = 19
        Me.flxResultsPUC.Size = New System.Drawing.Size(504, 498)
        Me.flxResultsPUC.StyleInfo = resources.GetString("flxResultsPUC.StyleInfo")
        Me.flxResultsPUC.TabIndex = 0
        '
        'tbpASP
        '
        Me.tbpASP.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpASP.Controls.Add(Me.flxResultsASP)
        Me.tbpASP.Controls.Add(Me.pnlCriteriaASP)
        Me.tbpASP.Location = New System.Drawing.Point(4, 23)
        Me.tbpASP.Name = "tbpASP"
        Me.tbpASP.Size = New System.Drawing.Size(731, 512)
        Me.tbpASP.TabIndex = 3
        Me.tbpASP.Text = "!!tbpStep2!!"
        Me.tbpASP.UseVisualStyleBackColor = True
        '
        'flxResultsASP
        '
        Me.flxResultsASP.ColumnInfo = "10,1,0,0,0,95,Columns:0{Width:0;}	1{Width:0;}	2{Width:0;}	3{Width:0;}	4{Width:0;}	5{W" &
    "idth:0;}	6{Width:0;}	7{Width:0;}	8{Width:0;}	"
        Me.flxResultsASP.Location = New System.Drawing.Point(213, 5)
        Me.flxResultsASP.Name = "flxResultsASP"
        Me.flxResultsASP.Rows.DefaultSize = 19
        Me.flxResultsASP.Size = New System.Drawing.Size(504, 503)
        Me.flxResultsASP.StyleInfo = resources.GetString("flxResultsASP.StyleInfo")
        Me.flxResultsASP.TabIndex = 145
        '
        'pnlCriteriaASP
        '
        Me.pnlCriteriaASP.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlCriteriaASP.Controls.Add(Me.txtEndDateASP)
        Me.pnlCriteriaASP.Controls.Add(Me.txtStartDateASP)
        Me.pnlCriteriaASP.Controls.Add(Me.chkShowFiveYearASP)
        Me.pnlCriteriaASP.Controls.Add(Me.lnkIncomeAccountsASP)
        Me.pnlCriteriaASP.Controls.Add(Me.lblDateRengeASP)
        Me.pnlCriteriaASP.Controls.Add(Me.lblAccountsASP)
        Me.pnlCriteriaASP.Controls.Add(Me.lblOptionsASP)
        Me.pnlCriteriaASP.Controls.Add(Me.lnkDateRangeASP)
        Me.pnlCriteriaASP.Controls.Add(Me.chkShowZeroBalancesASP)
        Me.pnlCriteriaASP.Controls.Add(Me.lblToASP)
        Me.pnlCriteriaASP.Controls.Add(Me.lblFromASP)
        Me.pnlCriteriaASP.Location = New System.Drawing.Point(-1, 0)
        Me.pnlCriteriaASP.Name = "pnlCriteriaASP"
        Me.pnlCriteriaASP.Size = New System.Drawing.Size(209, 512)
        Me.pnlCriteriaASP.TabIndex = 141
        '
        'txtEndDateASP
        '
        Me.txtEndDateASP.AEHelpMessage = Nothing
        Me.txtEndDateASP.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtEndDateASP.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtEndDateASP.Location = New System.Drawing.Point(62, 53)
        Me.txtEndDateASP.Name = "txtEndDateASP"
        Me.txtEndDateASP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateASP.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateASP.Size = New System.Drawing.Size(100, 20)
        Me.txtEndDateASP.TabIndex = 1
        '
        'txtStartDateASP
        '
        Me.txtStartDateASP.AEHelpMessage = Nothing
        Me.txtStartDateASP.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtStartDateASP.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtStartDateASP.Location = New System.Drawing.Point(62, 29)
        Me.txtStartDateASP.Name = "txtStartDateASP"
        Me.txtStartDateASP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDateASP.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStartDateASP.Size = New System.Drawing.Size(100, 20)
        Me.txtStartDateASP.TabIndex = 0
        '
        'chkShowFiveYearASP
        '
        Me.chkShowFiveYearASP.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Horizontal
        Me.chkShowFiveYearASP.EnterMoveNextControl = True
        Me.chkShowFiveYearASP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowFiveYearASP.Location = New System.Drawing.Point(17, 231)
        Me.chkShowFiveYearASP.Name = "chkShowFiveYearASP"
        Me.chkShowFiveYearASP.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkShowFiveYearASP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowFiveYearASP.Properties.Appearance.Options.UseFont = True
        Me.chkShowFiveYearASP.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowFiveYearASP.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowFiveYearASP.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowFiveYearASP.Properties.Caption = "!!Show 5 Year Comparison!!!!!!!"
        Me.chkShowFiveYearASP.Properties.FullFocusRect = True
        Me.chkShowFiveYearASP.Size = New System.Drawing.Size(180, 34)
        Me.chkShowFiveYearASP.TabIndex = 8
        '
        'lnkIncomeAccountsASP
        '
        Me.lnkIncomeAccountsASP.AutoSize = True
        Me.lnkIncomeAccountsASP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkIncomeAccountsASP.Location = New System.Drawing.Point(20, 132)
        Me.lnkIncomeAccountsASP.Name = "lnkIncomeAccountsASP"
        Me.lnkIncomeAccountsASP.Size = New System.Drawing.Size(149, 15)
        Me.lnkIncomeAccountsASP.TabIndex = 5
        Me.lnkIncomeAccountsASP.TabStop = True
        Me.lnkIncomeAccountsASP.Text = "!!Select Income Accounts!!"
        Me.lnkIncomeAccountsASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDateRengeASP
        '
        Me.lblDateRengeASP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblDateRengeASP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDateRengeASP.Location = New System.Drawing.Point(4, 4)
        Me.lblDateRengeASP.Name = "lblDateRengeASP"
        Me.lblDateRengeASP.Size = New System.Drawing.Size(200, 20)
        Me.lblDateRengeASP.TabIndex = 0
        Me.lblDateRengeASP.Text = "!!Date Range!!"
        Me.lblDateRengeASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountsASP
        '
        Me.lblAccountsASP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccountsASP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountsASP.Location = New System.Drawing.Point(4, 108)
        Me.lblAccountsASP.Name = "lblAccountsASP"
        Me.lblAccountsASP.Size = New System.Drawing.Size(200, 20)
        Me.lblAccountsASP.TabIndex = 4
        Me.lblAccountsASP.Text = "!!Accounts!!"
        Me.lblAccountsASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOptionsASP
        '
        Me.lblOptionsASP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOptionsASP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOptionsASP.Location = New System.Drawing.Point(4, 168)
        Me.lblOptionsASP.Name = "lblOptionsASP"
        Me.lblOptionsASP.Size = New System.Drawing.Size(200, 20)
        Me.lblOptionsASP.TabIndex = 6
        Me.lblOptionsASP.Text = "!!Options!!"
        Me.lblOptionsASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkDateRangeASP
        '
        Me.lnkDateRangeASP.AutoSize = True
        Me.lnkDateRangeASP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkDateRangeASP.Location = New System.Drawing.Point(16, 76)
        Me.lnkDateRangeASP.Name = "lnkDateRangeASP"
        Me.lnkDateRangeASP.Size = New System.Drawing.Size(98, 15)
        Me.lnkDateRangeASP.TabIndex = 3
        Me.lnkDateRangeASP.TabStop = True
        Me.lnkDateRangeASP.Text = "!!Select Dates...!!"
        Me.lnkDateRangeASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkShowZeroBalancesASP
        '
        Me.chkShowZeroBalancesASP.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Horizontal
        Me.chkShowZeroBalancesASP.EnterMoveNextControl = True
        Me.chkShowZeroBalancesASP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowZeroBalancesASP.Location = New System.Drawing.Point(19, 191)
        Me.chkShowZeroBalancesASP.Name = "chkShowZeroBalancesASP"
        Me.chkShowZeroBalancesASP.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkShowZeroBalancesASP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowZeroBalancesASP.Properties.Appearance.Options.UseFont = True
        Me.chkShowZeroBalancesASP.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowZeroBalancesASP.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowZeroBalancesASP.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowZeroBalancesASP.Properties.Caption = "!!Show accounts with zero balances!!"
        Me.chkShowZeroBalancesASP.Properties.FullFocusRect = True
        Me.chkShowZeroBalancesASP.Size = New System.Drawing.Size(180, 34)
        Me.chkShowZeroBalancesASP.TabIndex = 7
        '
        'lblToASP
        '
        Me.lblToASP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblToASP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblToASP.Location = New System.Drawing.Point(16, 52)
        Me.lblToASP.Name = "lblToASP"
        Me.lblToASP.Size = New System.Drawing.Size(56, 20)
        Me.lblToASP.TabIndex = 142
        Me.lblToASP.Text = "!!To:!!"
        Me.lblToASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFromASP
        '
        Me.lblFromASP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblFromASP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFromASP.Location = New System.Drawing.Point(16, 28)
        Me.lblFromASP.Name = "lblFromASP"
        Me.lblFromASP.Size = New System.Drawing.Size(56, 20)
        Me.lblFromASP.TabIndex = 141
        Me.lblFromASP.Text = "!!From:!!"
        Me.lblFromASP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbpEM
        '
        Me.tbpEM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpEM.Controls.Add(Me.chtResultsEM)
        Me.tbpEM.Controls.Add(Me.flxResultsEM)
        Me.tbpEM.Controls.Add(Me.pnlCriteriaEM)
        Me.tbpEM.Location = New System.Drawing.Point(4, 23)
        Me.tbpEM.Name = "tbpEM"
        Me.tbpEM.Size = New System.Drawing.Size(731, 512)
        Me.tbpEM.TabIndex = 5
        Me.tbpEM.Text = "!!tbpStep3!!"
        '
        'chtResultsEM
        '
        Me.chtResultsEM.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chtResultsEM.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chtResultsEM.Location = New System.Drawing.Point(212, 348)
        Me.chtResultsEM.Name = "chtResultsEM"
        Me.chtResultsEM.PropBag = resources.GetString("chtResultsEM.PropBag")
        Me.chtResultsEM.Size = New System.Drawing.Size(504, 198)
        Me.chtResultsEM.TabIndex = 1
        Me.chtResultsEM.TabStop = False
        '
        'flxResultsEM
        '
        Me.flxResultsEM.ColumnInfo = "10,1,0,0,0,95,Columns:0{Width:0;}	1{Width:0;}	2{Width:0;}	3{Width:0;}	4{Width:0;}	5{W" &
    "idth:0;}	6{Width:0;}	7{Width:0;}	8{Width:0;}	"
        Me.flxResultsEM.Location = New System.Drawing.Point(213, 5)
        Me.flxResultsEM.Name = "flxResultsEM"
        Me.flxResultsEM.Rows.DefaultSize = 19
        Me.flxResultsEM.Size = New System.Drawing.Size(504, 297)
        Me.flxResultsEM.StyleInfo = resources.GetString("flxResultsEM.StyleInfo")
        Me.flxResultsEM.TabIndex = 0
        '
        'pnlCriteriaEM
        '
        Me.pnlCriteriaEM.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlCriteriaEM.Controls.Add(Me.cboYearEM)
        Me.pnlCriteriaEM.Controls.Add(Me.chkShowChartEM)
        Me.pnlCriteriaEM.Controls.Add(Me.lblAccountingMethodEM)
        Me.pnlCriteriaEM.Controls.Add(Me.Panel1)
        Me.pnlCriteriaEM.Controls.Add(Me.lblOptionsEM)
        Me.pnlCriteriaEM.Controls.Add(Me.chkShowFiveYearEM)
        Me.pnlCriteriaEM.Controls.Add(Me.lblExpenseAccountsEM)
        Me.pnlCriteriaEM.Controls.Add(Me.lblEnterprisesEM)
        Me.pnlCriteriaEM.Controls.Add(Me.lnkEnterprisesEM)
        Me.pnlCriteriaEM.Controls.Add(Me.lnkExpensesEM)
        Me.pnlCriteriaEM.Location = New System.Drawing.Point(-1, 0)
        Me.pnlCriteriaEM.Name = "pnlCriteriaEM"
        Me.pnlCriteriaEM.Size = New System.Drawing.Size(209, 512)
        Me.pnlCriteriaEM.TabIndex = 143
        '
        'cboYearEM
        '
        Me.cboYearEM.Location = New System.Drawing.Point(20, 230)
        Me.cboYearEM.Name = "cboYearEM"
        Me.cboYearEM.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYearEM.Size = New System.Drawing.Size(168, 20)
        Me.cboYearEM.TabIndex = 145
        '
        'chkShowChartEM
        '
        Me.chkShowChartEM.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Horizontal
        Me.chkShowChartEM.EnterMoveNextControl = True
        Me.chkShowChartEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowChartEM.Location = New System.Drawing.Point(20, 293)
        Me.chkShowChartEM.Name = "chkShowChartEM"
        Me.chkShowChartEM.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkShowChartEM.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowChartEM.Properties.Appearance.Options.UseFont = True
        Me.chkShowChartEM.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowChartEM.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowChartEM.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowChartEM.Properties.Caption = "!!Show chart!!"
        Me.chkShowChartEM.Properties.FullFocusRect = True
        Me.chkShowChartEM.Size = New System.Drawing.Size(180, 19)
        Me.chkShowChartEM.TabIndex = 4
        '
        'lblAccountingMethodEM
        '
        Me.lblAccountingMethodEM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccountingMethodEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountingMethodEM.Location = New System.Drawing.Point(4, 4)
        Me.lblAccountingMethodEM.Name = "lblAccountingMethodEM"
        Me.lblAccountingMethodEM.Size = New System.Drawing.Size(200, 20)
        Me.lblAccountingMethodEM.TabIndex = 0
        Me.lblAccountingMethodEM.Text = "!!Accounting Method!!"
        Me.lblAccountingMethodEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optMethodAccrualEM)
        Me.Panel1.Controls.Add(Me.optMethodCashEM)
        Me.Panel1.Location = New System.Drawing.Point(20, 24)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(144, 44)
        Me.Panel1.TabIndex = 144
        '
        'optMethodAccrualEM
        '
        Me.optMethodAccrualEM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodAccrualEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodAccrualEM.Location = New System.Drawing.Point(0, 0)
        Me.optMethodAccrualEM.Name = "optMethodAccrualEM"
        Me.optMethodAccrualEM.Size = New System.Drawing.Size(144, 24)
        Me.optMethodAccrualEM.TabIndex = 0
        Me.optMethodAccrualEM.Text = "!!Accrual!!"
        '
        'optMethodCashEM
        '
        Me.optMethodCashEM.Checked = True
        Me.optMethodCashEM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodCashEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodCashEM.Location = New System.Drawing.Point(0, 20)
        Me.optMethodCashEM.Name = "optMethodCashEM"
        Me.optMethodCashEM.Size = New System.Drawing.Size(144, 24)
        Me.optMethodCashEM.TabIndex = 1
        Me.optMethodCashEM.TabStop = True
        Me.optMethodCashEM.Text = "!!Cash!!"
        '
        'lblOptionsEM
        '
        Me.lblOptionsEM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOptionsEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOptionsEM.Location = New System.Drawing.Point(4, 195)
        Me.lblOptionsEM.Name = "lblOptionsEM"
        Me.lblOptionsEM.Size = New System.Drawing.Size(200, 36)
        Me.lblOptionsEM.TabIndex = 12
        Me.lblOptionsEM.Text = "!!Options!!"
        Me.lblOptionsEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkShowFiveYearEM
        '
        Me.chkShowFiveYearEM.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Horizontal
        Me.chkShowFiveYearEM.EnterMoveNextControl = True
        Me.chkShowFiveYearEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowFiveYearEM.Location = New System.Drawing.Point(20, 253)
        Me.chkShowFiveYearEM.Name = "chkShowFiveYearEM"
        Me.chkShowFiveYearEM.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkShowFiveYearEM.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowFiveYearEM.Properties.Appearance.Options.UseFont = True
        Me.chkShowFiveYearEM.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowFiveYearEM.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowFiveYearEM.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowFiveYearEM.Properties.Caption = "!!Show 5 Year Comparison!!!!!!"
        Me.chkShowFiveYearEM.Properties.FullFocusRect = True
        Me.chkShowFiveYearEM.Size = New System.Drawing.Size(180, 34)
        Me.chkShowFiveYearEM.TabIndex = 3
        '
        'lblExpenseAccountsEM
        '
        Me.lblExpenseAccountsEM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblExpenseAccountsEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExpenseAccountsEM.Location = New System.Drawing.Point(4, 80)
        Me.lblExpenseAccountsEM.Name = "lblExpenseAccountsEM"
        Me.lblExpenseAccountsEM.Size = New System.Drawing.Size(200, 20)
        Me.lblExpenseAccountsEM.TabIndex = 1
        Me.lblExpenseAccountsEM.Text = "!!Business Category!!"
        Me.lblExpenseAccountsEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEnterprisesEM
        '
        Me.lblEnterprisesEM.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblEnterprisesEM.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEnterprisesEM.Location = New System.Drawing.Point(4, 141)
        Me.lblEnterprisesEM.Name = "lblEnterprisesEM"
        Me.lblEnterprisesEM.Size = New System.Drawing.Size(200, 20)
        Me.lblEnterprisesEM.TabIndex = 3
        Me.lblEnterprisesEM.Text = "!!Enterprises!!"
        Me.lblEnterprisesEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkEnterprisesEM
        '
        Me.lnkEnterprisesEM.AutoSize = True
        Me.lnkEnterprisesEM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkEnterprisesEM.Location = New System.Drawing.Point(20, 165)
        Me.lnkEnterprisesEM.Name = "lnkEnterprisesEM"
        Me.lnkEnterprisesEM.Size = New System.Drawing.Size(120, 15)
        Me.lnkEnterprisesEM.TabIndex = 2
        Me.lnkEnterprisesEM.TabStop = True
        Me.lnkEnterprisesEM.Text = "!!Select Enterprises!!"
        Me.lnkEnterprisesEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkExpensesEM
        '
        Me.lnkExpensesEM.AutoEllipsis = True
        Me.lnkExpensesEM.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkExpensesEM.Location = New System.Drawing.Point(20, 108)
        Me.lnkExpensesEM.Name = "lnkExpensesEM"
        Me.lnkExpensesEM.Size = New System.Drawing.Size(180, 15)
        Me.lnkExpensesEM.TabIndex = 1
        Me.lnkExpensesEM.TabStop = True
        Me.lnkExpensesEM.Text = "!!Assign Expense Accounts!!"
        Me.lnkExpensesEM.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbpFR
        '
        Me.tbpFR.Controls.Add(Me.chtResultsFR)
        Me.tbpFR.Controls.Add(Me.pnlCriteriaFR)
        Me.tbpFR.Controls.Add(Me.flxResultsFR)
        Me.tbpFR.Controls.Add(Me.pnlRatio)
        Me.tbpFR.Location = New System.Drawing.Point(4, 23)
        Me.tbpFR.Name = "tbpFR"
        Me.tbpFR.Size = New System.Drawing.Size(731, 512)
        Me.tbpFR.TabIndex = 6
        Me.tbpFR.Text = "!!TabPage1!!"
        Me.tbpFR.UseVisualStyleBackColor = True
        '
        'chtResultsFR
        '
        Me.chtResultsFR.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chtResultsFR.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chtResultsFR.Location = New System.Drawing.Point(212, 212)
        Me.chtResultsFR.Name = "chtResultsFR"
        Me.chtResultsFR.PropBag = resources.GetString("chtResultsFR.PropBag")
        Me.chtResultsFR.Size = New System.Drawing.Size(504, 292)
        Me.chtResultsFR.TabIndex = 1
        Me.chtResultsFR.TabStop = False
        '
        'pnlCriteriaFR
        '
        Me.pnlCriteriaFR.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlCriteriaFR.Controls.Add(Me.txtEndDateFR)
        Me.pnlCriteriaFR.Controls.Add(Me.lblOptionsFR)
        Me.pnlCriteriaFR.Controls.Add(Me.chkShowFiveYearFR)
        Me.pnlCriteriaFR.Controls.Add(Me.lblAccountingMethodFR)
        Me.pnlCriteriaFR.Controls.Add(Me.Panel5)
        Me.pnlCriteriaFR.Controls.Add(Me.lnkCashEquivalentsFR)
        Me.pnlCriteriaFR.Controls.Add(Me.lblValuesFR)
        Me.pnlCriteriaFR.Controls.Add(Me.Panel4)
        Me.pnlCriteriaFR.Controls.Add(Me.lnkCurrentAssetsFR)
        Me.pnlCriteriaFR.Controls.Add(Me.lblAsAtDateFR)
        Me.pnlCriteriaFR.Controls.Add(Me.lnkCurrentLiabilitiesFR)
        Me.pnlCriteriaFR.Controls.Add(Me.lblAccountsFR)
        Me.pnlCriteriaFR.Location = New System.Drawing.Point(-1, 0)
        Me.pnlCriteriaFR.Name = "pnlCriteriaFR"
        Me.pnlCriteriaFR.Size = New System.Drawing.Size(209, 512)
        Me.pnlCriteriaFR.TabIndex = 146
        '
        'txtEndDateFR
        '
        Me.txtEndDateFR.AEHelpMessage = Nothing
        Me.txtEndDateFR.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtEndDateFR.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtEndDateFR.Location = New System.Drawing.Point(20, 109)
        Me.txtEndDateFR.Name = "txtEndDateFR"
        Me.txtEndDateFR.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateFR.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtEndDateFR.Size = New System.Drawing.Size(100, 20)
        Me.txtEndDateFR.TabIndex = 2
        '
        'lblOptionsFR
        '
        Me.lblOptionsFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblOptionsFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOptionsFR.Location = New System.Drawing.Point(4, 308)
        Me.lblOptionsFR.Name = "lblOptionsFR"
        Me.lblOptionsFR.Size = New System.Drawing.Size(200, 20)
        Me.lblOptionsFR.TabIndex = 8
        Me.lblOptionsFR.Text = "!!Options!!"
        Me.lblOptionsFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkShowFiveYearFR
        '
        Me.chkShowFiveYearFR.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Horizontal
        Me.chkShowFiveYearFR.EnterMoveNextControl = True
        Me.chkShowFiveYearFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowFiveYearFR.Location = New System.Drawing.Point(20, 331)
        Me.chkShowFiveYearFR.Name = "chkShowFiveYearFR"
        Me.chkShowFiveYearFR.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkShowFiveYearFR.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowFiveYearFR.Properties.Appearance.Options.UseFont = True
        Me.chkShowFiveYearFR.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowFiveYearFR.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowFiveYearFR.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowFiveYearFR.Properties.Caption = "!!Show 5 Year Comparison!!!!!!!"
        Me.chkShowFiveYearFR.Properties.FullFocusRect = True
        Me.chkShowFiveYearFR.Size = New System.Drawing.Size(180, 34)
        Me.chkShowFiveYearFR.TabIndex = 4
        '
        'lblAccountingMethodFR
        '
        Me.lblAccountingMethodFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccountingMethodFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountingMethodFR.Location = New System.Drawing.Point(4, 4)
        Me.lblAccountingMethodFR.Name = "lblAccountingMethodFR"
        Me.lblAccountingMethodFR.Size = New System.Drawing.Size(200, 20)
        Me.lblAccountingMethodFR.TabIndex = 0
        Me.lblAccountingMethodFR.Text = "!!Accounting Method!!"
        Me.lblAccountingMethodFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel5
        '
        Me.Panel5.Controls.Add(Me.optBookValueFR)
        Me.Panel5.Controls.Add(Me.optFairMarketValueFR)
        Me.Panel5.Location = New System.Drawing.Point(20, 256)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(144, 44)
        Me.Panel5.TabIndex = 144
        '
        'optBookValueFR
        '
        Me.optBookValueFR.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optBookValueFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optBookValueFR.Location = New System.Drawing.Point(0, 0)
        Me.optBookValueFR.Name = "optBookValueFR"
        Me.optBookValueFR.Size = New System.Drawing.Size(144, 24)
        Me.optBookValueFR.TabIndex = 0
        Me.optBookValueFR.Text = "!!Book Value!!"
        '
        'optFairMarketValueFR
        '
        Me.optFairMarketValueFR.Checked = True
        Me.optFairMarketValueFR.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optFairMarketValueFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optFairMarketValueFR.Location = New System.Drawing.Point(0, 20)
        Me.optFairMarketValueFR.Name = "optFairMarketValueFR"
        Me.optFairMarketValueFR.Size = New System.Drawing.Size(144, 24)
        Me.optFairMarketValueFR.TabIndex = 1
        Me.optFairMarketValueFR.TabStop = True
        Me.optFairMarketValueFR.Text = "!!FairMarketValue!!"
        '
        'lnkCashEquivalentsFR
        '
        Me.lnkCashEquivalentsFR.AutoSize = True
        Me.lnkCashEquivalentsFR.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkCashEquivalentsFR.Location = New System.Drawing.Point(20, 204)
        Me.lnkCashEquivalentsFR.Name = "lnkCashEquivalentsFR"
        Me.lnkCashEquivalentsFR.Size = New System.Drawing.Size(116, 15)
        Me.lnkCashEquivalentsFR.TabIndex = 3
        Me.lnkCashEquivalentsFR.TabStop = True
        Me.lnkCashEquivalentsFR.Text = "!!Cash Equivalents!!"
        Me.lnkCashEquivalentsFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblValuesFR
        '
        Me.lblValuesFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblValuesFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblValuesFR.Location = New System.Drawing.Point(4, 236)
        Me.lblValuesFR.Name = "lblValuesFR"
        Me.lblValuesFR.Size = New System.Drawing.Size(200, 20)
        Me.lblValuesFR.TabIndex = 7
        Me.lblValuesFR.Text = "!!Values!!"
        Me.lblValuesFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel4
        '
        Me.Panel4.Controls.Add(Me.optMethodAccrualFR)
        Me.Panel4.Controls.Add(Me.optMethodCashFR)
        Me.Panel4.Location = New System.Drawing.Point(20, 24)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(144, 44)
        Me.Panel4.TabIndex = 142
        '
        'optMethodAccrualFR
        '
        Me.optMethodAccrualFR.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodAccrualFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodAccrualFR.Location = New System.Drawing.Point(0, 0)
        Me.optMethodAccrualFR.Name = "optMethodAccrualFR"
        Me.optMethodAccrualFR.Size = New System.Drawing.Size(144, 24)
        Me.optMethodAccrualFR.TabIndex = 0
        Me.optMethodAccrualFR.Text = "!!Accrual!!"
        '
        'optMethodCashFR
        '
        Me.optMethodCashFR.Checked = True
        Me.optMethodCashFR.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.optMethodCashFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optMethodCashFR.Location = New System.Drawing.Point(0, 20)
        Me.optMethodCashFR.Name = "optMethodCashFR"
        Me.optMethodCashFR.Size = New System.Drawing.Size(144, 24)
        Me.optMethodCashFR.TabIndex = 1
        Me.optMethodCashFR.TabStop = True
        Me.optMethodCashFR.Text = "!!Cash!!"
        '
        'lnkCurrentAssetsFR
        '
        Me.lnkCurrentAssetsFR.AutoSize = True
        Me.lnkCurrentAssetsFR.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkCurrentAssetsFR.Location = New System.Drawing.Point(20, 164)
        Me.lnkCurrentAssetsFR.Name = "lnkCurrentAssetsFR"
        Me.lnkCurrentAssetsFR.Size = New System.Drawing.Size(100, 15)
        Me.lnkCurrentAssetsFR.TabIndex = 1
        Me.lnkCurrentAssetsFR.TabStop = True
        Me.lnkCurrentAssetsFR.Text = "!!Current Assets!!"
        Me.lnkCurrentAssetsFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAsAtDateFR
        '
        Me.lblAsAtDateFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAsAtDateFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAsAtDateFR.Location = New System.Drawing.Point(4, 80)
        Me.lblAsAtDateFR.Name = "lblAsAtDateFR"
        Me.lblAsAtDateFR.Size = New System.Drawing.Size(200, 20)
        Me.lblAsAtDateFR.TabIndex = 1
        Me.lblAsAtDateFR.Text = "!!As At Date!!"
        Me.lblAsAtDateFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkCurrentLiabilitiesFR
        '
        Me.lnkCurrentLiabilitiesFR.AutoSize = True
        Me.lnkCurrentLiabilitiesFR.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkCurrentLiabilitiesFR.Location = New System.Drawing.Point(20, 184)
        Me.lnkCurrentLiabilitiesFR.Name = "lnkCurrentLiabilitiesFR"
        Me.lnkCurrentLiabilitiesFR.Size = New System.Drawing.Size(116, 15)
        Me.lnkCurrentLiabilitiesFR.TabIndex = 2
        Me.lnkCurrentLiabilitiesFR.TabStop = True
        Me.lnkCurrentLiabilitiesFR.Text = "!!Current Liabilities!!"
        Me.lnkCurrentLiabilitiesFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountsFR
        '
        Me.lblAccountsFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblAccountsFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountsFR.Location = New System.Drawing.Point(4, 140)
        Me.lblAccountsFR.Name = "lblAccountsFR"
        Me.lblAccountsFR.Size = New System.Drawing.Size(200, 20)
        Me.lblAccountsFR.TabIndex = 3
        Me.lblAccountsFR.Text = "!!Accounts!!"
        Me.lblAccountsFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'flxResultsFR
        '
        Me.flxResultsFR.ColumnInfo = "10,1,0,0,0,95,Columns:0{Width:0;}	1{Width:0;}	2{Width:0;}	3{Width:0;}	4{Width:0;}	5{W" &
    "idth:0;}	6{Width:0;}	7{Width:0;}	8{Width:0;}	"
        Me.flxResultsFR.Location = New System.Drawing.Point(213, 5)
        Me.flxResultsFR.Name = "flxResultsFR"
        Me.flxResultsFR.Rows.DefaultSize = 19
        Me.flxResultsFR.Size = New System.Drawing.Size(504, 503)
        Me.flxResultsFR.StyleInfo = resources.GetString("flxResultsFR.StyleInfo")
        Me.flxResultsFR.TabIndex = 0
        '
        'pnlRatio
        '
        Me.pnlRatio.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer), CType(CType(230, Byte), Integer))
        Me.pnlRatio.Controls.Add(Me.lblEquals3FR)
        Me.pnlRatio.Controls.Add(Me.lblRatioLabelFR)
        Me.pnlRatio.Controls.Add(Me.lblLine2FR)
        Me.pnlRatio.Controls.Add(Me.lblLine1FR)
        Me.pnlRatio.Controls.Add(Me.lblNumeratorLabelFR)
        Me.pnlRatio.Controls.Add(Me.lblDenominatorLabelFR)
        Me.pnlRatio.Controls.Add(Me.lblNumeratorFR)
        Me.pnlRatio.Controls.Add(Me.lblDenominatorFR)
        Me.pnlRatio.Controls.Add(Me.lblRatioFR)
        Me.pnlRatio.Controls.Add(Me.lblEquals1FR)
        Me.pnlRatio.Controls.Add(Me.lblEquals2FR)
        Me.pnlRatio.Location = New System.Drawing.Point(216, 432)
        Me.pnlRatio.Name = "pnlRatio"
        Me.pnlRatio.Size = New System.Drawing.Size(480, 68)
        Me.pnlRatio.TabIndex = 150
        '
        'lblEquals3FR
        '
        Me.lblEquals3FR.BackColor = System.Drawing.Color.Transparent
        Me.lblEquals3FR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEquals3FR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEquals3FR.Location = New System.Drawing.Point(142, 24)
        Me.lblEquals3FR.Name = "lblEquals3FR"
        Me.lblEquals3FR.Size = New System.Drawing.Size(16, 18)
        Me.lblEquals3FR.TabIndex = 39
        Me.lblEquals3FR.Text = "="
        Me.lblEquals3FR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRatioLabelFR
        '
        Me.lblRatioLabelFR.BackColor = System.Drawing.Color.Transparent
        Me.lblRatioLabelFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRatioLabelFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRatioLabelFR.Location = New System.Drawing.Point(0, 23)
        Me.lblRatioLabelFR.Name = "lblRatioLabelFR"
        Me.lblRatioLabelFR.Size = New System.Drawing.Size(141, 18)
        Me.lblRatioLabelFR.TabIndex = 38
        Me.lblRatioLabelFR.Text = "!!Current Assets!!"
        Me.lblRatioLabelFR.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblLine2FR
        '
        Me.lblLine2FR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine2FR.Location = New System.Drawing.Point(298, 33)
        Me.lblLine2FR.Name = "lblLine2FR"
        Me.lblLine2FR.Size = New System.Drawing.Size(110, 2)
        Me.lblLine2FR.TabIndex = 37
        '
        'lblLine1FR
        '
        Me.lblLine1FR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblLine1FR.Location = New System.Drawing.Point(158, 33)
        Me.lblLine1FR.Name = "lblLine1FR"
        Me.lblLine1FR.Size = New System.Drawing.Size(120, 2)
        Me.lblLine1FR.TabIndex = 36
        '
        'lblNumeratorLabelFR
        '
        Me.lblNumeratorLabelFR.BackColor = System.Drawing.Color.Transparent
        Me.lblNumeratorLabelFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeratorLabelFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNumeratorLabelFR.Location = New System.Drawing.Point(157, 10)
        Me.lblNumeratorLabelFR.Name = "lblNumeratorLabelFR"
        Me.lblNumeratorLabelFR.Size = New System.Drawing.Size(120, 18)
        Me.lblNumeratorLabelFR.TabIndex = 27
        Me.lblNumeratorLabelFR.Text = "!!Current Assets!!"
        Me.lblNumeratorLabelFR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDenominatorLabelFR
        '
        Me.lblDenominatorLabelFR.BackColor = System.Drawing.Color.Transparent
        Me.lblDenominatorLabelFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenominatorLabelFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDenominatorLabelFR.Location = New System.Drawing.Point(157, 42)
        Me.lblDenominatorLabelFR.Name = "lblDenominatorLabelFR"
        Me.lblDenominatorLabelFR.Size = New System.Drawing.Size(120, 18)
        Me.lblDenominatorLabelFR.TabIndex = 28
        Me.lblDenominatorLabelFR.Text = "!!Current Liabilities!!"
        Me.lblDenominatorLabelFR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblNumeratorFR
        '
        Me.lblNumeratorFR.BackColor = System.Drawing.Color.Transparent
        Me.lblNumeratorFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNumeratorFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNumeratorFR.Location = New System.Drawing.Point(304, 10)
        Me.lblNumeratorFR.Name = "lblNumeratorFR"
        Me.lblNumeratorFR.Size = New System.Drawing.Size(100, 18)
        Me.lblNumeratorFR.TabIndex = 29
        Me.lblNumeratorFR.Text = "!!200,000.00!!"
        Me.lblNumeratorFR.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'lblDenominatorFR
        '
        Me.lblDenominatorFR.BackColor = System.Drawing.Color.Transparent
        Me.lblDenominatorFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDenominatorFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDenominatorFR.Location = New System.Drawing.Point(304, 42)
        Me.lblDenominatorFR.Name = "lblDenominatorFR"
        Me.lblDenominatorFR.Size = New System.Drawing.Size(100, 18)
        Me.lblDenominatorFR.TabIndex = 30
        Me.lblDenominatorFR.Text = "!!100,000.00!!"
        Me.lblDenominatorFR.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'lblRatioFR
        '
        Me.lblRatioFR.BackColor = System.Drawing.Color.Transparent
        Me.lblRatioFR.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRatioFR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRatioFR.Location = New System.Drawing.Point(427, 23)
        Me.lblRatioFR.Name = "lblRatioFR"
        Me.lblRatioFR.Size = New System.Drawing.Size(50, 18)
        Me.lblRatioFR.TabIndex = 33
        Me.lblRatioFR.Text = "2.0000"
        Me.lblRatioFR.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEquals1FR
        '
        Me.lblEquals1FR.BackColor = System.Drawing.Color.Transparent
        Me.lblEquals1FR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEquals1FR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEquals1FR.Location = New System.Drawing.Point(281, 24)
        Me.lblEquals1FR.Name = "lblEquals1FR"
        Me.lblEquals1FR.Size = New System.Drawing.Size(16, 18)
        Me.lblEquals1FR.TabIndex = 34
        Me.lblEquals1FR.Text = "="
        Me.lblEquals1FR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblEquals2FR
        '
        Me.lblEquals2FR.BackColor = System.Drawing.Color.Transparent
        Me.lblEquals2FR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblEquals2FR.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEquals2FR.Location = New System.Drawing.Point(412, 24)
        Me.lblEquals2FR.Name = "lblEquals2FR"
        Me.lblEquals2FR.Size = New System.Drawing.Size(16, 18)
        Me.lblEquals2FR.TabIndex = 35
        Me.lblEquals2FR.Text = "="
        Me.lblEquals2FR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbpCOP
        '
        Me.tbpCOP.Controls.Add(Me.flxResultsCOP)
        Me.tbpCOP.Controls.Add(Me.chtResultsCOP)
        Me.tbpCOP.Controls.Add(Me.pnlCriteriaCOP)
        Me.tbpCOP.Location = New System.Drawing.Point(4, 23)
        Me.tbpCOP.Name = "tbpCOP"
        Me.tbpCOP.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpCOP.Size = New System.Drawing.Size(731, 512)
        Me.tbpCOP.TabIndex = 7
        Me.tbpCOP.Text = "TabPage1"
        Me.tbpCOP.UseVisualStyleBackColor = True
        '
        'flxResultsCOP
        '
        Me.flxResultsCOP.ColumnInfo = "10,1,0,0,0,95,Columns:0{Width:0;}	1{Width:0;}	2{Width:0;}	3{Width:0;}	4{Width:0;}	5{W" &
    "idth:0;}	6{Width:0;}	7{Width:0;}	8{Width:0;}	"
        Me.flxResultsCOP.Cursor = System.Windows.Forms.Cursors.Default
        Me.flxResultsCOP.Location = New System.Drawing.Point(213, 5)
        Me.flxResultsCOP.Name = "flxResultsCOP"
        Me.flxResultsCOP.Rows.DefaultSize = 19
        Me.flxResultsCOP.Size = New System.Drawing.Size(504, 502)
        Me.flxResultsCOP.StyleInfo = resources.GetString("flxResultsCOP.StyleInfo")
        Me.flxResultsCOP.TabIndex = 144
        '
        'chtResultsCOP
        '
        Me.chtResultsCOP.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chtResultsCOP.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.chtResultsCOP.Location = New System.Drawing.Point(212, 329)
        Me.chtResultsCOP.Name = "chtResultsCOP"
        Me.chtResultsCOP.PropBag = resources.GetString("chtResultsCOP.PropBag")
        Me.chtResultsCOP.Size = New System.Drawing.Size(504, 178)
        Me.chtResultsCOP.TabIndex = 145
        Me.chtResultsCOP.TabStop = False
        Me.chtResultsCOP.Visible = False
        '
        'pnlCriteriaCOP
        '
        Me.pnlCriteriaCOP.BackColor = System.Drawing.Color.Gainsboro
        Me.pnlCriteriaCOP.Controls.Add(Me.cboYearCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.ctxtQuantityCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lblQuantityLabelCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lnkTransactionsCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lblQuantityCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lblCommodityCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.cboCommodityCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lblProductionPeriodCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.chkShowFiveYearCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lblExpenseAccountsCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lnkCommoditiesCOP)
        Me.pnlCriteriaCOP.Controls.Add(Me.lnkExpensesCOP)
        Me.pnlCriteriaCOP.Location = New System.Drawing.Point(-1, 0)
        Me.pnlCriteriaCOP.Name = "pnlCriteriaCOP"
        Me.pnlCriteriaCOP.Size = New System.Drawing.Size(209, 512)
        Me.pnlCriteriaCOP.TabIndex = 146
        '
        'cboYearCOP
        '
        Me.cboYearCOP.Location = New System.Drawing.Point(20, 270)
        Me.cboYearCOP.Name = "cboYearCOP"
        Me.cboYearCOP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboYearCOP.Size = New System.Drawing.Size(168, 20)
        Me.cboYearCOP.TabIndex = 6
        '
        'ctxtQuantityCOP
        '
        Me.ctxtQuantityCOP.agxText = "ctxtQuantityCOP"
        Me.ctxtQuantityCOP.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtQuantityCOP.AutoSize = False
        Me.ctxtQuantityCOP.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtQuantityCOP.Location = New System.Drawing.Point(22, 139)
        Me.ctxtQuantityCOP.Name = "ctxtQuantityCOP"
        Me.ctxtQuantityCOP.Size = New System.Drawing.Size(75, 20)
        Me.ctxtQuantityCOP.TabIndex = 3
        Me.ctxtQuantityCOP.Tag = Nothing
        Me.ctxtQuantityCOP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtQuantityCOP.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtQuantityCOP.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'lblQuantityLabelCOP
        '
        Me.lblQuantityLabelCOP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblQuantityLabelCOP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblQuantityLabelCOP.Location = New System.Drawing.Point(98, 142)
        Me.lblQuantityLabelCOP.Name = "lblQuantityLabelCOP"
        Me.lblQuantityLabelCOP.Size = New System.Drawing.Size(103, 20)
        Me.lblQuantityLabelCOP.TabIndex = 4
        Me.lblQuantityLabelCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkTransactionsCOP
        '
        Me.lnkTransactionsCOP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkTransactionsCOP.Location = New System.Drawing.Point(20, 75)
        Me.lnkTransactionsCOP.Name = "lnkTransactionsCOP"
        Me.lnkTransactionsCOP.Size = New System.Drawing.Size(183, 37)
        Me.lnkTransactionsCOP.TabIndex = 2
        Me.lnkTransactionsCOP.TabStop = True
        Me.lnkTransactionsCOP.Text = "!!Allocate Expenses!!"
        '
        'lblQuantityCOP
        '
        Me.lblQuantityCOP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblQuantityCOP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblQuantityCOP.Location = New System.Drawing.Point(4, 115)
        Me.lblQuantityCOP.Name = "lblQuantityCOP"
        Me.lblQuantityCOP.Size = New System.Drawing.Size(200, 20)
        Me.lblQuantityCOP.TabIndex = 16
        Me.lblQuantityCOP.Text = "!!Quantity!!"
        Me.lblQuantityCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCommodityCOP
        '
        Me.lblCommodityCOP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblCommodityCOP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCommodityCOP.Location = New System.Drawing.Point(4, 4)
        Me.lblCommodityCOP.Name = "lblCommodityCOP"
        Me.lblCommodityCOP.Size = New System.Drawing.Size(200, 20)
        Me.lblCommodityCOP.TabIndex = 0
        Me.lblCommodityCOP.Text = "!!Commodity!!"
        Me.lblCommodityCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboCommodityCOP
        '
        Me.cboCommodityCOP.Location = New System.Drawing.Point(20, 28)
        Me.cboCommodityCOP.Name = "cboCommodityCOP"
        Me.cboCommodityCOP.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCommodityCOP.Size = New System.Drawing.Size(180, 20)
        Me.cboCommodityCOP.TabIndex = 0
        '
        'lblProductionPeriodCOP
        '
        Me.lblProductionPeriodCOP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblProductionPeriodCOP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProductionPeriodCOP.Location = New System.Drawing.Point(4, 242)
        Me.lblProductionPeriodCOP.Name = "lblProductionPeriodCOP"
        Me.lblProductionPeriodCOP.Size = New System.Drawing.Size(200, 20)
        Me.lblProductionPeriodCOP.TabIndex = 12
        Me.lblProductionPeriodCOP.Text = "!!Production Period!!"
        Me.lblProductionPeriodCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkShowFiveYearCOP
        '
        Me.chkShowFiveYearCOP.AEGrowDirection = GARDENIA.AECheckEdit.menmGrowDirection.Horizontal
        Me.chkShowFiveYearCOP.EnterMoveNextControl = True
        Me.chkShowFiveYearCOP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowFiveYearCOP.Location = New System.Drawing.Point(20, 293)
        Me.chkShowFiveYearCOP.Name = "chkShowFiveYearCOP"
        Me.chkShowFiveYearCOP.Properties.Appearance.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.chkShowFiveYearCOP.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowFiveYearCOP.Properties.Appearance.Options.UseFont = True
        Me.chkShowFiveYearCOP.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowFiveYearCOP.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowFiveYearCOP.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowFiveYearCOP.Properties.Caption = "!!Show 5 Year Comparison!!!!!!!"
        Me.chkShowFiveYearCOP.Properties.FullFocusRect = True
        Me.chkShowFiveYearCOP.Size = New System.Drawing.Size(180, 34)
        Me.chkShowFiveYearCOP.TabIndex = 7
        Me.chkShowFiveYearCOP.Visible = False
        '
        'lblExpenseAccountsCOP
        '
        Me.lblExpenseAccountsCOP.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblExpenseAccountsCOP.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExpenseAccountsCOP.Location = New System.Drawing.Point(4, 175)
        Me.lblExpenseAccountsCOP.Name = "lblExpenseAccountsCOP"
        Me.lblExpenseAccountsCOP.Size = New System.Drawing.Size(200, 20)
        Me.lblExpenseAccountsCOP.TabIndex = 3
        Me.lblExpenseAccountsCOP.Text = "!!Business Category!!"
        Me.lblExpenseAccountsCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkCommoditiesCOP
        '
        Me.lnkCommoditiesCOP.AutoSize = True
        Me.lnkCommoditiesCOP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkCommoditiesCOP.Location = New System.Drawing.Point(20, 55)
        Me.lnkCommoditiesCOP.Name = "lnkCommoditiesCOP"
        Me.lnkCommoditiesCOP.Size = New System.Drawing.Size(63, 15)
        Me.lnkCommoditiesCOP.TabIndex = 1
        Me.lnkCommoditiesCOP.TabStop = True
        Me.lnkCommoditiesCOP.Text = "!!Edit List!!"
        Me.lnkCommoditiesCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkExpensesCOP
        '
        Me.lnkExpensesCOP.AutoEllipsis = True
        Me.lnkExpensesCOP.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lnkExpensesCOP.Location = New System.Drawing.Point(20, 205)
        Me.lnkExpensesCOP.Name = "lnkExpensesCOP"
        Me.lnkExpensesCOP.Size = New System.Drawing.Size(180, 15)
        Me.lnkExpensesCOP.TabIndex = 5
        Me.lnkExpensesCOP.TabStop = True
        Me.lnkExpensesCOP.Text = "!!Assign Expense Accounts!!"
        Me.lnkExpensesCOP.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlBorder
        '
        Me.pnlBorder.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.pnlBorder.Location = New System.Drawing.Point(0, 513)
        Me.pnlBorder.Name = "pnlBorder"
        Me.pnlBorder.Size = New System.Drawing.Size(942, 2)
        Me.pnlBorder.TabIndex = 106
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(771, 525)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 103
        Me.btnSave.Text = "!!&OK!!"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(852, 525)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 104
        Me.btnCancel.Text = "!!&Cancel!!"
        '
        'btnGenerate
        '
        Me.btnGenerate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGenerate.Appearance.Options.UseForeColor = True
        Me.btnGenerate.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGenerate.Location = New System.Drawing.Point(391, 525)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(75, 23)
        Me.btnGenerate.TabIndex = 102
        Me.btnGenerate.Text = "!!&Generate!!"
        '
        'btnCriteria
        '
        Me.btnCriteria.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCriteria.Appearance.Options.UseForeColor = True
        Me.btnCriteria.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCriteria.Location = New System.Drawing.Point(211, 525)
        Me.btnCriteria.Name = "btnCriteria"
        Me.btnCriteria.Size = New System.Drawing.Size(174, 23)
        Me.btnCriteria.TabIndex = 101
        Me.btnCriteria.Text = "!!&Show Report Options!!"
        '
        'frmBenchmarking
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(936, 556)
        Me.Controls.Add(Me.btnCriteria)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlBorder)
        Me.Controls.Add(Me.lblFocusOnColor)
        Me.Controls.Add(Me.pnlSteps)
        Me.Controls.Add(Me.lblBackColour)
        Me.Controls.Add(Me.lblFocusOffColor)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmBenchmarking"
        Me.Text = "!!Operational Benchmarking!!"
        Me.pnlSteps.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tbpPUC.ResumeLayout(False)
        Me.pnlCriteriaPUC.ResumeLayout(False)
        Me.pnlCriteriaPUC.PerformLayout()
        CType(Me.cboYearPUC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowFiveYearPUC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        CType(Me.cboQuantityLabelPUC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        CType(Me.ctxtQuantityPUC, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxResultsPUC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpASP.ResumeLayout(False)
        CType(Me.flxResultsASP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCriteriaASP.ResumeLayout(False)
        Me.pnlCriteriaASP.PerformLayout()
        CType(Me.txtEndDateASP.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDateASP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDateASP.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartDateASP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowFiveYearASP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowZeroBalancesASP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpEM.ResumeLayout(False)
        CType(Me.chtResultsEM, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxResultsEM, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCriteriaEM.ResumeLayout(False)
        Me.pnlCriteriaEM.PerformLayout()
        CType(Me.cboYearEM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowChartEM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        CType(Me.chkShowFiveYearEM.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpFR.ResumeLayout(False)
        CType(Me.chtResultsFR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCriteriaFR.ResumeLayout(False)
        Me.pnlCriteriaFR.PerformLayout()
        CType(Me.txtEndDateFR.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndDateFR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowFiveYearFR.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        CType(Me.flxResultsFR, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlRatio.ResumeLayout(False)
        Me.tbpCOP.ResumeLayout(False)
        CType(Me.flxResultsCOP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtResultsCOP, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCriteriaCOP.ResumeLayout(False)
        Me.pnlCriteriaCOP.PerformLayout()
        CType(Me.cboYearCOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtQuantityCOP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCommodityCOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowFiveYearCOP.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
