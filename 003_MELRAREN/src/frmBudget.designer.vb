Partial Class frmBudget
    Inherits frmBaseDevX

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.treIncome = New DevExpress.XtraTreeList.TreeList()
        Me.mnuTree = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuTreeTransactionReport = New System.Windows.Forms.ToolStripMenuItem()
        Me.treExpense = New DevExpress.XtraTreeList.TreeList()
        Me.cboEnterprises = New DevExpress.XtraEditors.CheckedComboBoxEdit()
        Me.lblEnterprises = New DevExpress.XtraEditors.LabelControl()
        Me.ckbMonth1 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth2 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth3 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth4 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth5 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth6 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth7 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth8 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth9 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth10 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth11 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbMonth12 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbQuarter1 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbQuarter2 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbQuarter3 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbQuarter4 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbEditBudgetIncome = New DevExpress.XtraEditors.CheckButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.ckbEditBudgetExpense = New DevExpress.XtraEditors.CheckButton()
        Me.cboAccountingMethod = New DevExpress.XtraEditors.LookUpEdit()
        Me.lblAccountingMethod = New DevExpress.XtraEditors.LabelControl()
        Me.pnlFilter = New DevExpress.XtraEditors.PanelControl()
        Me.ckbFiscalYear = New DevExpress.XtraEditors.CheckButton()
        Me.flwFilterRight = New System.Windows.Forms.FlowLayoutPanel()
        Me.cboShowColumn = New DevExpress.XtraEditors.LookUpEdit()
        Me.lblShowColumn = New DevExpress.XtraEditors.LabelControl()
        Me.cboDateType = New DevExpress.XtraEditors.LookUpEdit()
        Me.lblDateType = New DevExpress.XtraEditors.LabelControl()
        Me.flwFilterLeft = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblFiscalYear = New DevExpress.XtraEditors.LabelControl()
        Me.cboFiscalYear = New DevExpress.XtraEditors.LookUpEdit()
        Me.pnlIncome = New DevExpress.XtraEditors.PanelControl()
        Me.flwIncomeHeader = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblIncomeHeader = New DevExpress.XtraEditors.LabelControl()
        Me.lblIncomeHeaderDash = New DevExpress.XtraEditors.LabelControl()
        Me.lblIncomeHeaderActual = New DevExpress.XtraEditors.LabelControl()
        Me.lblIncomeHeaderOf = New DevExpress.XtraEditors.LabelControl()
        Me.lblIncomeHeaderBudget = New DevExpress.XtraEditors.LabelControl()
        Me.lblIncomeHeaderDifference = New DevExpress.XtraEditors.LabelControl()
        Me.pnlExpense = New DevExpress.XtraEditors.PanelControl()
        Me.flwExpenseHeader = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblExpenseHeader = New DevExpress.XtraEditors.LabelControl()
        Me.lblExpenseHeaderDash = New DevExpress.XtraEditors.LabelControl()
        Me.lblExpenseHeaderActual = New DevExpress.XtraEditors.LabelControl()
        Me.lblExpenseHeaderOf = New DevExpress.XtraEditors.LabelControl()
        Me.lblExpenseHeaderBudget = New DevExpress.XtraEditors.LabelControl()
        Me.lblExpenseHeaderDifference = New DevExpress.XtraEditors.LabelControl()
        Me.pnlCharts = New DevExpress.XtraEditors.PanelControl()
        Me.chtExpense = New DevExpress.XtraCharts.ChartControl()
        Me.chtIncome = New DevExpress.XtraCharts.ChartControl()
        Me.flwNet = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblNet = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetDash = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetActual = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetOf = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetBudget = New DevExpress.XtraEditors.LabelControl()
        Me.lblNetDifference = New DevExpress.XtraEditors.LabelControl()
        Me.btnGenerate = New GARDENIA.AEButtonWithIconAndText()
        Me.btnGenerateGrid = New GARDENIA.AEButtonWithIconAndText()
        CType(Me.treIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuTree.SuspendLayout()
        CType(Me.treExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboEnterprises.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboAccountingMethod.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlFilter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlFilter.SuspendLayout()
        Me.flwFilterRight.SuspendLayout()
        CType(Me.cboShowColumn.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboDateType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwFilterLeft.SuspendLayout()
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pnlIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIncome.SuspendLayout()
        Me.flwIncomeHeader.SuspendLayout()
        CType(Me.pnlExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExpense.SuspendLayout()
        Me.flwExpenseHeader.SuspendLayout()
        CType(Me.pnlCharts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlCharts.SuspendLayout()
        CType(Me.chtExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.flwNet.SuspendLayout()
        Me.SuspendLayout()
        '
        'treIncome
        '
        Me.treIncome.ContextMenuStrip = Me.mnuTree
        Me.treIncome.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.treIncome.Location = New System.Drawing.Point(8, 36)
        Me.treIncome.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.treIncome.Name = "treIncome"
        Me.treIncome.Size = New System.Drawing.Size(629, 220)
        Me.treIncome.TabIndex = 1
        '
        'mnuTree
        '
        Me.mnuTree.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuTreeTransactionReport})
        Me.mnuTree.Name = "mnuTree"
        Me.mnuTree.Size = New System.Drawing.Size(175, 26)
        '
        'mnuTreeTransactionReport
        '
        Me.mnuTreeTransactionReport.Name = "mnuTreeTransactionReport"
        Me.mnuTreeTransactionReport.Size = New System.Drawing.Size(174, 22)
        Me.mnuTreeTransactionReport.Text = "Transaction Report"
        '
        'treExpense
        '
        Me.treExpense.ContextMenuStrip = Me.mnuTree
        Me.treExpense.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.treExpense.Location = New System.Drawing.Point(8, 36)
        Me.treExpense.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.treExpense.Name = "treExpense"
        Me.treExpense.Size = New System.Drawing.Size(629, 220)
        Me.treExpense.TabIndex = 1
        '
        'cboEnterprises
        '
        Me.cboEnterprises.Location = New System.Drawing.Point(637, 4)
        Me.cboEnterprises.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboEnterprises.Name = "cboEnterprises"
        Me.cboEnterprises.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.cboEnterprises.Properties.Appearance.Options.UseFont = True
        Me.cboEnterprises.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboEnterprises.Size = New System.Drawing.Size(209, 20)
        Me.cboEnterprises.TabIndex = 3
        '
        'lblEnterprises
        '
        Me.lblEnterprises.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblEnterprises.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblEnterprises.Location = New System.Drawing.Point(558, 7)
        Me.lblEnterprises.Margin = New System.Windows.Forms.Padding(3, 7, 10, 4)
        Me.lblEnterprises.Name = "lblEnterprises"
        Me.lblEnterprises.Size = New System.Drawing.Size(66, 13)
        Me.lblEnterprises.TabIndex = 4
        Me.lblEnterprises.Text = "!!Enterprises:"
        '
        'ckbMonth1
        '
        Me.ckbMonth1.AllowFocus = False
        Me.ckbMonth1.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth1.Appearance.Options.UseFont = True
        Me.ckbMonth1.Location = New System.Drawing.Point(9, 52)
        Me.ckbMonth1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth1.Name = "ckbMonth1"
        Me.ckbMonth1.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth1.TabIndex = 2
        Me.ckbMonth1.TabStop = False
        Me.ckbMonth1.Text = "!!Month!!"
        '
        'ckbMonth2
        '
        Me.ckbMonth2.AllowFocus = False
        Me.ckbMonth2.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth2.Appearance.Options.UseFont = True
        Me.ckbMonth2.Location = New System.Drawing.Point(87, 52)
        Me.ckbMonth2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth2.Name = "ckbMonth2"
        Me.ckbMonth2.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth2.TabIndex = 3
        Me.ckbMonth2.TabStop = False
        Me.ckbMonth2.Text = "!!Month!!"
        '
        'ckbMonth3
        '
        Me.ckbMonth3.AllowFocus = False
        Me.ckbMonth3.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth3.Appearance.Options.UseFont = True
        Me.ckbMonth3.Location = New System.Drawing.Point(165, 52)
        Me.ckbMonth3.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth3.Name = "ckbMonth3"
        Me.ckbMonth3.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth3.TabIndex = 4
        Me.ckbMonth3.TabStop = False
        Me.ckbMonth3.Text = "!!Month!!"
        '
        'ckbMonth4
        '
        Me.ckbMonth4.AllowFocus = False
        Me.ckbMonth4.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth4.Appearance.Options.UseFont = True
        Me.ckbMonth4.Location = New System.Drawing.Point(247, 52)
        Me.ckbMonth4.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth4.Name = "ckbMonth4"
        Me.ckbMonth4.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth4.TabIndex = 5
        Me.ckbMonth4.TabStop = False
        Me.ckbMonth4.Text = "!!Month!!"
        '
        'ckbMonth5
        '
        Me.ckbMonth5.AllowFocus = False
        Me.ckbMonth5.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth5.Appearance.Options.UseFont = True
        Me.ckbMonth5.Location = New System.Drawing.Point(325, 52)
        Me.ckbMonth5.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth5.Name = "ckbMonth5"
        Me.ckbMonth5.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth5.TabIndex = 6
        Me.ckbMonth5.TabStop = False
        Me.ckbMonth5.Text = "!!Month!!"
        '
        'ckbMonth6
        '
        Me.ckbMonth6.AllowFocus = False
        Me.ckbMonth6.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth6.Appearance.Options.UseFont = True
        Me.ckbMonth6.Location = New System.Drawing.Point(403, 52)
        Me.ckbMonth6.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth6.Name = "ckbMonth6"
        Me.ckbMonth6.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth6.TabIndex = 7
        Me.ckbMonth6.TabStop = False
        Me.ckbMonth6.Text = "!!Month!!"
        '
        'ckbMonth7
        '
        Me.ckbMonth7.AllowFocus = False
        Me.ckbMonth7.Location = New System.Drawing.Point(485, 52)
        Me.ckbMonth7.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth7.Name = "ckbMonth7"
        Me.ckbMonth7.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth7.TabIndex = 8
        Me.ckbMonth7.TabStop = False
        Me.ckbMonth7.Text = "!!Month!!"
        '
        'ckbMonth8
        '
        Me.ckbMonth8.AllowFocus = False
        Me.ckbMonth8.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth8.Appearance.Options.UseFont = True
        Me.ckbMonth8.Location = New System.Drawing.Point(563, 52)
        Me.ckbMonth8.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth8.Name = "ckbMonth8"
        Me.ckbMonth8.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth8.TabIndex = 9
        Me.ckbMonth8.TabStop = False
        Me.ckbMonth8.Text = "!!Month!!"
        '
        'ckbMonth9
        '
        Me.ckbMonth9.AllowFocus = False
        Me.ckbMonth9.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth9.Appearance.Options.UseFont = True
        Me.ckbMonth9.Location = New System.Drawing.Point(641, 52)
        Me.ckbMonth9.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth9.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth9.Name = "ckbMonth9"
        Me.ckbMonth9.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth9.TabIndex = 10
        Me.ckbMonth9.TabStop = False
        Me.ckbMonth9.Text = "!!Month!!"
        '
        'ckbMonth10
        '
        Me.ckbMonth10.AllowFocus = False
        Me.ckbMonth10.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth10.Appearance.Options.UseFont = True
        Me.ckbMonth10.Location = New System.Drawing.Point(724, 52)
        Me.ckbMonth10.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth10.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth10.Name = "ckbMonth10"
        Me.ckbMonth10.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth10.TabIndex = 11
        Me.ckbMonth10.TabStop = False
        Me.ckbMonth10.Text = "!!Month!!"
        '
        'ckbMonth11
        '
        Me.ckbMonth11.AllowFocus = False
        Me.ckbMonth11.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth11.Appearance.Options.UseFont = True
        Me.ckbMonth11.Location = New System.Drawing.Point(802, 52)
        Me.ckbMonth11.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth11.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth11.Name = "ckbMonth11"
        Me.ckbMonth11.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth11.TabIndex = 12
        Me.ckbMonth11.TabStop = False
        Me.ckbMonth11.Text = "!!Month!!"
        '
        'ckbMonth12
        '
        Me.ckbMonth12.AllowFocus = False
        Me.ckbMonth12.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbMonth12.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbMonth12.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbMonth12.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbMonth12.Appearance.Options.UseBackColor = True
        Me.ckbMonth12.Appearance.Options.UseBorderColor = True
        Me.ckbMonth12.Appearance.Options.UseFont = True
        Me.ckbMonth12.Location = New System.Drawing.Point(880, 52)
        Me.ckbMonth12.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbMonth12.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbMonth12.Name = "ckbMonth12"
        Me.ckbMonth12.Size = New System.Drawing.Size(72, 20)
        Me.ckbMonth12.TabIndex = 13
        Me.ckbMonth12.TabStop = False
        Me.ckbMonth12.Text = "!!Month!!"
        '
        'ckbQuarter1
        '
        Me.ckbQuarter1.AllowFocus = False
        Me.ckbQuarter1.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbQuarter1.Appearance.Options.UseFont = True
        Me.ckbQuarter1.Location = New System.Drawing.Point(9, 78)
        Me.ckbQuarter1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbQuarter1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbQuarter1.Name = "ckbQuarter1"
        Me.ckbQuarter1.Size = New System.Drawing.Size(228, 20)
        Me.ckbQuarter1.TabIndex = 14
        Me.ckbQuarter1.TabStop = False
        Me.ckbQuarter1.Text = "!!Quarter!!"
        '
        'ckbQuarter2
        '
        Me.ckbQuarter2.AllowFocus = False
        Me.ckbQuarter2.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbQuarter2.Appearance.Options.UseFont = True
        Me.ckbQuarter2.Location = New System.Drawing.Point(247, 78)
        Me.ckbQuarter2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbQuarter2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbQuarter2.Name = "ckbQuarter2"
        Me.ckbQuarter2.Size = New System.Drawing.Size(228, 20)
        Me.ckbQuarter2.TabIndex = 15
        Me.ckbQuarter2.TabStop = False
        Me.ckbQuarter2.Text = "!!Quarter!!"
        '
        'ckbQuarter3
        '
        Me.ckbQuarter3.AllowFocus = False
        Me.ckbQuarter3.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbQuarter3.Appearance.Options.UseFont = True
        Me.ckbQuarter3.Location = New System.Drawing.Point(485, 78)
        Me.ckbQuarter3.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbQuarter3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbQuarter3.Name = "ckbQuarter3"
        Me.ckbQuarter3.Size = New System.Drawing.Size(228, 20)
        Me.ckbQuarter3.TabIndex = 16
        Me.ckbQuarter3.TabStop = False
        Me.ckbQuarter3.Text = "!!Quarter!!"
        '
        'ckbQuarter4
        '
        Me.ckbQuarter4.AllowFocus = False
        Me.ckbQuarter4.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbQuarter4.Appearance.Options.UseFont = True
        Me.ckbQuarter4.Location = New System.Drawing.Point(724, 78)
        Me.ckbQuarter4.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbQuarter4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbQuarter4.Name = "ckbQuarter4"
        Me.ckbQuarter4.Size = New System.Drawing.Size(228, 20)
        Me.ckbQuarter4.TabIndex = 17
        Me.ckbQuarter4.TabStop = False
        Me.ckbQuarter4.Text = "!!Quarter!!"
        '
        'ckbEditBudgetIncome
        '
        Me.ckbEditBudgetIncome.Location = New System.Drawing.Point(496, 9)
        Me.ckbEditBudgetIncome.Name = "ckbEditBudgetIncome"
        Me.ckbEditBudgetIncome.Size = New System.Drawing.Size(141, 20)
        Me.ckbEditBudgetIncome.TabIndex = 0
        Me.ckbEditBudgetIncome.Text = "!!Edit Budget"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(935, 691)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(76, 23)
        Me.btnClose.TabIndex = 200
        Me.btnClose.Text = "!!&Close"
        '
        'ckbEditBudgetExpense
        '
        Me.ckbEditBudgetExpense.Location = New System.Drawing.Point(496, 9)
        Me.ckbEditBudgetExpense.Name = "ckbEditBudgetExpense"
        Me.ckbEditBudgetExpense.Size = New System.Drawing.Size(141, 20)
        Me.ckbEditBudgetExpense.TabIndex = 0
        Me.ckbEditBudgetExpense.Text = "!!Edit Budget"
        '
        'cboAccountingMethod
        '
        Me.cboAccountingMethod.Location = New System.Drawing.Point(457, 4)
        Me.cboAccountingMethod.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboAccountingMethod.Name = "cboAccountingMethod"
        Me.cboAccountingMethod.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.cboAccountingMethod.Properties.Appearance.Options.UseFont = True
        Me.cboAccountingMethod.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAccountingMethod.Size = New System.Drawing.Size(95, 20)
        Me.cboAccountingMethod.TabIndex = 2
        '
        'lblAccountingMethod
        '
        Me.lblAccountingMethod.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblAccountingMethod.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblAccountingMethod.Location = New System.Drawing.Point(394, 7)
        Me.lblAccountingMethod.Margin = New System.Windows.Forms.Padding(3, 7, 10, 4)
        Me.lblAccountingMethod.Name = "lblAccountingMethod"
        Me.lblAccountingMethod.Size = New System.Drawing.Size(50, 13)
        Me.lblAccountingMethod.TabIndex = 2
        Me.lblAccountingMethod.Text = "!!Method:"
        '
        'pnlFilter
        '
        Me.pnlFilter.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlFilter.Appearance.Options.UseBackColor = True
        Me.pnlFilter.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlFilter.Controls.Add(Me.ckbFiscalYear)
        Me.pnlFilter.Controls.Add(Me.flwFilterRight)
        Me.pnlFilter.Controls.Add(Me.ckbMonth8)
        Me.pnlFilter.Controls.Add(Me.ckbMonth10)
        Me.pnlFilter.Controls.Add(Me.ckbMonth11)
        Me.pnlFilter.Controls.Add(Me.ckbMonth9)
        Me.pnlFilter.Controls.Add(Me.ckbMonth7)
        Me.pnlFilter.Controls.Add(Me.flwFilterLeft)
        Me.pnlFilter.Controls.Add(Me.ckbMonth12)
        Me.pnlFilter.Controls.Add(Me.ckbMonth1)
        Me.pnlFilter.Controls.Add(Me.ckbMonth6)
        Me.pnlFilter.Controls.Add(Me.ckbMonth2)
        Me.pnlFilter.Controls.Add(Me.ckbQuarter1)
        Me.pnlFilter.Controls.Add(Me.ckbQuarter4)
        Me.pnlFilter.Controls.Add(Me.ckbMonth5)
        Me.pnlFilter.Controls.Add(Me.ckbMonth3)
        Me.pnlFilter.Controls.Add(Me.ckbQuarter2)
        Me.pnlFilter.Controls.Add(Me.ckbMonth4)
        Me.pnlFilter.Controls.Add(Me.ckbQuarter3)
        Me.pnlFilter.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlFilter.Location = New System.Drawing.Point(0, 0)
        Me.pnlFilter.Name = "pnlFilter"
        Me.pnlFilter.Size = New System.Drawing.Size(1018, 109)
        Me.pnlFilter.TabIndex = 0
        Me.pnlFilter.TabStop = True
        '
        'ckbFiscalYear
        '
        Me.ckbFiscalYear.AllowFocus = False
        Me.ckbFiscalYear.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbFiscalYear.Appearance.BackColor2 = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbFiscalYear.Appearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ckbFiscalYear.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbFiscalYear.Appearance.Options.UseBackColor = True
        Me.ckbFiscalYear.Appearance.Options.UseBorderColor = True
        Me.ckbFiscalYear.Appearance.Options.UseFont = True
        Me.ckbFiscalYear.Location = New System.Drawing.Point(963, 52)
        Me.ckbFiscalYear.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbFiscalYear.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.ckbFiscalYear.Name = "ckbFiscalYear"
        Me.ckbFiscalYear.Size = New System.Drawing.Size(48, 46)
        Me.ckbFiscalYear.TabIndex = 18
        Me.ckbFiscalYear.TabStop = False
        Me.ckbFiscalYear.Text = "!!Fiscal" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Year!!"
        '
        'flwFilterRight
        '
        Me.flwFilterRight.Controls.Add(Me.cboEnterprises)
        Me.flwFilterRight.Controls.Add(Me.lblEnterprises)
        Me.flwFilterRight.Controls.Add(Me.cboAccountingMethod)
        Me.flwFilterRight.Controls.Add(Me.lblAccountingMethod)
        Me.flwFilterRight.Controls.Add(Me.cboShowColumn)
        Me.flwFilterRight.Controls.Add(Me.lblShowColumn)
        Me.flwFilterRight.Controls.Add(Me.cboDateType)
        Me.flwFilterRight.Controls.Add(Me.lblDateType)
        Me.flwFilterRight.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.flwFilterRight.Location = New System.Drawing.Point(165, 10)
        Me.flwFilterRight.Name = "flwFilterRight"
        Me.flwFilterRight.Size = New System.Drawing.Size(849, 35)
        Me.flwFilterRight.TabIndex = 1
        '
        'cboShowColumn
        '
        Me.cboShowColumn.Location = New System.Drawing.Point(294, 4)
        Me.cboShowColumn.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboShowColumn.Name = "cboShowColumn"
        Me.cboShowColumn.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.cboShowColumn.Properties.Appearance.Options.UseFont = True
        Me.cboShowColumn.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboShowColumn.Size = New System.Drawing.Size(94, 20)
        Me.cboShowColumn.TabIndex = 1
        '
        'lblShowColumn
        '
        Me.lblShowColumn.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblShowColumn.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblShowColumn.Location = New System.Drawing.Point(250, 7)
        Me.lblShowColumn.Margin = New System.Windows.Forms.Padding(3, 7, 3, 4)
        Me.lblShowColumn.Name = "lblShowColumn"
        Me.lblShowColumn.Size = New System.Drawing.Size(38, 13)
        Me.lblShowColumn.TabIndex = 6
        Me.lblShowColumn.Text = "!!Show:"
        '
        'cboDateType
        '
        Me.cboDateType.Location = New System.Drawing.Point(150, 4)
        Me.cboDateType.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboDateType.Name = "cboDateType"
        Me.cboDateType.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.cboDateType.Properties.Appearance.Options.UseFont = True
        Me.cboDateType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDateType.Size = New System.Drawing.Size(94, 20)
        Me.cboDateType.TabIndex = 0
        '
        'lblDateType
        '
        Me.lblDateType.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblDateType.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblDateType.Location = New System.Drawing.Point(106, 1)
        Me.lblDateType.Margin = New System.Windows.Forms.Padding(3, 1, 3, 4)
        Me.lblDateType.MinimumSize = New System.Drawing.Size(0, 26)
        Me.lblDateType.Name = "lblDateType"
        Me.lblDateType.Size = New System.Drawing.Size(38, 26)
        Me.lblDateType.TabIndex = 8
        Me.lblDateType.Text = "!!Dates:"
        '
        'flwFilterLeft
        '
        Me.flwFilterLeft.Controls.Add(Me.lblFiscalYear)
        Me.flwFilterLeft.Controls.Add(Me.cboFiscalYear)
        Me.flwFilterLeft.Location = New System.Drawing.Point(6, 10)
        Me.flwFilterLeft.Name = "flwFilterLeft"
        Me.flwFilterLeft.Size = New System.Drawing.Size(153, 35)
        Me.flwFilterLeft.TabIndex = 0
        '
        'lblFiscalYear
        '
        Me.lblFiscalYear.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.lblFiscalYear.Location = New System.Drawing.Point(3, 7)
        Me.lblFiscalYear.Margin = New System.Windows.Forms.Padding(3, 7, 3, 4)
        Me.lblFiscalYear.Name = "lblFiscalYear"
        Me.lblFiscalYear.Size = New System.Drawing.Size(61, 13)
        Me.lblFiscalYear.TabIndex = 0
        Me.lblFiscalYear.Text = "!!Fiscal Year:"
        '
        'cboFiscalYear
        '
        Me.cboFiscalYear.Location = New System.Drawing.Point(70, 4)
        Me.cboFiscalYear.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.cboFiscalYear.Name = "cboFiscalYear"
        Me.cboFiscalYear.Properties.Appearance.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.cboFiscalYear.Properties.Appearance.Options.UseFont = True
        Me.cboFiscalYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFiscalYear.Size = New System.Drawing.Size(64, 20)
        Me.cboFiscalYear.TabIndex = 1
        '
        'pnlIncome
        '
        Me.pnlIncome.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlIncome.Controls.Add(Me.treIncome)
        Me.pnlIncome.Controls.Add(Me.ckbEditBudgetIncome)
        Me.pnlIncome.Controls.Add(Me.flwIncomeHeader)
        Me.pnlIncome.Location = New System.Drawing.Point(0, 115)
        Me.pnlIncome.Name = "pnlIncome"
        Me.pnlIncome.Size = New System.Drawing.Size(640, 260)
        Me.pnlIncome.TabIndex = 2
        '
        'flwIncomeHeader
        '
        Me.flwIncomeHeader.Controls.Add(Me.lblIncomeHeader)
        Me.flwIncomeHeader.Controls.Add(Me.lblIncomeHeaderDash)
        Me.flwIncomeHeader.Controls.Add(Me.lblIncomeHeaderActual)
        Me.flwIncomeHeader.Controls.Add(Me.lblIncomeHeaderOf)
        Me.flwIncomeHeader.Controls.Add(Me.lblIncomeHeaderBudget)
        Me.flwIncomeHeader.Controls.Add(Me.lblIncomeHeaderDifference)
        Me.flwIncomeHeader.Location = New System.Drawing.Point(8, 6)
        Me.flwIncomeHeader.Name = "flwIncomeHeader"
        Me.flwIncomeHeader.Size = New System.Drawing.Size(482, 30)
        Me.flwIncomeHeader.TabIndex = 8
        '
        'lblIncomeHeader
        '
        Me.lblIncomeHeader.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeHeader.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblIncomeHeader.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIncomeHeader.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblIncomeHeader.Location = New System.Drawing.Point(4, 6)
        Me.lblIncomeHeader.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblIncomeHeader.Name = "lblIncomeHeader"
        Me.lblIncomeHeader.Size = New System.Drawing.Size(54, 17)
        Me.lblIncomeHeader.TabIndex = 7
        Me.lblIncomeHeader.Text = "!!Income"
        '
        'lblIncomeHeaderDash
        '
        Me.lblIncomeHeaderDash.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeHeaderDash.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblIncomeHeaderDash.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIncomeHeaderDash.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblIncomeHeaderDash.Location = New System.Drawing.Point(66, 6)
        Me.lblIncomeHeaderDash.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblIncomeHeaderDash.Name = "lblIncomeHeaderDash"
        Me.lblIncomeHeaderDash.Size = New System.Drawing.Size(5, 17)
        Me.lblIncomeHeaderDash.TabIndex = 8
        Me.lblIncomeHeaderDash.Text = "-"
        '
        'lblIncomeHeaderActual
        '
        Me.lblIncomeHeaderActual.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeHeaderActual.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblIncomeHeaderActual.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIncomeHeaderActual.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblIncomeHeaderActual.Location = New System.Drawing.Point(79, 6)
        Me.lblIncomeHeaderActual.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblIncomeHeaderActual.Name = "lblIncomeHeaderActual"
        Me.lblIncomeHeaderActual.Size = New System.Drawing.Size(47, 17)
        Me.lblIncomeHeaderActual.TabIndex = 9
        Me.lblIncomeHeaderActual.Text = "$50,000"
        '
        'lblIncomeHeaderOf
        '
        Me.lblIncomeHeaderOf.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeHeaderOf.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblIncomeHeaderOf.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIncomeHeaderOf.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblIncomeHeaderOf.Location = New System.Drawing.Point(134, 6)
        Me.lblIncomeHeaderOf.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblIncomeHeaderOf.Name = "lblIncomeHeaderOf"
        Me.lblIncomeHeaderOf.Size = New System.Drawing.Size(24, 17)
        Me.lblIncomeHeaderOf.TabIndex = 10
        Me.lblIncomeHeaderOf.Text = "!!of"
        '
        'lblIncomeHeaderBudget
        '
        Me.lblIncomeHeaderBudget.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeHeaderBudget.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblIncomeHeaderBudget.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIncomeHeaderBudget.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblIncomeHeaderBudget.Location = New System.Drawing.Point(166, 6)
        Me.lblIncomeHeaderBudget.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblIncomeHeaderBudget.Name = "lblIncomeHeaderBudget"
        Me.lblIncomeHeaderBudget.Size = New System.Drawing.Size(54, 17)
        Me.lblIncomeHeaderBudget.TabIndex = 11
        Me.lblIncomeHeaderBudget.Text = "$100,000"
        '
        'lblIncomeHeaderDifference
        '
        Me.lblIncomeHeaderDifference.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblIncomeHeaderDifference.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblIncomeHeaderDifference.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblIncomeHeaderDifference.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblIncomeHeaderDifference.Location = New System.Drawing.Point(228, 6)
        Me.lblIncomeHeaderDifference.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblIncomeHeaderDifference.Name = "lblIncomeHeaderDifference"
        Me.lblIncomeHeaderDifference.Size = New System.Drawing.Size(96, 17)
        Me.lblIncomeHeaderDifference.TabIndex = 12
        Me.lblIncomeHeaderDifference.Text = "!!($10,000 over)"
        '
        'pnlExpense
        '
        Me.pnlExpense.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlExpense.Appearance.Options.UseBackColor = True
        Me.pnlExpense.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlExpense.Controls.Add(Me.treExpense)
        Me.pnlExpense.Controls.Add(Me.ckbEditBudgetExpense)
        Me.pnlExpense.Controls.Add(Me.flwExpenseHeader)
        Me.pnlExpense.Location = New System.Drawing.Point(0, 389)
        Me.pnlExpense.Name = "pnlExpense"
        Me.pnlExpense.Size = New System.Drawing.Size(640, 260)
        Me.pnlExpense.TabIndex = 3
        '
        'flwExpenseHeader
        '
        Me.flwExpenseHeader.Controls.Add(Me.lblExpenseHeader)
        Me.flwExpenseHeader.Controls.Add(Me.lblExpenseHeaderDash)
        Me.flwExpenseHeader.Controls.Add(Me.lblExpenseHeaderActual)
        Me.flwExpenseHeader.Controls.Add(Me.lblExpenseHeaderOf)
        Me.flwExpenseHeader.Controls.Add(Me.lblExpenseHeaderBudget)
        Me.flwExpenseHeader.Controls.Add(Me.lblExpenseHeaderDifference)
        Me.flwExpenseHeader.Location = New System.Drawing.Point(8, 6)
        Me.flwExpenseHeader.Name = "flwExpenseHeader"
        Me.flwExpenseHeader.Size = New System.Drawing.Size(482, 30)
        Me.flwExpenseHeader.TabIndex = 12
        '
        'lblExpenseHeader
        '
        Me.lblExpenseHeader.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpenseHeader.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblExpenseHeader.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpenseHeader.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblExpenseHeader.Location = New System.Drawing.Point(4, 6)
        Me.lblExpenseHeader.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblExpenseHeader.Name = "lblExpenseHeader"
        Me.lblExpenseHeader.Size = New System.Drawing.Size(60, 17)
        Me.lblExpenseHeader.TabIndex = 8
        Me.lblExpenseHeader.Text = "!!Expense"
        '
        'lblExpenseHeaderDash
        '
        Me.lblExpenseHeaderDash.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpenseHeaderDash.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblExpenseHeaderDash.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpenseHeaderDash.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblExpenseHeaderDash.Location = New System.Drawing.Point(72, 6)
        Me.lblExpenseHeaderDash.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblExpenseHeaderDash.Name = "lblExpenseHeaderDash"
        Me.lblExpenseHeaderDash.Size = New System.Drawing.Size(5, 17)
        Me.lblExpenseHeaderDash.TabIndex = 8
        Me.lblExpenseHeaderDash.Text = "-"
        '
        'lblExpenseHeaderActual
        '
        Me.lblExpenseHeaderActual.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpenseHeaderActual.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblExpenseHeaderActual.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpenseHeaderActual.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblExpenseHeaderActual.Location = New System.Drawing.Point(85, 6)
        Me.lblExpenseHeaderActual.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblExpenseHeaderActual.Name = "lblExpenseHeaderActual"
        Me.lblExpenseHeaderActual.Size = New System.Drawing.Size(47, 17)
        Me.lblExpenseHeaderActual.TabIndex = 9
        Me.lblExpenseHeaderActual.Text = "$50,000"
        '
        'lblExpenseHeaderOf
        '
        Me.lblExpenseHeaderOf.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpenseHeaderOf.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblExpenseHeaderOf.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpenseHeaderOf.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblExpenseHeaderOf.Location = New System.Drawing.Point(140, 6)
        Me.lblExpenseHeaderOf.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblExpenseHeaderOf.Name = "lblExpenseHeaderOf"
        Me.lblExpenseHeaderOf.Size = New System.Drawing.Size(24, 17)
        Me.lblExpenseHeaderOf.TabIndex = 10
        Me.lblExpenseHeaderOf.Text = "!!of"
        '
        'lblExpenseHeaderBudget
        '
        Me.lblExpenseHeaderBudget.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpenseHeaderBudget.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblExpenseHeaderBudget.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpenseHeaderBudget.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblExpenseHeaderBudget.Location = New System.Drawing.Point(172, 6)
        Me.lblExpenseHeaderBudget.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblExpenseHeaderBudget.Name = "lblExpenseHeaderBudget"
        Me.lblExpenseHeaderBudget.Size = New System.Drawing.Size(54, 17)
        Me.lblExpenseHeaderBudget.TabIndex = 11
        Me.lblExpenseHeaderBudget.Text = "$100,000"
        '
        'lblExpenseHeaderDifference
        '
        Me.lblExpenseHeaderDifference.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExpenseHeaderDifference.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblExpenseHeaderDifference.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblExpenseHeaderDifference.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblExpenseHeaderDifference.Location = New System.Drawing.Point(234, 6)
        Me.lblExpenseHeaderDifference.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblExpenseHeaderDifference.Name = "lblExpenseHeaderDifference"
        Me.lblExpenseHeaderDifference.Size = New System.Drawing.Size(96, 17)
        Me.lblExpenseHeaderDifference.TabIndex = 12
        Me.lblExpenseHeaderDifference.Text = "!!($10,000 over)"
        '
        'pnlCharts
        '
        Me.pnlCharts.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.pnlCharts.Appearance.Options.UseBackColor = True
        Me.pnlCharts.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.pnlCharts.Controls.Add(Me.chtExpense)
        Me.pnlCharts.Controls.Add(Me.chtIncome)
        Me.pnlCharts.Location = New System.Drawing.Point(646, 115)
        Me.pnlCharts.Name = "pnlCharts"
        Me.pnlCharts.Size = New System.Drawing.Size(372, 568)
        Me.pnlCharts.TabIndex = 4
        '
        'chtExpense
        '
        Me.chtExpense.BackColor = System.Drawing.Color.Transparent
        Me.chtExpense.Location = New System.Drawing.Point(15, 283)
        Me.chtExpense.Margin = New System.Windows.Forms.Padding(0)
        Me.chtExpense.Name = "chtExpense"
        Me.chtExpense.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.chtExpense.Size = New System.Drawing.Size(357, 269)
        Me.chtExpense.TabIndex = 1
        '
        'chtIncome
        '
        Me.chtIncome.BackColor = System.Drawing.Color.Transparent
        Me.chtIncome.Location = New System.Drawing.Point(15, 9)
        Me.chtIncome.Margin = New System.Windows.Forms.Padding(0)
        Me.chtIncome.Name = "chtIncome"
        Me.chtIncome.SeriesSerializable = New DevExpress.XtraCharts.Series(-1) {}
        Me.chtIncome.Size = New System.Drawing.Size(357, 268)
        Me.chtIncome.TabIndex = 0
        '
        'flwNet
        '
        Me.flwNet.Controls.Add(Me.lblNet)
        Me.flwNet.Controls.Add(Me.lblNetDash)
        Me.flwNet.Controls.Add(Me.lblNetActual)
        Me.flwNet.Controls.Add(Me.lblNetOf)
        Me.flwNet.Controls.Add(Me.lblNetBudget)
        Me.flwNet.Controls.Add(Me.lblNetDifference)
        Me.flwNet.Location = New System.Drawing.Point(8, 653)
        Me.flwNet.Name = "flwNet"
        Me.flwNet.Size = New System.Drawing.Size(482, 30)
        Me.flwNet.TabIndex = 5
        '
        'lblNet
        '
        Me.lblNet.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNet.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblNet.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNet.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblNet.Location = New System.Drawing.Point(4, 6)
        Me.lblNet.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblNet.Name = "lblNet"
        Me.lblNet.Size = New System.Drawing.Size(80, 17)
        Me.lblNet.TabIndex = 8
        Me.lblNet.Text = "!!Net Income"
        '
        'lblNetDash
        '
        Me.lblNetDash.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetDash.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblNetDash.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNetDash.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblNetDash.Location = New System.Drawing.Point(92, 6)
        Me.lblNetDash.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblNetDash.Name = "lblNetDash"
        Me.lblNetDash.Size = New System.Drawing.Size(5, 17)
        Me.lblNetDash.TabIndex = 8
        Me.lblNetDash.Text = "-"
        '
        'lblNetActual
        '
        Me.lblNetActual.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetActual.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblNetActual.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNetActual.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblNetActual.Location = New System.Drawing.Point(105, 6)
        Me.lblNetActual.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblNetActual.Name = "lblNetActual"
        Me.lblNetActual.Size = New System.Drawing.Size(47, 17)
        Me.lblNetActual.TabIndex = 9
        Me.lblNetActual.Text = "$50,000"
        '
        'lblNetOf
        '
        Me.lblNetOf.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetOf.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblNetOf.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNetOf.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblNetOf.Location = New System.Drawing.Point(160, 6)
        Me.lblNetOf.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblNetOf.Name = "lblNetOf"
        Me.lblNetOf.Size = New System.Drawing.Size(24, 17)
        Me.lblNetOf.TabIndex = 10
        Me.lblNetOf.Text = "!!of"
        '
        'lblNetBudget
        '
        Me.lblNetBudget.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetBudget.Appearance.ForeColor = System.Drawing.Color.DimGray
        Me.lblNetBudget.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNetBudget.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblNetBudget.Location = New System.Drawing.Point(192, 6)
        Me.lblNetBudget.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblNetBudget.Name = "lblNetBudget"
        Me.lblNetBudget.Size = New System.Drawing.Size(54, 17)
        Me.lblNetBudget.TabIndex = 11
        Me.lblNetBudget.Text = "$100,000"
        '
        'lblNetDifference
        '
        Me.lblNetDifference.Appearance.Font = New System.Drawing.Font("Segoe UI", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblNetDifference.Appearance.ForeColor = System.Drawing.Color.Gray
        Me.lblNetDifference.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.lblNetDifference.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Bottom
        Me.lblNetDifference.Location = New System.Drawing.Point(254, 6)
        Me.lblNetDifference.Margin = New System.Windows.Forms.Padding(4, 6, 4, 4)
        Me.lblNetDifference.Name = "lblNetDifference"
        Me.lblNetDifference.Size = New System.Drawing.Size(96, 17)
        Me.lblNetDifference.TabIndex = 12
        Me.lblNetDifference.Text = "!!($10,000 over)"
        '
        'btnGenerate
        '
        Me.btnGenerate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGenerate.Appearance.Options.UseForeColor = True
        Me.btnGenerate.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGenerate.Image = My.Resources.Resources.imgDocument
        Me.btnGenerate.Location = New System.Drawing.Point(144, 691)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.Size = New System.Drawing.Size(130, 23)
        Me.btnGenerate.TabIndex = 101
        Me.btnGenerate.Text = "!!Pa&ge View"
        '
        'btnGenerateGrid
        '
        Me.btnGenerateGrid.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGenerateGrid.Appearance.Options.UseForeColor = True
        Me.btnGenerateGrid.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnGenerateGrid.Image = My.Resources.Resources.imgTable
        Me.btnGenerateGrid.Location = New System.Drawing.Point(8, 691)
        Me.btnGenerateGrid.Name = "btnGenerateGrid"
        Me.btnGenerateGrid.Size = New System.Drawing.Size(130, 23)
        Me.btnGenerateGrid.TabIndex = 100
        Me.btnGenerateGrid.Text = "!!Table &View"
        '
        'frmBudget
        '
        Me.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Appearance.Options.UseBackColor = True
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.ClientSize = New System.Drawing.Size(1018, 721)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.btnGenerateGrid)
        Me.Controls.Add(Me.pnlCharts)
        Me.Controls.Add(Me.pnlExpense)
        Me.Controls.Add(Me.pnlIncome)
        Me.Controls.Add(Me.pnlFilter)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.flwNet)
        Me.Font = New System.Drawing.Font("Segoe UI", 8.0!)
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.MinimumSize = New System.Drawing.Size(1034, 759)
        Me.Name = "frmBudget"
        Me.Text = "!!Budget"
        CType(Me.treIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuTree.ResumeLayout(False)
        CType(Me.treExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboEnterprises.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboAccountingMethod.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlFilter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlFilter.ResumeLayout(False)
        Me.flwFilterRight.ResumeLayout(False)
        Me.flwFilterRight.PerformLayout()
        CType(Me.cboShowColumn.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboDateType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwFilterLeft.ResumeLayout(False)
        Me.flwFilterLeft.PerformLayout()
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pnlIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIncome.ResumeLayout(False)
        Me.flwIncomeHeader.ResumeLayout(False)
        Me.flwIncomeHeader.PerformLayout()
        CType(Me.pnlExpense, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExpense.ResumeLayout(False)
        Me.flwExpenseHeader.ResumeLayout(False)
        Me.flwExpenseHeader.PerformLayout()
        CType(Me.pnlCharts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlCharts.ResumeLayout(False)
        CType(Me.chtExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtIncome, System.ComponentModel.ISupportInitialize).EndInit()
        Me.flwNet.ResumeLayout(False)
        Me.flwNet.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
