<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactEdit
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblAddress1 As MELRAREN.agxLabel
    Friend WithEvents lblAddress2 As MELRAREN.agxLabel
    Friend WithEvents lblCity As MELRAREN.agxLabel
    Friend WithEvents lblProvince As MELRAREN.agxLabel
    Friend WithEvents lblPostalCode As MELRAREN.agxLabel
    Friend WithEvents lblPhoneNumber As MELRAREN.agxLabel
    Friend WithEvents lblFaxNumber As MELRAREN.agxLabel
    Friend WithEvents lblEMail As MELRAREN.agxLabel
    Friend WithEvents lblContactName As MELRAREN.agxLabel
    Friend WithEvents lblARBalanceLabel As MELRAREN.agxLabel
    Friend WithEvents lblCreditLimit As MELRAREN.agxLabel
    Friend WithEvents lblARLastPayment As MELRAREN.agxLabel
    Friend WithEvents lblLastReceivablesStatementDateLabel As MELRAREN.agxLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents txtLastName As MELRAREN.agxTextBox
    Friend WithEvents txtAddress1 As MELRAREN.agxTextBox
    Friend WithEvents txtAddress2 As MELRAREN.agxTextBox
    Friend WithEvents txtCity As MELRAREN.agxTextBox
    Friend WithEvents txtPostalCode As MELRAREN.agxTextBox
    Friend WithEvents txtPhoneNumber As MELRAREN.agxTextBoxPhone
    Friend WithEvents txtFaxNumber As MELRAREN.agxTextBoxPhone
    Friend WithEvents txtEMail As MELRAREN.agxTextBox
    Friend WithEvents txtContactName As MELRAREN.agxTextBox
    Friend WithEvents txtFirstName As MELRAREN.agxTextBox
    Friend WithEvents lblFirstName As MELRAREN.agxLabel
    Friend WithEvents lblARBalance As GARDENIA.AEDataLabel
    Friend WithEvents lblLastName As MELRAREN.agxLabel
    Friend WithEvents txtCellPhoneNumber As MELRAREN.agxTextBoxPhone
    Friend WithEvents lblCellNumber As MELRAREN.agxLabel
    Friend WithEvents chkIsActiveCustomer As GARDENIA.AECheckEdit
    Friend WithEvents chkIsActiveSupplier As GARDENIA.AECheckEdit
    Friend WithEvents chkIsActivePersonal As GARDENIA.AECheckEdit
    Friend WithEvents txtCompanyName As MELRAREN.agxTextBox
    Friend WithEvents lblCompanyName As MELRAREN.agxLabel
    Friend WithEvents lblChequeDisplayName As MELRAREN.agxLabel
    Friend WithEvents txtChequeDisplayName As MELRAREN.agxTextBox
    Friend WithEvents grpLists As MELRAREN.agxGroupBox
    Friend WithEvents grpActivity As MELRAREN.agxGroupBox
    Friend WithEvents txtNotes As MELRAREN.agxTextBoxMultiLine
    Friend WithEvents txtCreditLimit As MELRAREN.agxTextBoxNumeric
    Friend WithEvents grpNotes As MELRAREN.agxGroupBox
    Friend WithEvents grpNameAddress As MELRAREN.agxGroupBox
    Friend WithEvents lblAPBalanceLabel As MELRAREN.agxLabel
    Friend WithEvents lblAPBalance As GARDENIA.AEDataLabel
    Friend WithEvents lblAPLastPayment As MELRAREN.agxLabel
    Friend WithEvents lblLastReceivablesStatementDate As GARDENIA.AEDataLabel
    Friend WithEvents lblARLastPaymentDate As GARDENIA.AEDataLabel
    Friend WithEvents lblAPLastPaymentDate As GARDENIA.AEDataLabel
    Friend WithEvents lblAccountsReceivable As MELRAREN.agxLabel
    Friend WithEvents lblAccountsPayable As MELRAREN.agxLabel
    Friend WithEvents lblAPLastPaymentAmount As GARDENIA.AEDataLabel
    Friend WithEvents lblARLastPaymentAmount As GARDENIA.AEDataLabel
    Friend WithEvents lblDefaultExpenseAccountIDLabel As MELRAREN.agxLabel
    Friend WithEvents lblDefaultIncomeAccountIDLabel As MELRAREN.agxLabel
    Friend WithEvents grpTransactionDefaults As MELRAREN.agxGroupBox
    Friend WithEvents cboProvince As GARDENIA.AEDropCombo

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblLastName = New MELRAREN.agxLabel()
        Me.lblAddress1 = New MELRAREN.agxLabel()
        Me.lblAddress2 = New MELRAREN.agxLabel()
        Me.lblCity = New MELRAREN.agxLabel()
        Me.lblProvince = New MELRAREN.agxLabel()
        Me.lblPostalCode = New MELRAREN.agxLabel()
        Me.lblPhoneNumber = New MELRAREN.agxLabel()
        Me.lblFaxNumber = New MELRAREN.agxLabel()
        Me.lblEMail = New MELRAREN.agxLabel()
        Me.lblContactName = New MELRAREN.agxLabel()
        Me.lblARBalanceLabel = New MELRAREN.agxLabel()
        Me.lblCreditLimit = New MELRAREN.agxLabel()
        Me.lblARLastPayment = New MELRAREN.agxLabel()
        Me.lblLastReceivablesStatementDateLabel = New MELRAREN.agxLabel()
        Me.txtLastName = New MELRAREN.agxTextBox()
        Me.txtAddress1 = New MELRAREN.agxTextBox()
        Me.txtAddress2 = New MELRAREN.agxTextBox()
        Me.txtCity = New MELRAREN.agxTextBox()
        Me.txtPostalCode = New MELRAREN.agxTextBox()
        Me.txtPhoneNumber = New MELRAREN.agxTextBoxPhone()
        Me.txtFaxNumber = New MELRAREN.agxTextBoxPhone()
        Me.txtEMail = New MELRAREN.agxTextBox()
        Me.txtContactName = New MELRAREN.agxTextBox()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.lblARBalance = New GARDENIA.AEDataLabel()
        Me.txtFirstName = New MELRAREN.agxTextBox()
        Me.lblFirstName = New MELRAREN.agxLabel()
        Me.cboProvince = New GARDENIA.AEDropCombo()
        Me.txtCellPhoneNumber = New MELRAREN.agxTextBoxPhone()
        Me.lblCellNumber = New MELRAREN.agxLabel()
        Me.chkIsActiveCustomer = New GARDENIA.AECheckEdit()
        Me.chkIsActiveSupplier = New GARDENIA.AECheckEdit()
        Me.chkIsActivePersonal = New GARDENIA.AECheckEdit()
        Me.txtCompanyName = New MELRAREN.agxTextBox()
        Me.lblCompanyName = New MELRAREN.agxLabel()
        Me.lblChequeDisplayName = New MELRAREN.agxLabel()
        Me.txtChequeDisplayName = New MELRAREN.agxTextBox()
        Me.grpLists = New MELRAREN.agxGroupBox()
        Me.grpActivity = New MELRAREN.agxGroupBox()
        Me.lblEquals = New MELRAREN.agxLabel()
        Me.lblMinus = New MELRAREN.agxLabel()
        Me.lblAPUnpaidCharges = New GARDENIA.AEDataLabel()
        Me.lblAPUnpaidChargesLabel = New MELRAREN.agxLabel()
        Me.lblAPCreditNote = New GARDENIA.AEDataLabel()
        Me.lblAPCreditNoteLabel = New MELRAREN.agxLabel()
        Me.lblAPLastPaymentAmount = New GARDENIA.AEDataLabel()
        Me.lblARLastPaymentAmount = New GARDENIA.AEDataLabel()
        Me.lblAccountsPayable = New MELRAREN.agxLabel()
        Me.lblAccountsReceivable = New MELRAREN.agxLabel()
        Me.lblAPLastPaymentDate = New GARDENIA.AEDataLabel()
        Me.lblLastReceivablesStatementDate = New GARDENIA.AEDataLabel()
        Me.lblAPBalanceLabel = New MELRAREN.agxLabel()
        Me.lblAPBalance = New GARDENIA.AEDataLabel()
        Me.lblARLastPaymentDate = New GARDENIA.AEDataLabel()
        Me.lblAPLastPayment = New MELRAREN.agxLabel()
        Me.txtCreditLimit = New MELRAREN.agxTextBoxNumeric()
        Me.txtNotes = New MELRAREN.agxTextBoxMultiLine()
        Me.grpNotes = New MELRAREN.agxGroupBox()
        Me.grpNameAddress = New MELRAREN.agxGroupBox()
        Me.lblLanguage = New MELRAREN.agxLabel()
        Me.cboLanguage = New GARDENIA.AEDropDownString()
        Me.lblDefaultExpenseAccountIDLabel = New MELRAREN.agxLabel()
        Me.lblDefaultIncomeAccountIDLabel = New MELRAREN.agxLabel()
        Me.grpTransactionDefaults = New MELRAREN.agxGroupBox()
        Me.bizDefaultExpenseAccountID = New AEPickerLabelAccount()
        Me.bizDefaultIncomeAccountID = New AEPickerLabelAccount()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFaxNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEMail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCellPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveCustomer.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActiveSupplier.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActivePersonal.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChequeDisplayName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpLists.SuspendLayout()
        Me.grpActivity.SuspendLayout()
        CType(Me.txtCreditLimit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNotes.SuspendLayout()
        Me.grpNameAddress.SuspendLayout()
        CType(Me.cboLanguage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTransactionDefaults.SuspendLayout()
        CType(Me.bizDefaultExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizDefaultIncomeAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblLastName
        '
        Me.lblLastName.agxText = "!!Last name:"
        Me.lblLastName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastName.BackColor = System.Drawing.Color.Transparent
        Me.lblLastName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLastName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastName.Location = New System.Drawing.Point(8, 74)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(128, 20)
        Me.lblLastName.TabIndex = 2
        Me.lblLastName.Text = "!!Last name:"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddress1
        '
        Me.lblAddress1.agxText = "!!Address 1:"
        Me.lblAddress1.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddress1.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAddress1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAddress1.Location = New System.Drawing.Point(8, 147)
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Size = New System.Drawing.Size(128, 20)
        Me.lblAddress1.TabIndex = 3
        Me.lblAddress1.Text = "!!Address 1:"
        Me.lblAddress1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAddress2
        '
        Me.lblAddress2.agxText = "!!Address 2:"
        Me.lblAddress2.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAddress2.BackColor = System.Drawing.Color.Transparent
        Me.lblAddress2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAddress2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAddress2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAddress2.Location = New System.Drawing.Point(8, 172)
        Me.lblAddress2.Name = "lblAddress2"
        Me.lblAddress2.Size = New System.Drawing.Size(128, 20)
        Me.lblAddress2.TabIndex = 4
        Me.lblAddress2.Text = "!!Address 2:"
        Me.lblAddress2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCity
        '
        Me.lblCity.agxText = "!!City or town:"
        Me.lblCity.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCity.BackColor = System.Drawing.Color.Transparent
        Me.lblCity.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCity.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCity.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCity.Location = New System.Drawing.Point(8, 197)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(128, 20)
        Me.lblCity.TabIndex = 5
        Me.lblCity.Text = "!!City or town:"
        Me.lblCity.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblProvince
        '
        Me.lblProvince.agxText = "!!Province:"
        Me.lblProvince.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblProvince.BackColor = System.Drawing.Color.Transparent
        Me.lblProvince.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblProvince.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblProvince.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblProvince.Location = New System.Drawing.Point(8, 222)
        Me.lblProvince.Name = "lblProvince"
        Me.lblProvince.Size = New System.Drawing.Size(128, 20)
        Me.lblProvince.TabIndex = 6
        Me.lblProvince.Text = "!!Province:"
        Me.lblProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPostalCode
        '
        Me.lblPostalCode.agxText = "!!Postal code:"
        Me.lblPostalCode.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPostalCode.BackColor = System.Drawing.Color.Transparent
        Me.lblPostalCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPostalCode.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPostalCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPostalCode.Location = New System.Drawing.Point(8, 247)
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Size = New System.Drawing.Size(128, 20)
        Me.lblPostalCode.TabIndex = 7
        Me.lblPostalCode.Text = "!!Postal code:"
        Me.lblPostalCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.agxText = "!!Phone:"
        Me.lblPhoneNumber.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblPhoneNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblPhoneNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblPhoneNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPhoneNumber.Location = New System.Drawing.Point(8, 283)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(128, 20)
        Me.lblPhoneNumber.TabIndex = 8
        Me.lblPhoneNumber.Text = "!!Phone:"
        Me.lblPhoneNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.agxText = "!!Fax:"
        Me.lblFaxNumber.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFaxNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFaxNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFaxNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFaxNumber.Location = New System.Drawing.Point(8, 333)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(128, 20)
        Me.lblFaxNumber.TabIndex = 9
        Me.lblFaxNumber.Text = "!!Fax:"
        Me.lblFaxNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEMail
        '
        Me.lblEMail.agxText = "!!Email:"
        Me.lblEMail.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEMail.BackColor = System.Drawing.Color.Transparent
        Me.lblEMail.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblEMail.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEMail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEMail.Location = New System.Drawing.Point(8, 370)
        Me.lblEMail.Name = "lblEMail"
        Me.lblEMail.Size = New System.Drawing.Size(128, 20)
        Me.lblEMail.TabIndex = 10
        Me.lblEMail.Text = "!!Email:"
        Me.lblEMail.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblContactName
        '
        Me.lblContactName.agxText = "!!Contact:"
        Me.lblContactName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblContactName.BackColor = System.Drawing.Color.Transparent
        Me.lblContactName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblContactName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblContactName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblContactName.Location = New System.Drawing.Point(8, 395)
        Me.lblContactName.Name = "lblContactName"
        Me.lblContactName.Size = New System.Drawing.Size(128, 20)
        Me.lblContactName.TabIndex = 11
        Me.lblContactName.Text = "!!Contact:"
        Me.lblContactName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblARBalanceLabel
        '
        Me.lblARBalanceLabel.agxText = "!!Balance:"
        Me.lblARBalanceLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblARBalanceLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblARBalanceLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblARBalanceLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblARBalanceLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblARBalanceLabel.Location = New System.Drawing.Point(8, 42)
        Me.lblARBalanceLabel.Name = "lblARBalanceLabel"
        Me.lblARBalanceLabel.Size = New System.Drawing.Size(176, 20)
        Me.lblARBalanceLabel.TabIndex = 0
        Me.lblARBalanceLabel.Text = "!!Balance:"
        Me.lblARBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCreditLimit
        '
        Me.lblCreditLimit.agxText = "!!Credit limit:"
        Me.lblCreditLimit.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCreditLimit.BackColor = System.Drawing.Color.Transparent
        Me.lblCreditLimit.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCreditLimit.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCreditLimit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCreditLimit.Location = New System.Drawing.Point(8, 114)
        Me.lblCreditLimit.Name = "lblCreditLimit"
        Me.lblCreditLimit.Size = New System.Drawing.Size(176, 20)
        Me.lblCreditLimit.TabIndex = 0
        Me.lblCreditLimit.Text = "!!Credit limit:"
        Me.lblCreditLimit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblARLastPayment
        '
        Me.lblARLastPayment.agxText = "!!Last payment:"
        Me.lblARLastPayment.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblARLastPayment.BackColor = System.Drawing.Color.Transparent
        Me.lblARLastPayment.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblARLastPayment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblARLastPayment.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblARLastPayment.Location = New System.Drawing.Point(8, 66)
        Me.lblARLastPayment.Name = "lblARLastPayment"
        Me.lblARLastPayment.Size = New System.Drawing.Size(176, 20)
        Me.lblARLastPayment.TabIndex = 2
        Me.lblARLastPayment.Text = "!!Last payment:"
        Me.lblARLastPayment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastReceivablesStatementDateLabel
        '
        Me.lblLastReceivablesStatementDateLabel.agxText = "!!Last statement date:"
        Me.lblLastReceivablesStatementDateLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastReceivablesStatementDateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblLastReceivablesStatementDateLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLastReceivablesStatementDateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastReceivablesStatementDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastReceivablesStatementDateLabel.Location = New System.Drawing.Point(8, 90)
        Me.lblLastReceivablesStatementDateLabel.Name = "lblLastReceivablesStatementDateLabel"
        Me.lblLastReceivablesStatementDateLabel.Size = New System.Drawing.Size(176, 20)
        Me.lblLastReceivablesStatementDateLabel.TabIndex = 4
        Me.lblLastReceivablesStatementDateLabel.Text = "!!Last statement date:"
        Me.lblLastReceivablesStatementDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLastName
        '
        Me.txtLastName.agxMaxLength = 30
        Me.txtLastName.AutoSize = False
        Me.txtLastName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtLastName.Location = New System.Drawing.Point(149, 74)
        Me.txtLastName.MaxLength = 30
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(224, 20)
        Me.txtLastName.TabIndex = 2
        Me.txtLastName.Tag = Nothing
        Me.txtLastName.TextDetached = True
        Me.txtLastName.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtAddress1
        '
        Me.txtAddress1.agxMaxLength = 50
        Me.txtAddress1.AutoSize = False
        Me.txtAddress1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAddress1.Location = New System.Drawing.Point(149, 147)
        Me.txtAddress1.MaxLength = 50
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(224, 20)
        Me.txtAddress1.TabIndex = 5
        Me.txtAddress1.Tag = Nothing
        Me.txtAddress1.TextDetached = True
        Me.txtAddress1.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtAddress2
        '
        Me.txtAddress2.agxMaxLength = 50
        Me.txtAddress2.AutoSize = False
        Me.txtAddress2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAddress2.Location = New System.Drawing.Point(149, 172)
        Me.txtAddress2.MaxLength = 50
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(224, 20)
        Me.txtAddress2.TabIndex = 6
        Me.txtAddress2.Tag = Nothing
        Me.txtAddress2.TextDetached = True
        Me.txtAddress2.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtCity
        '
        Me.txtCity.agxMaxLength = 50
        Me.txtCity.AutoSize = False
        Me.txtCity.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCity.Location = New System.Drawing.Point(149, 197)
        Me.txtCity.MaxLength = 50
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(224, 20)
        Me.txtCity.TabIndex = 7
        Me.txtCity.Tag = Nothing
        Me.txtCity.TextDetached = True
        Me.txtCity.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtPostalCode
        '
        Me.txtPostalCode.agxMaxLength = 32767
        Me.txtPostalCode.AutoSize = False
        Me.txtPostalCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtPostalCode.Location = New System.Drawing.Point(149, 247)
        Me.txtPostalCode.Name = "txtPostalCode"
        Me.txtPostalCode.Size = New System.Drawing.Size(128, 20)
        Me.txtPostalCode.TabIndex = 9
        Me.txtPostalCode.Tag = Nothing
        Me.txtPostalCode.TextDetached = True
        Me.txtPostalCode.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtPhoneNumber
        '
        Me.txtPhoneNumber.agxValue = ""
        Me.txtPhoneNumber.AutoSize = False
        Me.txtPhoneNumber.EditMask = "(999) 999-9999"
        Me.txtPhoneNumber.EmptyAsNull = True
        Me.txtPhoneNumber.ErrorInfo.BeepOnError = True
        Me.txtPhoneNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtPhoneNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtPhoneNumber.Location = New System.Drawing.Point(149, 283)
        Me.txtPhoneNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtPhoneNumber.MaskInfo.SaveLiterals = False
        Me.txtPhoneNumber.MaskInfo.SkipOptional = False
        Me.txtPhoneNumber.Name = "txtPhoneNumber"
        Me.txtPhoneNumber.Size = New System.Drawing.Size(128, 20)
        Me.txtPhoneNumber.TabIndex = 10
        Me.txtPhoneNumber.Tag = Nothing
        Me.txtPhoneNumber.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtFaxNumber
        '
        Me.txtFaxNumber.agxValue = ""
        Me.txtFaxNumber.AutoSize = False
        Me.txtFaxNumber.EditMask = "(999) 999-9999"
        Me.txtFaxNumber.EmptyAsNull = True
        Me.txtFaxNumber.ErrorInfo.BeepOnError = True
        Me.txtFaxNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtFaxNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtFaxNumber.Location = New System.Drawing.Point(149, 333)
        Me.txtFaxNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtFaxNumber.MaskInfo.SaveLiterals = False
        Me.txtFaxNumber.MaskInfo.SkipOptional = False
        Me.txtFaxNumber.Name = "txtFaxNumber"
        Me.txtFaxNumber.Size = New System.Drawing.Size(128, 20)
        Me.txtFaxNumber.TabIndex = 12
        Me.txtFaxNumber.Tag = Nothing
        Me.txtFaxNumber.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtEMail
        '
        Me.txtEMail.agxMaxLength = 32767
        Me.txtEMail.AutoSize = False
        Me.txtEMail.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtEMail.Location = New System.Drawing.Point(149, 370)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(224, 20)
        Me.txtEMail.TabIndex = 13
        Me.txtEMail.Tag = Nothing
        Me.txtEMail.TextDetached = True
        Me.txtEMail.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtContactName
        '
        Me.txtContactName.agxMaxLength = 30
        Me.txtContactName.AutoSize = False
        Me.txtContactName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtContactName.Location = New System.Drawing.Point(149, 395)
        Me.txtContactName.MaxLength = 30
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Size = New System.Drawing.Size(224, 20)
        Me.txtContactName.TabIndex = 14
        Me.txtContactName.Tag = Nothing
        Me.txtContactName.TextDetached = True
        Me.txtContactName.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(762, 542)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "!!&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(681, 542)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 5
        Me.btnSave.Text = "!!&Save"
        '
        'lblARBalance
        '
        Me.lblARBalance.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblARBalance.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblARBalance.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblARBalance.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblARBalance.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblARBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblARBalance.Location = New System.Drawing.Point(184, 42)
        Me.lblARBalance.Name = "lblARBalance"
        Me.lblARBalance.Size = New System.Drawing.Size(136, 20)
        Me.lblARBalance.TabIndex = 1
        '
        'txtFirstName
        '
        Me.txtFirstName.agxMaxLength = 30
        Me.txtFirstName.AutoSize = False
        Me.txtFirstName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtFirstName.Location = New System.Drawing.Point(149, 49)
        Me.txtFirstName.MaxLength = 30
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(224, 20)
        Me.txtFirstName.TabIndex = 1
        Me.txtFirstName.Tag = Nothing
        Me.txtFirstName.TextDetached = True
        Me.txtFirstName.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'lblFirstName
        '
        Me.lblFirstName.agxText = "!!First name:"
        Me.lblFirstName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFirstName.BackColor = System.Drawing.Color.Transparent
        Me.lblFirstName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFirstName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblFirstName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFirstName.Location = New System.Drawing.Point(8, 49)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(128, 20)
        Me.lblFirstName.TabIndex = 39
        Me.lblFirstName.Text = "!!First name:"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboProvince
        '
        Me.cboProvince.AEValue = Nothing
        Me.cboProvince.Location = New System.Drawing.Point(149, 222)
        Me.cboProvince.Name = "cboProvince"
        Me.cboProvince.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProvince.Size = New System.Drawing.Size(180, 20)
        Me.cboProvince.TabIndex = 8
        '
        'txtCellPhoneNumber
        '
        Me.txtCellPhoneNumber.agxValue = ""
        Me.txtCellPhoneNumber.AutoSize = False
        Me.txtCellPhoneNumber.EditMask = "(999) 999-9999"
        Me.txtCellPhoneNumber.EmptyAsNull = True
        Me.txtCellPhoneNumber.ErrorInfo.BeepOnError = True
        Me.txtCellPhoneNumber.ErrorInfo.ShowErrorMessage = False
        Me.txtCellPhoneNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCellPhoneNumber.Location = New System.Drawing.Point(149, 308)
        Me.txtCellPhoneNumber.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.txtCellPhoneNumber.MaskInfo.SaveLiterals = False
        Me.txtCellPhoneNumber.MaskInfo.SkipOptional = False
        Me.txtCellPhoneNumber.Name = "txtCellPhoneNumber"
        Me.txtCellPhoneNumber.Size = New System.Drawing.Size(128, 20)
        Me.txtCellPhoneNumber.TabIndex = 11
        Me.txtCellPhoneNumber.Tag = Nothing
        Me.txtCellPhoneNumber.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'lblCellNumber
        '
        Me.lblCellNumber.agxText = "!!Cell:"
        Me.lblCellNumber.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCellNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCellNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCellNumber.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCellNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCellNumber.Location = New System.Drawing.Point(8, 308)
        Me.lblCellNumber.Name = "lblCellNumber"
        Me.lblCellNumber.Size = New System.Drawing.Size(128, 20)
        Me.lblCellNumber.TabIndex = 22
        Me.lblCellNumber.Text = "!!Cell:"
        Me.lblCellNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkIsActiveCustomer
        '
        Me.chkIsActiveCustomer.EnterMoveNextControl = True
        Me.chkIsActiveCustomer.Location = New System.Drawing.Point(12, 23)
        Me.chkIsActiveCustomer.Name = "chkIsActiveCustomer"
        Me.chkIsActiveCustomer.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIsActiveCustomer.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActiveCustomer.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkIsActiveCustomer.Properties.Appearance.Options.UseBackColor = True
        Me.chkIsActiveCustomer.Properties.Appearance.Options.UseFont = True
        Me.chkIsActiveCustomer.Properties.Appearance.Options.UseForeColor = True
        Me.chkIsActiveCustomer.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActiveCustomer.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActiveCustomer.Properties.AutoWidth = True
        Me.chkIsActiveCustomer.Properties.Caption = "!! Customer"
        Me.chkIsActiveCustomer.Properties.FullFocusRect = True
        Me.chkIsActiveCustomer.Size = New System.Drawing.Size(79, 19)
        Me.chkIsActiveCustomer.TabIndex = 0
        '
        'chkIsActiveSupplier
        '
        Me.chkIsActiveSupplier.EnterMoveNextControl = True
        Me.chkIsActiveSupplier.Location = New System.Drawing.Point(137, 23)
        Me.chkIsActiveSupplier.Name = "chkIsActiveSupplier"
        Me.chkIsActiveSupplier.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIsActiveSupplier.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActiveSupplier.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkIsActiveSupplier.Properties.Appearance.Options.UseBackColor = True
        Me.chkIsActiveSupplier.Properties.Appearance.Options.UseFont = True
        Me.chkIsActiveSupplier.Properties.Appearance.Options.UseForeColor = True
        Me.chkIsActiveSupplier.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActiveSupplier.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActiveSupplier.Properties.AutoWidth = True
        Me.chkIsActiveSupplier.Properties.Caption = "!! Supplier"
        Me.chkIsActiveSupplier.Properties.FullFocusRect = True
        Me.chkIsActiveSupplier.Size = New System.Drawing.Size(71, 19)
        Me.chkIsActiveSupplier.TabIndex = 1
        '
        'chkIsActivePersonal
        '
        Me.chkIsActivePersonal.EnterMoveNextControl = True
        Me.chkIsActivePersonal.Location = New System.Drawing.Point(258, 23)
        Me.chkIsActivePersonal.Name = "chkIsActivePersonal"
        Me.chkIsActivePersonal.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkIsActivePersonal.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActivePersonal.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkIsActivePersonal.Properties.Appearance.Options.UseBackColor = True
        Me.chkIsActivePersonal.Properties.Appearance.Options.UseFont = True
        Me.chkIsActivePersonal.Properties.Appearance.Options.UseForeColor = True
        Me.chkIsActivePersonal.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActivePersonal.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActivePersonal.Properties.AutoWidth = True
        Me.chkIsActivePersonal.Properties.Caption = "!! Personal"
        Me.chkIsActivePersonal.Properties.FullFocusRect = True
        Me.chkIsActivePersonal.Size = New System.Drawing.Size(74, 19)
        Me.chkIsActivePersonal.TabIndex = 2
        '
        'txtCompanyName
        '
        Me.txtCompanyName.agxMaxLength = 30
        Me.txtCompanyName.AutoSize = False
        Me.txtCompanyName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCompanyName.Location = New System.Drawing.Point(149, 24)
        Me.txtCompanyName.MaxLength = 30
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(224, 20)
        Me.txtCompanyName.TabIndex = 0
        Me.txtCompanyName.Tag = Nothing
        Me.txtCompanyName.TextDetached = True
        Me.txtCompanyName.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'lblCompanyName
        '
        Me.lblCompanyName.agxText = "!!Company:"
        Me.lblCompanyName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblCompanyName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblCompanyName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCompanyName.Location = New System.Drawing.Point(8, 24)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(128, 20)
        Me.lblCompanyName.TabIndex = 44
        Me.lblCompanyName.Text = "!!Company:"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChequeDisplayName
        '
        Me.lblChequeDisplayName.agxText = "!!Cheque display name:"
        Me.lblChequeDisplayName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChequeDisplayName.BackColor = System.Drawing.Color.Transparent
        Me.lblChequeDisplayName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChequeDisplayName.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblChequeDisplayName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChequeDisplayName.Location = New System.Drawing.Point(8, 110)
        Me.lblChequeDisplayName.Name = "lblChequeDisplayName"
        Me.lblChequeDisplayName.Size = New System.Drawing.Size(128, 20)
        Me.lblChequeDisplayName.TabIndex = 48
        Me.lblChequeDisplayName.Text = "!!Cheque display name:"
        Me.lblChequeDisplayName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtChequeDisplayName
        '
        Me.txtChequeDisplayName.agxMaxLength = 30
        Me.txtChequeDisplayName.AutoSize = False
        Me.txtChequeDisplayName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtChequeDisplayName.Location = New System.Drawing.Point(149, 110)
        Me.txtChequeDisplayName.MaxLength = 30
        Me.txtChequeDisplayName.Name = "txtChequeDisplayName"
        Me.txtChequeDisplayName.Size = New System.Drawing.Size(224, 20)
        Me.txtChequeDisplayName.TabIndex = 4
        Me.txtChequeDisplayName.Tag = Nothing
        Me.txtChequeDisplayName.TextDetached = True
        Me.txtChequeDisplayName.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'grpLists
        '
        Me.grpLists.agxText = "!!Show On Lists"
        Me.grpLists.Controls.Add(Me.chkIsActiveCustomer)
        Me.grpLists.Controls.Add(Me.chkIsActiveSupplier)
        Me.grpLists.Controls.Add(Me.chkIsActivePersonal)
        Me.grpLists.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpLists.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpLists.Location = New System.Drawing.Point(10, 468)
        Me.grpLists.Name = "grpLists"
        Me.grpLists.Size = New System.Drawing.Size(390, 57)
        Me.grpLists.TabIndex = 1
        Me.grpLists.TabStop = False
        Me.grpLists.Text = "!!Show On Lists"
        '
        'grpActivity
        '
        Me.grpActivity.agxText = "!!Activity"
        Me.grpActivity.Controls.Add(Me.lblEquals)
        Me.grpActivity.Controls.Add(Me.lblMinus)
        Me.grpActivity.Controls.Add(Me.lblAPUnpaidCharges)
        Me.grpActivity.Controls.Add(Me.lblAPUnpaidChargesLabel)
        Me.grpActivity.Controls.Add(Me.lblAPCreditNote)
        Me.grpActivity.Controls.Add(Me.lblAPCreditNoteLabel)
        Me.grpActivity.Controls.Add(Me.lblAPLastPaymentAmount)
        Me.grpActivity.Controls.Add(Me.lblARLastPaymentAmount)
        Me.grpActivity.Controls.Add(Me.lblAccountsPayable)
        Me.grpActivity.Controls.Add(Me.lblAccountsReceivable)
        Me.grpActivity.Controls.Add(Me.lblAPLastPaymentDate)
        Me.grpActivity.Controls.Add(Me.lblLastReceivablesStatementDate)
        Me.grpActivity.Controls.Add(Me.lblAPBalanceLabel)
        Me.grpActivity.Controls.Add(Me.lblAPBalance)
        Me.grpActivity.Controls.Add(Me.lblARLastPaymentDate)
        Me.grpActivity.Controls.Add(Me.lblAPLastPayment)
        Me.grpActivity.Controls.Add(Me.txtCreditLimit)
        Me.grpActivity.Controls.Add(Me.lblARBalanceLabel)
        Me.grpActivity.Controls.Add(Me.lblARBalance)
        Me.grpActivity.Controls.Add(Me.lblCreditLimit)
        Me.grpActivity.Controls.Add(Me.lblLastReceivablesStatementDateLabel)
        Me.grpActivity.Controls.Add(Me.lblARLastPayment)
        Me.grpActivity.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpActivity.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpActivity.Location = New System.Drawing.Point(411, 99)
        Me.grpActivity.Name = "grpActivity"
        Me.grpActivity.Size = New System.Drawing.Size(426, 284)
        Me.grpActivity.TabIndex = 3
        Me.grpActivity.TabStop = False
        Me.grpActivity.Text = "!!Activity"
        '
        'lblEquals
        '
        Me.lblEquals.agxText = "="
        Me.lblEquals.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblEquals.BackColor = System.Drawing.Color.Transparent
        Me.lblEquals.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblEquals.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblEquals.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEquals.Location = New System.Drawing.Point(10, 225)
        Me.lblEquals.Name = "lblEquals"
        Me.lblEquals.Size = New System.Drawing.Size(13, 20)
        Me.lblEquals.TabIndex = 16
        Me.lblEquals.Text = "="
        Me.lblEquals.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMinus
        '
        Me.lblMinus.agxText = "-"
        Me.lblMinus.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMinus.BackColor = System.Drawing.Color.Transparent
        Me.lblMinus.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMinus.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMinus.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMinus.Location = New System.Drawing.Point(10, 201)
        Me.lblMinus.Name = "lblMinus"
        Me.lblMinus.Size = New System.Drawing.Size(13, 20)
        Me.lblMinus.TabIndex = 15
        Me.lblMinus.Text = "-"
        Me.lblMinus.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAPUnpaidCharges
        '
        Me.lblAPUnpaidCharges.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblAPUnpaidCharges.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblAPUnpaidCharges.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPUnpaidCharges.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPUnpaidCharges.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblAPUnpaidCharges.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPUnpaidCharges.Location = New System.Drawing.Point(184, 178)
        Me.lblAPUnpaidCharges.Name = "lblAPUnpaidCharges"
        Me.lblAPUnpaidCharges.Size = New System.Drawing.Size(136, 20)
        Me.lblAPUnpaidCharges.TabIndex = 14
        '
        'lblAPUnpaidChargesLabel
        '
        Me.lblAPUnpaidChargesLabel.agxText = "!!Unpaid charges:"
        Me.lblAPUnpaidChargesLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAPUnpaidChargesLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAPUnpaidChargesLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPUnpaidChargesLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPUnpaidChargesLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPUnpaidChargesLabel.Location = New System.Drawing.Point(8, 178)
        Me.lblAPUnpaidChargesLabel.Name = "lblAPUnpaidChargesLabel"
        Me.lblAPUnpaidChargesLabel.Size = New System.Drawing.Size(176, 20)
        Me.lblAPUnpaidChargesLabel.TabIndex = 13
        Me.lblAPUnpaidChargesLabel.Text = "!!Unpaid charges:"
        Me.lblAPUnpaidChargesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAPCreditNote
        '
        Me.lblAPCreditNote.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblAPCreditNote.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblAPCreditNote.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPCreditNote.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPCreditNote.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblAPCreditNote.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPCreditNote.Location = New System.Drawing.Point(184, 202)
        Me.lblAPCreditNote.Name = "lblAPCreditNote"
        Me.lblAPCreditNote.Size = New System.Drawing.Size(136, 20)
        Me.lblAPCreditNote.TabIndex = 12
        '
        'lblAPCreditNoteLabel
        '
        Me.lblAPCreditNoteLabel.agxText = "!!Credit note:"
        Me.lblAPCreditNoteLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAPCreditNoteLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAPCreditNoteLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPCreditNoteLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPCreditNoteLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPCreditNoteLabel.Location = New System.Drawing.Point(23, 202)
        Me.lblAPCreditNoteLabel.Name = "lblAPCreditNoteLabel"
        Me.lblAPCreditNoteLabel.Size = New System.Drawing.Size(159, 20)
        Me.lblAPCreditNoteLabel.TabIndex = 11
        Me.lblAPCreditNoteLabel.Text = "!!Credit note:"
        Me.lblAPCreditNoteLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAPLastPaymentAmount
        '
        Me.lblAPLastPaymentAmount.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblAPLastPaymentAmount.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblAPLastPaymentAmount.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPLastPaymentAmount.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPLastPaymentAmount.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblAPLastPaymentAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPLastPaymentAmount.Location = New System.Drawing.Point(184, 250)
        Me.lblAPLastPaymentAmount.Name = "lblAPLastPaymentAmount"
        Me.lblAPLastPaymentAmount.Size = New System.Drawing.Size(136, 20)
        Me.lblAPLastPaymentAmount.TabIndex = 10
        '
        'lblARLastPaymentAmount
        '
        Me.lblARLastPaymentAmount.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblARLastPaymentAmount.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblARLastPaymentAmount.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblARLastPaymentAmount.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblARLastPaymentAmount.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblARLastPaymentAmount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblARLastPaymentAmount.Location = New System.Drawing.Point(184, 66)
        Me.lblARLastPaymentAmount.Name = "lblARLastPaymentAmount"
        Me.lblARLastPaymentAmount.Size = New System.Drawing.Size(136, 20)
        Me.lblARLastPaymentAmount.TabIndex = 9
        '
        'lblAccountsPayable
        '
        Me.lblAccountsPayable.agxForeColor = System.Drawing.Color.DimGray
        Me.lblAccountsPayable.agxText = "!!Accounts payable"
        Me.lblAccountsPayable.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAccountsPayable.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountsPayable.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAccountsPayable.ForeColor = System.Drawing.Color.DimGray
        Me.lblAccountsPayable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountsPayable.Location = New System.Drawing.Point(184, 153)
        Me.lblAccountsPayable.Name = "lblAccountsPayable"
        Me.lblAccountsPayable.Size = New System.Drawing.Size(232, 20)
        Me.lblAccountsPayable.TabIndex = 8
        Me.lblAccountsPayable.Text = "!!Accounts payable"
        Me.lblAccountsPayable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAccountsReceivable
        '
        Me.lblAccountsReceivable.agxForeColor = System.Drawing.Color.DimGray
        Me.lblAccountsReceivable.agxText = "!!Accounts Receivable"
        Me.lblAccountsReceivable.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAccountsReceivable.BackColor = System.Drawing.Color.Transparent
        Me.lblAccountsReceivable.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAccountsReceivable.ForeColor = System.Drawing.Color.DimGray
        Me.lblAccountsReceivable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountsReceivable.Location = New System.Drawing.Point(184, 17)
        Me.lblAccountsReceivable.Name = "lblAccountsReceivable"
        Me.lblAccountsReceivable.Size = New System.Drawing.Size(232, 20)
        Me.lblAccountsReceivable.TabIndex = 7
        Me.lblAccountsReceivable.Text = "!!Accounts Receivable"
        Me.lblAccountsReceivable.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAPLastPaymentDate
        '
        Me.lblAPLastPaymentDate.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblAPLastPaymentDate.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblAPLastPaymentDate.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPLastPaymentDate.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPLastPaymentDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblAPLastPaymentDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPLastPaymentDate.Location = New System.Drawing.Point(325, 250)
        Me.lblAPLastPaymentDate.Name = "lblAPLastPaymentDate"
        Me.lblAPLastPaymentDate.Size = New System.Drawing.Size(89, 20)
        Me.lblAPLastPaymentDate.TabIndex = 3
        '
        'lblLastReceivablesStatementDate
        '
        Me.lblLastReceivablesStatementDate.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblLastReceivablesStatementDate.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblLastReceivablesStatementDate.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLastReceivablesStatementDate.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastReceivablesStatementDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblLastReceivablesStatementDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastReceivablesStatementDate.Location = New System.Drawing.Point(184, 90)
        Me.lblLastReceivablesStatementDate.Name = "lblLastReceivablesStatementDate"
        Me.lblLastReceivablesStatementDate.Size = New System.Drawing.Size(136, 20)
        Me.lblLastReceivablesStatementDate.TabIndex = 6
        '
        'lblAPBalanceLabel
        '
        Me.lblAPBalanceLabel.agxText = "!!Balance:"
        Me.lblAPBalanceLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAPBalanceLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblAPBalanceLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPBalanceLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPBalanceLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPBalanceLabel.Location = New System.Drawing.Point(23, 226)
        Me.lblAPBalanceLabel.Name = "lblAPBalanceLabel"
        Me.lblAPBalanceLabel.Size = New System.Drawing.Size(159, 20)
        Me.lblAPBalanceLabel.TabIndex = 0
        Me.lblAPBalanceLabel.Text = "!!Balance:"
        Me.lblAPBalanceLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAPBalance
        '
        Me.lblAPBalance.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblAPBalance.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblAPBalance.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPBalance.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPBalance.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblAPBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPBalance.Location = New System.Drawing.Point(184, 226)
        Me.lblAPBalance.Name = "lblAPBalance"
        Me.lblAPBalance.Size = New System.Drawing.Size(136, 20)
        Me.lblAPBalance.TabIndex = 1
        '
        'lblARLastPaymentDate
        '
        Me.lblARLastPaymentDate.AESpecialType = GARDENIA.AEDataLabel.menmSpecialTypes.FormattedString
        Me.lblARLastPaymentDate.Appearance.BackColor = System.Drawing.SystemColors.Control
        Me.lblARLastPaymentDate.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblARLastPaymentDate.Appearance.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblARLastPaymentDate.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Style3D
        Me.lblARLastPaymentDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblARLastPaymentDate.Location = New System.Drawing.Point(325, 66)
        Me.lblARLastPaymentDate.Name = "lblARLastPaymentDate"
        Me.lblARLastPaymentDate.Size = New System.Drawing.Size(89, 20)
        Me.lblARLastPaymentDate.TabIndex = 5
        '
        'lblAPLastPayment
        '
        Me.lblAPLastPayment.agxText = "!!Last payment:"
        Me.lblAPLastPayment.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblAPLastPayment.BackColor = System.Drawing.Color.Transparent
        Me.lblAPLastPayment.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblAPLastPayment.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblAPLastPayment.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAPLastPayment.Location = New System.Drawing.Point(8, 250)
        Me.lblAPLastPayment.Name = "lblAPLastPayment"
        Me.lblAPLastPayment.Size = New System.Drawing.Size(176, 20)
        Me.lblAPLastPayment.TabIndex = 2
        Me.lblAPLastPayment.Text = "!!Last payment:"
        Me.lblAPLastPayment.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCreditLimit
        '
        Me.txtCreditLimit.agxText = "txtCreditLimit"
        Me.txtCreditLimit.agxValue = New Decimal(CType(0, UInteger))
        Me.txtCreditLimit.AutoSize = False
        Me.txtCreditLimit.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtCreditLimit.Location = New System.Drawing.Point(184, 114)
        Me.txtCreditLimit.Name = "txtCreditLimit"
        Me.txtCreditLimit.Size = New System.Drawing.Size(136, 20)
        Me.txtCreditLimit.TabIndex = 0
        Me.txtCreditLimit.Tag = Nothing
        Me.txtCreditLimit.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtCreditLimit.Value = New Decimal(CType(0, UInteger))
        Me.txtCreditLimit.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'txtNotes
        '
        Me.txtNotes.agxMaxLength = 32767
        Me.txtNotes.AutoSize = False
        Me.txtNotes.ErrorInfo.BeepOnError = True
        Me.txtNotes.ErrorInfo.ShowErrorMessage = False
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtNotes.Location = New System.Drawing.Point(12, 19)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(404, 104)
        Me.txtNotes.TabIndex = 10
        Me.txtNotes.Tag = Nothing
        Me.txtNotes.TextDetached = True
        '
        'grpNotes
        '
        Me.grpNotes.agxText = "!!Notes"
        Me.grpNotes.Controls.Add(Me.txtNotes)
        Me.grpNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpNotes.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpNotes.Location = New System.Drawing.Point(411, 389)
        Me.grpNotes.Name = "grpNotes"
        Me.grpNotes.Size = New System.Drawing.Size(426, 136)
        Me.grpNotes.TabIndex = 4
        Me.grpNotes.TabStop = False
        Me.grpNotes.Text = "!!Notes"
        '
        'grpNameAddress
        '
        Me.grpNameAddress.agxText = "!!Name and Address"
        Me.grpNameAddress.Controls.Add(Me.lblLanguage)
        Me.grpNameAddress.Controls.Add(Me.cboLanguage)
        Me.grpNameAddress.Controls.Add(Me.lblPhoneNumber)
        Me.grpNameAddress.Controls.Add(Me.lblFaxNumber)
        Me.grpNameAddress.Controls.Add(Me.lblEMail)
        Me.grpNameAddress.Controls.Add(Me.lblAddress1)
        Me.grpNameAddress.Controls.Add(Me.lblContactName)
        Me.grpNameAddress.Controls.Add(Me.lblAddress2)
        Me.grpNameAddress.Controls.Add(Me.txtPhoneNumber)
        Me.grpNameAddress.Controls.Add(Me.lblCity)
        Me.grpNameAddress.Controls.Add(Me.txtFaxNumber)
        Me.grpNameAddress.Controls.Add(Me.lblProvince)
        Me.grpNameAddress.Controls.Add(Me.txtEMail)
        Me.grpNameAddress.Controls.Add(Me.lblPostalCode)
        Me.grpNameAddress.Controls.Add(Me.txtContactName)
        Me.grpNameAddress.Controls.Add(Me.lblCellNumber)
        Me.grpNameAddress.Controls.Add(Me.txtAddress1)
        Me.grpNameAddress.Controls.Add(Me.txtCellPhoneNumber)
        Me.grpNameAddress.Controls.Add(Me.txtAddress2)
        Me.grpNameAddress.Controls.Add(Me.txtCity)
        Me.grpNameAddress.Controls.Add(Me.txtPostalCode)
        Me.grpNameAddress.Controls.Add(Me.cboProvince)
        Me.grpNameAddress.Controls.Add(Me.txtFirstName)
        Me.grpNameAddress.Controls.Add(Me.lblFirstName)
        Me.grpNameAddress.Controls.Add(Me.lblChequeDisplayName)
        Me.grpNameAddress.Controls.Add(Me.txtChequeDisplayName)
        Me.grpNameAddress.Controls.Add(Me.lblLastName)
        Me.grpNameAddress.Controls.Add(Me.txtLastName)
        Me.grpNameAddress.Controls.Add(Me.lblCompanyName)
        Me.grpNameAddress.Controls.Add(Me.txtCompanyName)
        Me.grpNameAddress.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpNameAddress.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpNameAddress.Location = New System.Drawing.Point(10, 12)
        Me.grpNameAddress.Name = "grpNameAddress"
        Me.grpNameAddress.Size = New System.Drawing.Size(390, 450)
        Me.grpNameAddress.TabIndex = 0
        Me.grpNameAddress.TabStop = False
        Me.grpNameAddress.Text = "!!Name and Address"
        '
        'lblLanguage
        '
        Me.lblLanguage.agxText = "!!Language:"
        Me.lblLanguage.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLanguage.BackColor = System.Drawing.Color.Transparent
        Me.lblLanguage.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLanguage.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLanguage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLanguage.Location = New System.Drawing.Point(8, 421)
        Me.lblLanguage.Name = "lblLanguage"
        Me.lblLanguage.Size = New System.Drawing.Size(128, 20)
        Me.lblLanguage.TabIndex = 49
        Me.lblLanguage.Text = "!!Language:"
        Me.lblLanguage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboLanguage
        '
        Me.cboLanguage.Location = New System.Drawing.Point(149, 421)
        Me.cboLanguage.Name = "cboLanguage"
        Me.cboLanguage.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboLanguage.Size = New System.Drawing.Size(128, 20)
        Me.cboLanguage.TabIndex = 15
        '
        'lblDefaultExpenseAccountIDLabel
        '
        Me.lblDefaultExpenseAccountIDLabel.agxText = "!!Default expense account:"
        Me.lblDefaultExpenseAccountIDLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDefaultExpenseAccountIDLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblDefaultExpenseAccountIDLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDefaultExpenseAccountIDLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefaultExpenseAccountIDLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDefaultExpenseAccountIDLabel.Location = New System.Drawing.Point(8, 50)
        Me.lblDefaultExpenseAccountIDLabel.Name = "lblDefaultExpenseAccountIDLabel"
        Me.lblDefaultExpenseAccountIDLabel.Size = New System.Drawing.Size(176, 20)
        Me.lblDefaultExpenseAccountIDLabel.TabIndex = 3
        Me.lblDefaultExpenseAccountIDLabel.Text = "!!Default expense account:"
        Me.lblDefaultExpenseAccountIDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDefaultIncomeAccountIDLabel
        '
        Me.lblDefaultIncomeAccountIDLabel.agxText = "!!Default income account:"
        Me.lblDefaultIncomeAccountIDLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDefaultIncomeAccountIDLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblDefaultIncomeAccountIDLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDefaultIncomeAccountIDLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDefaultIncomeAccountIDLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDefaultIncomeAccountIDLabel.Location = New System.Drawing.Point(8, 25)
        Me.lblDefaultIncomeAccountIDLabel.Name = "lblDefaultIncomeAccountIDLabel"
        Me.lblDefaultIncomeAccountIDLabel.Size = New System.Drawing.Size(176, 20)
        Me.lblDefaultIncomeAccountIDLabel.TabIndex = 0
        Me.lblDefaultIncomeAccountIDLabel.Text = "!!Default income account:"
        Me.lblDefaultIncomeAccountIDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpTransactionDefaults
        '
        Me.grpTransactionDefaults.agxText = "!!Transaction Defaults"
        Me.grpTransactionDefaults.Controls.Add(Me.bizDefaultExpenseAccountID)
        Me.grpTransactionDefaults.Controls.Add(Me.bizDefaultIncomeAccountID)
        Me.grpTransactionDefaults.Controls.Add(Me.lblDefaultIncomeAccountIDLabel)
        Me.grpTransactionDefaults.Controls.Add(Me.lblDefaultExpenseAccountIDLabel)
        Me.grpTransactionDefaults.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpTransactionDefaults.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpTransactionDefaults.Location = New System.Drawing.Point(411, 12)
        Me.grpTransactionDefaults.Name = "grpTransactionDefaults"
        Me.grpTransactionDefaults.Size = New System.Drawing.Size(426, 81)
        Me.grpTransactionDefaults.TabIndex = 2
        Me.grpTransactionDefaults.TabStop = False
        Me.grpTransactionDefaults.Text = "!!Transaction Defaults"
        '
        'bizDefaultExpenseAccountID
        '
        Me.bizDefaultExpenseAccountID.AEValue = ""
        Me.bizDefaultExpenseAccountID.Location = New System.Drawing.Point(184, 50)
        Me.bizDefaultExpenseAccountID.Name = "bizDefaultExpenseAccountID"
        Me.bizDefaultExpenseAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizDefaultExpenseAccountID.Size = New System.Drawing.Size(233, 20)
        Me.bizDefaultExpenseAccountID.TabIndex = 1
        '
        'bizDefaultIncomeAccountID
        '
        Me.bizDefaultIncomeAccountID.AEValue = ""
        Me.bizDefaultIncomeAccountID.Location = New System.Drawing.Point(184, 25)
        Me.bizDefaultIncomeAccountID.Name = "bizDefaultIncomeAccountID"
        Me.bizDefaultIncomeAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizDefaultIncomeAccountID.Size = New System.Drawing.Size(233, 20)
        Me.bizDefaultIncomeAccountID.TabIndex = 0
        '
        'frmContactEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(848, 572)
        Me.Controls.Add(Me.grpTransactionDefaults)
        Me.Controls.Add(Me.grpNameAddress)
        Me.Controls.Add(Me.grpNotes)
        Me.Controls.Add(Me.grpActivity)
        Me.Controls.Add(Me.grpLists)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmContactEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Edit Contact"
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFaxNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEMail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCellPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveCustomer.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActiveSupplier.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActivePersonal.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChequeDisplayName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpLists.ResumeLayout(False)
        Me.grpActivity.ResumeLayout(False)
        CType(Me.txtCreditLimit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNotes.ResumeLayout(False)
        Me.grpNameAddress.ResumeLayout(False)
        CType(Me.cboLanguage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTransactionDefaults.ResumeLayout(False)
        CType(Me.bizDefaultExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizDefaultIncomeAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizDefaultExpenseAccountID As MELRAREN.AEPickerLabelAccount
    Friend WithEvents bizDefaultIncomeAccountID As MELRAREN.AEPickerLabelAccount
    Friend WithEvents lblLanguage As MELRAREN.agxLabel
    Friend WithEvents cboLanguage As GARDENIA.AEDropDownString
    Friend WithEvents lblAPCreditNote As GARDENIA.AEDataLabel
    Friend WithEvents lblAPCreditNoteLabel As MELRAREN.agxLabel
    Friend WithEvents lblEquals As MELRAREN.agxLabel
    Friend WithEvents lblMinus As MELRAREN.agxLabel
    Friend WithEvents lblAPUnpaidCharges As GARDENIA.AEDataLabel
    Friend WithEvents lblAPUnpaidChargesLabel As MELRAREN.agxLabel

End Class
