<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCashFlowSetup
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' NOTE: The following procedure is required by the Windows Form Designer
    ' It can be modified using the Windows Form Designer.  
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCashFlowSetup))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpAcctMappings = New System.Windows.Forms.TabPage()
        Me.btnClearSections = New GARDENIA.AEButton()
        Me.grpSections = New agxGroupBox()
        Me.rdbInventory = New System.Windows.Forms.RadioButton()
        Me.rdbPersonalDrawings = New System.Windows.Forms.RadioButton()
        Me.rdbExpenses = New System.Windows.Forms.RadioButton()
        Me.grpPurchases = New agxGroupBox()
        Me.rdbDebtLiabilityDecreases = New System.Windows.Forms.RadioButton()
        Me.rdbEquityOutflows = New System.Windows.Forms.RadioButton()
        Me.rdbLoanPayments = New System.Windows.Forms.RadioButton()
        Me.rdbCapitalAssetPurchases = New System.Windows.Forms.RadioButton()
        Me.rdbGeneralAssetPurchases = New System.Windows.Forms.RadioButton()
        Me.rdbPersonalAdvances = New System.Windows.Forms.RadioButton()
        Me.rdbIncome = New System.Windows.Forms.RadioButton()
        Me.grpSales = New agxGroupBox()
        Me.rdbDebtLiabilityIncreases = New System.Windows.Forms.RadioButton()
        Me.rdbEquityInflows = New System.Windows.Forms.RadioButton()
        Me.rdbLoanAdditions = New System.Windows.Forms.RadioButton()
        Me.rdbCapitalAssetSales = New System.Windows.Forms.RadioButton()
        Me.rdbGeneralAssetSales = New System.Windows.Forms.RadioButton()
        Me.rdbCashOnHand = New System.Windows.Forms.RadioButton()
        Me.agxAccounts = New agxFlexGrid()
        Me.btnResetDefaults = New GARDENIA.AEButton()
        Me.lblAcctMappingDescription = New System.Windows.Forms.Label()
        Me.tbpView = New System.Windows.Forms.TabPage()
        Me.grpInventoryRows = New System.Windows.Forms.GroupBox()
        Me.rdbHideInventory = New System.Windows.Forms.RadioButton()
        Me.rdbShowInventory = New System.Windows.Forms.RadioButton()
        Me.lblInventoryRows = New System.Windows.Forms.Label()
        Me.grpLastYearColumn = New System.Windows.Forms.GroupBox()
        Me.rdbHideLastYear = New System.Windows.Forms.RadioButton()
        Me.rdbShowLastYear = New System.Windows.Forms.RadioButton()
        Me.lblLastYearColumn = New System.Windows.Forms.Label()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.tabMain.SuspendLayout()
        Me.tbpAcctMappings.SuspendLayout()
        Me.grpSections.SuspendLayout()
        Me.grpPurchases.SuspendLayout()
        Me.grpSales.SuspendLayout()
        CType(Me.agxAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpView.SuspendLayout()
        Me.grpInventoryRows.SuspendLayout()
        Me.grpLastYearColumn.SuspendLayout()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpAcctMappings)
        Me.tabMain.Controls.Add(Me.tbpView)
        Me.tabMain.ItemSize = New System.Drawing.Size(99, 18)
        Me.tabMain.Location = New System.Drawing.Point(8, 8)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(576, 418)
        Me.tabMain.TabIndex = 1
        '
        'tbpAcctMappings
        '
        Me.tbpAcctMappings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpAcctMappings.Controls.Add(Me.btnClearSections)
        Me.tbpAcctMappings.Controls.Add(Me.grpSections)
        Me.tbpAcctMappings.Controls.Add(Me.agxAccounts)
        Me.tbpAcctMappings.Controls.Add(Me.btnResetDefaults)
        Me.tbpAcctMappings.Controls.Add(Me.lblAcctMappingDescription)
        Me.tbpAcctMappings.Location = New System.Drawing.Point(4, 22)
        Me.tbpAcctMappings.Name = "tbpAcctMappings"
        Me.tbpAcctMappings.Size = New System.Drawing.Size(568, 392)
        Me.tbpAcctMappings.TabIndex = 0
        Me.tbpAcctMappings.Text = "Account Mappings"
        Me.tbpAcctMappings.UseVisualStyleBackColor = True
        '
        'btnClearSections
        '
        Me.btnClearSections.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClearSections.Appearance.Options.UseForeColor = True
        Me.btnClearSections.Location = New System.Drawing.Point(362, 360)
        Me.btnClearSections.Name = "btnClearSections"
        Me.btnClearSections.Size = New System.Drawing.Size(194, 23)
        Me.btnClearSections.TabIndex = 113
        Me.btnClearSections.Text = "!!Clear Cash Flow Sections"
        '
        'grpSections
        '
        Me.grpSections.agxText = "!!Cash Flow Sections"
        Me.grpSections.Controls.Add(Me.rdbInventory)
        Me.grpSections.Controls.Add(Me.rdbPersonalDrawings)
        Me.grpSections.Controls.Add(Me.rdbExpenses)
        Me.grpSections.Controls.Add(Me.grpPurchases)
        Me.grpSections.Controls.Add(Me.rdbPersonalAdvances)
        Me.grpSections.Controls.Add(Me.rdbIncome)
        Me.grpSections.Controls.Add(Me.grpSales)
        Me.grpSections.Controls.Add(Me.rdbCashOnHand)
        Me.grpSections.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpSections.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpSections.Location = New System.Drawing.Point(362, 32)
        Me.grpSections.Name = "grpSections"
        Me.grpSections.Size = New System.Drawing.Size(194, 324)
        Me.grpSections.TabIndex = 112
        Me.grpSections.TabStop = False
        Me.grpSections.Text = "!!Cash Flow Sections"
        '
        'rdbInventory
        '
        Me.rdbInventory.AutoSize = True
        Me.rdbInventory.Location = New System.Drawing.Point(8, 302)
        Me.rdbInventory.Name = "rdbInventory"
        Me.rdbInventory.Size = New System.Drawing.Size(81, 17)
        Me.rdbInventory.TabIndex = 7
        Me.rdbInventory.TabStop = True
        Me.rdbInventory.Text = "!!Inventory"
        Me.rdbInventory.UseVisualStyleBackColor = True
        '
        'rdbPersonalDrawings
        '
        Me.rdbPersonalDrawings.AutoSize = True
        Me.rdbPersonalDrawings.Location = New System.Drawing.Point(8, 279)
        Me.rdbPersonalDrawings.Name = "rdbPersonalDrawings"
        Me.rdbPersonalDrawings.Size = New System.Drawing.Size(121, 17)
        Me.rdbPersonalDrawings.TabIndex = 6
        Me.rdbPersonalDrawings.TabStop = True
        Me.rdbPersonalDrawings.Text = "!!Personal Drawings"
        Me.rdbPersonalDrawings.UseVisualStyleBackColor = True
        '
        'rdbExpenses
        '
        Me.rdbExpenses.AutoSize = True
        Me.rdbExpenses.Location = New System.Drawing.Point(8, 168)
        Me.rdbExpenses.Name = "rdbExpenses"
        Me.rdbExpenses.Size = New System.Drawing.Size(79, 17)
        Me.rdbExpenses.TabIndex = 4
        Me.rdbExpenses.TabStop = True
        Me.rdbExpenses.Text = "!!Expenses"
        Me.rdbExpenses.UseVisualStyleBackColor = True
        '
        'grpPurchases
        '
        Me.grpPurchases.Controls.Add(Me.rdbDebtLiabilityDecreases)
        Me.grpPurchases.Controls.Add(Me.rdbEquityOutflows)
        Me.grpPurchases.Controls.Add(Me.rdbLoanPayments)
        Me.grpPurchases.Controls.Add(Me.rdbCapitalAssetPurchases)
        Me.grpPurchases.Controls.Add(Me.rdbGeneralAssetPurchases)
        Me.grpPurchases.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpPurchases.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpPurchases.Location = New System.Drawing.Point(0, 179)
        Me.grpPurchases.Margin = New System.Windows.Forms.Padding(0)
        Me.grpPurchases.Name = "grpPurchases"
        Me.grpPurchases.Size = New System.Drawing.Size(194, 100)
        Me.grpPurchases.TabIndex = 5
        Me.grpPurchases.TabStop = False
        '
        'rdbDebtLiabilityDecreases
        '
        Me.rdbDebtLiabilityDecreases.AutoSize = True
        Me.rdbDebtLiabilityDecreases.Location = New System.Drawing.Point(8, 60)
        Me.rdbDebtLiabilityDecreases.Name = "rdbDebtLiabilityDecreases"
        Me.rdbDebtLiabilityDecreases.Size = New System.Drawing.Size(147, 17)
        Me.rdbDebtLiabilityDecreases.TabIndex = 4
        Me.rdbDebtLiabilityDecreases.TabStop = True
        Me.rdbDebtLiabilityDecreases.Tag = "4"
        Me.rdbDebtLiabilityDecreases.Text = "!!Debt Liability Decreases"
        Me.rdbDebtLiabilityDecreases.UseVisualStyleBackColor = True
        '
        'rdbEquityOutflows
        '
        Me.rdbEquityOutflows.AutoSize = True
        Me.rdbEquityOutflows.Location = New System.Drawing.Point(8, 77)
        Me.rdbEquityOutflows.Name = "rdbEquityOutflows"
        Me.rdbEquityOutflows.Size = New System.Drawing.Size(109, 17)
        Me.rdbEquityOutflows.TabIndex = 3
        Me.rdbEquityOutflows.TabStop = True
        Me.rdbEquityOutflows.Tag = "5"
        Me.rdbEquityOutflows.Text = "!!Equity Outflows"
        Me.rdbEquityOutflows.UseVisualStyleBackColor = True
        '
        'rdbLoanPayments
        '
        Me.rdbLoanPayments.AutoSize = True
        Me.rdbLoanPayments.Location = New System.Drawing.Point(8, 43)
        Me.rdbLoanPayments.Name = "rdbLoanPayments"
        Me.rdbLoanPayments.Size = New System.Drawing.Size(106, 17)
        Me.rdbLoanPayments.TabIndex = 2
        Me.rdbLoanPayments.TabStop = True
        Me.rdbLoanPayments.Tag = "3"
        Me.rdbLoanPayments.Text = "!!Loan Payments"
        Me.rdbLoanPayments.UseVisualStyleBackColor = True
        '
        'rdbCapitalAssetPurchases
        '
        Me.rdbCapitalAssetPurchases.AutoSize = True
        Me.rdbCapitalAssetPurchases.Location = New System.Drawing.Point(8, 26)
        Me.rdbCapitalAssetPurchases.Name = "rdbCapitalAssetPurchases"
        Me.rdbCapitalAssetPurchases.Size = New System.Drawing.Size(148, 17)
        Me.rdbCapitalAssetPurchases.TabIndex = 1
        Me.rdbCapitalAssetPurchases.TabStop = True
        Me.rdbCapitalAssetPurchases.Tag = "2"
        Me.rdbCapitalAssetPurchases.Text = "!!Capital Asset Purchases"
        Me.rdbCapitalAssetPurchases.UseVisualStyleBackColor = True
        '
        'rdbGeneralAssetPurchases
        '
        Me.rdbGeneralAssetPurchases.AutoSize = True
        Me.rdbGeneralAssetPurchases.Location = New System.Drawing.Point(8, 9)
        Me.rdbGeneralAssetPurchases.Name = "rdbGeneralAssetPurchases"
        Me.rdbGeneralAssetPurchases.Size = New System.Drawing.Size(152, 17)
        Me.rdbGeneralAssetPurchases.TabIndex = 0
        Me.rdbGeneralAssetPurchases.TabStop = True
        Me.rdbGeneralAssetPurchases.Tag = "1"
        Me.rdbGeneralAssetPurchases.Text = "!!General Asset Purchases"
        Me.rdbGeneralAssetPurchases.UseVisualStyleBackColor = True
        '
        'rdbPersonalAdvances
        '
        Me.rdbPersonalAdvances.AutoSize = True
        Me.rdbPersonalAdvances.Location = New System.Drawing.Point(8, 144)
        Me.rdbPersonalAdvances.Name = "rdbPersonalAdvances"
        Me.rdbPersonalAdvances.Size = New System.Drawing.Size(124, 17)
        Me.rdbPersonalAdvances.TabIndex = 3
        Me.rdbPersonalAdvances.TabStop = True
        Me.rdbPersonalAdvances.Text = "!!Personal Advances"
        Me.rdbPersonalAdvances.UseVisualStyleBackColor = True
        '
        'rdbIncome
        '
        Me.rdbIncome.AutoSize = True
        Me.rdbIncome.Location = New System.Drawing.Point(8, 36)
        Me.rdbIncome.Name = "rdbIncome"
        Me.rdbIncome.Size = New System.Drawing.Size(68, 17)
        Me.rdbIncome.TabIndex = 1
        Me.rdbIncome.TabStop = True
        Me.rdbIncome.Text = "!!Income"
        Me.rdbIncome.UseVisualStyleBackColor = True
        '
        'grpSales
        '
        Me.grpSales.Controls.Add(Me.rdbDebtLiabilityIncreases)
        Me.grpSales.Controls.Add(Me.rdbEquityInflows)
        Me.grpSales.Controls.Add(Me.rdbLoanAdditions)
        Me.grpSales.Controls.Add(Me.rdbCapitalAssetSales)
        Me.grpSales.Controls.Add(Me.rdbGeneralAssetSales)
        Me.grpSales.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpSales.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpSales.Location = New System.Drawing.Point(0, 47)
        Me.grpSales.Margin = New System.Windows.Forms.Padding(0)
        Me.grpSales.Name = "grpSales"
        Me.grpSales.Size = New System.Drawing.Size(194, 97)
        Me.grpSales.TabIndex = 2
        Me.grpSales.TabStop = False
        '
        'rdbDebtLiabilityIncreases
        '
        Me.rdbDebtLiabilityIncreases.AutoSize = True
        Me.rdbDebtLiabilityIncreases.Location = New System.Drawing.Point(8, 60)
        Me.rdbDebtLiabilityIncreases.Name = "rdbDebtLiabilityIncreases"
        Me.rdbDebtLiabilityIncreases.Size = New System.Drawing.Size(144, 17)
        Me.rdbDebtLiabilityIncreases.TabIndex = 4
        Me.rdbDebtLiabilityIncreases.TabStop = True
        Me.rdbDebtLiabilityIncreases.Tag = "4"
        Me.rdbDebtLiabilityIncreases.Text = "!!Debt Liability Increases"
        Me.rdbDebtLiabilityIncreases.UseVisualStyleBackColor = True
        '
        'rdbEquityInflows
        '
        Me.rdbEquityInflows.AutoSize = True
        Me.rdbEquityInflows.Location = New System.Drawing.Point(8, 77)
        Me.rdbEquityInflows.Name = "rdbEquityInflows"
        Me.rdbEquityInflows.Size = New System.Drawing.Size(101, 17)
        Me.rdbEquityInflows.TabIndex = 3
        Me.rdbEquityInflows.TabStop = True
        Me.rdbEquityInflows.Tag = "5"
        Me.rdbEquityInflows.Text = "!!Equity Inflows"
        Me.rdbEquityInflows.UseVisualStyleBackColor = True
        '
        'rdbLoanAdditions
        '
        Me.rdbLoanAdditions.AutoSize = True
        Me.rdbLoanAdditions.Location = New System.Drawing.Point(8, 43)
        Me.rdbLoanAdditions.Name = "rdbLoanAdditions"
        Me.rdbLoanAdditions.Size = New System.Drawing.Size(103, 17)
        Me.rdbLoanAdditions.TabIndex = 2
        Me.rdbLoanAdditions.TabStop = True
        Me.rdbLoanAdditions.Tag = "3"
        Me.rdbLoanAdditions.Text = "!!Loan Additions"
        Me.rdbLoanAdditions.UseVisualStyleBackColor = True
        '
        'rdbCapitalAssetSales
        '
        Me.rdbCapitalAssetSales.AutoSize = True
        Me.rdbCapitalAssetSales.Location = New System.Drawing.Point(8, 26)
        Me.rdbCapitalAssetSales.Name = "rdbCapitalAssetSales"
        Me.rdbCapitalAssetSales.Size = New System.Drawing.Size(124, 17)
        Me.rdbCapitalAssetSales.TabIndex = 1
        Me.rdbCapitalAssetSales.TabStop = True
        Me.rdbCapitalAssetSales.Tag = "2"
        Me.rdbCapitalAssetSales.Text = "!!Capital Asset Sales"
        Me.rdbCapitalAssetSales.UseVisualStyleBackColor = True
        '
        'rdbGeneralAssetSales
        '
        Me.rdbGeneralAssetSales.AutoSize = True
        Me.rdbGeneralAssetSales.Location = New System.Drawing.Point(8, 9)
        Me.rdbGeneralAssetSales.Name = "rdbGeneralAssetSales"
        Me.rdbGeneralAssetSales.Size = New System.Drawing.Size(128, 17)
        Me.rdbGeneralAssetSales.TabIndex = 0
        Me.rdbGeneralAssetSales.TabStop = True
        Me.rdbGeneralAssetSales.Tag = "1"
        Me.rdbGeneralAssetSales.Text = "!!General Asset Sales"
        Me.rdbGeneralAssetSales.UseVisualStyleBackColor = True
        '
        'rdbCashOnHand
        '
        Me.rdbCashOnHand.AutoSize = True
        Me.rdbCashOnHand.Location = New System.Drawing.Point(8, 14)
        Me.rdbCashOnHand.Name = "rdbCashOnHand"
        Me.rdbCashOnHand.Size = New System.Drawing.Size(100, 17)
        Me.rdbCashOnHand.TabIndex = 0
        Me.rdbCashOnHand.TabStop = True
        Me.rdbCashOnHand.Text = "!!Cash on Hand"
        Me.rdbCashOnHand.UseVisualStyleBackColor = True
        '
        'agxAccounts
        '
        Me.agxAccounts.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.agxAccounts.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.agxAccounts.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.agxAccounts.Location = New System.Drawing.Point(12, 32)
        Me.agxAccounts.Name = "agxAccounts"
        Me.agxAccounts.Rows.DefaultSize = 20
        Me.agxAccounts.Size = New System.Drawing.Size(336, 324)
        Me.agxAccounts.StyleInfo = resources.GetString("agxAccounts.StyleInfo")
        Me.agxAccounts.TabIndex = 111
        '
        'btnResetDefaults
        '
        Me.btnResetDefaults.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnResetDefaults.Appearance.Options.UseForeColor = True
        Me.btnResetDefaults.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnResetDefaults.Location = New System.Drawing.Point(12, 360)
        Me.btnResetDefaults.Name = "btnResetDefaults"
        Me.btnResetDefaults.Size = New System.Drawing.Size(192, 23)
        Me.btnResetDefaults.TabIndex = 15
        Me.btnResetDefaults.Text = "&Reset Defaults"
        '
        'lblAcctMappingDescription
        '
        Me.lblAcctMappingDescription.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAcctMappingDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAcctMappingDescription.Location = New System.Drawing.Point(12, 8)
        Me.lblAcctMappingDescription.Name = "lblAcctMappingDescription"
        Me.lblAcctMappingDescription.Size = New System.Drawing.Size(544, 24)
        Me.lblAcctMappingDescription.TabIndex = 1
        Me.lblAcctMappingDescription.Text = "!!Please check the cash flow sections that the highlighted account should be placed."
        '
        'tbpView
        '
        Me.tbpView.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpView.Controls.Add(Me.grpInventoryRows)
        Me.tbpView.Controls.Add(Me.grpLastYearColumn)
        Me.tbpView.Location = New System.Drawing.Point(4, 22)
        Me.tbpView.Name = "tbpView"
        Me.tbpView.Size = New System.Drawing.Size(568, 392)
        Me.tbpView.TabIndex = 1
        Me.tbpView.Text = "View"
        Me.tbpView.UseVisualStyleBackColor = True
        '
        'grpInventoryRows
        '
        Me.grpInventoryRows.Controls.Add(Me.rdbHideInventory)
        Me.grpInventoryRows.Controls.Add(Me.rdbShowInventory)
        Me.grpInventoryRows.Controls.Add(Me.lblInventoryRows)
        Me.grpInventoryRows.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpInventoryRows.Location = New System.Drawing.Point(16, 200)
        Me.grpInventoryRows.Name = "grpInventoryRows"
        Me.grpInventoryRows.Size = New System.Drawing.Size(536, 168)
        Me.grpInventoryRows.TabIndex = 1
        Me.grpInventoryRows.TabStop = False
        Me.grpInventoryRows.Text = "Inventory Rows"
        '
        'rdbHideInventory
        '
        Me.rdbHideInventory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbHideInventory.Location = New System.Drawing.Point(296, 80)
        Me.rdbHideInventory.Name = "rdbHideInventory"
        Me.rdbHideInventory.Size = New System.Drawing.Size(208, 32)
        Me.rdbHideInventory.TabIndex = 2
        Me.rdbHideInventory.Text = "Hide the Inventory rows in projected mode"
        Me.rdbHideInventory.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'rdbShowInventory
        '
        Me.rdbShowInventory.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbShowInventory.Location = New System.Drawing.Point(296, 40)
        Me.rdbShowInventory.Name = "rdbShowInventory"
        Me.rdbShowInventory.Size = New System.Drawing.Size(200, 32)
        Me.rdbShowInventory.TabIndex = 1
        Me.rdbShowInventory.Text = "Show the Inventory rows in projected mode"
        Me.rdbShowInventory.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'lblInventoryRows
        '
        Me.lblInventoryRows.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInventoryRows.Location = New System.Drawing.Point(16, 24)
        Me.lblInventoryRows.Name = "lblInventoryRows"
        Me.lblInventoryRows.Size = New System.Drawing.Size(256, 128)
        Me.lblInventoryRows.TabIndex = 0
        Me.lblInventoryRows.Text = resources.GetString("lblInventoryRows.Text")
        '
        'grpLastYearColumn
        '
        Me.grpLastYearColumn.Controls.Add(Me.rdbHideLastYear)
        Me.grpLastYearColumn.Controls.Add(Me.rdbShowLastYear)
        Me.grpLastYearColumn.Controls.Add(Me.lblLastYearColumn)
        Me.grpLastYearColumn.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.grpLastYearColumn.Location = New System.Drawing.Point(16, 16)
        Me.grpLastYearColumn.Name = "grpLastYearColumn"
        Me.grpLastYearColumn.Size = New System.Drawing.Size(536, 168)
        Me.grpLastYearColumn.TabIndex = 0
        Me.grpLastYearColumn.TabStop = False
        Me.grpLastYearColumn.Text = "Last Year Column"
        '
        'rdbHideLastYear
        '
        Me.rdbHideLastYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbHideLastYear.Location = New System.Drawing.Point(296, 64)
        Me.rdbHideLastYear.Name = "rdbHideLastYear"
        Me.rdbHideLastYear.Size = New System.Drawing.Size(200, 16)
        Me.rdbHideLastYear.TabIndex = 2
        Me.rdbHideLastYear.Text = "Hide the LastYear column"
        '
        'rdbShowLastYear
        '
        Me.rdbShowLastYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.rdbShowLastYear.Location = New System.Drawing.Point(296, 40)
        Me.rdbShowLastYear.Name = "rdbShowLastYear"
        Me.rdbShowLastYear.Size = New System.Drawing.Size(200, 16)
        Me.rdbShowLastYear.TabIndex = 1
        Me.rdbShowLastYear.Text = "Show the LastYear column"
        '
        'lblLastYearColumn
        '
        Me.lblLastYearColumn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastYearColumn.Location = New System.Drawing.Point(16, 24)
        Me.lblLastYearColumn.Name = "lblLastYearColumn"
        Me.lblLastYearColumn.Size = New System.Drawing.Size(256, 128)
        Me.lblLastYearColumn.TabIndex = 0
        Me.lblLastYearColumn.Text = resources.GetString("lblLastYearColumn.Text")
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(434, 432)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(72, 23)
        Me.btnSave.TabIndex = 15
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(512, 432)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 23)
        Me.btnCancel.TabIndex = 99
        Me.btnCancel.Text = "&Cancel"
        '
        'frmCashFlowSetup
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(593, 461)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCashFlowSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Cash Flow Setup"
        Me.tabMain.ResumeLayout(False)
        Me.tbpAcctMappings.ResumeLayout(False)
        Me.grpSections.ResumeLayout(False)
        Me.grpSections.PerformLayout()
        Me.grpPurchases.ResumeLayout(False)
        Me.grpPurchases.PerformLayout()
        Me.grpSales.ResumeLayout(False)
        Me.grpSales.PerformLayout()
        CType(Me.agxAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpView.ResumeLayout(False)
        Me.grpInventoryRows.ResumeLayout(False)
        Me.grpLastYearColumn.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnResetDefaults As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents agxAccounts As agxFlexGrid
    Friend WithEvents grpSections As agxGroupBox
    Friend WithEvents grpSales As agxGroupBox
    Friend WithEvents rdbIncome As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCashOnHand As System.Windows.Forms.RadioButton
    Friend WithEvents rdbDebtLiabilityIncreases As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEquityInflows As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLoanAdditions As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCapitalAssetSales As System.Windows.Forms.RadioButton
    Friend WithEvents rdbGeneralAssetSales As System.Windows.Forms.RadioButton
    Friend WithEvents grpPurchases As agxGroupBox
    Friend WithEvents rdbDebtLiabilityDecreases As System.Windows.Forms.RadioButton
    Friend WithEvents rdbEquityOutflows As System.Windows.Forms.RadioButton
    Friend WithEvents rdbLoanPayments As System.Windows.Forms.RadioButton
    Friend WithEvents rdbCapitalAssetPurchases As System.Windows.Forms.RadioButton
    Friend WithEvents rdbGeneralAssetPurchases As System.Windows.Forms.RadioButton
    Friend WithEvents rdbExpenses As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPersonalAdvances As System.Windows.Forms.RadioButton
    Friend WithEvents rdbInventory As System.Windows.Forms.RadioButton
    Friend WithEvents rdbPersonalDrawings As System.Windows.Forms.RadioButton
    Friend WithEvents btnClearSections As GARDENIA.AEButton
    Friend WithEvents rdbShowInventory As System.Windows.Forms.RadioButton
    Friend WithEvents rdbHideInventory As System.Windows.Forms.RadioButton
    Friend WithEvents lblInventoryRows As System.Windows.Forms.Label
    Friend WithEvents grpInventoryRows As System.Windows.Forms.GroupBox
    Friend WithEvents rdbHideLastYear As System.Windows.Forms.RadioButton
    Friend WithEvents rdbShowLastYear As System.Windows.Forms.RadioButton
    Friend WithEvents lblLastYearColumn As System.Windows.Forms.Label
    Friend WithEvents grpLastYearColumn As System.Windows.Forms.GroupBox
    Friend WithEvents lblAcctMappingDescription As System.Windows.Forms.Label
    Friend WithEvents tbpView As System.Windows.Forms.TabPage
    Friend WithEvents tbpAcctMappings As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
End Class
