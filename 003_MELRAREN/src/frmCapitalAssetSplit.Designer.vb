<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCapitalAssetSplit
    Inherits MELRAREN.frmBase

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

    Friend WithEvents txtDescription As agxTextBox
    Friend WithEvents txtSerialNumber As agxTextBox
    Friend WithEvents lblBusinessPercent As agxLabel
    Friend WithEvents lblPersonalDrawingsAccount As agxLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents txtOriginalCost As agxTextBoxNumeric
    Friend WithEvents txtGSTPaid As agxTextBoxNumeric
    Friend WithEvents txtPSTPaid As agxTextBoxNumeric
    Friend WithEvents txtAdjustedCost As agxTextBoxNumeric
    Friend WithEvents txtAssetLife As agxTextBoxNumeric
    Friend WithEvents txtSalvageValue As agxTextBoxNumeric
    Friend WithEvents txtDepreciationRate As agxTextBoxNumeric
    Friend WithEvents txtNetBookValue As agxTextBoxNumeric
    Friend WithEvents lblDescriptionOld As agxLabel
    Friend WithEvents lblTagOld As agxLabel
    Friend WithEvents lblSerialNumberOld As agxLabel
    Friend WithEvents lblPurchaseDateOld As agxLabel
    Friend WithEvents lblBusinessPercentOld As agxLabel
    Friend WithEvents lblPersonalDrawingsAccountOld As agxLabel
    Friend WithEvents lblOriginalCostOld As agxLabel
    Friend WithEvents lblGSTPaidOld As agxLabel
    Friend WithEvents lblPSTPaidOld As agxLabel
    Friend WithEvents lblAdjustedCostOld As agxLabel
    Friend WithEvents lblAssetLifeOld As agxLabel
    Friend WithEvents lblSalvageValueOld As agxLabel
    Friend WithEvents lblDepreciationRateOld As agxLabel
    Friend WithEvents lblNetBookValueOld As agxLabel
    Friend WithEvents cboTag As GARDENIA.AEMemorized
    Friend WithEvents lblTagLabel As System.Windows.Forms.Label
    Friend WithEvents lblSalvageValueLabel As System.Windows.Forms.Label
    Friend WithEvents lblAssetLifeLabel As System.Windows.Forms.Label
    Friend WithEvents lblNetBookValueLabel As System.Windows.Forms.Label
    Friend WithEvents lblDepreciationRateLabel As System.Windows.Forms.Label
    Friend WithEvents lblPSTPaidLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblAssetNew As System.Windows.Forms.Label
    Friend WithEvents lblDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents lblSerialNumberLabel As System.Windows.Forms.Label
    Friend WithEvents lblPurchaseDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblBusinessPercentLabel As System.Windows.Forms.Label
    Friend WithEvents lblPersonalDrawingsAccountLabel As System.Windows.Forms.Label
    Friend WithEvents lblOriginalCostLabel As System.Windows.Forms.Label
    Friend WithEvents lblAdjustedCostLabel As System.Windows.Forms.Label
    Friend WithEvents lblGSTPaidLabel As System.Windows.Forms.Label
    Friend WithEvents lblAssetOriginal As System.Windows.Forms.Label
