<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCommodityDetailEdit
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCommodityDetailEdit))
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnSplit = New GARDENIA.AEButton()
        Me.lblRemainingAmount = New System.Windows.Forms.Label()
        Me.lblRemainingPercent = New System.Windows.Forms.Label()
        Me.lblToAllocate = New System.Windows.Forms.Label()
        Me.lblTotalAmount = New System.Windows.Forms.Label()
        Me.lblTotalPercent = New System.Windows.Forms.Label()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.lblCropYear = New System.Windows.Forms.Label()
        Me.btnView = New GARDENIA.AEButton()
        Me.lblType = New System.Windows.Forms.Label()
        Me.cboTransType = New GARDENIA.AEDropDownString()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpExpense = New System.Windows.Forms.TabPage()
        Me.grpCommodities = New System.Windows.Forms.GroupBox()
        Me.btnUpdateSelected = New GARDENIA.AEButton()
        Me.lnkCommodities = New System.Windows.Forms.LinkLabel()
        Me.cboCropYear = New GARDENIA.AEDropDownInteger()
        Me.flxCommodities = New agxFlexGrid()
        Me.flxCommoditiesMulti = New agxFlexGrid()
        Me.flxExpense = New agxFlexGrid()
        Me.lblCurrentFiscalYearLabelExpense = New agxLabel()
        Me.cboFiscalYearExpense = New AEDropDownFiscal()
        Me.tbpProduction = New System.Windows.Forms.TabPage()
        Me.lblCurrentFiscalYearLabelProduction = New agxLabel()
        Me.cboFiscalYearProduction = New AEDropDownFiscal()
        Me.flxProduction = New agxFlexGrid()
        Me.chkShowTransactionsCommodities = New GARDENIA.AECheckEdit()
        CType(Me.cboTransType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpExpense.SuspendLayout()
        Me.grpCommodities.SuspendLayout()
        CType(Me.cboCropYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxCommodities, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxCommoditiesMulti, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboFiscalYearExpense.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpProduction.SuspendLayout()
        CType(Me.cboFiscalYearProduction.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxProduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowTransactionsCommodities.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.Location = New System.Drawing.Point(841, 467)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 4
        Me.btnOk.Text = "!!&Close"
        '
        'btnSplit
        '
        Me.btnSplit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSplit.Appearance.Options.UseForeColor = True
        Me.btnSplit.Location = New System.Drawing.Point(6, 347)
        Me.btnSplit.Name = "btnSplit"
        Me.btnSplit.Size = New System.Drawing.Size(130, 23)
        Me.btnSplit.TabIndex = 9
        Me.btnSplit.Text = "!!&Split Evenly"
        '
        'lblRemainingAmount
        '
        Me.lblRemainingAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblRemainingAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRemainingAmount.Location = New System.Drawing.Point(192, 312)
        Me.lblRemainingAmount.Name = "lblRemainingAmount"
        Me.lblRemainingAmount.Size = New System.Drawing.Size(74, 21)
        Me.lblRemainingAmount.TabIndex = 8
        Me.lblRemainingAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblRemainingPercent
        '
        Me.lblRemainingPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblRemainingPercent.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRemainingPercent.Location = New System.Drawing.Point(142, 312)
        Me.lblRemainingPercent.Name = "lblRemainingPercent"
        Me.lblRemainingPercent.Size = New System.Drawing.Size(49, 21)
        Me.lblRemainingPercent.TabIndex = 7
        Me.lblRemainingPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblToAllocate
        '
        Me.lblToAllocate.BackColor = System.Drawing.Color.Transparent
        Me.lblToAllocate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblToAllocate.Location = New System.Drawing.Point(5, 314)
        Me.lblToAllocate.Name = "lblToAllocate"
        Me.lblToAllocate.Size = New System.Drawing.Size(140, 18)
        Me.lblToAllocate.TabIndex = 6
        Me.lblToAllocate.Text = "!!To allocate:"
        Me.lblToAllocate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalAmount
        '
        Me.lblTotalAmount.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotalAmount.Location = New System.Drawing.Point(192, 294)
        Me.lblTotalAmount.Name = "lblTotalAmount"
        Me.lblTotalAmount.Size = New System.Drawing.Size(74, 21)
        Me.lblTotalAmount.TabIndex = 5
        Me.lblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalPercent
        '
        Me.lblTotalPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblTotalPercent.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotalPercent.Location = New System.Drawing.Point(142, 294)
        Me.lblTotalPercent.Name = "lblTotalPercent"
        Me.lblTotalPercent.Size = New System.Drawing.Size(49, 21)
        Me.lblTotalPercent.TabIndex = 4
        Me.lblTotalPercent.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotal
        '
        Me.lblTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTotal.Location = New System.Drawing.Point(5, 296)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(140, 18)
        Me.lblTotal.TabIndex = 3
        Me.lblTotal.Text = "!!Totals:"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCropYear
        '
        Me.lblCropYear.BackColor = System.Drawing.Color.Transparent
        Me.lblCropYear.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCropYear.Location = New System.Drawing.Point(8, 29)
        Me.lblCropYear.Name = "lblCropYear"
        Me.lblCropYear.Size = New System.Drawing.Size(110, 18)
        Me.lblCropYear.TabIndex = 0
        Me.lblCropYear.Text = "!!Crop year:"
        Me.lblCropYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnView
        '
        Me.btnView.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnView.Appearance.Options.UseForeColor = True
        Me.btnView.Location = New System.Drawing.Point(5, 467)
        Me.btnView.Name = "btnView"
        Me.btnView.Size = New System.Drawing.Size(176, 23)
        Me.btnView.TabIndex = 2
        Me.btnView.TabStop = False
        Me.btnView.Text = "!!&View Original Transaction"
        '
        'lblType
        '
        Me.lblType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblType.Location = New System.Drawing.Point(302, 11)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(52, 22)
        Me.lblType.TabIndex = 247
        Me.lblType.Text = "!!Type:"
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTransType
        '
        Me.cboTransType.Location = New System.Drawing.Point(360, 12)
        Me.cboTransType.Name = "cboTransType"
        Me.cboTransType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboTransType.Size = New System.Drawing.Size(196, 20)
        Me.cboTransType.TabIndex = 1
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpExpense)
        Me.tabMain.Controls.Add(Me.tbpProduction)
        Me.tabMain.Location = New System.Drawing.Point(4, 5)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(915, 450)
        Me.tabMain.TabIndex = 0
        '
        'tbpExpense
        '
        Me.tbpExpense.Controls.Add(Me.grpCommodities)
        Me.tbpExpense.Controls.Add(Me.lblType)
        Me.tbpExpense.Controls.Add(Me.cboTransType)
        Me.tbpExpense.Controls.Add(Me.flxExpense)
        Me.tbpExpense.Controls.Add(Me.lblCurrentFiscalYearLabelExpense)
        Me.tbpExpense.Controls.Add(Me.cboFiscalYearExpense)
        Me.tbpExpense.Location = New System.Drawing.Point(4, 22)
        Me.tbpExpense.Name = "tbpExpense"
        Me.tbpExpense.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpExpense.Size = New System.Drawing.Size(907, 424)
        Me.tbpExpense.TabIndex = 0
        Me.tbpExpense.Text = "!!Expenses!!"
        Me.tbpExpense.UseVisualStyleBackColor = True
        '
        'grpCommodities
        '
        Me.grpCommodities.Controls.Add(Me.btnUpdateSelected)
        Me.grpCommodities.Controls.Add(Me.lnkCommodities)
        Me.grpCommodities.Controls.Add(Me.lblCropYear)
        Me.grpCommodities.Controls.Add(Me.lblTotal)
        Me.grpCommodities.Controls.Add(Me.cboCropYear)
        Me.grpCommodities.Controls.Add(Me.lblToAllocate)
        Me.grpCommodities.Controls.Add(Me.lblRemainingPercent)
        Me.grpCommodities.Controls.Add(Me.flxCommodities)
        Me.grpCommodities.Controls.Add(Me.btnSplit)
        Me.grpCommodities.Controls.Add(Me.lblTotalPercent)
        Me.grpCommodities.Controls.Add(Me.lblRemainingAmount)
        Me.grpCommodities.Controls.Add(Me.lblTotalAmount)
        Me.grpCommodities.Controls.Add(Me.flxCommoditiesMulti)
        Me.grpCommodities.Location = New System.Drawing.Point(604, 40)
        Me.grpCommodities.Name = "grpCommodities"
        Me.grpCommodities.Size = New System.Drawing.Size(298, 376)
        Me.grpCommodities.TabIndex = 3
        Me.grpCommodities.TabStop = False
        Me.grpCommodities.Text = "!!Commodities"
        '
        'btnUpdateSelected
        '
        Me.btnUpdateSelected.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnUpdateSelected.Appearance.Options.UseForeColor = True
        Me.btnUpdateSelected.Location = New System.Drawing.Point(165, 347)
        Me.btnUpdateSelected.Name = "btnUpdateSelected"
        Me.btnUpdateSelected.Size = New System.Drawing.Size(130, 23)
        Me.btnUpdateSelected.TabIndex = 10
        Me.btnUpdateSelected.Text = "!!&Update Selected"
        '
        'lnkCommodities
        '
        Me.lnkCommodities.Location = New System.Drawing.Point(217, 29)
        Me.lnkCommodities.Name = "lnkCommodities"
        Me.lnkCommodities.Size = New System.Drawing.Size(74, 18)
        Me.lnkCommodities.TabIndex = 243
        Me.lnkCommodities.TabStop = True
        Me.lnkCommodities.Text = "Edit list"
        Me.lnkCommodities.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboCropYear
        '
        Me.cboCropYear.Location = New System.Drawing.Point(118, 28)
        Me.cboCropYear.Name = "cboCropYear"
        Me.cboCropYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboCropYear.Size = New System.Drawing.Size(71, 20)
        Me.cboCropYear.TabIndex = 1
        '
        'flxCommodities
        '
        Me.flxCommodities.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxCommodities.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxCommodities.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxCommodities.Location = New System.Drawing.Point(9, 56)
        Me.flxCommodities.Name = "flxCommodities"
        Me.flxCommodities.Rows.DefaultSize = 20
        Me.flxCommodities.Size = New System.Drawing.Size(281, 238)
        Me.flxCommodities.StyleInfo = resources.GetString("flxCommodities.StyleInfo")
        Me.flxCommodities.TabIndex = 2
        '
        'flxCommoditiesMulti
        '
        Me.flxCommoditiesMulti.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxCommoditiesMulti.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxCommoditiesMulti.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxCommoditiesMulti.Location = New System.Drawing.Point(9, 56)
        Me.flxCommoditiesMulti.Name = "flxCommoditiesMulti"
        Me.flxCommoditiesMulti.Rows.DefaultSize = 20
        Me.flxCommoditiesMulti.Size = New System.Drawing.Size(281, 238)
        Me.flxCommoditiesMulti.StyleInfo = resources.GetString("flxCommoditiesMulti.StyleInfo")
        Me.flxCommoditiesMulti.TabIndex = 242
        '
        'flxExpense
        '
        Me.flxExpense.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxExpense.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxExpense.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxExpense.Location = New System.Drawing.Point(4, 44)
        Me.flxExpense.Name = "flxExpense"
        Me.flxExpense.Rows.DefaultSize = 20
        Me.flxExpense.Size = New System.Drawing.Size(595, 373)
        Me.flxExpense.StyleInfo = resources.GetString("flxExpense.StyleInfo")
        Me.flxExpense.TabIndex = 2
        '
        'lblCurrentFiscalYearLabelExpense
        '
        Me.lblCurrentFiscalYearLabelExpense.agxText = "!!Current fiscal year:"
        Me.lblCurrentFiscalYearLabelExpense.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentFiscalYearLabelExpense.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentFiscalYearLabelExpense.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCurrentFiscalYearLabelExpense.Location = New System.Drawing.Point(8, 12)
        Me.lblCurrentFiscalYearLabelExpense.Name = "lblCurrentFiscalYearLabelExpense"
        Me.lblCurrentFiscalYearLabelExpense.Size = New System.Drawing.Size(124, 20)
        Me.lblCurrentFiscalYearLabelExpense.TabIndex = 249
        Me.lblCurrentFiscalYearLabelExpense.Text = "!!Current fiscal year:"
        Me.lblCurrentFiscalYearLabelExpense.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFiscalYearExpense
        '
        Me.cboFiscalYearExpense.Location = New System.Drawing.Point(133, 12)
        Me.cboFiscalYearExpense.Name = "cboFiscalYearExpense"
        Me.cboFiscalYearExpense.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboFiscalYearExpense.Size = New System.Drawing.Size(147, 20)
        Me.cboFiscalYearExpense.TabIndex = 0
        '
        'tbpProduction
        '
        Me.tbpProduction.Controls.Add(Me.lblCurrentFiscalYearLabelProduction)
        Me.tbpProduction.Controls.Add(Me.cboFiscalYearProduction)
        Me.tbpProduction.Controls.Add(Me.flxProduction)
        Me.tbpProduction.Location = New System.Drawing.Point(4, 22)
        Me.tbpProduction.Name = "tbpProduction"
        Me.tbpProduction.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpProduction.Size = New System.Drawing.Size(907, 424)
        Me.tbpProduction.TabIndex = 1
        Me.tbpProduction.Text = "!!Production!!"
        Me.tbpProduction.UseVisualStyleBackColor = True
        '
        'lblCurrentFiscalYearLabelProduction
        '
        Me.lblCurrentFiscalYearLabelProduction.agxText = "!!Current fiscal year:"
        Me.lblCurrentFiscalYearLabelProduction.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCurrentFiscalYearLabelProduction.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentFiscalYearLabelProduction.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCurrentFiscalYearLabelProduction.Location = New System.Drawing.Point(8, 12)
        Me.lblCurrentFiscalYearLabelProduction.Name = "lblCurrentFiscalYearLabelProduction"
        Me.lblCurrentFiscalYearLabelProduction.Size = New System.Drawing.Size(125, 20)
        Me.lblCurrentFiscalYearLabelProduction.TabIndex = 251
        Me.lblCurrentFiscalYearLabelProduction.Text = "!!Current fiscal year:"
        Me.lblCurrentFiscalYearLabelProduction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFiscalYearProduction
        '
        Me.cboFiscalYearProduction.Location = New System.Drawing.Point(133, 12)
        Me.cboFiscalYearProduction.Name = "cboFiscalYearProduction"
        Me.cboFiscalYearProduction.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(CType(-5, DevExpress.XtraEditors.Controls.ButtonPredefines))})
        Me.cboFiscalYearProduction.Size = New System.Drawing.Size(147, 20)
        Me.cboFiscalYearProduction.TabIndex = 0
        '
        'flxProduction
        '
        Me.flxProduction.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxProduction.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxProduction.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxProduction.Location = New System.Drawing.Point(4, 44)
        Me.flxProduction.Name = "flxProduction"
        Me.flxProduction.Rows.DefaultSize = 20
        Me.flxProduction.Size = New System.Drawing.Size(898, 373)
        Me.flxProduction.StyleInfo = resources.GetString("flxProduction.StyleInfo")
        Me.flxProduction.TabIndex = 1
        '
        'chkShowTransactionsCommodities
        '
        Me.chkShowTransactionsCommodities.Location = New System.Drawing.Point(272, 471)
        Me.chkShowTransactionsCommodities.Name = "chkShowTransactionsCommodities"
        Me.chkShowTransactionsCommodities.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkShowTransactionsCommodities.Properties.Appearance.Options.UseFont = True
        Me.chkShowTransactionsCommodities.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowTransactionsCommodities.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowTransactionsCommodities.Properties.AutoWidth = True
        Me.chkShowTransactionsCommodities.Properties.Caption = "Always show this screen after entering new expense or production transactions."
        Me.chkShowTransactionsCommodities.Properties.FullFocusRect = True
        Me.chkShowTransactionsCommodities.Size = New System.Drawing.Size(409, 19)
        Me.chkShowTransactionsCommodities.TabIndex = 3
        '
        'frmCommodityDetailEdit
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(922, 496)
        Me.Controls.Add(Me.btnView)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkShowTransactionsCommodities)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCommodityDetailEdit"
        Me.Text = "Allocate Commodities"
        CType(Me.cboTransType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tbpExpense.ResumeLayout(False)
        Me.grpCommodities.ResumeLayout(False)
        CType(Me.cboCropYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxCommodities, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxCommoditiesMulti, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboFiscalYearExpense.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpProduction.ResumeLayout(False)
        CType(Me.cboFiscalYearProduction.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxProduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowTransactionsCommodities.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents flxCommodities As agxFlexGrid
    Friend WithEvents btnSplit As GARDENIA.AEButton
    Friend WithEvents flxExpense As agxFlexGrid
    Friend WithEvents btnView As GARDENIA.AEButton
    Friend WithEvents cboTransType As GARDENIA.AEDropDownString
    Friend WithEvents flxProduction As agxFlexGrid
    Friend WithEvents flxCommoditiesMulti As agxFlexGrid
    Friend WithEvents chkShowTransactionsCommodities As GARDENIA.AECheckEdit
    Friend WithEvents btnUpdateSelected As GARDENIA.AEButton
    Friend WithEvents lblCurrentFiscalYearLabelExpense As agxLabel
    Friend WithEvents cboFiscalYearExpense As AEDropDownFiscal
    Friend WithEvents lblCurrentFiscalYearLabelProduction As agxLabel
    Friend WithEvents cboFiscalYearProduction As AEDropDownFiscal
    Friend WithEvents cboCropYear As GARDENIA.AEDropDownInteger
    Friend WithEvents lnkCommodities As System.Windows.Forms.LinkLabel
    Friend WithEvents grpCommodities As System.Windows.Forms.GroupBox
    Friend WithEvents tbpProduction As System.Windows.Forms.TabPage
    Friend WithEvents tbpExpense As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblToAllocate As System.Windows.Forms.Label
    Friend WithEvents lblRemainingPercent As System.Windows.Forms.Label
    Friend WithEvents lblRemainingAmount As System.Windows.Forms.Label
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalPercent As System.Windows.Forms.Label
    Friend WithEvents lblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents lblCropYear As System.Windows.Forms.Label
End Class
