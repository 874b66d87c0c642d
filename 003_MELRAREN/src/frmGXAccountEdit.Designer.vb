<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXAccountEdit
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnAddEnterprise As GARDENIA.AEButtonWithIcon
    Friend WithEvents btnDeleteEnterprise As GARDENIA.AEButtonWithIcon
    Friend WithEvents lblEnterprisesHeader As agxSectionHeaderLabel
    Friend WithEvents flxEnterprises As agxFlexGrid
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents ctxtPercentBusiness As agxTextBoxNumeric
    Friend WithEvents cboTypeCode As GARDENIA.AEDropDownString
    Friend WithEvents btnCreate As GARDENIA.AEButton
    Friend WithEvents cboQuantityLabel As GARDENIA.AEMemorized
    Friend WithEvents chkIsActive As GARDENIA.AECheckEdit
    Friend WithEvents lblPad As System.Windows.Forms.Label
    Friend WithEvents lblAgriStabilityCommodityType As System.Windows.Forms.Label
    Friend WithEvents cboAgriStabilityCommodityType As GARDENIA.AEDropDownInteger
    Friend WithEvents pnlAgriStability As System.Windows.Forms.Panel
    Friend WithEvents lblUserPST As System.Windows.Forms.Label
    Friend WithEvents cboPSTUsed As GARDENIA.AEDropDownString
    Friend WithEvents pnlPSTUsed As System.Windows.Forms.Panel
    Friend WithEvents lblPersonalAccount As System.Windows.Forms.Label
    Friend WithEvents lblType As System.Windows.Forms.Label
    Friend WithEvents lblClass As System.Windows.Forms.Label
    Friend WithEvents lblAccountNumber As System.Windows.Forms.Label
    Friend WithEvents cboGSTUsed As GARDENIA.AEDropDownString
    Friend WithEvents pnlT1163Code As System.Windows.Forms.Panel
    Friend WithEvents pnlT2042Code As System.Windows.Forms.Panel
    Friend WithEvents pnlInventoryAccountID As System.Windows.Forms.Panel
    Friend WithEvents pnlPercentBusiness As System.Windows.Forms.Panel
    Friend WithEvents pnlPersonalAccountID As System.Windows.Forms.Panel
    Friend WithEvents pnlInventoryAdjustmentAccountID As System.Windows.Forms.Panel
    Friend WithEvents pnlQuantityLabel As System.Windows.Forms.Panel
    Friend WithEvents pnlNextChequeNumber As System.Windows.Forms.Panel
    Friend WithEvents pnlGSTUsed As System.Windows.Forms.Panel
    Friend WithEvents cboClassCode As GARDENIA.AEDropDownString
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblInventoryAdjustmentAccount As System.Windows.Forms.Label
    Friend WithEvents ctxtNextChequeNumber As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblQuantityUnitLabel As System.Windows.Forms.Label
    Friend WithEvents lblNextChequeNumber As System.Windows.Forms.Label
    Friend WithEvents lblAccountDescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents lblUseGST As System.Windows.Forms.Label
    Friend WithEvents lblBusinessPercent As System.Windows.Forms.Label
    Friend WithEvents lblAccountTypeLabel As System.Windows.Forms.Label
    Friend WithEvents lblEnterpriseTotal As System.Windows.Forms.Label
    Friend WithEvents ctxtSplitTotal As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtDescription As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblInventoryAccountLabel As System.Windows.Forms.Label
    Friend WithEvents lblT1163CodeLabel As System.Windows.Forms.Label
    Friend WithEvents lblT2042CodeLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccountClassLabel As System.Windows.Forms.Label
    Friend WithEvents ctxtAccountNumberSub As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblAccountNumberLabel As System.Windows.Forms.Label
    Friend WithEvents ctxtAccountNumberBase As C1.Win.C1Input.C1TextBox
    Friend WithEvents pnlSplit As System.Windows.Forms.Panel

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXAccountEdit))
        Me.btnCreate = New GARDENIA.AEButton()
        Me.ctxtAccountNumberBase = New C1.Win.C1Input.C1TextBox()
        Me.lblAccountNumberLabel = New System.Windows.Forms.Label()
        Me.ctxtAccountNumberSub = New C1.Win.C1Input.C1TextBox()
        Me.cboClassCode = New GARDENIA.AEDropDownString()
        Me.lblAccountClassLabel = New System.Windows.Forms.Label()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.ctxtPercentBusiness = New MELRAREN.agxTextBoxNumeric()
        Me.lblT2042CodeLabel = New System.Windows.Forms.Label()
        Me.cboTypeCode = New GARDENIA.AEDropDownString()
        Me.lblT1163CodeLabel = New System.Windows.Forms.Label()
        Me.lblInventoryAccountLabel = New System.Windows.Forms.Label()
        Me.ctxtDescription = New C1.Win.C1Input.C1TextBox()
        Me.ctxtSplitTotal = New C1.Win.C1Input.C1TextBox()
        Me.lblEnterpriseTotal = New System.Windows.Forms.Label()
        Me.lblAccountTypeLabel = New System.Windows.Forms.Label()
        Me.lblBusinessPercent = New System.Windows.Forms.Label()
        Me.lblUseGST = New System.Windows.Forms.Label()
        Me.lblAccountDescriptionLabel = New System.Windows.Forms.Label()
        Me.lblNextChequeNumber = New System.Windows.Forms.Label()
        Me.lblQuantityUnitLabel = New System.Windows.Forms.Label()
        Me.ctxtNextChequeNumber = New C1.Win.C1Input.C1NumericEdit()
        Me.lblInventoryAdjustmentAccount = New System.Windows.Forms.Label()
        Me.lblPersonalAccount = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.pnlGSTUsed = New System.Windows.Forms.Panel()
        Me.cboGSTUsed = New GARDENIA.AEDropDownString()
        Me.pnlNextChequeNumber = New System.Windows.Forms.Panel()
        Me.pnlInventoryAdjustmentAccountID = New System.Windows.Forms.Panel()
        Me.bizInventoryAdjustmentAccountID = New MELRAREN.AEPickerLabelAccount()
        Me.pnlQuantityLabel = New System.Windows.Forms.Panel()
        Me.cboQuantityLabel = New GARDENIA.AEMemorized()
        Me.pnlPersonalAccountID = New System.Windows.Forms.Panel()
        Me.bizPersonalAccountID = New MELRAREN.AEPickerLabelAccount()
        Me.pnlPercentBusiness = New System.Windows.Forms.Panel()
        Me.pnlInventoryAccountID = New System.Windows.Forms.Panel()
        Me.bizInventoryAccountID = New MELRAREN.AEPickerLabelAccount()
        Me.pnlT2042Code = New System.Windows.Forms.Panel()
        Me.bizT2042CodeID = New MELRAREN.AEPickerLabelT2042()
        Me.pnlT1163Code = New System.Windows.Forms.Panel()
        Me.bizT1163CodeID = New MELRAREN.AEPickerLabelT1163()
        Me.lblAccountNumber = New System.Windows.Forms.Label()
        Me.lblClass = New System.Windows.Forms.Label()
        Me.lblType = New System.Windows.Forms.Label()
        Me.pnlPSTUsed = New System.Windows.Forms.Panel()
        Me.cboPSTUsed = New GARDENIA.AEDropDownString()
        Me.lblUserPST = New System.Windows.Forms.Label()
        Me.lblPad = New System.Windows.Forms.Label()
        Me.pnlSplit = New System.Windows.Forms.Panel()
        Me.btnAddEnterprise = New GARDENIA.AEButtonWithIcon()
        Me.btnDeleteEnterprise = New GARDENIA.AEButtonWithIcon()
        Me.lblEnterprisesHeader = New MELRAREN.agxSectionHeaderLabel()
        Me.flxEnterprises = New MELRAREN.agxFlexGrid()
        Me.chkIsActive = New GARDENIA.AECheckEdit()
        Me.pnlAgriStability = New System.Windows.Forms.Panel()
        Me.cboAgriStabilityCommodityType = New GARDENIA.AEDropDownInteger()
        Me.lblAgriStabilityCommodityType = New System.Windows.Forms.Label()
        Me.chkIncludeOnGSTLine101 = New GARDENIA.AECheckEdit()
        Me.pnlIncludeOnGSTLine101 = New System.Windows.Forms.Panel()
        CType(Me.ctxtAccountNumberBase, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAccountNumberSub, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboClassCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPercentBusiness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTypeCode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtSplitTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNextChequeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlGSTUsed.SuspendLayout()
        CType(Me.cboGSTUsed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNextChequeNumber.SuspendLayout()
        Me.pnlInventoryAdjustmentAccountID.SuspendLayout()
        CType(Me.bizInventoryAdjustmentAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlQuantityLabel.SuspendLayout()
        CType(Me.cboQuantityLabel.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPersonalAccountID.SuspendLayout()
        CType(Me.bizPersonalAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPercentBusiness.SuspendLayout()
        Me.pnlInventoryAccountID.SuspendLayout()
        CType(Me.bizInventoryAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT2042Code.SuspendLayout()
        CType(Me.bizT2042CodeID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlT1163Code.SuspendLayout()
        CType(Me.bizT1163CodeID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlPSTUsed.SuspendLayout()
        CType(Me.cboPSTUsed.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSplit.SuspendLayout()
        CType(Me.flxEnterprises, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAgriStability.SuspendLayout()
        CType(Me.cboAgriStabilityCommodityType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludeOnGSTLine101.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlIncludeOnGSTLine101.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCreate
        '
        Me.btnCreate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCreate.Appearance.Options.UseForeColor = True
        Me.btnCreate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCreate.Location = New System.Drawing.Point(302, 36)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(106, 23)
        Me.btnCreate.TabIndex = 3
        Me.btnCreate.Text = "!!Create &Account"
        '
        'ctxtAccountNumberBase
        '
        Me.ctxtAccountNumberBase.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ctxtAccountNumberBase.Location = New System.Drawing.Point(140, 12)
        Me.ctxtAccountNumberBase.MaskInfo.SaveLiterals = False
        Me.ctxtAccountNumberBase.MaskInfo.StoredEmptyChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ctxtAccountNumberBase.MaxLength = 4
        Me.ctxtAccountNumberBase.Name = "ctxtAccountNumberBase"
        Me.ctxtAccountNumberBase.Size = New System.Drawing.Size(48, 21)
        Me.ctxtAccountNumberBase.TabIndex = 0
        Me.ctxtAccountNumberBase.Tag = Nothing
        '
        'lblAccountNumberLabel
        '
        Me.lblAccountNumberLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountNumberLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountNumberLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountNumberLabel.Location = New System.Drawing.Point(8, 12)
        Me.lblAccountNumberLabel.Name = "lblAccountNumberLabel"
        Me.lblAccountNumberLabel.Size = New System.Drawing.Size(124, 18)
        Me.lblAccountNumberLabel.TabIndex = 69
        Me.lblAccountNumberLabel.Text = "!!Account number:"
        Me.lblAccountNumberLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ctxtAccountNumberSub
        '
        Me.ctxtAccountNumberSub.Enabled = False
        Me.ctxtAccountNumberSub.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.ctxtAccountNumberSub.Location = New System.Drawing.Point(192, 12)
        Me.ctxtAccountNumberSub.Name = "ctxtAccountNumberSub"
        Me.ctxtAccountNumberSub.ReadOnly = True
        Me.ctxtAccountNumberSub.Size = New System.Drawing.Size(24, 21)
        Me.ctxtAccountNumberSub.TabIndex = 1
        Me.ctxtAccountNumberSub.TabStop = False
        Me.ctxtAccountNumberSub.Tag = Nothing
        '
        'cboClassCode
        '
        Me.cboClassCode.Location = New System.Drawing.Point(140, 36)
        Me.cboClassCode.Name = "cboClassCode"
        Me.cboClassCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboClassCode.Size = New System.Drawing.Size(157, 20)
        Me.cboClassCode.TabIndex = 2
        '
        'lblAccountClassLabel
        '
        Me.lblAccountClassLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountClassLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountClassLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountClassLabel.Location = New System.Drawing.Point(8, 36)
        Me.lblAccountClassLabel.Name = "lblAccountClassLabel"
        Me.lblAccountClassLabel.Size = New System.Drawing.Size(124, 18)
        Me.lblAccountClassLabel.TabIndex = 73
        Me.lblAccountClassLabel.Text = "!!Account class:"
        Me.lblAccountClassLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(580, 435)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 100
        Me.btnSave.Text = "!!&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(661, 435)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "!!&Cancel"
        '
        'ctxtPercentBusiness
        '
        Me.ctxtPercentBusiness.agxText = "ctxtPercentBusiness"
        Me.ctxtPercentBusiness.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtPercentBusiness.AutoSize = False
        Me.ctxtPercentBusiness.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtPercentBusiness.Location = New System.Drawing.Point(216, 1)
        Me.ctxtPercentBusiness.Name = "ctxtPercentBusiness"
        Me.ctxtPercentBusiness.Size = New System.Drawing.Size(115, 20)
        Me.ctxtPercentBusiness.TabIndex = 12
        Me.ctxtPercentBusiness.Tag = Nothing
        Me.ctxtPercentBusiness.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtPercentBusiness.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtPercentBusiness.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lblT2042CodeLabel
        '
        Me.lblT2042CodeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblT2042CodeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT2042CodeLabel.Location = New System.Drawing.Point(2, 2)
        Me.lblT2042CodeLabel.Name = "lblT2042CodeLabel"
        Me.lblT2042CodeLabel.Size = New System.Drawing.Size(210, 18)
        Me.lblT2042CodeLabel.TabIndex = 90
        Me.lblT2042CodeLabel.Text = "!!T2042 report line:"
        Me.lblT2042CodeLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'cboTypeCode
        '
        Me.cboTypeCode.Location = New System.Drawing.Point(140, 60)
        Me.cboTypeCode.Name = "cboTypeCode"
        Me.cboTypeCode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTypeCode.Size = New System.Drawing.Size(157, 20)
        Me.cboTypeCode.TabIndex = 4
        '
        'lblT1163CodeLabel
        '
        Me.lblT1163CodeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblT1163CodeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT1163CodeLabel.Location = New System.Drawing.Point(2, 2)
        Me.lblT1163CodeLabel.Name = "lblT1163CodeLabel"
        Me.lblT1163CodeLabel.Size = New System.Drawing.Size(210, 18)
        Me.lblT1163CodeLabel.TabIndex = 91
        Me.lblT1163CodeLabel.Text = "!!AgriStability/T1163 report line:"
        Me.lblT1163CodeLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblInventoryAccountLabel
        '
        Me.lblInventoryAccountLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblInventoryAccountLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInventoryAccountLabel.Location = New System.Drawing.Point(2, 2)
        Me.lblInventoryAccountLabel.Name = "lblInventoryAccountLabel"
        Me.lblInventoryAccountLabel.Size = New System.Drawing.Size(210, 18)
        Me.lblInventoryAccountLabel.TabIndex = 89
        Me.lblInventoryAccountLabel.Text = "!!Inventory account:"
        Me.lblInventoryAccountLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ctxtDescription
        '
        Me.ctxtDescription.Enabled = False
        Me.ctxtDescription.Location = New System.Drawing.Point(140, 84)
        Me.ctxtDescription.Name = "ctxtDescription"
        Me.ctxtDescription.Size = New System.Drawing.Size(322, 21)
        Me.ctxtDescription.TabIndex = 5
        Me.ctxtDescription.Tag = Nothing
        '
        'ctxtSplitTotal
        '
        Me.ctxtSplitTotal.Location = New System.Drawing.Point(190, 182)
        Me.ctxtSplitTotal.Name = "ctxtSplitTotal"
        Me.ctxtSplitTotal.ReadOnly = True
        Me.ctxtSplitTotal.Size = New System.Drawing.Size(48, 21)
        Me.ctxtSplitTotal.TabIndex = 106
        Me.ctxtSplitTotal.TabStop = False
        Me.ctxtSplitTotal.Tag = Nothing
        '
        'lblEnterpriseTotal
        '
        Me.lblEnterpriseTotal.BackColor = System.Drawing.Color.Transparent
        Me.lblEnterpriseTotal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEnterpriseTotal.Location = New System.Drawing.Point(2, 181)
        Me.lblEnterpriseTotal.Name = "lblEnterpriseTotal"
        Me.lblEnterpriseTotal.Size = New System.Drawing.Size(100, 18)
        Me.lblEnterpriseTotal.TabIndex = 79
        Me.lblEnterpriseTotal.Text = "!!Total:"
        Me.lblEnterpriseTotal.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAccountTypeLabel
        '
        Me.lblAccountTypeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountTypeLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblAccountTypeLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountTypeLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountTypeLabel.Location = New System.Drawing.Point(8, 61)
        Me.lblAccountTypeLabel.Name = "lblAccountTypeLabel"
        Me.lblAccountTypeLabel.Size = New System.Drawing.Size(124, 18)
        Me.lblAccountTypeLabel.TabIndex = 75
        Me.lblAccountTypeLabel.Text = "!!Account type:"
        Me.lblAccountTypeLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblBusinessPercent
        '
        Me.lblBusinessPercent.BackColor = System.Drawing.Color.Transparent
        Me.lblBusinessPercent.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBusinessPercent.Location = New System.Drawing.Point(2, 2)
        Me.lblBusinessPercent.Name = "lblBusinessPercent"
        Me.lblBusinessPercent.Size = New System.Drawing.Size(210, 18)
        Me.lblBusinessPercent.TabIndex = 86
        Me.lblBusinessPercent.Text = "!!Business %:"
        Me.lblBusinessPercent.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblUseGST
        '
        Me.lblUseGST.BackColor = System.Drawing.Color.Transparent
        Me.lblUseGST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUseGST.Location = New System.Drawing.Point(2, 2)
        Me.lblUseGST.Name = "lblUseGST"
        Me.lblUseGST.Size = New System.Drawing.Size(214, 18)
        Me.lblUseGST.TabIndex = 80
        Me.lblUseGST.Text = "!!Use GST on this account:"
        Me.lblUseGST.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblAccountDescriptionLabel
        '
        Me.lblAccountDescriptionLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountDescriptionLabel.ForeColor = System.Drawing.Color.Black
        Me.lblAccountDescriptionLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountDescriptionLabel.Location = New System.Drawing.Point(8, 84)
        Me.lblAccountDescriptionLabel.Name = "lblAccountDescriptionLabel"
        Me.lblAccountDescriptionLabel.Size = New System.Drawing.Size(124, 18)
        Me.lblAccountDescriptionLabel.TabIndex = 76
        Me.lblAccountDescriptionLabel.Text = "!!Account description:"
        Me.lblAccountDescriptionLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblNextChequeNumber
        '
        Me.lblNextChequeNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNextChequeNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNextChequeNumber.Location = New System.Drawing.Point(2, 2)
        Me.lblNextChequeNumber.Name = "lblNextChequeNumber"
        Me.lblNextChequeNumber.Size = New System.Drawing.Size(210, 18)
        Me.lblNextChequeNumber.TabIndex = 81
        Me.lblNextChequeNumber.Text = "!!Next cheque number:"
        Me.lblNextChequeNumber.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblQuantityUnitLabel
        '
        Me.lblQuantityUnitLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblQuantityUnitLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblQuantityUnitLabel.Location = New System.Drawing.Point(2, 2)
        Me.lblQuantityUnitLabel.Name = "lblQuantityUnitLabel"
        Me.lblQuantityUnitLabel.Size = New System.Drawing.Size(210, 18)
        Me.lblQuantityUnitLabel.TabIndex = 83
        Me.lblQuantityUnitLabel.Text = "!!Unit label:"
        Me.lblQuantityUnitLabel.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'ctxtNextChequeNumber
        '
        Me.ctxtNextChequeNumber.Location = New System.Drawing.Point(216, 1)
        Me.ctxtNextChequeNumber.MaxLength = 10
        Me.ctxtNextChequeNumber.Name = "ctxtNextChequeNumber"
        Me.ctxtNextChequeNumber.Size = New System.Drawing.Size(115, 21)
        Me.ctxtNextChequeNumber.TabIndex = 7
        Me.ctxtNextChequeNumber.Tag = Nothing
        '
        'lblInventoryAdjustmentAccount
        '
        Me.lblInventoryAdjustmentAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblInventoryAdjustmentAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInventoryAdjustmentAccount.Location = New System.Drawing.Point(2, 2)
        Me.lblInventoryAdjustmentAccount.Name = "lblInventoryAdjustmentAccount"
        Me.lblInventoryAdjustmentAccount.Size = New System.Drawing.Size(210, 18)
        Me.lblInventoryAdjustmentAccount.TabIndex = 84
        Me.lblInventoryAdjustmentAccount.Text = "!!Inventory adjustment account:"
        Me.lblInventoryAdjustmentAccount.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPersonalAccount
        '
        Me.lblPersonalAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblPersonalAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPersonalAccount.Location = New System.Drawing.Point(2, 2)
        Me.lblPersonalAccount.Name = "lblPersonalAccount"
        Me.lblPersonalAccount.Size = New System.Drawing.Size(210, 18)
        Me.lblPersonalAccount.TabIndex = 87
        Me.lblPersonalAccount.Text = "!!Personal advances account:"
        Me.lblPersonalAccount.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label2
        '
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(726, 4)
        Me.Label2.TabIndex = 109
        '
        'pnlGSTUsed
        '
        Me.pnlGSTUsed.Controls.Add(Me.cboGSTUsed)
        Me.pnlGSTUsed.Controls.Add(Me.lblUseGST)
        Me.pnlGSTUsed.Location = New System.Drawing.Point(8, 124)
        Me.pnlGSTUsed.Name = "pnlGSTUsed"
        Me.pnlGSTUsed.Size = New System.Drawing.Size(477, 26)
        Me.pnlGSTUsed.TabIndex = 6
        Me.pnlGSTUsed.TabStop = True
        '
        'cboGSTUsed
        '
        Me.cboGSTUsed.Location = New System.Drawing.Point(216, 1)
        Me.cboGSTUsed.Name = "cboGSTUsed"
        Me.cboGSTUsed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGSTUsed.Size = New System.Drawing.Size(115, 20)
        Me.cboGSTUsed.TabIndex = 6
        '
        'pnlNextChequeNumber
        '
        Me.pnlNextChequeNumber.Controls.Add(Me.ctxtNextChequeNumber)
        Me.pnlNextChequeNumber.Controls.Add(Me.lblNextChequeNumber)
        Me.pnlNextChequeNumber.Location = New System.Drawing.Point(8, 176)
        Me.pnlNextChequeNumber.Name = "pnlNextChequeNumber"
        Me.pnlNextChequeNumber.Size = New System.Drawing.Size(477, 26)
        Me.pnlNextChequeNumber.TabIndex = 8
        Me.pnlNextChequeNumber.TabStop = True
        '
        'pnlInventoryAdjustmentAccountID
        '
        Me.pnlInventoryAdjustmentAccountID.Controls.Add(Me.bizInventoryAdjustmentAccountID)
        Me.pnlInventoryAdjustmentAccountID.Controls.Add(Me.lblInventoryAdjustmentAccount)
        Me.pnlInventoryAdjustmentAccountID.Location = New System.Drawing.Point(8, 358)
        Me.pnlInventoryAdjustmentAccountID.Name = "pnlInventoryAdjustmentAccountID"
        Me.pnlInventoryAdjustmentAccountID.Size = New System.Drawing.Size(477, 26)
        Me.pnlInventoryAdjustmentAccountID.TabIndex = 15
        Me.pnlInventoryAdjustmentAccountID.TabStop = True
        '
        'bizInventoryAdjustmentAccountID
        '
        Me.bizInventoryAdjustmentAccountID.AEValue = ""
        Me.bizInventoryAdjustmentAccountID.Location = New System.Drawing.Point(216, 1)
        Me.bizInventoryAdjustmentAccountID.Name = "bizInventoryAdjustmentAccountID"
        Me.bizInventoryAdjustmentAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizInventoryAdjustmentAccountID.Size = New System.Drawing.Size(238, 20)
        Me.bizInventoryAdjustmentAccountID.TabIndex = 116
        '
        'pnlQuantityLabel
        '
        Me.pnlQuantityLabel.Controls.Add(Me.cboQuantityLabel)
        Me.pnlQuantityLabel.Controls.Add(Me.lblQuantityUnitLabel)
        Me.pnlQuantityLabel.Location = New System.Drawing.Point(8, 280)
        Me.pnlQuantityLabel.Name = "pnlQuantityLabel"
        Me.pnlQuantityLabel.Size = New System.Drawing.Size(477, 26)
        Me.pnlQuantityLabel.TabIndex = 12
        Me.pnlQuantityLabel.TabStop = True
        '
        'cboQuantityLabel
        '
        Me.cboQuantityLabel.AEValue = Nothing
        Me.cboQuantityLabel.Location = New System.Drawing.Point(216, 1)
        Me.cboQuantityLabel.Name = "cboQuantityLabel"
        Me.cboQuantityLabel.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboQuantityLabel.Size = New System.Drawing.Size(115, 20)
        Me.cboQuantityLabel.TabIndex = 9
        '
        'pnlPersonalAccountID
        '
        Me.pnlPersonalAccountID.Controls.Add(Me.lblPersonalAccount)
        Me.pnlPersonalAccountID.Controls.Add(Me.bizPersonalAccountID)
        Me.pnlPersonalAccountID.Location = New System.Drawing.Point(8, 228)
        Me.pnlPersonalAccountID.Name = "pnlPersonalAccountID"
        Me.pnlPersonalAccountID.Size = New System.Drawing.Size(477, 26)
        Me.pnlPersonalAccountID.TabIndex = 10
        Me.pnlPersonalAccountID.TabStop = True
        '
        'bizPersonalAccountID
        '
        Me.bizPersonalAccountID.AEValue = ""
        Me.bizPersonalAccountID.Location = New System.Drawing.Point(216, 1)
        Me.bizPersonalAccountID.Name = "bizPersonalAccountID"
        Me.bizPersonalAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizPersonalAccountID.Size = New System.Drawing.Size(237, 20)
        Me.bizPersonalAccountID.TabIndex = 114
        '
        'pnlPercentBusiness
        '
        Me.pnlPercentBusiness.Controls.Add(Me.ctxtPercentBusiness)
        Me.pnlPercentBusiness.Controls.Add(Me.lblBusinessPercent)
        Me.pnlPercentBusiness.Location = New System.Drawing.Point(8, 202)
        Me.pnlPercentBusiness.Name = "pnlPercentBusiness"
        Me.pnlPercentBusiness.Size = New System.Drawing.Size(477, 26)
        Me.pnlPercentBusiness.TabIndex = 9
        Me.pnlPercentBusiness.TabStop = True
        '
        'pnlInventoryAccountID
        '
        Me.pnlInventoryAccountID.Controls.Add(Me.lblInventoryAccountLabel)
        Me.pnlInventoryAccountID.Controls.Add(Me.bizInventoryAccountID)
        Me.pnlInventoryAccountID.Location = New System.Drawing.Point(8, 254)
        Me.pnlInventoryAccountID.Name = "pnlInventoryAccountID"
        Me.pnlInventoryAccountID.Size = New System.Drawing.Size(477, 26)
        Me.pnlInventoryAccountID.TabIndex = 11
        Me.pnlInventoryAccountID.TabStop = True
        '
        'bizInventoryAccountID
        '
        Me.bizInventoryAccountID.AEValue = ""
        Me.bizInventoryAccountID.Location = New System.Drawing.Point(216, 1)
        Me.bizInventoryAccountID.Name = "bizInventoryAccountID"
        Me.bizInventoryAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizInventoryAccountID.Size = New System.Drawing.Size(257, 20)
        Me.bizInventoryAccountID.TabIndex = 115
        '
        'pnlT2042Code
        '
        Me.pnlT2042Code.Controls.Add(Me.bizT2042CodeID)
        Me.pnlT2042Code.Controls.Add(Me.lblT2042CodeLabel)
        Me.pnlT2042Code.Location = New System.Drawing.Point(8, 306)
        Me.pnlT2042Code.Name = "pnlT2042Code"
        Me.pnlT2042Code.Size = New System.Drawing.Size(477, 26)
        Me.pnlT2042Code.TabIndex = 13
        Me.pnlT2042Code.TabStop = True
        '
        'bizT2042CodeID
        '
        Me.bizT2042CodeID.AEValue = ""
        Me.bizT2042CodeID.Location = New System.Drawing.Point(216, 1)
        Me.bizT2042CodeID.Name = "bizT2042CodeID"
        Me.bizT2042CodeID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizT2042CodeID.Size = New System.Drawing.Size(257, 20)
        Me.bizT2042CodeID.TabIndex = 115
        '
        'pnlT1163Code
        '
        Me.pnlT1163Code.Controls.Add(Me.lblT1163CodeLabel)
        Me.pnlT1163Code.Controls.Add(Me.bizT1163CodeID)
        Me.pnlT1163Code.Location = New System.Drawing.Point(8, 332)
        Me.pnlT1163Code.Name = "pnlT1163Code"
        Me.pnlT1163Code.Size = New System.Drawing.Size(477, 26)
        Me.pnlT1163Code.TabIndex = 14
        Me.pnlT1163Code.TabStop = True
        '
        'bizT1163CodeID
        '
        Me.bizT1163CodeID.AEValue = ""
        Me.bizT1163CodeID.Location = New System.Drawing.Point(216, 1)
        Me.bizT1163CodeID.Name = "bizT1163CodeID"
        Me.bizT1163CodeID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizT1163CodeID.Size = New System.Drawing.Size(257, 20)
        Me.bizT1163CodeID.TabIndex = 114
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAccountNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountNumber.Location = New System.Drawing.Point(140, 12)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(136, 18)
        Me.lblAccountNumber.TabIndex = 2
        Me.lblAccountNumber.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblClass
        '
        Me.lblClass.BackColor = System.Drawing.Color.Transparent
        Me.lblClass.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblClass.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblClass.Location = New System.Drawing.Point(140, 36)
        Me.lblClass.Name = "lblClass"
        Me.lblClass.Size = New System.Drawing.Size(153, 18)
        Me.lblClass.TabIndex = 111
        Me.lblClass.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblType
        '
        Me.lblType.BackColor = System.Drawing.Color.Transparent
        Me.lblType.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblType.Location = New System.Drawing.Point(140, 60)
        Me.lblType.Name = "lblType"
        Me.lblType.Size = New System.Drawing.Size(153, 18)
        Me.lblType.TabIndex = 112
        Me.lblType.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'pnlPSTUsed
        '
        Me.pnlPSTUsed.Controls.Add(Me.cboPSTUsed)
        Me.pnlPSTUsed.Controls.Add(Me.lblUserPST)
        Me.pnlPSTUsed.Location = New System.Drawing.Point(8, 150)
        Me.pnlPSTUsed.Name = "pnlPSTUsed"
        Me.pnlPSTUsed.Size = New System.Drawing.Size(477, 26)
        Me.pnlPSTUsed.TabIndex = 7
        Me.pnlPSTUsed.TabStop = True
        '
        'cboPSTUsed
        '
        Me.cboPSTUsed.Location = New System.Drawing.Point(216, 1)
        Me.cboPSTUsed.Name = "cboPSTUsed"
        Me.cboPSTUsed.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPSTUsed.Size = New System.Drawing.Size(115, 20)
        Me.cboPSTUsed.TabIndex = 6
        '
        'lblUserPST
        '
        Me.lblUserPST.BackColor = System.Drawing.Color.Transparent
        Me.lblUserPST.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblUserPST.Location = New System.Drawing.Point(2, 2)
        Me.lblUserPST.Name = "lblUserPST"
        Me.lblUserPST.Size = New System.Drawing.Size(214, 18)
        Me.lblUserPST.TabIndex = 80
        Me.lblUserPST.Text = "!!Use PST on this account:"
        Me.lblUserPST.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPad
        '
        Me.lblPad.Location = New System.Drawing.Point(8, 116)
        Me.lblPad.Name = "lblPad"
        Me.lblPad.Size = New System.Drawing.Size(4, 8)
        Me.lblPad.TabIndex = 113
        '
        'pnlSplit
        '
        Me.pnlSplit.Controls.Add(Me.btnAddEnterprise)
        Me.pnlSplit.Controls.Add(Me.ctxtSplitTotal)
        Me.pnlSplit.Controls.Add(Me.btnDeleteEnterprise)
        Me.pnlSplit.Controls.Add(Me.lblEnterpriseTotal)
        Me.pnlSplit.Controls.Add(Me.lblEnterprisesHeader)
        Me.pnlSplit.Controls.Add(Me.flxEnterprises)
        Me.pnlSplit.Location = New System.Drawing.Point(497, 123)
        Me.pnlSplit.Name = "pnlSplit"
        Me.pnlSplit.Size = New System.Drawing.Size(241, 256)
        Me.pnlSplit.TabIndex = 20
        Me.pnlSplit.TabStop = True
        '
        'btnAddEnterprise
        '
        Me.btnAddEnterprise.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAddEnterprise.Appearance.Options.UseForeColor = True
        Me.btnAddEnterprise.Image = My.Resources.Resources.imgBinocularsModern
        Me.btnAddEnterprise.Location = New System.Drawing.Point(2, 3)
        Me.btnAddEnterprise.Name = "btnAddEnterprise"
        Me.btnAddEnterprise.Size = New System.Drawing.Size(24, 21)
        Me.btnAddEnterprise.TabIndex = 118
        '
        'btnDeleteEnterprise
        '
        Me.btnDeleteEnterprise.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteEnterprise.Appearance.Options.UseForeColor = True
        Me.btnDeleteEnterprise.Image = My.Resources.Resources.imgRedCross
        Me.btnDeleteEnterprise.Location = New System.Drawing.Point(26, 3)
        Me.btnDeleteEnterprise.Name = "btnDeleteEnterprise"
        Me.btnDeleteEnterprise.Size = New System.Drawing.Size(24, 21)
        Me.btnDeleteEnterprise.TabIndex = 119
        '
        'lblEnterprisesHeader
        '
        Me.lblEnterprisesHeader.agxText = "!!Enterprises"
        Me.lblEnterprisesHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEnterprisesHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEnterprisesHeader.Location = New System.Drawing.Point(0, 1)
        Me.lblEnterprisesHeader.Name = "lblEnterprisesHeader"
        Me.lblEnterprisesHeader.Size = New System.Drawing.Size(237, 24)
        Me.lblEnterprisesHeader.TabIndex = 121
        Me.lblEnterprisesHeader.Text = "!!Enterprises"
        Me.lblEnterprisesHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flxEnterprises
        '
        Me.flxEnterprises.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxEnterprises.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.[Default]
        Me.flxEnterprises.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxEnterprises.Location = New System.Drawing.Point(0, 25)
        Me.flxEnterprises.Name = "flxEnterprises"
        Me.flxEnterprises.Rows.DefaultSize = 20
        Me.flxEnterprises.Size = New System.Drawing.Size(238, 155)
        Me.flxEnterprises.StyleInfo = resources.GetString("flxEnterprises.StyleInfo")
        Me.flxEnterprises.TabIndex = 120
        '
        'chkIsActive
        '
        Me.chkIsActive.EnterMoveNextControl = True
        Me.chkIsActive.Location = New System.Drawing.Point(6, 439)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActive.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Properties.Appearance.Options.UseFont = True
        Me.chkIsActive.Properties.Appearance.Options.UseForeColor = True
        Me.chkIsActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActive.Properties.AutoWidth = True
        Me.chkIsActive.Properties.Caption = "!! Active"
        Me.chkIsActive.Properties.FullFocusRect = True
        Me.chkIsActive.Size = New System.Drawing.Size(63, 19)
        Me.chkIsActive.TabIndex = 30
        '
        'pnlAgriStability
        '
        Me.pnlAgriStability.Controls.Add(Me.cboAgriStabilityCommodityType)
        Me.pnlAgriStability.Controls.Add(Me.lblAgriStabilityCommodityType)
        Me.pnlAgriStability.Location = New System.Drawing.Point(8, 384)
        Me.pnlAgriStability.Name = "pnlAgriStability"
        Me.pnlAgriStability.Size = New System.Drawing.Size(477, 26)
        Me.pnlAgriStability.TabIndex = 16
        Me.pnlAgriStability.TabStop = True
        '
        'cboAgriStabilityCommodityType
        '
        Me.cboAgriStabilityCommodityType.Location = New System.Drawing.Point(216, 1)
        Me.cboAgriStabilityCommodityType.Name = "cboAgriStabilityCommodityType"
        Me.cboAgriStabilityCommodityType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboAgriStabilityCommodityType.Size = New System.Drawing.Size(115, 20)
        Me.cboAgriStabilityCommodityType.TabIndex = 14
        '
        'lblAgriStabilityCommodityType
        '
        Me.lblAgriStabilityCommodityType.BackColor = System.Drawing.Color.Transparent
        Me.lblAgriStabilityCommodityType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAgriStabilityCommodityType.Location = New System.Drawing.Point(2, 2)
        Me.lblAgriStabilityCommodityType.Name = "lblAgriStabilityCommodityType"
        Me.lblAgriStabilityCommodityType.Size = New System.Drawing.Size(210, 18)
        Me.lblAgriStabilityCommodityType.TabIndex = 88
        Me.lblAgriStabilityCommodityType.Text = "!!Agristability commodity type:"
        Me.lblAgriStabilityCommodityType.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkIncludeOnGSTLine101
        '
        Me.chkIncludeOnGSTLine101.AEValue = True
        Me.chkIncludeOnGSTLine101.EditValue = True
        Me.chkIncludeOnGSTLine101.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkIncludeOnGSTLine101.Location = New System.Drawing.Point(3, 4)
        Me.chkIncludeOnGSTLine101.Name = "chkIncludeOnGSTLine101"
        Me.chkIncludeOnGSTLine101.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIncludeOnGSTLine101.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIncludeOnGSTLine101.Properties.AutoWidth = True
        Me.chkIncludeOnGSTLine101.Properties.Caption = "Include sales on |GST| Return [Line 101]"
        Me.chkIncludeOnGSTLine101.Properties.FullFocusRect = True
        Me.chkIncludeOnGSTLine101.Size = New System.Drawing.Size(216, 19)
        Me.chkIncludeOnGSTLine101.TabIndex = 114
        '
        'pnlIncludeOnGSTLine101
        '
        Me.pnlIncludeOnGSTLine101.Controls.Add(Me.chkIncludeOnGSTLine101)
        Me.pnlIncludeOnGSTLine101.Location = New System.Drawing.Point(8, 410)
        Me.pnlIncludeOnGSTLine101.Name = "pnlIncludeOnGSTLine101"
        Me.pnlIncludeOnGSTLine101.Size = New System.Drawing.Size(477, 26)
        Me.pnlIncludeOnGSTLine101.TabIndex = 17
        Me.pnlIncludeOnGSTLine101.TabStop = True
        '
        'frmGXAccountEdit
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(743, 464)
        Me.Controls.Add(Me.pnlIncludeOnGSTLine101)
        Me.Controls.Add(Me.pnlAgriStability)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.lblPad)
        Me.Controls.Add(Me.pnlSplit)
        Me.Controls.Add(Me.pnlT1163Code)
        Me.Controls.Add(Me.pnlT2042Code)
        Me.Controls.Add(Me.pnlInventoryAccountID)
        Me.Controls.Add(Me.pnlPersonalAccountID)
        Me.Controls.Add(Me.pnlPercentBusiness)
        Me.Controls.Add(Me.pnlGSTUsed)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.ctxtDescription)
        Me.Controls.Add(Me.lblAccountDescriptionLabel)
        Me.Controls.Add(Me.lblAccountClassLabel)
        Me.Controls.Add(Me.cboClassCode)
        Me.Controls.Add(Me.ctxtAccountNumberSub)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.ctxtAccountNumberBase)
        Me.Controls.Add(Me.lblAccountNumberLabel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.cboTypeCode)
        Me.Controls.Add(Me.lblAccountTypeLabel)
        Me.Controls.Add(Me.pnlQuantityLabel)
        Me.Controls.Add(Me.pnlNextChequeNumber)
        Me.Controls.Add(Me.pnlInventoryAdjustmentAccountID)
        Me.Controls.Add(Me.lblType)
        Me.Controls.Add(Me.lblClass)
        Me.Controls.Add(Me.lblAccountNumber)
        Me.Controls.Add(Me.pnlPSTUsed)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.KeyPreview = True
        Me.Name = "frmGXAccountEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Account"
        CType(Me.ctxtAccountNumberBase, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAccountNumberSub, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboClassCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPercentBusiness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTypeCode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtSplitTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNextChequeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlGSTUsed.ResumeLayout(False)
        CType(Me.cboGSTUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNextChequeNumber.ResumeLayout(False)
        Me.pnlInventoryAdjustmentAccountID.ResumeLayout(False)
        CType(Me.bizInventoryAdjustmentAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlQuantityLabel.ResumeLayout(False)
        CType(Me.cboQuantityLabel.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPersonalAccountID.ResumeLayout(False)
        CType(Me.bizPersonalAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPercentBusiness.ResumeLayout(False)
        Me.pnlInventoryAccountID.ResumeLayout(False)
        CType(Me.bizInventoryAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT2042Code.ResumeLayout(False)
        CType(Me.bizT2042CodeID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlT1163Code.ResumeLayout(False)
        CType(Me.bizT1163CodeID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlPSTUsed.ResumeLayout(False)
        CType(Me.cboPSTUsed.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSplit.ResumeLayout(False)
        CType(Me.flxEnterprises, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAgriStability.ResumeLayout(False)
        CType(Me.cboAgriStabilityCommodityType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludeOnGSTLine101.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlIncludeOnGSTLine101.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizInventoryAdjustmentAccountID As MELRAREN.AEPickerLabelAccount
    Friend WithEvents bizPersonalAccountID As MELRAREN.AEPickerLabelAccount
    Friend WithEvents bizInventoryAccountID As MELRAREN.AEPickerLabelAccount
    Friend WithEvents bizT2042CodeID As MELRAREN.AEPickerLabelT2042
    Friend WithEvents bizT1163CodeID As MELRAREN.AEPickerLabelT1163
    Friend WithEvents chkIncludeOnGSTLine101 As GARDENIA.AECheckEdit
    Friend WithEvents pnlIncludeOnGSTLine101 As System.Windows.Forms.Panel
End Class