#Region " Windows Form Designer generated code "


    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblAssetOriginal = New System.Windows.Forms.Label()
        Me.lblGSTPaidLabel = New System.Windows.Forms.Label()
        Me.lblAdjustedCostLabel = New System.Windows.Forms.Label()
        Me.lblOriginalCostLabel = New System.Windows.Forms.Label()
        Me.lblPersonalDrawingsAccountLabel = New System.Windows.Forms.Label()
        Me.lblBusinessPercentLabel = New System.Windows.Forms.Label()
        Me.lblPurchaseDateLabel = New System.Windows.Forms.Label()
        Me.lblSerialNumberLabel = New System.Windows.Forms.Label()
        Me.lblDescriptionLabel = New System.Windows.Forms.Label()
        Me.lblAssetNew = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblPSTPaidLabel = New System.Windows.Forms.Label()
        Me.lblDepreciationRateLabel = New System.Windows.Forms.Label()
        Me.lblNetBookValueLabel = New System.Windows.Forms.Label()
        Me.lblAssetLifeLabel = New System.Windows.Forms.Label()
        Me.lblSalvageValueLabel = New System.Windows.Forms.Label()
        Me.txtDescription = New agxTextBox()
        Me.txtSerialNumber = New agxTextBox()
        Me.lblBusinessPercent = New agxLabel()
        Me.lblPersonalDrawingsAccount = New agxLabel()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.txtOriginalCost = New agxTextBoxNumeric()
        Me.txtGSTPaid = New agxTextBoxNumeric()
        Me.txtPSTPaid = New agxTextBoxNumeric()
        Me.txtAdjustedCost = New agxTextBoxNumeric()
        Me.txtAssetLife = New agxTextBoxNumeric()
        Me.txtSalvageValue = New agxTextBoxNumeric()
        Me.txtDepreciationRate = New agxTextBoxNumeric()
        Me.txtNetBookValue = New agxTextBoxNumeric()
        Me.lblTagLabel = New System.Windows.Forms.Label()
        Me.cboTag = New GARDENIA.AEMemorized()
        Me.lblDescriptionOld = New agxLabel()
        Me.lblTagOld = New agxLabel()
        Me.lblSerialNumberOld = New agxLabel()
        Me.lblPurchaseDateOld = New agxLabel()
        Me.lblBusinessPercentOld = New agxLabel()
        Me.lblPersonalDrawingsAccountOld = New agxLabel()
        Me.lblOriginalCostOld = New agxLabel()
        Me.lblGSTPaidOld = New agxLabel()
        Me.lblPSTPaidOld = New agxLabel()
        Me.lblAdjustedCostOld = New agxLabel()
        Me.lblAssetLifeOld = New agxLabel()
        Me.lblSalvageValueOld = New agxLabel()
        Me.lblDepreciationRateOld = New agxLabel()
        Me.lblNetBookValueOld = New agxLabel()
        Me.txtPurchaseDate = New GARDENIA.AEDateEdit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSerialNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOriginalCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdjustedCost, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAssetLife, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalvageValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepreciationRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBookValue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchaseDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAssetOriginal
        '
        Me.lblAssetOriginal.BackColor = System.Drawing.Color.Transparent
        Me.lblAssetOriginal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAssetOriginal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAssetOriginal.Location = New System.Drawing.Point(464, 8)
        Me.lblAssetOriginal.Name = "lblAssetOriginal"
        Me.lblAssetOriginal.Size = New System.Drawing.Size(184, 18)
        Me.lblAssetOriginal.TabIndex = 1
        Me.lblAssetOriginal.Text = "Original Asset"
        Me.lblAssetOriginal.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGSTPaidLabel
        '
        Me.lblGSTPaidLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblGSTPaidLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblGSTPaidLabel.Location = New System.Drawing.Point(8, 200)
        Me.lblGSTPaidLabel.Name = "lblGSTPaidLabel"
        Me.lblGSTPaidLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblGSTPaidLabel.TabIndex = 24
        Me.lblGSTPaidLabel.Text = "GST/HST paid:"
        Me.lblGSTPaidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdjustedCostLabel
        '
        Me.lblAdjustedCostLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAdjustedCostLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAdjustedCostLabel.Location = New System.Drawing.Point(8, 248)
        Me.lblAdjustedCostLabel.Name = "lblAdjustedCostLabel"
        Me.lblAdjustedCostLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblAdjustedCostLabel.TabIndex = 30
        Me.lblAdjustedCostLabel.Text = "Adjusted cost:"
        Me.lblAdjustedCostLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOriginalCostLabel
        '
        Me.lblOriginalCostLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblOriginalCostLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOriginalCostLabel.Location = New System.Drawing.Point(8, 176)
        Me.lblOriginalCostLabel.Name = "lblOriginalCostLabel"
        Me.lblOriginalCostLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblOriginalCostLabel.TabIndex = 21
        Me.lblOriginalCostLabel.Text = "Original cost:"
        Me.lblOriginalCostLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPersonalDrawingsAccountLabel
        '
        Me.lblPersonalDrawingsAccountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonalDrawingsAccountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPersonalDrawingsAccountLabel.Location = New System.Drawing.Point(8, 152)
        Me.lblPersonalDrawingsAccountLabel.Name = "lblPersonalDrawingsAccountLabel"
        Me.lblPersonalDrawingsAccountLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblPersonalDrawingsAccountLabel.TabIndex = 18
        Me.lblPersonalDrawingsAccountLabel.Text = "Personal drawings account:"
        Me.lblPersonalDrawingsAccountLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBusinessPercentLabel
        '
        Me.lblBusinessPercentLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblBusinessPercentLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBusinessPercentLabel.Location = New System.Drawing.Point(8, 128)
        Me.lblBusinessPercentLabel.Name = "lblBusinessPercentLabel"
        Me.lblBusinessPercentLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblBusinessPercentLabel.TabIndex = 15
        Me.lblBusinessPercentLabel.Text = "Business %:"
        Me.lblBusinessPercentLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPurchaseDateLabel
        '
        Me.lblPurchaseDateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPurchaseDateLabel.Location = New System.Drawing.Point(8, 104)
        Me.lblPurchaseDateLabel.Name = "lblPurchaseDateLabel"
        Me.lblPurchaseDateLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblPurchaseDateLabel.TabIndex = 12
        Me.lblPurchaseDateLabel.Text = "Purchase date:"
        Me.lblPurchaseDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSerialNumberLabel
        '
        Me.lblSerialNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNumberLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSerialNumberLabel.Location = New System.Drawing.Point(8, 80)
        Me.lblSerialNumberLabel.Name = "lblSerialNumberLabel"
        Me.lblSerialNumberLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblSerialNumberLabel.TabIndex = 9
        Me.lblSerialNumberLabel.Text = "Serial number:"
        Me.lblSerialNumberLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescriptionLabel
        '
        Me.lblDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblDescriptionLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescriptionLabel.Location = New System.Drawing.Point(8, 32)
        Me.lblDescriptionLabel.Name = "lblDescriptionLabel"
        Me.lblDescriptionLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblDescriptionLabel.TabIndex = 2
        Me.lblDescriptionLabel.Text = "Description:"
        Me.lblDescriptionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAssetNew
        '
        Me.lblAssetNew.BackColor = System.Drawing.Color.Transparent
        Me.lblAssetNew.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAssetNew.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAssetNew.Location = New System.Drawing.Point(8, 8)
        Me.lblAssetNew.Name = "lblAssetNew"
        Me.lblAssetNew.Size = New System.Drawing.Size(208, 18)
        Me.lblAssetNew.TabIndex = 0
        Me.lblAssetNew.Text = "New Asset"
        Me.lblAssetNew.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(456, 32)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(4, 332)
        Me.Label1.TabIndex = 4
        '
        'lblPSTPaidLabel
        '
        Me.lblPSTPaidLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPSTPaidLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPSTPaidLabel.Location = New System.Drawing.Point(8, 224)
        Me.lblPSTPaidLabel.Name = "lblPSTPaidLabel"
        Me.lblPSTPaidLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblPSTPaidLabel.TabIndex = 27
        Me.lblPSTPaidLabel.Text = "PST paid:"
        Me.lblPSTPaidLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDepreciationRateLabel
        '
        Me.lblDepreciationRateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblDepreciationRateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDepreciationRateLabel.Location = New System.Drawing.Point(8, 320)
        Me.lblDepreciationRateLabel.Name = "lblDepreciationRateLabel"
        Me.lblDepreciationRateLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblDepreciationRateLabel.TabIndex = 39
        Me.lblDepreciationRateLabel.Text = "Depreciation rate:"
        Me.lblDepreciationRateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNetBookValueLabel
        '
        Me.lblNetBookValueLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblNetBookValueLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNetBookValueLabel.Location = New System.Drawing.Point(8, 344)
        Me.lblNetBookValueLabel.Name = "lblNetBookValueLabel"
        Me.lblNetBookValueLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblNetBookValueLabel.TabIndex = 42
        Me.lblNetBookValueLabel.Text = "Net book value:"
        Me.lblNetBookValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAssetLifeLabel
        '
        Me.lblAssetLifeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAssetLifeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAssetLifeLabel.Location = New System.Drawing.Point(8, 272)
        Me.lblAssetLifeLabel.Name = "lblAssetLifeLabel"
        Me.lblAssetLifeLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblAssetLifeLabel.TabIndex = 33
        Me.lblAssetLifeLabel.Text = "Asset life (years):"
        Me.lblAssetLifeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalvageValueLabel
        '
        Me.lblSalvageValueLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblSalvageValueLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSalvageValueLabel.Location = New System.Drawing.Point(8, 296)
        Me.lblSalvageValueLabel.Name = "lblSalvageValueLabel"
        Me.lblSalvageValueLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblSalvageValueLabel.TabIndex = 36
        Me.lblSalvageValueLabel.Text = "Salvage value:"
        Me.lblSalvageValueLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.agxMaxLength = 32767
        Me.txtDescription.AutoSize = False
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtDescription.Location = New System.Drawing.Point(224, 32)
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(224, 20)
        Me.txtDescription.TabIndex = 3
        Me.txtDescription.Tag = Nothing
        Me.txtDescription.TextDetached = True
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.agxMaxLength = 32767
        Me.txtSerialNumber.AutoSize = False
        Me.txtSerialNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtSerialNumber.Location = New System.Drawing.Point(224, 80)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(124, 20)
        Me.txtSerialNumber.TabIndex = 10
        Me.txtSerialNumber.Tag = Nothing
        Me.txtSerialNumber.TextDetached = True
        '
        'lblBusinessPercent
        '
        Me.lblBusinessPercent.agxText = "<businessPercent>"
        Me.lblBusinessPercent.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBusinessPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblBusinessPercent.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblBusinessPercent.Location = New System.Drawing.Point(224, 127)
        Me.lblBusinessPercent.Name = "lblBusinessPercent"
        Me.lblBusinessPercent.Size = New System.Drawing.Size(88, 20)
        Me.lblBusinessPercent.TabIndex = 16
        Me.lblBusinessPercent.Text = "<businessPercent>"
        Me.lblBusinessPercent.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPersonalDrawingsAccount
        '
        Me.lblPersonalDrawingsAccount.agxText = "<personalDrawingsAccount>"
        Me.lblPersonalDrawingsAccount.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPersonalDrawingsAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonalDrawingsAccount.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPersonalDrawingsAccount.Location = New System.Drawing.Point(224, 151)
        Me.lblPersonalDrawingsAccount.Name = "lblPersonalDrawingsAccount"
        Me.lblPersonalDrawingsAccount.Size = New System.Drawing.Size(224, 20)
        Me.lblPersonalDrawingsAccount.TabIndex = 19
        Me.lblPersonalDrawingsAccount.Text = "<personalDrawingsAccount>"
        Me.lblPersonalDrawingsAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.Location = New System.Drawing.Point(568, 380)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 46
        Me.btnCancel.Text = "!!Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.Location = New System.Drawing.Point(487, 380)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 45
        Me.btnSave.Text = "!!Save"
        '
        'txtOriginalCost
        '
        Me.txtOriginalCost.agxText = "txtOriginalCost"
        Me.txtOriginalCost.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOriginalCost.AutoSize = False
        Me.txtOriginalCost.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtOriginalCost.Location = New System.Drawing.Point(224, 176)
        Me.txtOriginalCost.Name = "txtOriginalCost"
        Me.txtOriginalCost.Size = New System.Drawing.Size(124, 20)
        Me.txtOriginalCost.TabIndex = 22
        Me.txtOriginalCost.Tag = Nothing
        Me.txtOriginalCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtOriginalCost.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOriginalCost.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtGSTPaid
        '
        Me.txtGSTPaid.agxText = "txtGSTPaid"
        Me.txtGSTPaid.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtGSTPaid.AutoSize = False
        Me.txtGSTPaid.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtGSTPaid.Location = New System.Drawing.Point(224, 200)
        Me.txtGSTPaid.Name = "txtGSTPaid"
        Me.txtGSTPaid.Size = New System.Drawing.Size(124, 20)
        Me.txtGSTPaid.TabIndex = 25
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
        Me.txtPSTPaid.Location = New System.Drawing.Point(224, 224)
        Me.txtPSTPaid.Name = "txtPSTPaid"
        Me.txtPSTPaid.Size = New System.Drawing.Size(124, 20)
        Me.txtPSTPaid.TabIndex = 28
        Me.txtPSTPaid.Tag = Nothing
        Me.txtPSTPaid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtPSTPaid.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtPSTPaid.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtAdjustedCost
        '
        Me.txtAdjustedCost.agxText = "txtAdjustedCost"
        Me.txtAdjustedCost.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAdjustedCost.AutoSize = False
        Me.txtAdjustedCost.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAdjustedCost.Location = New System.Drawing.Point(224, 248)
        Me.txtAdjustedCost.Name = "txtAdjustedCost"
        Me.txtAdjustedCost.Size = New System.Drawing.Size(124, 20)
        Me.txtAdjustedCost.TabIndex = 31
        Me.txtAdjustedCost.Tag = Nothing
        Me.txtAdjustedCost.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtAdjustedCost.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAdjustedCost.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'txtAssetLife
        '
        Me.txtAssetLife.agxText = "txtAssetLife"
        Me.txtAssetLife.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtAssetLife.AutoSize = False
        Me.txtAssetLife.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAssetLife.Location = New System.Drawing.Point(224, 272)
        Me.txtAssetLife.Name = "txtAssetLife"
        Me.txtAssetLife.Size = New System.Drawing.Size(124, 20)
        Me.txtAssetLife.TabIndex = 34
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
        Me.txtSalvageValue.Location = New System.Drawing.Point(224, 296)
        Me.txtSalvageValue.Name = "txtSalvageValue"
        Me.txtSalvageValue.Size = New System.Drawing.Size(124, 20)
        Me.txtSalvageValue.TabIndex = 37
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
        Me.txtDepreciationRate.Location = New System.Drawing.Point(224, 320)
        Me.txtDepreciationRate.Name = "txtDepreciationRate"
        Me.txtDepreciationRate.Size = New System.Drawing.Size(124, 20)
        Me.txtDepreciationRate.TabIndex = 40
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
        Me.txtNetBookValue.Location = New System.Drawing.Point(224, 344)
        Me.txtNetBookValue.Name = "txtNetBookValue"
        Me.txtNetBookValue.Size = New System.Drawing.Size(124, 20)
        Me.txtNetBookValue.TabIndex = 43
        Me.txtNetBookValue.Tag = Nothing
        Me.txtNetBookValue.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtNetBookValue.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtNetBookValue.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'lblTagLabel
        '
        Me.lblTagLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblTagLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblTagLabel.Location = New System.Drawing.Point(8, 56)
        Me.lblTagLabel.Name = "lblTagLabel"
        Me.lblTagLabel.Size = New System.Drawing.Size(208, 18)
        Me.lblTagLabel.TabIndex = 6
        Me.lblTagLabel.Text = "Tag:"
        Me.lblTagLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboTag
        '
        Me.cboTag.AEValue = Nothing
        Me.cboTag.Location = New System.Drawing.Point(224, 56)
        Me.cboTag.Name = "cboTag"
        Me.cboTag.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTag.Size = New System.Drawing.Size(124, 20)
        Me.cboTag.TabIndex = 7
        '
        'lblDescriptionOld
        '
        Me.lblDescriptionOld.agxText = "<description>"
        Me.lblDescriptionOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDescriptionOld.BackColor = System.Drawing.Color.Transparent
        Me.lblDescriptionOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDescriptionOld.Location = New System.Drawing.Point(466, 32)
        Me.lblDescriptionOld.Name = "lblDescriptionOld"
        Me.lblDescriptionOld.Size = New System.Drawing.Size(176, 18)
        Me.lblDescriptionOld.TabIndex = 5
        Me.lblDescriptionOld.Text = "<description>"
        Me.lblDescriptionOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTagOld
        '
        Me.lblTagOld.agxText = "<tag>"
        Me.lblTagOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTagOld.BackColor = System.Drawing.Color.Transparent
        Me.lblTagOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblTagOld.Location = New System.Drawing.Point(466, 56)
        Me.lblTagOld.Name = "lblTagOld"
        Me.lblTagOld.Size = New System.Drawing.Size(176, 18)
        Me.lblTagOld.TabIndex = 8
        Me.lblTagOld.Text = "<tag>"
        Me.lblTagOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSerialNumberOld
        '
        Me.lblSerialNumberOld.agxText = "<serialNumber>"
        Me.lblSerialNumberOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSerialNumberOld.BackColor = System.Drawing.Color.Transparent
        Me.lblSerialNumberOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblSerialNumberOld.Location = New System.Drawing.Point(466, 80)
        Me.lblSerialNumberOld.Name = "lblSerialNumberOld"
        Me.lblSerialNumberOld.Size = New System.Drawing.Size(176, 18)
        Me.lblSerialNumberOld.TabIndex = 11
        Me.lblSerialNumberOld.Text = "<serialNumber>"
        Me.lblSerialNumberOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPurchaseDateOld
        '
        Me.lblPurchaseDateOld.agxText = "<purchaseDate>"
        Me.lblPurchaseDateOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPurchaseDateOld.BackColor = System.Drawing.Color.Transparent
        Me.lblPurchaseDateOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPurchaseDateOld.Location = New System.Drawing.Point(466, 104)
        Me.lblPurchaseDateOld.Name = "lblPurchaseDateOld"
        Me.lblPurchaseDateOld.Size = New System.Drawing.Size(176, 18)
        Me.lblPurchaseDateOld.TabIndex = 14
        Me.lblPurchaseDateOld.Text = "<purchaseDate>"
        Me.lblPurchaseDateOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBusinessPercentOld
        '
        Me.lblBusinessPercentOld.agxText = "<businessPercent>"
        Me.lblBusinessPercentOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblBusinessPercentOld.BackColor = System.Drawing.Color.Transparent
        Me.lblBusinessPercentOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblBusinessPercentOld.Location = New System.Drawing.Point(466, 128)
        Me.lblBusinessPercentOld.Name = "lblBusinessPercentOld"
        Me.lblBusinessPercentOld.Size = New System.Drawing.Size(176, 18)
        Me.lblBusinessPercentOld.TabIndex = 17
        Me.lblBusinessPercentOld.Text = "<businessPercent>"
        Me.lblBusinessPercentOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPersonalDrawingsAccountOld
        '
        Me.lblPersonalDrawingsAccountOld.agxText = "<personalDrawingsAccount>"
        Me.lblPersonalDrawingsAccountOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPersonalDrawingsAccountOld.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonalDrawingsAccountOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPersonalDrawingsAccountOld.Location = New System.Drawing.Point(466, 152)
        Me.lblPersonalDrawingsAccountOld.Name = "lblPersonalDrawingsAccountOld"
        Me.lblPersonalDrawingsAccountOld.Size = New System.Drawing.Size(176, 18)
        Me.lblPersonalDrawingsAccountOld.TabIndex = 20
        Me.lblPersonalDrawingsAccountOld.Text = "<personalDrawingsAccount>"
        Me.lblPersonalDrawingsAccountOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOriginalCostOld
        '
        Me.lblOriginalCostOld.agxText = "<originalCost>"
        Me.lblOriginalCostOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblOriginalCostOld.BackColor = System.Drawing.Color.Transparent
        Me.lblOriginalCostOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblOriginalCostOld.Location = New System.Drawing.Point(466, 176)
        Me.lblOriginalCostOld.Name = "lblOriginalCostOld"
        Me.lblOriginalCostOld.Size = New System.Drawing.Size(176, 18)
        Me.lblOriginalCostOld.TabIndex = 23
        Me.lblOriginalCostOld.Text = "<originalCost>"
        Me.lblOriginalCostOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblGSTPaidOld
        '
        Me.lblGSTPaidOld.agxText = "<gstPaid>"
        Me.lblGSTPaidOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblGSTPaidOld.BackColor = System.Drawing.Color.Transparent
        Me.lblGSTPaidOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblGSTPaidOld.Location = New System.Drawing.Point(466, 200)
        Me.lblGSTPaidOld.Name = "lblGSTPaidOld"
        Me.lblGSTPaidOld.Size = New System.Drawing.Size(176, 18)
        Me.lblGSTPaidOld.TabIndex = 26
        Me.lblGSTPaidOld.Text = "<gstPaid>"
        Me.lblGSTPaidOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPSTPaidOld
        '
        Me.lblPSTPaidOld.agxText = "<pstPaid>"
        Me.lblPSTPaidOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPSTPaidOld.BackColor = System.Drawing.Color.Transparent
        Me.lblPSTPaidOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPSTPaidOld.Location = New System.Drawing.Point(466, 224)
        Me.lblPSTPaidOld.Name = "lblPSTPaidOld"
        Me.lblPSTPaidOld.Size = New System.Drawing.Size(176, 18)
        Me.lblPSTPaidOld.TabIndex = 29
        Me.lblPSTPaidOld.Text = "<pstPaid>"
        Me.lblPSTPaidOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdjustedCostOld
        '
        Me.lblAdjustedCostOld.agxText = "<adjustedCost>"
        Me.lblAdjustedCostOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAdjustedCostOld.BackColor = System.Drawing.Color.Transparent
        Me.lblAdjustedCostOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAdjustedCostOld.Location = New System.Drawing.Point(466, 248)
        Me.lblAdjustedCostOld.Name = "lblAdjustedCostOld"
        Me.lblAdjustedCostOld.Size = New System.Drawing.Size(176, 18)
        Me.lblAdjustedCostOld.TabIndex = 32
        Me.lblAdjustedCostOld.Text = "<adjustedCost>"
        Me.lblAdjustedCostOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAssetLifeOld
        '
        Me.lblAssetLifeOld.agxText = "<assetLife>"
        Me.lblAssetLifeOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAssetLifeOld.BackColor = System.Drawing.Color.Transparent
        Me.lblAssetLifeOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAssetLifeOld.Location = New System.Drawing.Point(466, 272)
        Me.lblAssetLifeOld.Name = "lblAssetLifeOld"
        Me.lblAssetLifeOld.Size = New System.Drawing.Size(176, 18)
        Me.lblAssetLifeOld.TabIndex = 35
        Me.lblAssetLifeOld.Text = "<assetLife>"
        Me.lblAssetLifeOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblSalvageValueOld
        '
        Me.lblSalvageValueOld.agxText = "<salvageValue>"
        Me.lblSalvageValueOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSalvageValueOld.BackColor = System.Drawing.Color.Transparent
        Me.lblSalvageValueOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblSalvageValueOld.Location = New System.Drawing.Point(466, 296)
        Me.lblSalvageValueOld.Name = "lblSalvageValueOld"
        Me.lblSalvageValueOld.Size = New System.Drawing.Size(176, 18)
        Me.lblSalvageValueOld.TabIndex = 38
        Me.lblSalvageValueOld.Text = "<salvageValue>"
        Me.lblSalvageValueOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDepreciationRateOld
        '
        Me.lblDepreciationRateOld.agxText = "<depreciationRate>"
        Me.lblDepreciationRateOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDepreciationRateOld.BackColor = System.Drawing.Color.Transparent
        Me.lblDepreciationRateOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDepreciationRateOld.Location = New System.Drawing.Point(466, 320)
        Me.lblDepreciationRateOld.Name = "lblDepreciationRateOld"
        Me.lblDepreciationRateOld.Size = New System.Drawing.Size(176, 18)
        Me.lblDepreciationRateOld.TabIndex = 41
        Me.lblDepreciationRateOld.Text = "<depreciationRate>"
        Me.lblDepreciationRateOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblNetBookValueOld
        '
        Me.lblNetBookValueOld.agxText = "<netBookValue>"
        Me.lblNetBookValueOld.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblNetBookValueOld.BackColor = System.Drawing.Color.Transparent
        Me.lblNetBookValueOld.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblNetBookValueOld.Location = New System.Drawing.Point(466, 344)
        Me.lblNetBookValueOld.Name = "lblNetBookValueOld"
        Me.lblNetBookValueOld.Size = New System.Drawing.Size(176, 18)
        Me.lblNetBookValueOld.TabIndex = 44
        Me.lblNetBookValueOld.Text = "<netBookValue>"
        Me.lblNetBookValueOld.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPurchaseDate
        '
        Me.txtPurchaseDate.AEHelpMessage = Nothing
        Me.txtPurchaseDate.AEValue = New Date(0)
        Me.txtPurchaseDate.EditValue = Nothing
        Me.txtPurchaseDate.Location = New System.Drawing.Point(224, 102)
        Me.txtPurchaseDate.Name = "txtPurchaseDate"
        Me.txtPurchaseDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPurchaseDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPurchaseDate.Size = New System.Drawing.Size(124, 20)
        Me.txtPurchaseDate.TabIndex = 13
        '
        'frmCapitalAssetSplit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(654, 412)
        Me.Controls.Add(Me.txtPurchaseDate)
        Me.Controls.Add(Me.lblNetBookValueOld)
        Me.Controls.Add(Me.lblDepreciationRateOld)
        Me.Controls.Add(Me.lblSalvageValueOld)
        Me.Controls.Add(Me.lblAssetLifeOld)
        Me.Controls.Add(Me.lblAdjustedCostOld)
        Me.Controls.Add(Me.lblPSTPaidOld)
        Me.Controls.Add(Me.lblGSTPaidOld)
        Me.Controls.Add(Me.lblOriginalCostOld)
        Me.Controls.Add(Me.lblPersonalDrawingsAccountOld)
        Me.Controls.Add(Me.lblBusinessPercentOld)
        Me.Controls.Add(Me.lblPurchaseDateOld)
        Me.Controls.Add(Me.lblSerialNumberOld)
        Me.Controls.Add(Me.lblTagOld)
        Me.Controls.Add(Me.lblDescriptionOld)
        Me.Controls.Add(Me.cboTag)
        Me.Controls.Add(Me.txtNetBookValue)
        Me.Controls.Add(Me.txtDepreciationRate)
        Me.Controls.Add(Me.txtSalvageValue)
        Me.Controls.Add(Me.txtAssetLife)
        Me.Controls.Add(Me.txtAdjustedCost)
        Me.Controls.Add(Me.txtPSTPaid)
        Me.Controls.Add(Me.txtGSTPaid)
        Me.Controls.Add(Me.txtOriginalCost)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblPersonalDrawingsAccount)
        Me.Controls.Add(Me.lblBusinessPercent)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblDepreciationRateLabel)
        Me.Controls.Add(Me.lblNetBookValueLabel)
        Me.Controls.Add(Me.lblAssetLifeLabel)
        Me.Controls.Add(Me.lblSalvageValueLabel)
        Me.Controls.Add(Me.lblPSTPaidLabel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAssetNew)
        Me.Controls.Add(Me.lblAssetOriginal)
        Me.Controls.Add(Me.lblGSTPaidLabel)
        Me.Controls.Add(Me.lblAdjustedCostLabel)
        Me.Controls.Add(Me.lblOriginalCostLabel)
        Me.Controls.Add(Me.lblPersonalDrawingsAccountLabel)
        Me.Controls.Add(Me.lblBusinessPercentLabel)
        Me.Controls.Add(Me.lblPurchaseDateLabel)
        Me.Controls.Add(Me.lblTagLabel)
        Me.Controls.Add(Me.lblSerialNumberLabel)
        Me.Controls.Add(Me.lblDescriptionLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCapitalAssetSplit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Capital Asset Split"
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSerialNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOriginalCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPSTPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdjustedCost, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAssetLife, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalvageValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepreciationRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBookValue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTag.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaseDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchaseDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

#End Region

    Friend WithEvents txtPurchaseDate As GARDENIA.AEDateEdit

End Class
