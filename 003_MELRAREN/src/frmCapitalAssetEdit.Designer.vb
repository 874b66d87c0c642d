<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmCapitalAssetEdit
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents txtBusinessPercent As agxTextBoxNumeric
    Friend WithEvents txtDescription As agxTextBox
    Friend WithEvents cboCCAClass As GARDENIA.AEDropDownString
    Friend WithEvents txtOriginalCost As agxTextBoxNumeric
    Friend WithEvents txtAdjustedCost As agxTextBoxNumeric
    Friend WithEvents txtGSTPaid As agxTextBoxNumeric
    Friend WithEvents txtAssetLife As agxTextBoxNumeric
    Friend WithEvents txtSalvageValue As agxTextBoxNumeric
    Friend WithEvents txtDepreciationRate As agxTextBoxNumeric
    Friend WithEvents txtNetBookValue As agxTextBoxNumeric
    Friend WithEvents flxTransactions As agxFlexGrid
    Friend WithEvents txtSerialNumber As agxTextBox
    Friend WithEvents lblTag As agxLabel
    Friend WithEvents cboTag As GARDENIA.AEMemorized
    Friend WithEvents txtPSTPaid As agxTextBoxNumeric
    Friend WithEvents lnkAssetClassHelp As LinkLabel
    Friend WithEvents lblDepreciationRate As Label
    Friend WithEvents lblNetBookValue As Label
    Friend WithEvents lblSalvageValue As Label
    Friend WithEvents lblAssetLife As Label
    Friend WithEvents lblGSTPaid As Label
    Friend WithEvents lblAdjustedCost As Label
    Friend WithEvents lblOriginalCost As Label
    Friend WithEvents lblPSTPaid As Label
    Friend WithEvents lblBusinessAdjCost As Label
    Friend WithEvents lblPersonalAdjCost As Label
    Friend WithEvents lblPersonalAdjCostLabel As Label
    Friend WithEvents lblBusinessAdjCostLabel As Label
    Friend WithEvents lblPersonalPortionAcctLabel As Label
    Friend WithEvents lblBusinessPercent As Label
    Friend WithEvents lblPurchaseDate As Label
    Friend WithEvents lblSerialNumber As Label
    Friend WithEvents lblCCAClassAndDescription As Label
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCapitalAssetEdit))
        Me.lblCCAClassAndDescription = New System.Windows.Forms.Label()
        Me.lblSerialNumber = New System.Windows.Forms.Label()
        Me.lblPurchaseDate = New System.Windows.Forms.Label()
        Me.lblBusinessPercent = New System.Windows.Forms.Label()
        Me.lblPersonalPortionAcctLabel = New System.Windows.Forms.Label()
        Me.lblOriginalCost = New System.Windows.Forms.Label()
        Me.lblAdjustedCost = New System.Windows.Forms.Label()
        Me.lblGSTPaid = New System.Windows.Forms.Label()
        Me.lblPSTPaid = New System.Windows.Forms.Label()
        Me.lblBusinessAdjCostLabel = New System.Windows.Forms.Label()
        Me.lblPersonalAdjCostLabel = New System.Windows.Forms.Label()
        Me.lblPersonalAdjCost = New System.Windows.Forms.Label()
        Me.lblBusinessAdjCost = New System.Windows.Forms.Label()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblAssetLife = New System.Windows.Forms.Label()
        Me.lblSalvageValue = New System.Windows.Forms.Label()
        Me.lblNetBookValue = New System.Windows.Forms.Label()
        Me.lblDepreciationRate = New System.Windows.Forms.Label()
        Me.txtBusinessPercent = New agxTextBoxNumeric()
        Me.txtDescription = New agxTextBox()
        Me.cboCCAClass = New GARDENIA.AEDropDownString()
        Me.txtOriginalCost = New agxTextBoxNumeric()
        Me.txtAdjustedCost = New agxTextBoxNumeric()
        Me.txtGSTPaid = New agxTextBoxNumeric()
        Me.txtPSTPaid = New agxTextBoxNumeric()
        Me.txtAssetLife = New agxTextBoxNumeric()
        Me.txtSalvageValue = New agxTextBoxNumeric()
        Me.txtDepreciationRate = New agxTextBoxNumeric()
        Me.txtNetBookValue = New agxTextBoxNumeric()
        Me.flxTransactions = New agxFlexGrid()
        Me.txtSerialNumber = New agxTextBox()
        Me.lblTag = New agxLabel()
        Me.cboTag = New GARDENIA.AEMemorized()
        Me.lnkAssetClassHelp = New LinkLabel()
        Me.bizPersonalPortionAccountID = New AEPickerLabelAccount()
        Me.txtPurchaseDate = New GARDENIA.AEDateEdit()
        Me.txtNotes = New TextBox()
        Me.lblNotes = New DevExpress.XtraEditors.LabelControl()
        Me.chkUseAcceleratedInvestmentIncentive = New GARDENIA.AECheckEdit()
        Me.chkUseDesignatedImmediateExpensingProperty = New GARDENIA.AECheckEdit()
        CType(Me.txtBusinessPercent, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCCAClass.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOriginalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdjustedCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssetLife, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalvageValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepreciationRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBookValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSerialNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizPersonalPortionAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseAcceleratedInvestmentIncentive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUseDesignatedImmediateExpensingProperty.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblCCAClassAndDescription
        '
        Me.lblCCAClassAndDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblCCAClassAndDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCCAClassAndDescription.Location = New System.Drawing.Point(12, 8)
        Me.lblCCAClassAndDescription.Name = "lblCCAClassAndDescription"
        Me.lblCCAClassAndDescription.Size = New System.Drawing.Size(183, 28)
        Me.lblCCAClassAndDescription.TabIndex = 0
        Me.lblCCAClassAndDescription.Text = "!!CCA class and description:"
        Me.lblCCAClassAndDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSerialNumber
        '
        Me.lblSerialNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSerialNumber.Location = New System.Drawing.Point(12, 98)
        Me.lblSerialNumber.Name = "lblSerialNumber"
        Me.lblSerialNumber.Size = New System.Drawing.Size(255, 18)
        Me.lblSerialNumber.TabIndex = 6
        Me.lblSerialNumber.Text = "!!Serial number:"
        Me.lblSerialNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPurchaseDate
        '
        Me.lblPurchaseDate.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPurchaseDate.Location = New System.Drawing.Point(12, 124)
        Me.lblPurchaseDate.Name = "lblPurchaseDate"
        Me.lblPurchaseDate.Size = New System.Drawing.Size(255, 18)
        Me.lblPurchaseDate.TabIndex = 8
        Me.lblPurchaseDate.Text = "!!Purchase date:"
        Me.lblPurchaseDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBusinessPercent
        '
        Me.lblBusinessPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblBusinessPercent.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBusinessPercent.Location = New System.Drawing.Point(12, 150)
        Me.lblBusinessPercent.Name = "lblBusinessPercent"
        Me.lblBusinessPercent.Size = New System.Drawing.Size(255, 18)
        Me.lblBusinessPercent.TabIndex = 10
        Me.lblBusinessPercent.Text = "!!Business %:"
        Me.lblBusinessPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPersonalPortionAcctLabel
        '
        Me.lblPersonalPortionAcctLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonalPortionAcctLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPersonalPortionAcctLabel.Location = New System.Drawing.Point(12, 176)
        Me.lblPersonalPortionAcctLabel.Name = "lblPersonalPortionAcctLabel"
        Me.lblPersonalPortionAcctLabel.Size = New System.Drawing.Size(255, 18)
        Me.lblPersonalPortionAcctLabel.TabIndex = 12
        Me.lblPersonalPortionAcctLabel.Text = "!!Personal drawings account:"
        Me.lblPersonalPortionAcctLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOriginalCost
        '
        Me.lblOriginalCost.BackColor = System.Drawing.Color.Transparent
        Me.lblOriginalCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOriginalCost.Location = New System.Drawing.Point(12, 202)
        Me.lblOriginalCost.Name = "lblOriginalCost"
        Me.lblOriginalCost.Size = New System.Drawing.Size(255, 18)
        Me.lblOriginalCost.TabIndex = 15
        Me.lblOriginalCost.Text = "!!Original cost (including taxes not claimed):"
        Me.lblOriginalCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdjustedCost
        '
        Me.lblAdjustedCost.BackColor = System.Drawing.Color.Transparent
        Me.lblAdjustedCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAdjustedCost.Location = New System.Drawing.Point(12, 228)
        Me.lblAdjustedCost.Name = "lblAdjustedCost"
        Me.lblAdjustedCost.Size = New System.Drawing.Size(255, 18)
        Me.lblAdjustedCost.TabIndex = 17
        Me.lblAdjustedCost.Text = "!!Adjusted cost (including taxes not claimed):"
        Me.lblAdjustedCost.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGSTPaid
        '
        Me.lblGSTPaid.BackColor = System.Drawing.Color.Transparent
        Me.lblGSTPaid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGSTPaid.Location = New System.Drawing.Point(12, 254)
        Me.lblGSTPaid.Name = "lblGSTPaid"
        Me.lblGSTPaid.Size = New System.Drawing.Size(255, 18)
        Me.lblGSTPaid.TabIndex = 19
        Me.lblGSTPaid.Text = "!!GST/HST claimed:"
        Me.lblGSTPaid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPSTPaid
        '
        Me.lblPSTPaid.BackColor = System.Drawing.Color.Transparent
        Me.lblPSTPaid.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPSTPaid.Location = New System.Drawing.Point(12, 280)
        Me.lblPSTPaid.Name = "lblPSTPaid"
        Me.lblPSTPaid.Size = New System.Drawing.Size(255, 18)
        Me.lblPSTPaid.TabIndex = 21
        Me.lblPSTPaid.Text = "!!PST claimed:"
        Me.lblPSTPaid.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBusinessAdjCostLabel
        '
        Me.lblBusinessAdjCostLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblBusinessAdjCostLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBusinessAdjCostLabel.Location = New System.Drawing.Point(12, 306)
        Me.lblBusinessAdjCostLabel.Name = "lblBusinessAdjCostLabel"
        Me.lblBusinessAdjCostLabel.Size = New System.Drawing.Size(255, 18)
        Me.lblBusinessAdjCostLabel.TabIndex = 24
        Me.lblBusinessAdjCostLabel.Text = "!!Business portion:"
        Me.lblBusinessAdjCostLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPersonalAdjCostLabel
        '
        Me.lblPersonalAdjCostLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonalAdjCostLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPersonalAdjCostLabel.Location = New System.Drawing.Point(12, 330)
        Me.lblPersonalAdjCostLabel.Name = "lblPersonalAdjCostLabel"
        Me.lblPersonalAdjCostLabel.Size = New System.Drawing.Size(255, 18)
        Me.lblPersonalAdjCostLabel.TabIndex = 25
        Me.lblPersonalAdjCostLabel.Text = "!!Personal portion:"
        Me.lblPersonalAdjCostLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPersonalAdjCost
        '
        Me.lblPersonalAdjCost.BackColor = System.Drawing.SystemColors.Control
        Me.lblPersonalAdjCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblPersonalAdjCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPersonalAdjCost.Location = New System.Drawing.Point(273, 330)
        Me.lblPersonalAdjCost.Name = "lblPersonalAdjCost"
        Me.lblPersonalAdjCost.Size = New System.Drawing.Size(124, 19)
        Me.lblPersonalAdjCost.TabIndex = 25
        Me.lblPersonalAdjCost.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'lblBusinessAdjCost
        '
        Me.lblBusinessAdjCost.BackColor = System.Drawing.SystemColors.Control
        Me.lblBusinessAdjCost.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblBusinessAdjCost.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBusinessAdjCost.Location = New System.Drawing.Point(273, 306)
        Me.lblBusinessAdjCost.Name = "lblBusinessAdjCost"
        Me.lblBusinessAdjCost.Size = New System.Drawing.Size(124, 19)
        Me.lblBusinessAdjCost.TabIndex = 24
        Me.lblBusinessAdjCost.TextAlign = System.Drawing.ContentAlignment.BottomRight
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(704, 472)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 200
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(785, 472)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 201
        Me.btnCancel.Text = "&Cancel"
        '
        'lblAssetLife
        '
        Me.lblAssetLife.BackColor = System.Drawing.Color.Transparent
        Me.lblAssetLife.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAssetLife.Location = New System.Drawing.Point(12, 354)
        Me.lblAssetLife.Name = "lblAssetLife"
        Me.lblAssetLife.Size = New System.Drawing.Size(255, 18)
        Me.lblAssetLife.TabIndex = 27
        Me.lblAssetLife.Text = "!!Asset life (years):"
        Me.lblAssetLife.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalvageValue
        '
        Me.lblSalvageValue.BackColor = System.Drawing.Color.Transparent
        Me.lblSalvageValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSalvageValue.Location = New System.Drawing.Point(12, 379)
        Me.lblSalvageValue.Name = "lblSalvageValue"
        Me.lblSalvageValue.Size = New System.Drawing.Size(255, 18)
        Me.lblSalvageValue.TabIndex = 29
        Me.lblSalvageValue.Text = "!!Salvage value:"
        Me.lblSalvageValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNetBookValue
        '
        Me.lblNetBookValue.BackColor = System.Drawing.Color.Transparent
        Me.lblNetBookValue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNetBookValue.Location = New System.Drawing.Point(12, 429)
        Me.lblNetBookValue.Name = "lblNetBookValue"
        Me.lblNetBookValue.Size = New System.Drawing.Size(255, 18)
        Me.lblNetBookValue.TabIndex = 33
        Me.lblNetBookValue.Text = "!!Net book value:"
        Me.lblNetBookValue.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDepreciationRate
        '
        Me.lblDepreciationRate.BackColor = System.Drawing.Color.Transparent
        Me.lblDepreciationRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDepreciationRate.Location = New System.Drawing.Point(12, 404)
        Me.lblDepreciationRate.Name = "lblDepreciationRate"
        Me.lblDepreciationRate.Size = New System.Drawing.Size(255, 18)
        Me.lblDepreciationRate.TabIndex = 31
        Me.lblDepreciationRate.Text = "!!Depreciation rate:"
        Me.lblDepreciationRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBusinessPercent
        '
        Me.txtBusinessPercent.agxText = "txtBusinessPercent"
        Me.txtBusinessPercent.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBusinessPercent.AutoSize = False
        Me.txtBusinessPercent.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtBusinessPercent.Location = New System.Drawing.Point(273, 150)
        Me.txtBusinessPercent.Name = "txtBusinessPercent"
        Me.txtBusinessPercent.Size = New System.Drawing.Size(124, 20)
        Me.txtBusinessPercent.TabIndex = 11
        Me.txtBusinessPercent.Tag = Nothing
        Me.txtBusinessPercent.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtBusinessPercent.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBusinessPercent.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtDescription
        '
        Me.txtDescription.agxMaxLength = 32767
        Me.txtDescription.AutoSize = False
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtDescription.Location = New System.Drawing.Point(273, 12)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(587, 20)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Tag = Nothing
        Me.txtDescription.TextDetached = True
        '
        'cboCCAClass
        '
        Me.cboCCAClass.Location = New System.Drawing.Point(196, 12)
        Me.cboCCAClass.Name = "cboCCAClass"
        Me.cboCCAClass.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCCAClass.Size = New System.Drawing.Size(71, 20)
        Me.cboCCAClass.TabIndex = 1
        '
        'txtOriginalCost
        '
        Me.txtOriginalCost.agxText = "txtOriginalCost"
        Me.txtOriginalCost.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOriginalCost.AutoSize = False
        Me.txtOriginalCost.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtOriginalCost.Location = New System.Drawing.Point(273, 202)
        Me.txtOriginalCost.Name = "txtOriginalCost"
        Me.txtOriginalCost.Size = New System.Drawing.Size(124, 20)
        Me.txtOriginalCost.TabIndex = 16
        Me.txtOriginalCost.Tag = Nothing
        Me.txtOriginalCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOriginalCost.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOriginalCost.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtAdjustedCost
        '
        Me.txtAdjustedCost.agxText = "txtAdjustedCost"
        Me.txtAdjustedCost.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAdjustedCost.AutoSize = False
        Me.txtAdjustedCost.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAdjustedCost.Location = New System.Drawing.Point(273, 228)
        Me.txtAdjustedCost.Name = "txtAdjustedCost"
        Me.txtAdjustedCost.Size = New System.Drawing.Size(124, 20)
        Me.txtAdjustedCost.TabIndex = 18
        Me.txtAdjustedCost.Tag = Nothing
        Me.txtAdjustedCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAdjustedCost.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAdjustedCost.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtGSTPaid
        '
        Me.txtGSTPaid.agxText = "txtGSTPaid"
        Me.txtGSTPaid.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtGSTPaid.AutoSize = False
        Me.txtGSTPaid.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtGSTPaid.Location = New System.Drawing.Point(273, 254)
        Me.txtGSTPaid.Name = "txtGSTPaid"
        Me.txtGSTPaid.Size = New System.Drawing.Size(124, 20)
        Me.txtGSTPaid.TabIndex = 20
        Me.txtGSTPaid.Tag = Nothing
        Me.txtGSTPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtGSTPaid.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtGSTPaid.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtPSTPaid
        '
        Me.txtPSTPaid.agxText = "txtPSTPaid"
        Me.txtPSTPaid.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPSTPaid.AutoSize = False
        Me.txtPSTPaid.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtPSTPaid.Location = New System.Drawing.Point(273, 280)
        Me.txtPSTPaid.Name = "txtPSTPaid"
        Me.txtPSTPaid.Size = New System.Drawing.Size(124, 20)
        Me.txtPSTPaid.TabIndex = 22
        Me.txtPSTPaid.Tag = Nothing
        Me.txtPSTPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPSTPaid.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPSTPaid.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtAssetLife
        '
        Me.txtAssetLife.agxText = "txtAssetLife"
        Me.txtAssetLife.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAssetLife.AutoSize = False
        Me.txtAssetLife.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAssetLife.Location = New System.Drawing.Point(273, 354)
        Me.txtAssetLife.Name = "txtAssetLife"
        Me.txtAssetLife.Size = New System.Drawing.Size(124, 20)
        Me.txtAssetLife.TabIndex = 28
        Me.txtAssetLife.Tag = Nothing
        Me.txtAssetLife.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAssetLife.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAssetLife.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtSalvageValue
        '
        Me.txtSalvageValue.agxText = "txtSalvageValue"
        Me.txtSalvageValue.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSalvageValue.AutoSize = False
        Me.txtSalvageValue.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtSalvageValue.Location = New System.Drawing.Point(273, 379)
        Me.txtSalvageValue.Name = "txtSalvageValue"
        Me.txtSalvageValue.Size = New System.Drawing.Size(124, 20)
        Me.txtSalvageValue.TabIndex = 30
        Me.txtSalvageValue.Tag = Nothing
        Me.txtSalvageValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtSalvageValue.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSalvageValue.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtDepreciationRate
        '
        Me.txtDepreciationRate.agxText = "txtDepreciationRate"
        Me.txtDepreciationRate.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDepreciationRate.AutoSize = False
        Me.txtDepreciationRate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtDepreciationRate.Location = New System.Drawing.Point(273, 404)
        Me.txtDepreciationRate.Name = "txtDepreciationRate"
        Me.txtDepreciationRate.Size = New System.Drawing.Size(124, 20)
        Me.txtDepreciationRate.TabIndex = 32
        Me.txtDepreciationRate.Tag = Nothing
        Me.txtDepreciationRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtDepreciationRate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtDepreciationRate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtNetBookValue
        '
        Me.txtNetBookValue.agxText = "txtNetBookValue"
        Me.txtNetBookValue.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNetBookValue.AutoSize = False
        Me.txtNetBookValue.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtNetBookValue.Location = New System.Drawing.Point(273, 429)
        Me.txtNetBookValue.Name = "txtNetBookValue"
        Me.txtNetBookValue.Size = New System.Drawing.Size(124, 20)
        Me.txtNetBookValue.TabIndex = 34
        Me.txtNetBookValue.Tag = Nothing
        Me.txtNetBookValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNetBookValue.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNetBookValue.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'flxTransactions
        '
        Me.flxTransactions.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxTransactions.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxTransactions.ColumnInfo = "10,1,0,0,0,100,Columns:0{Width:22;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flxTransactions.Location = New System.Drawing.Point(411, 72)
        Me.flxTransactions.Name = "flxTransactions"
        Me.flxTransactions.Rows.DefaultSize = 20
        Me.flxTransactions.Size = New System.Drawing.Size(449, 255)
        Me.flxTransactions.StyleInfo = resources.GetString("flxTransactions.StyleInfo")
        Me.flxTransactions.TabIndex = 100
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.agxMaxLength = 32767
        Me.txtSerialNumber.AutoSize = False
        Me.txtSerialNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtSerialNumber.Location = New System.Drawing.Point(273, 98)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(124, 20)
        Me.txtSerialNumber.TabIndex = 7
        Me.txtSerialNumber.Tag = Nothing
        Me.txtSerialNumber.TextDetached = True
        '
        'lblTag
        '
        Me.lblTag.agxText = "!!Tag:"
        Me.lblTag.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTag.BackColor = System.Drawing.Color.Transparent
        Me.lblTag.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblTag.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTag.Location = New System.Drawing.Point(12, 72)
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Size = New System.Drawing.Size(255, 18)
        Me.lblTag.TabIndex = 4
        Me.lblTag.Text = "!!Tag:"
        Me.lblTag.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTag
        '
        Me.cboTag.AEValue = Nothing
        Me.cboTag.Location = New System.Drawing.Point(273, 72)
        Me.cboTag.Name = "cboTag"
        Me.cboTag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTag.Size = New System.Drawing.Size(124, 20)
        Me.cboTag.TabIndex = 5
        '
        'lnkAssetClassHelp
        '
        Me.lnkAssetClassHelp.Location = New System.Drawing.Point(272, 43)
        Me.lnkAssetClassHelp.Name = "lnkAssetClassHelp"
        Me.lnkAssetClassHelp.Size = New System.Drawing.Size(312, 16)
        Me.lnkAssetClassHelp.TabIndex = 38
        Me.lnkAssetClassHelp.TabStop = True
        Me.lnkAssetClassHelp.Text = "Classes of depreciable property"
        '
        'bizPersonalPortionAccountID
        '
        Me.bizPersonalPortionAccountID.AEValue = ""
        Me.bizPersonalPortionAccountID.Location = New System.Drawing.Point(273, 176)
        Me.bizPersonalPortionAccountID.Name = "bizPersonalPortionAccountID"
        Me.bizPersonalPortionAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizPersonalPortionAccountID.Size = New System.Drawing.Size(124, 20)
        Me.bizPersonalPortionAccountID.TabIndex = 12
        '
        'txtPurchaseDate
        '
        Me.txtPurchaseDate.AEHelpMessage = Nothing
        Me.txtPurchaseDate.AEValue = New Date(0L)
        Me.txtPurchaseDate.EditValue = Nothing
        Me.txtPurchaseDate.Location = New System.Drawing.Point(273, 124)
        Me.txtPurchaseDate.Name = "txtPurchaseDate"
        Me.txtPurchaseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPurchaseDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPurchaseDate.Size = New System.Drawing.Size(124, 20)
        Me.txtPurchaseDate.TabIndex = 9
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(411, 353)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(449, 96)
        Me.txtNotes.TabIndex = 101
        '
        'lblNotes
        '
        Me.lblNotes.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblNotes.Location = New System.Drawing.Point(411, 337)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(131, 13)
        Me.lblNotes.TabIndex = 40
        Me.lblNotes.Text = "Notes"
        '
        'chkUseAcceleratedInvestmentIncentive
        '
        Me.chkUseAcceleratedInvestmentIncentive.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkUseAcceleratedInvestmentIncentive.Location = New System.Drawing.Point(13, 452)
        Me.chkUseAcceleratedInvestmentIncentive.Name = "chkUseAcceleratedInvestmentIncentive"
        Me.chkUseAcceleratedInvestmentIncentive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkUseAcceleratedInvestmentIncentive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkUseAcceleratedInvestmentIncentive.Properties.AutoWidth = True
        Me.chkUseAcceleratedInvestmentIncentive.Properties.Caption = "!!Use Accelerated Investment Incentive"
        Me.chkUseAcceleratedInvestmentIncentive.Properties.FullFocusRect = True
        Me.chkUseAcceleratedInvestmentIncentive.Size = New System.Drawing.Size(214, 19)
        Me.chkUseAcceleratedInvestmentIncentive.TabIndex = 35
        '
        'chkUseDesignatedImmediateExpensingProperty
        '
        Me.chkUseDesignatedImmediateExpensingProperty.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkUseDesignatedImmediateExpensingProperty.Location = New System.Drawing.Point(13, 475)
        Me.chkUseDesignatedImmediateExpensingProperty.Name = "chkUseDesignatedImmediateExpensingProperty"
        Me.chkUseDesignatedImmediateExpensingProperty.Properties.Appearance.Options.UseTextOptions = True
        Me.chkUseDesignatedImmediateExpensingProperty.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkUseDesignatedImmediateExpensingProperty.Properties.AutoWidth = True
        Me.chkUseDesignatedImmediateExpensingProperty.Properties.Caption = "!!Use Designated immediate expensing"
        Me.chkUseDesignatedImmediateExpensingProperty.Properties.FullFocusRect = True
        Me.chkUseDesignatedImmediateExpensingProperty.Size = New System.Drawing.Size(208, 19)
        Me.chkUseDesignatedImmediateExpensingProperty.TabIndex = 36
        '
        'frmCapitalAssetEdit
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(872, 505)
        Me.Controls.Add(Me.chkUseDesignatedImmediateExpensingProperty)
        Me.Controls.Add(Me.chkUseAcceleratedInvestmentIncentive)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtPurchaseDate)
        Me.Controls.Add(Me.bizPersonalPortionAccountID)
        Me.Controls.Add(Me.lnkAssetClassHelp)
        Me.Controls.Add(Me.cboTag)
        Me.Controls.Add(Me.lblTag)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.flxTransactions)
        Me.Controls.Add(Me.txtNetBookValue)
        Me.Controls.Add(Me.txtDepreciationRate)
        Me.Controls.Add(Me.txtSalvageValue)
        Me.Controls.Add(Me.txtAssetLife)
        Me.Controls.Add(Me.txtPSTPaid)
        Me.Controls.Add(Me.txtGSTPaid)
        Me.Controls.Add(Me.txtAdjustedCost)
        Me.Controls.Add(Me.txtOriginalCost)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.txtBusinessPercent)
        Me.Controls.Add(Me.lblDepreciationRate)
        Me.Controls.Add(Me.lblNetBookValue)
        Me.Controls.Add(Me.lblAssetLife)
        Me.Controls.Add(Me.lblSalvageValue)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPersonalAdjCost)
        Me.Controls.Add(Me.lblBusinessAdjCost)
        Me.Controls.Add(Me.lblPersonalAdjCostLabel)
        Me.Controls.Add(Me.lblBusinessAdjCostLabel)
        Me.Controls.Add(Me.lblPSTPaid)
        Me.Controls.Add(Me.lblGSTPaid)
        Me.Controls.Add(Me.lblAdjustedCost)
        Me.Controls.Add(Me.lblOriginalCost)
        Me.Controls.Add(Me.lblPersonalPortionAcctLabel)
        Me.Controls.Add(Me.lblBusinessPercent)
        Me.Controls.Add(Me.lblPurchaseDate)
        Me.Controls.Add(Me.lblSerialNumber)
        Me.Controls.Add(Me.lblCCAClassAndDescription)
        Me.Controls.Add(Me.cboCCAClass)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmCapitalAssetEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Capital Asset"
        CType(Me.txtBusinessPercent, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCCAClass.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOriginalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdjustedCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPSTPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssetLife, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalvageValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepreciationRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBookValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSerialNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizPersonalPortionAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseAcceleratedInvestmentIncentive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUseDesignatedImmediateExpensingProperty.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bizPersonalPortionAccountID As AEPickerLabelAccount
    Friend WithEvents txtPurchaseDate As GARDENIA.AEDateEdit
    Friend WithEvents txtNotes As TextBox
    Friend WithEvents lblNotes As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkUseAcceleratedInvestmentIncentive As GARDENIA.AECheckEdit
    Friend WithEvents chkUseDesignatedImmediateExpensingProperty As GARDENIA.AECheckEdit
End Class
