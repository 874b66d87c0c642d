Partial Class frmGXPreferences
	Inherits frmBase

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXPreferences))
        Me.grpTips = New System.Windows.Forms.GroupBox()
        Me.btnResetTips = New GARDENIA.AEButton()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.cboDefaultDate = New GARDENIA.AEDropDownInteger()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ctxtConfirmPassword = New C1.Win.C1Input.C1TextBox()
        Me.ctxtPassword = New C1.Win.C1Input.C1TextBox()
        Me.chkUsePassword = New GARDENIA.AECheckEdit()
        Me.lblConfirmPassword = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.optShowReversedTrue = New System.Windows.Forms.RadioButton()
        Me.optShowReversedFalse = New System.Windows.Forms.RadioButton()
        Me.grpGSTPSTOverride = New System.Windows.Forms.GroupBox()
        Me.optSubtractGSTFromTotalFalse = New System.Windows.Forms.RadioButton()
        Me.optSubtractGSTFromTotalTrue = New System.Windows.Forms.RadioButton()
        Me.grpBackupReminder = New System.Windows.Forms.GroupBox()
        Me.lblBackupReminderDay1 = New System.Windows.Forms.Label()
        Me.lblBackupReminderDay2 = New System.Windows.Forms.Label()
        Me.ctxtBackupReminderDays = New C1.Win.C1Input.C1NumericEdit()
        Me.grpReference = New System.Windows.Forms.GroupBox()
        Me.chkEnableDocUsedWarning = New GARDENIA.AECheckEdit()
        Me.GroupBox19 = New System.Windows.Forms.GroupBox()
        Me.chkShowNextTransactionNumber = New GARDENIA.AECheckEdit()
        Me.GroupBox20 = New System.Windows.Forms.GroupBox()
        Me.chkShowStartupScreen = New GARDENIA.AECheckEdit()
        Me.GroupBox17 = New System.Windows.Forms.GroupBox()
        Me.cboCaisProvince = New GARDENIA.AEDropDownString()
        Me.chkStatementPrintCoName = New GARDENIA.AECheckEdit()
        Me.ctxtStatementCopiesToPrint = New C1.Win.C1Input.C1TextBox()
        Me.pnlStatementMessage = New System.Windows.Forms.Panel()
        Me.ctxtStatementMessage3 = New C1.Win.C1Input.C1TextBox()
        Me.ctxtStatementMessage2 = New C1.Win.C1Input.C1TextBox()
        Me.ctxtStatementMessage1 = New C1.Win.C1Input.C1TextBox()
        Me.chkStatementPrintMessage = New GARDENIA.AECheckEdit()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.cboStatementPrinterName = New GARDENIA.AEDropDownString()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.optStatementFormUsedUniversalSheet = New System.Windows.Forms.RadioButton()
        Me.optStatementFormUsedBlank = New System.Windows.Forms.RadioButton()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.btnInvoiceTemplateBrowse = New GARDENIA.AEButtonWithIcon()
        Me.picInvoiceTemplate = New agxPictureBox()
        Me.lblInvoiceTemplate = New agxLabel()
        Me.lblInvoiceTerms2 = New System.Windows.Forms.Label()
        Me.txtInvoiceTerms2 = New agxTextBox()
        Me.lblInvoiceTerms1 = New System.Windows.Forms.Label()
        Me.txtInvoiceTerms1 = New agxTextBox()
        Me.lblInvoiceGreeting = New System.Windows.Forms.Label()
        Me.txtInvoiceGreeting = New agxTextBox()
        Me.lblInvoiceColour = New System.Windows.Forms.Label()
        Me.lblInvoiceFont = New System.Windows.Forms.Label()
        Me.colInvoiceColour = New GARDENIA.AEColor()
        Me.fntInvoiceFont = New GARDENIA.AEFont()
        Me.cboInvoiceDateFormat = New GARDENIA.AEDropDownString()
        Me.cboInvoicePrinterName = New GARDENIA.AEDropDownString()
        Me.ctxtInvoiceNextNumber = New C1.Win.C1Input.C1NumericEdit()
        Me.lblInvoicePrinterName = New System.Windows.Forms.Label()
        Me.ctxtInvoiceCopiesToPrint = New C1.Win.C1Input.C1NumericEdit()
        Me.chkInvoiceShowUnitPrice = New GARDENIA.AECheckEdit()
        Me.lblInvoiceCopies = New System.Windows.Forms.Label()
        Me.lblinvoiceDateFormat = New System.Windows.Forms.Label()
        Me.btnInvoiceLogoClear = New GARDENIA.AEButtonWithIcon()
        Me.lblNextInvoiceNumber = New System.Windows.Forms.Label()
        Me.btnInvoiceLogoBrowse = New GARDENIA.AEButtonWithIcon()
        Me.picInvoiceLogo = New agxPictureBox()
        Me.lblInvoiceLogoLabel = New agxLabel()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.chkChequePrintImmediately = New GARDENIA.AECheckEdit()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.cboChequePrinterName = New GARDENIA.AEDropDownString()
        Me.grpChequeTemplate = New System.Windows.Forms.GroupBox()
        Me.lblPurchaseChequesLink = New System.Windows.Forms.LinkLabel()
        Me.btnChequeTemplateEdit = New GARDENIA.AEButton()
        Me.btnChequeTemplateDelete = New GARDENIA.AEButton()
        Me.btnChequeTemplateAdd = New GARDENIA.AEButton()
        Me.lblChequeTemplateInfo = New System.Windows.Forms.Label()
        Me.cboChequeTemplate = New GARDENIA.AEDropDownString()
        Me.bizPOSCashContactID = New AEPickerLabelContact()
        Me.bizPSTPayableContactID = New AEPickerLabelContact()
        Me.bizPSTReceivableContactID = New AEPickerLabelContact()
        Me.bizGSTPayableContactID = New AEPickerLabelContact()
        Me.bizGSTReceivableContactID = New AEPickerLabelContact()
        Me.bizPOSBankAccountID = New AEPickerLabelAccount()
        Me.bizChequingAccountID = New AEPickerLabelAccount()
        Me.lblPrefPSTRecvContactIDLabel = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblPrefPSTPaybContactIDLabel = New System.Windows.Forms.Label()
        Me.lblPrefGSTPaybContactIDLabel = New System.Windows.Forms.Label()
        Me.lblPrefGSTRecvContactIDLabel = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnReportFooterClear = New GARDENIA.AEButtonWithIcon()
        Me.btnReportFooterEdit = New GARDENIA.AEButtonWithIcon()
        Me.btnReportLogoRightClear = New GARDENIA.AEButtonWithIcon()
        Me.btnReportLogoRightBrowse = New GARDENIA.AEButtonWithIcon()
        Me.btnReportLogoLeftClear = New GARDENIA.AEButtonWithIcon()
        Me.btnReportLogoLeftBrowse = New GARDENIA.AEButtonWithIcon()
        Me.chkPrefShowPrintDate = New GARDENIA.AECheckEdit()
        Me.pnlReportFooterRtf = New System.Windows.Forms.Panel()
        Me.rtfReportFooter = New agxRichTextBox()
        Me.picReportLogoRight = New agxPictureBox()
        Me.picReportLogoLeft = New agxPictureBox()
        Me.lblReportFooterLabel = New agxLabel()
        Me.lblReportLogoRightLabel = New agxLabel()
        Me.lblReportLogoLeftLabel = New agxLabel()
        Me.btnSave = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.tabMain = New DevExpress.XtraTab.XtraTabControl()
        Me.tabGeneral = New DevExpress.XtraTab.XtraTabPage()
        Me.tabStatements = New DevExpress.XtraTab.XtraTabPage()
        Me.tabInvoices = New DevExpress.XtraTab.XtraTabPage()
        Me.tabCheques = New DevExpress.XtraTab.XtraTabPage()
        Me.tabAccounts = New DevExpress.XtraTab.XtraTabPage()
        Me.tabReports = New DevExpress.XtraTab.XtraTabPage()
        Me.tabFeatures = New DevExpress.XtraTab.XtraTabPage()
        Me.pnlShowHide = New System.Windows.Forms.Panel()
        Me.grpTips.SuspendLayout()
        Me.GroupBox15.SuspendLayout()
        CType(Me.cboDefaultDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ctxtConfirmPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUsePassword.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox5.SuspendLayout()
        Me.grpGSTPSTOverride.SuspendLayout()
        Me.grpBackupReminder.SuspendLayout()
        CType(Me.ctxtBackupReminderDays, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpReference.SuspendLayout()
        CType(Me.chkEnableDocUsedWarning.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox19.SuspendLayout()
        CType(Me.chkShowNextTransactionNumber.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox20.SuspendLayout()
        CType(Me.chkShowStartupScreen.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox17.SuspendLayout()
        CType(Me.cboCaisProvince.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStatementPrintCoName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtStatementCopiesToPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlStatementMessage.SuspendLayout()
        CType(Me.ctxtStatementMessage3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtStatementMessage2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtStatementMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkStatementPrintMessage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox13.SuspendLayout()
        CType(Me.cboStatementPrinterName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox14.SuspendLayout()
        CType(Me.picInvoiceTemplate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceTerms2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceTerms1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.colInvoiceColour.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.fntInvoiceFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInvoiceDateFormat.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboInvoicePrinterName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtInvoiceNextNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtInvoiceCopiesToPrint, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInvoiceShowUnitPrice.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox10.SuspendLayout()
        CType(Me.chkChequePrintImmediately.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboChequePrinterName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChequeTemplate.SuspendLayout()
        CType(Me.cboChequeTemplate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizPOSCashContactID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizPSTPayableContactID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizPSTReceivableContactID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizGSTPayableContactID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizGSTReceivableContactID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizPOSBankAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizChequingAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPrefShowPrintDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlReportFooterRtf.SuspendLayout()
        CType(Me.picReportLogoRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picReportLogoLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tabGeneral.SuspendLayout()
        Me.tabStatements.SuspendLayout()
        Me.tabInvoices.SuspendLayout()
        Me.tabCheques.SuspendLayout()
        Me.tabAccounts.SuspendLayout()
        Me.tabReports.SuspendLayout()
        Me.tabFeatures.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpTips
        '
        Me.grpTips.BackColor = System.Drawing.Color.Transparent
        Me.grpTips.CausesValidation = False
        Me.grpTips.Controls.Add(Me.btnResetTips)
        Me.grpTips.Location = New System.Drawing.Point(11, 247)
        Me.grpTips.Name = "grpTips"
        Me.grpTips.Size = New System.Drawing.Size(297, 54)
        Me.grpTips.TabIndex = 5
        Me.grpTips.TabStop = False
        Me.grpTips.Text = "!!Tips and messages"
        '
        'btnResetTips
        '
        Me.btnResetTips.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnResetTips.Appearance.Options.UseForeColor = True
        Me.btnResetTips.Location = New System.Drawing.Point(42, 21)
        Me.btnResetTips.Name = "btnResetTips"
        Me.btnResetTips.Size = New System.Drawing.Size(216, 23)
        Me.btnResetTips.TabIndex = 0
        Me.btnResetTips.Text = "!!&Reset Tips and Messages"
        '
        'GroupBox15
        '
        Me.GroupBox15.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox15.Controls.Add(Me.cboDefaultDate)
        Me.GroupBox15.Location = New System.Drawing.Point(317, 186)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(300, 54)
        Me.GroupBox15.TabIndex = 9
        Me.GroupBox15.TabStop = False
        Me.GroupBox15.Text = "Default date"
        '
        'cboDefaultDate
        '
        Me.cboDefaultDate.Location = New System.Drawing.Point(10, 20)
        Me.cboDefaultDate.Name = "cboDefaultDate"
        Me.cboDefaultDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboDefaultDate.Size = New System.Drawing.Size(262, 20)
        Me.cboDefaultDate.TabIndex = 0
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.ctxtConfirmPassword)
        Me.GroupBox1.Controls.Add(Me.ctxtPassword)
        Me.GroupBox1.Controls.Add(Me.chkUsePassword)
        Me.GroupBox1.Controls.Add(Me.lblConfirmPassword)
        Me.GroupBox1.Controls.Add(Me.lblPassword)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(300, 112)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Password"
        '
        'ctxtConfirmPassword
        '
        Me.ctxtConfirmPassword.Location = New System.Drawing.Point(171, 74)
        Me.ctxtConfirmPassword.Name = "ctxtConfirmPassword"
        Me.ctxtConfirmPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.ctxtConfirmPassword.Size = New System.Drawing.Size(96, 21)
        Me.ctxtConfirmPassword.TabIndex = 2
        Me.ctxtConfirmPassword.Tag = Nothing
        '
        'ctxtPassword
        '
        Me.ctxtPassword.Location = New System.Drawing.Point(171, 51)
        Me.ctxtPassword.Name = "ctxtPassword"
        Me.ctxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.ctxtPassword.Size = New System.Drawing.Size(96, 21)
        Me.ctxtPassword.TabIndex = 1
        Me.ctxtPassword.Tag = Nothing
        '
        'chkUsePassword
        '
        Me.chkUsePassword.CausesValidation = False
        Me.chkUsePassword.EnterMoveNextControl = True
        Me.chkUsePassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkUsePassword.Location = New System.Drawing.Point(10, 20)
        Me.chkUsePassword.Name = "chkUsePassword"
        Me.chkUsePassword.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chkUsePassword.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkUsePassword.Properties.Appearance.Options.UseBackColor = True
        Me.chkUsePassword.Properties.Appearance.Options.UseForeColor = True
        Me.chkUsePassword.Properties.Appearance.Options.UseTextOptions = True
        Me.chkUsePassword.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkUsePassword.Properties.AutoWidth = True
        Me.chkUsePassword.Properties.Caption = "Use password"
        Me.chkUsePassword.Properties.FullFocusRect = True
        Me.chkUsePassword.Size = New System.Drawing.Size(89, 19)
        Me.chkUsePassword.TabIndex = 0
        '
        'lblConfirmPassword
        '
        Me.lblConfirmPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblConfirmPassword.CausesValidation = False
        Me.lblConfirmPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblConfirmPassword.Location = New System.Drawing.Point(23, 75)
        Me.lblConfirmPassword.Name = "lblConfirmPassword"
        Me.lblConfirmPassword.Size = New System.Drawing.Size(148, 18)
        Me.lblConfirmPassword.TabIndex = 4
        Me.lblConfirmPassword.Text = "Confirm password:"
        Me.lblConfirmPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPassword
        '
        Me.lblPassword.BackColor = System.Drawing.Color.Transparent
        Me.lblPassword.CausesValidation = False
        Me.lblPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPassword.Location = New System.Drawing.Point(23, 52)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(149, 18)
        Me.lblPassword.TabIndex = 3
        Me.lblPassword.Text = "Password:"
        Me.lblPassword.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.optShowReversedTrue)
        Me.GroupBox5.Controls.Add(Me.optShowReversedFalse)
        Me.GroupBox5.Location = New System.Drawing.Point(317, 66)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(300, 54)
        Me.GroupBox5.TabIndex = 7
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Reversed transactions"
        '
        'optShowReversedTrue
        '
        Me.optShowReversedTrue.BackColor = System.Drawing.Color.Transparent
        Me.optShowReversedTrue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optShowReversedTrue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optShowReversedTrue.Location = New System.Drawing.Point(10, 20)
        Me.optShowReversedTrue.Name = "optShowReversedTrue"
        Me.optShowReversedTrue.Size = New System.Drawing.Size(104, 24)
        Me.optShowReversedTrue.TabIndex = 0
        Me.optShowReversedTrue.Text = "Show"
        Me.optShowReversedTrue.UseVisualStyleBackColor = False
        '
        'optShowReversedFalse
        '
        Me.optShowReversedFalse.BackColor = System.Drawing.Color.Transparent
        Me.optShowReversedFalse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optShowReversedFalse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optShowReversedFalse.Location = New System.Drawing.Point(120, 20)
        Me.optShowReversedFalse.Name = "optShowReversedFalse"
        Me.optShowReversedFalse.Size = New System.Drawing.Size(104, 24)
        Me.optShowReversedFalse.TabIndex = 1
        Me.optShowReversedFalse.Text = "Hide"
        Me.optShowReversedFalse.UseVisualStyleBackColor = False
        '
        'grpGSTPSTOverride
        '
        Me.grpGSTPSTOverride.BackColor = System.Drawing.Color.Transparent
        Me.grpGSTPSTOverride.Controls.Add(Me.optSubtractGSTFromTotalFalse)
        Me.grpGSTPSTOverride.Controls.Add(Me.optSubtractGSTFromTotalTrue)
        Me.grpGSTPSTOverride.Location = New System.Drawing.Point(8, 126)
        Me.grpGSTPSTOverride.Name = "grpGSTPSTOverride"
        Me.grpGSTPSTOverride.Size = New System.Drawing.Size(300, 54)
        Me.grpGSTPSTOverride.TabIndex = 1
        Me.grpGSTPSTOverride.TabStop = False
        Me.grpGSTPSTOverride.Text = "!!GST/HST/PST override!!"
        '
        'optSubtractGSTFromTotalFalse
        '
        Me.optSubtractGSTFromTotalFalse.BackColor = System.Drawing.SystemColors.Control
        Me.optSubtractGSTFromTotalFalse.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optSubtractGSTFromTotalFalse.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSubtractGSTFromTotalFalse.Location = New System.Drawing.Point(10, 20)
        Me.optSubtractGSTFromTotalFalse.Name = "optSubtractGSTFromTotalFalse"
        Me.optSubtractGSTFromTotalFalse.Size = New System.Drawing.Size(104, 24)
        Me.optSubtractGSTFromTotalFalse.TabIndex = 0
        Me.optSubtractGSTFromTotalFalse.Text = "Add"
        Me.optSubtractGSTFromTotalFalse.UseVisualStyleBackColor = False
        '
        'optSubtractGSTFromTotalTrue
        '
        Me.optSubtractGSTFromTotalTrue.BackColor = System.Drawing.SystemColors.Control
        Me.optSubtractGSTFromTotalTrue.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optSubtractGSTFromTotalTrue.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSubtractGSTFromTotalTrue.Location = New System.Drawing.Point(114, 20)
        Me.optSubtractGSTFromTotalTrue.Name = "optSubtractGSTFromTotalTrue"
        Me.optSubtractGSTFromTotalTrue.Size = New System.Drawing.Size(104, 24)
        Me.optSubtractGSTFromTotalTrue.TabIndex = 1
        Me.optSubtractGSTFromTotalTrue.Text = "Subtract"
        Me.optSubtractGSTFromTotalTrue.UseVisualStyleBackColor = False
        '
        'grpBackupReminder
        '
        Me.grpBackupReminder.BackColor = System.Drawing.Color.Transparent
        Me.grpBackupReminder.Controls.Add(Me.lblBackupReminderDay1)
        Me.grpBackupReminder.Controls.Add(Me.lblBackupReminderDay2)
        Me.grpBackupReminder.Controls.Add(Me.ctxtBackupReminderDays)
        Me.grpBackupReminder.Location = New System.Drawing.Point(317, 8)
        Me.grpBackupReminder.Name = "grpBackupReminder"
        Me.grpBackupReminder.Size = New System.Drawing.Size(300, 53)
        Me.grpBackupReminder.TabIndex = 6
        Me.grpBackupReminder.TabStop = False
        Me.grpBackupReminder.Text = "Back up reminder"
        '
        'lblBackupReminderDay1
        '
        Me.lblBackupReminderDay1.BackColor = System.Drawing.Color.Transparent
        Me.lblBackupReminderDay1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBackupReminderDay1.Location = New System.Drawing.Point(10, 20)
        Me.lblBackupReminderDay1.Name = "lblBackupReminderDay1"
        Me.lblBackupReminderDay1.Size = New System.Drawing.Size(137, 18)
        Me.lblBackupReminderDay1.TabIndex = 4
        Me.lblBackupReminderDay1.Text = "Display warning after:"
        Me.lblBackupReminderDay1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBackupReminderDay2
        '
        Me.lblBackupReminderDay2.BackColor = System.Drawing.Color.Transparent
        Me.lblBackupReminderDay2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBackupReminderDay2.Location = New System.Drawing.Point(205, 20)
        Me.lblBackupReminderDay2.Name = "lblBackupReminderDay2"
        Me.lblBackupReminderDay2.Size = New System.Drawing.Size(42, 18)
        Me.lblBackupReminderDay2.TabIndex = 2
        Me.lblBackupReminderDay2.Text = "days "
        Me.lblBackupReminderDay2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtBackupReminderDays
        '
        Me.ctxtBackupReminderDays.Location = New System.Drawing.Point(158, 19)
        Me.ctxtBackupReminderDays.Name = "ctxtBackupReminderDays"
        Me.ctxtBackupReminderDays.Size = New System.Drawing.Size(40, 21)
        Me.ctxtBackupReminderDays.TabIndex = 1
        Me.ctxtBackupReminderDays.Tag = Nothing
        '
        'grpReference
        '
        Me.grpReference.BackColor = System.Drawing.Color.Transparent
        Me.grpReference.Controls.Add(Me.chkEnableDocUsedWarning)
        Me.grpReference.Location = New System.Drawing.Point(317, 126)
        Me.grpReference.Name = "grpReference"
        Me.grpReference.Size = New System.Drawing.Size(300, 54)
        Me.grpReference.TabIndex = 8
        Me.grpReference.TabStop = False
        Me.grpReference.Text = "Reference numbers"
        '
        'chkEnableDocUsedWarning
        '
        Me.chkEnableDocUsedWarning.EnterMoveNextControl = True
        Me.chkEnableDocUsedWarning.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkEnableDocUsedWarning.Location = New System.Drawing.Point(10, 20)
        Me.chkEnableDocUsedWarning.Name = "chkEnableDocUsedWarning"
        Me.chkEnableDocUsedWarning.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chkEnableDocUsedWarning.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkEnableDocUsedWarning.Properties.Appearance.Options.UseBackColor = True
        Me.chkEnableDocUsedWarning.Properties.Appearance.Options.UseForeColor = True
        Me.chkEnableDocUsedWarning.Properties.Appearance.Options.UseTextOptions = True
        Me.chkEnableDocUsedWarning.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkEnableDocUsedWarning.Properties.AutoWidth = True
        Me.chkEnableDocUsedWarning.Properties.Caption = "Warn if previously used"
        Me.chkEnableDocUsedWarning.Properties.FullFocusRect = True
        Me.chkEnableDocUsedWarning.Size = New System.Drawing.Size(135, 19)
        Me.chkEnableDocUsedWarning.TabIndex = 0
        '
        'GroupBox19
        '
        Me.GroupBox19.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox19.CausesValidation = False
        Me.GroupBox19.Controls.Add(Me.chkShowNextTransactionNumber)
        Me.GroupBox19.Location = New System.Drawing.Point(11, 186)
        Me.GroupBox19.Name = "GroupBox19"
        Me.GroupBox19.Size = New System.Drawing.Size(297, 54)
        Me.GroupBox19.TabIndex = 4
        Me.GroupBox19.TabStop = False
        Me.GroupBox19.Text = "Audit #"
        '
        'chkShowNextTransactionNumber
        '
        Me.chkShowNextTransactionNumber.CausesValidation = False
        Me.chkShowNextTransactionNumber.EnterMoveNextControl = True
        Me.chkShowNextTransactionNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowNextTransactionNumber.Location = New System.Drawing.Point(10, 23)
        Me.chkShowNextTransactionNumber.Name = "chkShowNextTransactionNumber"
        Me.chkShowNextTransactionNumber.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chkShowNextTransactionNumber.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowNextTransactionNumber.Properties.Appearance.Options.UseBackColor = True
        Me.chkShowNextTransactionNumber.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowNextTransactionNumber.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowNextTransactionNumber.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowNextTransactionNumber.Properties.AutoWidth = True
        Me.chkShowNextTransactionNumber.Properties.Caption = "Show next audit #"
        Me.chkShowNextTransactionNumber.Properties.FullFocusRect = True
        Me.chkShowNextTransactionNumber.Size = New System.Drawing.Size(111, 19)
        Me.chkShowNextTransactionNumber.TabIndex = 0
        '
        'GroupBox20
        '
        Me.GroupBox20.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox20.Controls.Add(Me.chkShowStartupScreen)
        Me.GroupBox20.Location = New System.Drawing.Point(317, 247)
        Me.GroupBox20.Name = "GroupBox20"
        Me.GroupBox20.Size = New System.Drawing.Size(300, 54)
        Me.GroupBox20.TabIndex = 10
        Me.GroupBox20.TabStop = False
        Me.GroupBox20.Text = "AgExpert Analyst Dashboard"
        '
        'chkShowStartupScreen
        '
        Me.chkShowStartupScreen.EnterMoveNextControl = True
        Me.chkShowStartupScreen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowStartupScreen.Location = New System.Drawing.Point(10, 22)
        Me.chkShowStartupScreen.Name = "chkShowStartupScreen"
        Me.chkShowStartupScreen.Properties.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.chkShowStartupScreen.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowStartupScreen.Properties.Appearance.Options.UseBackColor = True
        Me.chkShowStartupScreen.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowStartupScreen.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowStartupScreen.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowStartupScreen.Properties.AutoWidth = True
        Me.chkShowStartupScreen.Properties.Caption = "Show on startup"
        Me.chkShowStartupScreen.Properties.FullFocusRect = True
        Me.chkShowStartupScreen.Size = New System.Drawing.Size(101, 19)
        Me.chkShowStartupScreen.TabIndex = 0
        '
        'GroupBox17
        '
        Me.GroupBox17.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox17.Controls.Add(Me.cboCaisProvince)
        Me.GroupBox17.Location = New System.Drawing.Point(317, 307)
        Me.GroupBox17.Name = "GroupBox17"
        Me.GroupBox17.Size = New System.Drawing.Size(300, 54)
        Me.GroupBox17.TabIndex = 11
        Me.GroupBox17.TabStop = False
        Me.GroupBox17.Text = "AgriStability province"
        '
        'cboCaisProvince
        '
        Me.cboCaisProvince.Location = New System.Drawing.Point(10, 20)
        Me.cboCaisProvince.Name = "cboCaisProvince"
        Me.cboCaisProvince.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCaisProvince.Size = New System.Drawing.Size(184, 20)
        Me.cboCaisProvince.TabIndex = 0
        '
        'chkStatementPrintCoName
        '
        Me.chkStatementPrintCoName.EnterMoveNextControl = True
        Me.chkStatementPrintCoName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkStatementPrintCoName.Location = New System.Drawing.Point(8, 147)
        Me.chkStatementPrintCoName.Name = "chkStatementPrintCoName"
        Me.chkStatementPrintCoName.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkStatementPrintCoName.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkStatementPrintCoName.Properties.Appearance.Options.UseBackColor = True
        Me.chkStatementPrintCoName.Properties.Appearance.Options.UseForeColor = True
        Me.chkStatementPrintCoName.Properties.Appearance.Options.UseTextOptions = True
        Me.chkStatementPrintCoName.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkStatementPrintCoName.Properties.AutoWidth = True
        Me.chkStatementPrintCoName.Properties.Caption = "Print your business name on the statement"
        Me.chkStatementPrintCoName.Properties.FullFocusRect = True
        Me.chkStatementPrintCoName.Size = New System.Drawing.Size(228, 19)
        Me.chkStatementPrintCoName.TabIndex = 24
        '
        'ctxtStatementCopiesToPrint
        '
        Me.ctxtStatementCopiesToPrint.Location = New System.Drawing.Point(499, 142)
        Me.ctxtStatementCopiesToPrint.Name = "ctxtStatementCopiesToPrint"
        Me.ctxtStatementCopiesToPrint.Size = New System.Drawing.Size(48, 21)
        Me.ctxtStatementCopiesToPrint.TabIndex = 25
        Me.ctxtStatementCopiesToPrint.Tag = Nothing
        '
        'pnlStatementMessage
        '
        Me.pnlStatementMessage.BackColor = System.Drawing.Color.White
        Me.pnlStatementMessage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pnlStatementMessage.Controls.Add(Me.ctxtStatementMessage3)
        Me.pnlStatementMessage.Controls.Add(Me.ctxtStatementMessage2)
        Me.pnlStatementMessage.Controls.Add(Me.ctxtStatementMessage1)
        Me.pnlStatementMessage.Location = New System.Drawing.Point(8, 195)
        Me.pnlStatementMessage.Name = "pnlStatementMessage"
        Me.pnlStatementMessage.Size = New System.Drawing.Size(544, 56)
        Me.pnlStatementMessage.TabIndex = 31
        '
        'ctxtStatementMessage3
        '
        Me.ctxtStatementMessage3.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ctxtStatementMessage3.Location = New System.Drawing.Point(3, 34)
        Me.ctxtStatementMessage3.Name = "ctxtStatementMessage3"
        Me.ctxtStatementMessage3.Size = New System.Drawing.Size(533, 14)
        Me.ctxtStatementMessage3.TabIndex = 23
        Me.ctxtStatementMessage3.Tag = Nothing
        '
        'ctxtStatementMessage2
        '
        Me.ctxtStatementMessage2.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ctxtStatementMessage2.Location = New System.Drawing.Point(3, 18)
        Me.ctxtStatementMessage2.Name = "ctxtStatementMessage2"
        Me.ctxtStatementMessage2.Size = New System.Drawing.Size(533, 14)
        Me.ctxtStatementMessage2.TabIndex = 22
        Me.ctxtStatementMessage2.Tag = Nothing
        '
        'ctxtStatementMessage1
        '
        Me.ctxtStatementMessage1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ctxtStatementMessage1.Location = New System.Drawing.Point(3, 1)
        Me.ctxtStatementMessage1.Name = "ctxtStatementMessage1"
        Me.ctxtStatementMessage1.Size = New System.Drawing.Size(533, 14)
        Me.ctxtStatementMessage1.TabIndex = 21
        Me.ctxtStatementMessage1.Tag = Nothing
        '
        'chkStatementPrintMessage
        '
        Me.chkStatementPrintMessage.EnterMoveNextControl = True
        Me.chkStatementPrintMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkStatementPrintMessage.Location = New System.Drawing.Point(8, 171)
        Me.chkStatementPrintMessage.Name = "chkStatementPrintMessage"
        Me.chkStatementPrintMessage.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkStatementPrintMessage.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkStatementPrintMessage.Properties.Appearance.Options.UseBackColor = True
        Me.chkStatementPrintMessage.Properties.Appearance.Options.UseForeColor = True
        Me.chkStatementPrintMessage.Properties.Appearance.Options.UseTextOptions = True
        Me.chkStatementPrintMessage.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkStatementPrintMessage.Properties.AutoWidth = True
        Me.chkStatementPrintMessage.Properties.Caption = "Message"
        Me.chkStatementPrintMessage.Properties.FullFocusRect = True
        Me.chkStatementPrintMessage.Size = New System.Drawing.Size(64, 19)
        Me.chkStatementPrintMessage.TabIndex = 26
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox13.Controls.Add(Me.Label15)
        Me.GroupBox13.Controls.Add(Me.cboStatementPrinterName)
        Me.GroupBox13.Location = New System.Drawing.Point(312, 8)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(297, 120)
        Me.GroupBox13.TabIndex = 22
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Printer"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(16, 24)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(272, 20)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "Select printer:"
        '
        'cboStatementPrinterName
        '
        Me.cboStatementPrinterName.Location = New System.Drawing.Point(16, 47)
        Me.cboStatementPrinterName.Name = "cboStatementPrinterName"
        Me.cboStatementPrinterName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatementPrinterName.Size = New System.Drawing.Size(272, 20)
        Me.cboStatementPrinterName.TabIndex = 0
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox14.Controls.Add(Me.optStatementFormUsedUniversalSheet)
        Me.GroupBox14.Controls.Add(Me.optStatementFormUsedBlank)
        Me.GroupBox14.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(296, 120)
        Me.GroupBox14.TabIndex = 21
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Type of statement"
        '
        'optStatementFormUsedUniversalSheet
        '
        Me.optStatementFormUsedUniversalSheet.BackColor = System.Drawing.Color.Transparent
        Me.optStatementFormUsedUniversalSheet.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optStatementFormUsedUniversalSheet.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optStatementFormUsedUniversalSheet.Location = New System.Drawing.Point(16, 48)
        Me.optStatementFormUsedUniversalSheet.Name = "optStatementFormUsedUniversalSheet"
        Me.optStatementFormUsedUniversalSheet.Size = New System.Drawing.Size(264, 24)
        Me.optStatementFormUsedUniversalSheet.TabIndex = 1
        Me.optStatementFormUsedUniversalSheet.Text = "Universal - sheet feed"
        Me.optStatementFormUsedUniversalSheet.UseVisualStyleBackColor = False
        '
        'optStatementFormUsedBlank
        '
        Me.optStatementFormUsedBlank.BackColor = System.Drawing.Color.Transparent
        Me.optStatementFormUsedBlank.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.optStatementFormUsedBlank.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optStatementFormUsedBlank.Location = New System.Drawing.Point(16, 24)
        Me.optStatementFormUsedBlank.Name = "optStatementFormUsedBlank"
        Me.optStatementFormUsedBlank.Size = New System.Drawing.Size(264, 24)
        Me.optStatementFormUsedBlank.TabIndex = 0
        Me.optStatementFormUsedBlank.Text = "Blank - sheet feed"
        Me.optStatementFormUsedBlank.UseVisualStyleBackColor = False
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(372, 147)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(128, 18)
        Me.Label14.TabIndex = 28
        Me.Label14.Text = "Copies:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnInvoiceTemplateBrowse
        '
        Me.btnInvoiceTemplateBrowse.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnInvoiceTemplateBrowse.Appearance.Options.UseForeColor = True
        Me.btnInvoiceTemplateBrowse.Image = CType(resources.GetObject("btnInvoiceTemplateBrowse.Image"), System.Drawing.Image)
        Me.btnInvoiceTemplateBrowse.Location = New System.Drawing.Point(11, 162)
        Me.btnInvoiceTemplateBrowse.Name = "btnInvoiceTemplateBrowse"
        Me.btnInvoiceTemplateBrowse.Size = New System.Drawing.Size(25, 23)
        Me.btnInvoiceTemplateBrowse.TabIndex = 0
        '
        'picInvoiceTemplate
        '
        Me.picInvoiceTemplate.agxImage = Nothing
        Me.picInvoiceTemplate.BackColor = System.Drawing.Color.Transparent
        Me.picInvoiceTemplate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picInvoiceTemplate.Location = New System.Drawing.Point(11, 28)
        Me.picInvoiceTemplate.Name = "picInvoiceTemplate"
        Me.picInvoiceTemplate.Size = New System.Drawing.Size(100, 129)
        Me.picInvoiceTemplate.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picInvoiceTemplate.TabIndex = 30
        Me.picInvoiceTemplate.TabStop = False
        '
        'lblInvoiceTemplate
        '
        Me.lblInvoiceTemplate.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblInvoiceTemplate.agxText = "!!Template!!"
        Me.lblInvoiceTemplate.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceTemplate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblInvoiceTemplate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblInvoiceTemplate.Location = New System.Drawing.Point(8, 8)
        Me.lblInvoiceTemplate.Name = "lblInvoiceTemplate"
        Me.lblInvoiceTemplate.Size = New System.Drawing.Size(116, 17)
        Me.lblInvoiceTemplate.TabIndex = 27
        Me.lblInvoiceTemplate.Text = "!!Template!!"
        '
        'lblInvoiceTerms2
        '
        Me.lblInvoiceTerms2.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceTerms2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvoiceTerms2.Location = New System.Drawing.Point(8, 395)
        Me.lblInvoiceTerms2.Name = "lblInvoiceTerms2"
        Me.lblInvoiceTerms2.Size = New System.Drawing.Size(169, 18)
        Me.lblInvoiceTerms2.TabIndex = 26
        Me.lblInvoiceTerms2.Text = "!!Terms line 2:!!"
        Me.lblInvoiceTerms2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvoiceTerms2
        '
        Me.txtInvoiceTerms2.agxMaxLength = 100
        Me.txtInvoiceTerms2.AutoSize = False
        Me.txtInvoiceTerms2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtInvoiceTerms2.Location = New System.Drawing.Point(182, 393)
        Me.txtInvoiceTerms2.MaxLength = 100
        Me.txtInvoiceTerms2.Name = "txtInvoiceTerms2"
        Me.txtInvoiceTerms2.Size = New System.Drawing.Size(421, 20)
        Me.txtInvoiceTerms2.TabIndex = 14
        Me.txtInvoiceTerms2.Tag = Nothing
        Me.txtInvoiceTerms2.TextDetached = True
        '
        'lblInvoiceTerms1
        '
        Me.lblInvoiceTerms1.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceTerms1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvoiceTerms1.Location = New System.Drawing.Point(8, 369)
        Me.lblInvoiceTerms1.Name = "lblInvoiceTerms1"
        Me.lblInvoiceTerms1.Size = New System.Drawing.Size(169, 18)
        Me.lblInvoiceTerms1.TabIndex = 24
        Me.lblInvoiceTerms1.Text = "!!Terms line 1:!!"
        Me.lblInvoiceTerms1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvoiceTerms1
        '
        Me.txtInvoiceTerms1.agxMaxLength = 100
        Me.txtInvoiceTerms1.AutoSize = False
        Me.txtInvoiceTerms1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtInvoiceTerms1.Location = New System.Drawing.Point(182, 367)
        Me.txtInvoiceTerms1.MaxLength = 100
        Me.txtInvoiceTerms1.Name = "txtInvoiceTerms1"
        Me.txtInvoiceTerms1.Size = New System.Drawing.Size(421, 20)
        Me.txtInvoiceTerms1.TabIndex = 13
        Me.txtInvoiceTerms1.Tag = Nothing
        Me.txtInvoiceTerms1.TextDetached = True
        '
        'lblInvoiceGreeting
        '
        Me.lblInvoiceGreeting.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceGreeting.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvoiceGreeting.Location = New System.Drawing.Point(8, 343)
        Me.lblInvoiceGreeting.Name = "lblInvoiceGreeting"
        Me.lblInvoiceGreeting.Size = New System.Drawing.Size(169, 18)
        Me.lblInvoiceGreeting.TabIndex = 22
        Me.lblInvoiceGreeting.Text = "!!Thank you message:!!"
        Me.lblInvoiceGreeting.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtInvoiceGreeting
        '
        Me.txtInvoiceGreeting.agxMaxLength = 100
        Me.txtInvoiceGreeting.AutoSize = False
        Me.txtInvoiceGreeting.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtInvoiceGreeting.Location = New System.Drawing.Point(182, 341)
        Me.txtInvoiceGreeting.MaxLength = 100
        Me.txtInvoiceGreeting.Name = "txtInvoiceGreeting"
        Me.txtInvoiceGreeting.Size = New System.Drawing.Size(421, 20)
        Me.txtInvoiceGreeting.TabIndex = 12
        Me.txtInvoiceGreeting.Tag = Nothing
        Me.txtInvoiceGreeting.TextDetached = True
        Me.txtInvoiceGreeting.Value = ""
        '
        'lblInvoiceColour
        '
        Me.lblInvoiceColour.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceColour.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvoiceColour.Location = New System.Drawing.Point(8, 277)
        Me.lblInvoiceColour.Name = "lblInvoiceColour"
        Me.lblInvoiceColour.Size = New System.Drawing.Size(169, 20)
        Me.lblInvoiceColour.TabIndex = 20
        Me.lblInvoiceColour.Text = "!!Colour:!!"
        Me.lblInvoiceColour.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblInvoiceFont
        '
        Me.lblInvoiceFont.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceFont.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvoiceFont.Location = New System.Drawing.Point(8, 249)
        Me.lblInvoiceFont.Name = "lblInvoiceFont"
        Me.lblInvoiceFont.Size = New System.Drawing.Size(169, 20)
        Me.lblInvoiceFont.TabIndex = 19
        Me.lblInvoiceFont.Text = "!!Font:!!"
        Me.lblInvoiceFont.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'colInvoiceColour
        '
        Me.colInvoiceColour.AEValue = 0
        Me.colInvoiceColour.EditValue = System.Drawing.Color.Empty
        Me.colInvoiceColour.Location = New System.Drawing.Point(182, 276)
        Me.colInvoiceColour.Name = "colInvoiceColour"
        Me.colInvoiceColour.Properties.AutoHeight = False
        Me.colInvoiceColour.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.colInvoiceColour.Size = New System.Drawing.Size(168, 20)
        Me.colInvoiceColour.TabIndex = 7
        '
        'fntInvoiceFont
        '
        Me.fntInvoiceFont.AEValue = Nothing
        Me.fntInvoiceFont.Location = New System.Drawing.Point(182, 249)
        Me.fntInvoiceFont.Name = "fntInvoiceFont"
        Me.fntInvoiceFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.fntInvoiceFont.Size = New System.Drawing.Size(168, 20)
        Me.fntInvoiceFont.TabIndex = 4
        '
        'cboInvoiceDateFormat
        '
        Me.cboInvoiceDateFormat.Location = New System.Drawing.Point(182, 302)
        Me.cboInvoiceDateFormat.Name = "cboInvoiceDateFormat"
        Me.cboInvoiceDateFormat.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInvoiceDateFormat.Size = New System.Drawing.Size(145, 20)
        Me.cboInvoiceDateFormat.TabIndex = 10
        '
        'cboInvoicePrinterName
        '
        Me.cboInvoicePrinterName.Location = New System.Drawing.Point(182, 212)
        Me.cboInvoicePrinterName.Name = "cboInvoicePrinterName"
        Me.cboInvoicePrinterName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboInvoicePrinterName.Size = New System.Drawing.Size(265, 20)
        Me.cboInvoicePrinterName.TabIndex = 3
        '
        'ctxtInvoiceNextNumber
        '
        Me.ctxtInvoiceNextNumber.Location = New System.Drawing.Point(549, 277)
        Me.ctxtInvoiceNextNumber.Name = "ctxtInvoiceNextNumber"
        Me.ctxtInvoiceNextNumber.Size = New System.Drawing.Size(56, 21)
        Me.ctxtInvoiceNextNumber.TabIndex = 9
        Me.ctxtInvoiceNextNumber.Tag = Nothing
        '
        'lblInvoicePrinterName
        '
        Me.lblInvoicePrinterName.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoicePrinterName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvoicePrinterName.Location = New System.Drawing.Point(8, 211)
        Me.lblInvoicePrinterName.Name = "lblInvoicePrinterName"
        Me.lblInvoicePrinterName.Size = New System.Drawing.Size(169, 20)
        Me.lblInvoicePrinterName.TabIndex = 0
        Me.lblInvoicePrinterName.Text = "!!Printer:!!"
        Me.lblInvoicePrinterName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtInvoiceCopiesToPrint
        '
        Me.ctxtInvoiceCopiesToPrint.Location = New System.Drawing.Point(549, 250)
        Me.ctxtInvoiceCopiesToPrint.Name = "ctxtInvoiceCopiesToPrint"
        Me.ctxtInvoiceCopiesToPrint.Size = New System.Drawing.Size(56, 21)
        Me.ctxtInvoiceCopiesToPrint.TabIndex = 6
        Me.ctxtInvoiceCopiesToPrint.Tag = Nothing
        '
        'chkInvoiceShowUnitPrice
        '
        Me.chkInvoiceShowUnitPrice.EnterMoveNextControl = True
        Me.chkInvoiceShowUnitPrice.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkInvoiceShowUnitPrice.Location = New System.Drawing.Point(376, 306)
        Me.chkInvoiceShowUnitPrice.Name = "chkInvoiceShowUnitPrice"
        Me.chkInvoiceShowUnitPrice.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkInvoiceShowUnitPrice.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkInvoiceShowUnitPrice.Properties.Appearance.Options.UseBackColor = True
        Me.chkInvoiceShowUnitPrice.Properties.Appearance.Options.UseForeColor = True
        Me.chkInvoiceShowUnitPrice.Properties.Appearance.Options.UseTextOptions = True
        Me.chkInvoiceShowUnitPrice.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkInvoiceShowUnitPrice.Properties.AutoWidth = True
        Me.chkInvoiceShowUnitPrice.Properties.Caption = "!!Print unit price!!"
        Me.chkInvoiceShowUnitPrice.Properties.FullFocusRect = True
        Me.chkInvoiceShowUnitPrice.Size = New System.Drawing.Size(107, 19)
        Me.chkInvoiceShowUnitPrice.TabIndex = 11
        '
        'lblInvoiceCopies
        '
        Me.lblInvoiceCopies.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceCopies.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInvoiceCopies.Location = New System.Drawing.Point(375, 251)
        Me.lblInvoiceCopies.Name = "lblInvoiceCopies"
        Me.lblInvoiceCopies.Size = New System.Drawing.Size(169, 16)
        Me.lblInvoiceCopies.TabIndex = 5
        Me.lblInvoiceCopies.Text = "!!Copies:!!"
        Me.lblInvoiceCopies.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblinvoiceDateFormat
        '
        Me.lblinvoiceDateFormat.Location = New System.Drawing.Point(8, 305)
        Me.lblinvoiceDateFormat.Name = "lblinvoiceDateFormat"
        Me.lblinvoiceDateFormat.Size = New System.Drawing.Size(169, 20)
        Me.lblinvoiceDateFormat.TabIndex = 3
        Me.lblinvoiceDateFormat.Text = "!!Date format:!!"
        Me.lblinvoiceDateFormat.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnInvoiceLogoClear
        '
        Me.btnInvoiceLogoClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnInvoiceLogoClear.Appearance.Options.UseForeColor = True
        Me.btnInvoiceLogoClear.Image = CType(resources.GetObject("btnInvoiceLogoClear.Image"), System.Drawing.Image)
        Me.btnInvoiceLogoClear.Location = New System.Drawing.Point(156, 162)
        Me.btnInvoiceLogoClear.Name = "btnInvoiceLogoClear"
        Me.btnInvoiceLogoClear.Size = New System.Drawing.Size(25, 23)
        Me.btnInvoiceLogoClear.TabIndex = 2
        '
        'lblNextInvoiceNumber
        '
        Me.lblNextInvoiceNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblNextInvoiceNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNextInvoiceNumber.Location = New System.Drawing.Point(375, 277)
        Me.lblNextInvoiceNumber.Name = "lblNextInvoiceNumber"
        Me.lblNextInvoiceNumber.Size = New System.Drawing.Size(169, 18)
        Me.lblNextInvoiceNumber.TabIndex = 8
        Me.lblNextInvoiceNumber.Text = "!!Next invoice number:!!"
        Me.lblNextInvoiceNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnInvoiceLogoBrowse
        '
        Me.btnInvoiceLogoBrowse.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnInvoiceLogoBrowse.Appearance.Options.UseForeColor = True
        Me.btnInvoiceLogoBrowse.Image = CType(resources.GetObject("btnInvoiceLogoBrowse.Image"), System.Drawing.Image)
        Me.btnInvoiceLogoBrowse.Location = New System.Drawing.Point(129, 162)
        Me.btnInvoiceLogoBrowse.Name = "btnInvoiceLogoBrowse"
        Me.btnInvoiceLogoBrowse.Size = New System.Drawing.Size(25, 23)
        Me.btnInvoiceLogoBrowse.TabIndex = 1
        '
        'picInvoiceLogo
        '
        Me.picInvoiceLogo.agxImage = Nothing
        Me.picInvoiceLogo.BackColor = System.Drawing.Color.Transparent
        Me.picInvoiceLogo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picInvoiceLogo.Location = New System.Drawing.Point(129, 28)
        Me.picInvoiceLogo.Name = "picInvoiceLogo"
        Me.picInvoiceLogo.Size = New System.Drawing.Size(221, 129)
        Me.picInvoiceLogo.TabIndex = 13
        Me.picInvoiceLogo.TabStop = False
        '
        'lblInvoiceLogoLabel
        '
        Me.lblInvoiceLogoLabel.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblInvoiceLogoLabel.agxText = "!!Logo!!"
        Me.lblInvoiceLogoLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblInvoiceLogoLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblInvoiceLogoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblInvoiceLogoLabel.Location = New System.Drawing.Point(126, 8)
        Me.lblInvoiceLogoLabel.Name = "lblInvoiceLogoLabel"
        Me.lblInvoiceLogoLabel.Size = New System.Drawing.Size(133, 17)
        Me.lblInvoiceLogoLabel.TabIndex = 8
        Me.lblInvoiceLogoLabel.Text = "!!Logo!!"
        '
        'GroupBox10
        '
        Me.GroupBox10.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox10.Controls.Add(Me.chkChequePrintImmediately)
        Me.GroupBox10.Controls.Add(Me.Label8)
        Me.GroupBox10.Controls.Add(Me.cboChequePrinterName)
        Me.GroupBox10.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(602, 156)
        Me.GroupBox10.TabIndex = 0
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Printer"
        '
        'chkChequePrintImmediately
        '
        Me.chkChequePrintImmediately.EnterMoveNextControl = True
        Me.chkChequePrintImmediately.Location = New System.Drawing.Point(16, 83)
        Me.chkChequePrintImmediately.Name = "chkChequePrintImmediately"
        Me.chkChequePrintImmediately.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkChequePrintImmediately.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkChequePrintImmediately.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkChequePrintImmediately.Properties.Appearance.Options.UseBackColor = True
        Me.chkChequePrintImmediately.Properties.Appearance.Options.UseFont = True
        Me.chkChequePrintImmediately.Properties.Appearance.Options.UseForeColor = True
        Me.chkChequePrintImmediately.Properties.Appearance.Options.UseTextOptions = True
        Me.chkChequePrintImmediately.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkChequePrintImmediately.Properties.AutoWidth = True
        Me.chkChequePrintImmediately.Properties.Caption = "!!Print cheques immediately once generated"
        Me.chkChequePrintImmediately.Properties.FullFocusRect = True
        Me.chkChequePrintImmediately.Size = New System.Drawing.Size(233, 19)
        Me.chkChequePrintImmediately.TabIndex = 2
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(16, 22)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(328, 24)
        Me.Label8.TabIndex = 1
        Me.Label8.Text = "Select printer:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboChequePrinterName
        '
        Me.cboChequePrinterName.Location = New System.Drawing.Point(16, 46)
        Me.cboChequePrinterName.Name = "cboChequePrinterName"
        Me.cboChequePrinterName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboChequePrinterName.Size = New System.Drawing.Size(328, 20)
        Me.cboChequePrinterName.TabIndex = 0
        '
        'grpChequeTemplate
        '
        Me.grpChequeTemplate.BackColor = System.Drawing.Color.Transparent
        Me.grpChequeTemplate.Controls.Add(Me.lblPurchaseChequesLink)
        Me.grpChequeTemplate.Controls.Add(Me.btnChequeTemplateEdit)
        Me.grpChequeTemplate.Controls.Add(Me.btnChequeTemplateDelete)
        Me.grpChequeTemplate.Controls.Add(Me.btnChequeTemplateAdd)
        Me.grpChequeTemplate.Controls.Add(Me.lblChequeTemplateInfo)
        Me.grpChequeTemplate.Controls.Add(Me.cboChequeTemplate)
        Me.grpChequeTemplate.Location = New System.Drawing.Point(8, 175)
        Me.grpChequeTemplate.Name = "grpChequeTemplate"
        Me.grpChequeTemplate.Size = New System.Drawing.Size(602, 156)
        Me.grpChequeTemplate.TabIndex = 1
        Me.grpChequeTemplate.TabStop = False
        Me.grpChequeTemplate.Text = "Cheque designer"
        '
        'lblPurchaseChequesLink
        '
        Me.lblPurchaseChequesLink.Location = New System.Drawing.Point(8, 122)
        Me.lblPurchaseChequesLink.Name = "lblPurchaseChequesLink"
        Me.lblPurchaseChequesLink.Size = New System.Drawing.Size(470, 20)
        Me.lblPurchaseChequesLink.TabIndex = 7
        Me.lblPurchaseChequesLink.TabStop = True
        Me.lblPurchaseChequesLink.Text = "!!LinkLabel1"
        '
        'btnChequeTemplateEdit
        '
        Me.btnChequeTemplateEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnChequeTemplateEdit.Appearance.Options.UseForeColor = True
        Me.btnChequeTemplateEdit.Location = New System.Drawing.Point(484, 51)
        Me.btnChequeTemplateEdit.Name = "btnChequeTemplateEdit"
        Me.btnChequeTemplateEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnChequeTemplateEdit.TabIndex = 5
        Me.btnChequeTemplateEdit.Text = "&Edit"
        '
        'btnChequeTemplateDelete
        '
        Me.btnChequeTemplateDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnChequeTemplateDelete.Appearance.Options.UseForeColor = True
        Me.btnChequeTemplateDelete.Location = New System.Drawing.Point(484, 79)
        Me.btnChequeTemplateDelete.Name = "btnChequeTemplateDelete"
        Me.btnChequeTemplateDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnChequeTemplateDelete.TabIndex = 6
        Me.btnChequeTemplateDelete.Text = "&Delete..."
        '
        'btnChequeTemplateAdd
        '
        Me.btnChequeTemplateAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnChequeTemplateAdd.Appearance.Options.UseForeColor = True
        Me.btnChequeTemplateAdd.Location = New System.Drawing.Point(484, 23)
        Me.btnChequeTemplateAdd.Name = "btnChequeTemplateAdd"
        Me.btnChequeTemplateAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnChequeTemplateAdd.TabIndex = 4
        Me.btnChequeTemplateAdd.Text = "&Add"
        '
        'lblChequeTemplateInfo
        '
        Me.lblChequeTemplateInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblChequeTemplateInfo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChequeTemplateInfo.Location = New System.Drawing.Point(8, 24)
        Me.lblChequeTemplateInfo.Name = "lblChequeTemplateInfo"
        Me.lblChequeTemplateInfo.Size = New System.Drawing.Size(184, 78)
        Me.lblChequeTemplateInfo.TabIndex = 1
        Me.lblChequeTemplateInfo.Text = "Select a cheque template.  You can add or modify existing templates."
        '
        'cboChequeTemplate
        '
        Me.cboChequeTemplate.Location = New System.Drawing.Point(194, 24)
        Me.cboChequeTemplate.Name = "cboChequeTemplate"
        Me.cboChequeTemplate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboChequeTemplate.Size = New System.Drawing.Size(284, 20)
        Me.cboChequeTemplate.TabIndex = 3
        '
        'bizPOSCashContactID
        '
        Me.bizPOSCashContactID.AEValue = ""
        Me.bizPOSCashContactID.Location = New System.Drawing.Point(47, 286)
        Me.bizPOSCashContactID.Name = "bizPOSCashContactID"
        Me.bizPOSCashContactID.Size = New System.Drawing.Size(323, 20)
        Me.bizPOSCashContactID.TabIndex = 6
        '
        'bizPSTPayableContactID
        '
        Me.bizPSTPayableContactID.AEValue = ""
        Me.bizPSTPayableContactID.Location = New System.Drawing.Point(47, 240)
        Me.bizPSTPayableContactID.Name = "bizPSTPayableContactID"
        Me.bizPSTPayableContactID.Size = New System.Drawing.Size(323, 20)
        Me.bizPSTPayableContactID.TabIndex = 5
        '
        'bizPSTReceivableContactID
        '
        Me.bizPSTReceivableContactID.AEValue = ""
        Me.bizPSTReceivableContactID.Location = New System.Drawing.Point(47, 194)
        Me.bizPSTReceivableContactID.Name = "bizPSTReceivableContactID"
        Me.bizPSTReceivableContactID.Size = New System.Drawing.Size(323, 20)
        Me.bizPSTReceivableContactID.TabIndex = 4
        '
        'bizGSTPayableContactID
        '
        Me.bizGSTPayableContactID.AEValue = ""
        Me.bizGSTPayableContactID.Location = New System.Drawing.Point(47, 148)
        Me.bizGSTPayableContactID.Name = "bizGSTPayableContactID"
        Me.bizGSTPayableContactID.Size = New System.Drawing.Size(323, 20)
        Me.bizGSTPayableContactID.TabIndex = 3
        '
        'bizGSTReceivableContactID
        '
        Me.bizGSTReceivableContactID.AEValue = ""
        Me.bizGSTReceivableContactID.Location = New System.Drawing.Point(47, 102)
        Me.bizGSTReceivableContactID.Name = "bizGSTReceivableContactID"
        Me.bizGSTReceivableContactID.Size = New System.Drawing.Size(323, 20)
        Me.bizGSTReceivableContactID.TabIndex = 2
        '
        'bizPOSBankAccountID
        '
        Me.bizPOSBankAccountID.AEValue = ""
        Me.bizPOSBankAccountID.Location = New System.Drawing.Point(47, 332)
        Me.bizPOSBankAccountID.Name = "bizPOSBankAccountID"
        Me.bizPOSBankAccountID.Size = New System.Drawing.Size(323, 20)
        Me.bizPOSBankAccountID.TabIndex = 7
        '
        'bizChequingAccountID
        '
        Me.bizChequingAccountID.AEValue = ""
        Me.bizChequingAccountID.Location = New System.Drawing.Point(47, 56)
        Me.bizChequingAccountID.Name = "bizChequingAccountID"
        Me.bizChequingAccountID.Size = New System.Drawing.Size(323, 20)
        Me.bizChequingAccountID.TabIndex = 1
        '
        'lblPrefPSTRecvContactIDLabel
        '
        Me.lblPrefPSTRecvContactIDLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPrefPSTRecvContactIDLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPrefPSTRecvContactIDLabel.Location = New System.Drawing.Point(22, 173)
        Me.lblPrefPSTRecvContactIDLabel.Name = "lblPrefPSTRecvContactIDLabel"
        Me.lblPrefPSTRecvContactIDLabel.Size = New System.Drawing.Size(272, 18)
        Me.lblPrefPSTRecvContactIDLabel.TabIndex = 19
        Me.lblPrefPSTRecvContactIDLabel.Text = "!!PST accounts receivable card:!!"
        Me.lblPrefPSTRecvContactIDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(22, 311)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(348, 18)
        Me.Label7.TabIndex = 6
        Me.Label7.Text = "Point of Sale default bank account:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(22, 265)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(272, 18)
        Me.Label6.TabIndex = 5
        Me.Label6.Text = "Point of Sale cash customer card:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrefPSTPaybContactIDLabel
        '
        Me.lblPrefPSTPaybContactIDLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPrefPSTPaybContactIDLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPrefPSTPaybContactIDLabel.Location = New System.Drawing.Point(22, 219)
        Me.lblPrefPSTPaybContactIDLabel.Name = "lblPrefPSTPaybContactIDLabel"
        Me.lblPrefPSTPaybContactIDLabel.Size = New System.Drawing.Size(272, 18)
        Me.lblPrefPSTPaybContactIDLabel.TabIndex = 4
        Me.lblPrefPSTPaybContactIDLabel.Text = "!!PST accounts payable card:!!"
        Me.lblPrefPSTPaybContactIDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrefGSTPaybContactIDLabel
        '
        Me.lblPrefGSTPaybContactIDLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPrefGSTPaybContactIDLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPrefGSTPaybContactIDLabel.Location = New System.Drawing.Point(22, 126)
        Me.lblPrefGSTPaybContactIDLabel.Name = "lblPrefGSTPaybContactIDLabel"
        Me.lblPrefGSTPaybContactIDLabel.Size = New System.Drawing.Size(272, 19)
        Me.lblPrefGSTPaybContactIDLabel.TabIndex = 3
        Me.lblPrefGSTPaybContactIDLabel.Text = "!!GST/HST accounts payable card:!!"
        Me.lblPrefGSTPaybContactIDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPrefGSTRecvContactIDLabel
        '
        Me.lblPrefGSTRecvContactIDLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblPrefGSTRecvContactIDLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPrefGSTRecvContactIDLabel.Location = New System.Drawing.Point(22, 80)
        Me.lblPrefGSTRecvContactIDLabel.Name = "lblPrefGSTRecvContactIDLabel"
        Me.lblPrefGSTRecvContactIDLabel.Size = New System.Drawing.Size(272, 18)
        Me.lblPrefGSTRecvContactIDLabel.TabIndex = 2
        Me.lblPrefGSTRecvContactIDLabel.Text = "!!GST/HST accounts receivable card:!!"
        Me.lblPrefGSTRecvContactIDLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(22, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(272, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Chequing account:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(200, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Posting Preferences"
        '
        'btnReportFooterClear
        '
        Me.btnReportFooterClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReportFooterClear.Appearance.Options.UseForeColor = True
        Me.btnReportFooterClear.Image = CType(resources.GetObject("btnReportFooterClear.Image"), System.Drawing.Image)
        Me.btnReportFooterClear.Location = New System.Drawing.Point(350, 172)
        Me.btnReportFooterClear.Name = "btnReportFooterClear"
        Me.btnReportFooterClear.Size = New System.Drawing.Size(25, 23)
        Me.btnReportFooterClear.TabIndex = 5
        '
        'btnReportFooterEdit
        '
        Me.btnReportFooterEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReportFooterEdit.Appearance.Options.UseForeColor = True
        Me.btnReportFooterEdit.Image = CType(resources.GetObject("btnReportFooterEdit.Image"), System.Drawing.Image)
        Me.btnReportFooterEdit.Location = New System.Drawing.Point(323, 172)
        Me.btnReportFooterEdit.Name = "btnReportFooterEdit"
        Me.btnReportFooterEdit.Size = New System.Drawing.Size(25, 23)
        Me.btnReportFooterEdit.TabIndex = 4
        '
        'btnReportLogoRightClear
        '
        Me.btnReportLogoRightClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReportLogoRightClear.Appearance.Options.UseForeColor = True
        Me.btnReportLogoRightClear.Image = CType(resources.GetObject("btnReportLogoRightClear.Image"), System.Drawing.Image)
        Me.btnReportLogoRightClear.Location = New System.Drawing.Point(194, 172)
        Me.btnReportLogoRightClear.Name = "btnReportLogoRightClear"
        Me.btnReportLogoRightClear.Size = New System.Drawing.Size(25, 23)
        Me.btnReportLogoRightClear.TabIndex = 3
        '
        'btnReportLogoRightBrowse
        '
        Me.btnReportLogoRightBrowse.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReportLogoRightBrowse.Appearance.Options.UseForeColor = True
        Me.btnReportLogoRightBrowse.Image = CType(resources.GetObject("btnReportLogoRightBrowse.Image"), System.Drawing.Image)
        Me.btnReportLogoRightBrowse.Location = New System.Drawing.Point(167, 172)
        Me.btnReportLogoRightBrowse.Name = "btnReportLogoRightBrowse"
        Me.btnReportLogoRightBrowse.Size = New System.Drawing.Size(25, 23)
        Me.btnReportLogoRightBrowse.TabIndex = 2
        '
        'btnReportLogoLeftClear
        '
        Me.btnReportLogoLeftClear.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReportLogoLeftClear.Appearance.Options.UseForeColor = True
        Me.btnReportLogoLeftClear.Image = CType(resources.GetObject("btnReportLogoLeftClear.Image"), System.Drawing.Image)
        Me.btnReportLogoLeftClear.Location = New System.Drawing.Point(38, 172)
        Me.btnReportLogoLeftClear.Name = "btnReportLogoLeftClear"
        Me.btnReportLogoLeftClear.Size = New System.Drawing.Size(25, 23)
        Me.btnReportLogoLeftClear.TabIndex = 1
        '
        'btnReportLogoLeftBrowse
        '
        Me.btnReportLogoLeftBrowse.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnReportLogoLeftBrowse.Appearance.Options.UseForeColor = True
        Me.btnReportLogoLeftBrowse.Image = CType(resources.GetObject("btnReportLogoLeftBrowse.Image"), System.Drawing.Image)
        Me.btnReportLogoLeftBrowse.Location = New System.Drawing.Point(11, 172)
        Me.btnReportLogoLeftBrowse.Name = "btnReportLogoLeftBrowse"
        Me.btnReportLogoLeftBrowse.Size = New System.Drawing.Size(25, 23)
        Me.btnReportLogoLeftBrowse.TabIndex = 0
        '
        'chkPrefShowPrintDate
        '
        Me.chkPrefShowPrintDate.CausesValidation = False
        Me.chkPrefShowPrintDate.EnterMoveNextControl = True
        Me.chkPrefShowPrintDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkPrefShowPrintDate.Location = New System.Drawing.Point(11, 219)
        Me.chkPrefShowPrintDate.Name = "chkPrefShowPrintDate"
        Me.chkPrefShowPrintDate.Properties.Appearance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.chkPrefShowPrintDate.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrefShowPrintDate.Properties.Appearance.Options.UseBackColor = True
        Me.chkPrefShowPrintDate.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrefShowPrintDate.Properties.Appearance.Options.UseTextOptions = True
        Me.chkPrefShowPrintDate.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkPrefShowPrintDate.Properties.AutoWidth = True
        Me.chkPrefShowPrintDate.Properties.Caption = "Show the print date on reports"
        Me.chkPrefShowPrintDate.Properties.FullFocusRect = True
        Me.chkPrefShowPrintDate.Size = New System.Drawing.Size(170, 19)
        Me.chkPrefShowPrintDate.TabIndex = 6
        '
        'pnlReportFooterRtf
        '
        Me.pnlReportFooterRtf.BackColor = System.Drawing.Color.Transparent
        Me.pnlReportFooterRtf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlReportFooterRtf.Controls.Add(Me.rtfReportFooter)
        Me.pnlReportFooterRtf.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.pnlReportFooterRtf.Location = New System.Drawing.Point(323, 28)
        Me.pnlReportFooterRtf.Name = "pnlReportFooterRtf"
        Me.pnlReportFooterRtf.Size = New System.Drawing.Size(283, 140)
        Me.pnlReportFooterRtf.TabIndex = 6
        '
        'rtfReportFooter
        '
        Me.rtfReportFooter.agxBorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtfReportFooter.agxRtf = "{\rtf1\ansi\ansicpg1252\deff0\deflang4105{\fonttbl{\f0\fnil\fcharset0 Tahoma;}}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "\viewkind4\uc1\pard\f0\fs17\par" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "}" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.rtfReportFooter.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtfReportFooter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.rtfReportFooter.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.rtfReportFooter.Location = New System.Drawing.Point(0, 0)
        Me.rtfReportFooter.Name = "rtfReportFooter"
        Me.rtfReportFooter.Size = New System.Drawing.Size(281, 138)
        Me.rtfReportFooter.TabIndex = 0
        Me.rtfReportFooter.Text = ""
        '
        'picReportLogoRight
        '
        Me.picReportLogoRight.agxImage = Nothing
        Me.picReportLogoRight.BackColor = System.Drawing.Color.Transparent
        Me.picReportLogoRight.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picReportLogoRight.Location = New System.Drawing.Point(167, 28)
        Me.picReportLogoRight.Name = "picReportLogoRight"
        Me.picReportLogoRight.Size = New System.Drawing.Size(140, 140)
        Me.picReportLogoRight.TabIndex = 4
        Me.picReportLogoRight.TabStop = False
        '
        'picReportLogoLeft
        '
        Me.picReportLogoLeft.agxImage = Nothing
        Me.picReportLogoLeft.BackColor = System.Drawing.Color.Transparent
        Me.picReportLogoLeft.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picReportLogoLeft.Location = New System.Drawing.Point(11, 28)
        Me.picReportLogoLeft.Name = "picReportLogoLeft"
        Me.picReportLogoLeft.Size = New System.Drawing.Size(140, 140)
        Me.picReportLogoLeft.TabIndex = 3
        Me.picReportLogoLeft.TabStop = False
        '
        'lblReportFooterLabel
        '
        Me.lblReportFooterLabel.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblReportFooterLabel.agxText = "Report Footer"
        Me.lblReportFooterLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblReportFooterLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblReportFooterLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblReportFooterLabel.Location = New System.Drawing.Point(321, 8)
        Me.lblReportFooterLabel.Name = "lblReportFooterLabel"
        Me.lblReportFooterLabel.Size = New System.Drawing.Size(158, 17)
        Me.lblReportFooterLabel.TabIndex = 2
        Me.lblReportFooterLabel.Text = "Report Footer"
        '
        'lblReportLogoRightLabel
        '
        Me.lblReportLogoRightLabel.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblReportLogoRightLabel.agxText = "Right Report Logo"
        Me.lblReportLogoRightLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblReportLogoRightLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblReportLogoRightLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblReportLogoRightLabel.Location = New System.Drawing.Point(164, 8)
        Me.lblReportLogoRightLabel.Name = "lblReportLogoRightLabel"
        Me.lblReportLogoRightLabel.Size = New System.Drawing.Size(158, 17)
        Me.lblReportLogoRightLabel.TabIndex = 1
        Me.lblReportLogoRightLabel.Text = "Right Report Logo"
        '
        'lblReportLogoLeftLabel
        '
        Me.lblReportLogoLeftLabel.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblReportLogoLeftLabel.agxText = "Left Report Logo"
        Me.lblReportLogoLeftLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblReportLogoLeftLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblReportLogoLeftLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lblReportLogoLeftLabel.Location = New System.Drawing.Point(8, 8)
        Me.lblReportLogoLeftLabel.Name = "lblReportLogoLeftLabel"
        Me.lblReportLogoLeftLabel.Size = New System.Drawing.Size(158, 17)
        Me.lblReportLogoLeftLabel.TabIndex = 0
        Me.lblReportLogoLeftLabel.Text = "Left Report Logo"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(486, 468)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 1000
        Me.btnSave.Text = "&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(567, 468)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1001
        Me.btnCancel.Text = "&Cancel"
        '
        'tabMain
        '
        Me.tabMain.Location = New System.Drawing.Point(12, 12)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedTabPage = Me.tabGeneral
        Me.tabMain.ShowHeaderFocus = DevExpress.Utils.DefaultBoolean.[True]
        Me.tabMain.Size = New System.Drawing.Size(630, 447)
        Me.tabMain.TabIndex = 1002
        Me.tabMain.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.tabGeneral, Me.tabStatements, Me.tabInvoices, Me.tabCheques, Me.tabAccounts, Me.tabReports, Me.tabFeatures})
        '
        'tabGeneral
        '
        Me.tabGeneral.Controls.Add(Me.grpTips)
        Me.tabGeneral.Controls.Add(Me.GroupBox1)
        Me.tabGeneral.Controls.Add(Me.GroupBox15)
        Me.tabGeneral.Controls.Add(Me.GroupBox17)
        Me.tabGeneral.Controls.Add(Me.GroupBox20)
        Me.tabGeneral.Controls.Add(Me.GroupBox5)
        Me.tabGeneral.Controls.Add(Me.GroupBox19)
        Me.tabGeneral.Controls.Add(Me.grpGSTPSTOverride)
        Me.tabGeneral.Controls.Add(Me.grpReference)
        Me.tabGeneral.Controls.Add(Me.grpBackupReminder)
        Me.tabGeneral.Name = "tabGeneral"
        Me.tabGeneral.Size = New System.Drawing.Size(624, 419)
        Me.tabGeneral.Text = "General"
        '
        'tabStatements
        '
        Me.tabStatements.Controls.Add(Me.chkStatementPrintCoName)
        Me.tabStatements.Controls.Add(Me.GroupBox14)
        Me.tabStatements.Controls.Add(Me.ctxtStatementCopiesToPrint)
        Me.tabStatements.Controls.Add(Me.Label14)
        Me.tabStatements.Controls.Add(Me.pnlStatementMessage)
        Me.tabStatements.Controls.Add(Me.GroupBox13)
        Me.tabStatements.Controls.Add(Me.chkStatementPrintMessage)
        Me.tabStatements.Name = "tabStatements"
        Me.tabStatements.Size = New System.Drawing.Size(624, 419)
        Me.tabStatements.Text = "Statements"
        '
        'tabInvoices
        '
        Me.tabInvoices.Controls.Add(Me.btnInvoiceTemplateBrowse)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceTemplate)
        Me.tabInvoices.Controls.Add(Me.picInvoiceTemplate)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceLogoLabel)
        Me.tabInvoices.Controls.Add(Me.picInvoiceLogo)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceTerms2)
        Me.tabInvoices.Controls.Add(Me.btnInvoiceLogoBrowse)
        Me.tabInvoices.Controls.Add(Me.txtInvoiceTerms2)
        Me.tabInvoices.Controls.Add(Me.lblNextInvoiceNumber)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceTerms1)
        Me.tabInvoices.Controls.Add(Me.btnInvoiceLogoClear)
        Me.tabInvoices.Controls.Add(Me.txtInvoiceTerms1)
        Me.tabInvoices.Controls.Add(Me.lblinvoiceDateFormat)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceGreeting)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceCopies)
        Me.tabInvoices.Controls.Add(Me.txtInvoiceGreeting)
        Me.tabInvoices.Controls.Add(Me.chkInvoiceShowUnitPrice)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceColour)
        Me.tabInvoices.Controls.Add(Me.ctxtInvoiceCopiesToPrint)
        Me.tabInvoices.Controls.Add(Me.lblInvoiceFont)
        Me.tabInvoices.Controls.Add(Me.lblInvoicePrinterName)
        Me.tabInvoices.Controls.Add(Me.colInvoiceColour)
        Me.tabInvoices.Controls.Add(Me.ctxtInvoiceNextNumber)
        Me.tabInvoices.Controls.Add(Me.fntInvoiceFont)
        Me.tabInvoices.Controls.Add(Me.cboInvoicePrinterName)
        Me.tabInvoices.Controls.Add(Me.cboInvoiceDateFormat)
        Me.tabInvoices.Name = "tabInvoices"
        Me.tabInvoices.Size = New System.Drawing.Size(624, 419)
        Me.tabInvoices.Text = "Invoices"
        '
        'tabCheques
        '
        Me.tabCheques.Controls.Add(Me.GroupBox10)
        Me.tabCheques.Controls.Add(Me.grpChequeTemplate)
        Me.tabCheques.Name = "tabCheques"
        Me.tabCheques.Size = New System.Drawing.Size(624, 419)
        Me.tabCheques.Text = "Cheques"
        '
        'tabAccounts
        '
        Me.tabAccounts.Controls.Add(Me.bizPOSCashContactID)
        Me.tabAccounts.Controls.Add(Me.Label1)
        Me.tabAccounts.Controls.Add(Me.bizPSTPayableContactID)
        Me.tabAccounts.Controls.Add(Me.Label2)
        Me.tabAccounts.Controls.Add(Me.bizPSTReceivableContactID)
        Me.tabAccounts.Controls.Add(Me.lblPrefGSTRecvContactIDLabel)
        Me.tabAccounts.Controls.Add(Me.bizGSTPayableContactID)
        Me.tabAccounts.Controls.Add(Me.lblPrefGSTPaybContactIDLabel)
        Me.tabAccounts.Controls.Add(Me.bizGSTReceivableContactID)
        Me.tabAccounts.Controls.Add(Me.lblPrefPSTPaybContactIDLabel)
        Me.tabAccounts.Controls.Add(Me.bizPOSBankAccountID)
        Me.tabAccounts.Controls.Add(Me.Label6)
        Me.tabAccounts.Controls.Add(Me.bizChequingAccountID)
        Me.tabAccounts.Controls.Add(Me.Label7)
        Me.tabAccounts.Controls.Add(Me.lblPrefPSTRecvContactIDLabel)
        Me.tabAccounts.Name = "tabAccounts"
        Me.tabAccounts.Size = New System.Drawing.Size(624, 419)
        Me.tabAccounts.Text = "Accounts"
        '
        'tabReports
        '
        Me.tabReports.Controls.Add(Me.btnReportFooterClear)
        Me.tabReports.Controls.Add(Me.lblReportLogoLeftLabel)
        Me.tabReports.Controls.Add(Me.btnReportFooterEdit)
        Me.tabReports.Controls.Add(Me.lblReportLogoRightLabel)
        Me.tabReports.Controls.Add(Me.btnReportLogoRightClear)
        Me.tabReports.Controls.Add(Me.lblReportFooterLabel)
        Me.tabReports.Controls.Add(Me.btnReportLogoRightBrowse)
        Me.tabReports.Controls.Add(Me.picReportLogoLeft)
        Me.tabReports.Controls.Add(Me.btnReportLogoLeftClear)
        Me.tabReports.Controls.Add(Me.picReportLogoRight)
        Me.tabReports.Controls.Add(Me.btnReportLogoLeftBrowse)
        Me.tabReports.Controls.Add(Me.pnlReportFooterRtf)
        Me.tabReports.Controls.Add(Me.chkPrefShowPrintDate)
        Me.tabReports.Name = "tabReports"
        Me.tabReports.Size = New System.Drawing.Size(624, 419)
        Me.tabReports.Text = "Reports"
        '
        'tabFeatures
        '
        Me.tabFeatures.Controls.Add(Me.pnlShowHide)
        Me.tabFeatures.Name = "tabFeatures"
        Me.tabFeatures.Size = New System.Drawing.Size(624, 419)
        Me.tabFeatures.Text = "Optional Features"
        '
        'pnlShowHide
        '
        Me.pnlShowHide.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlShowHide.Location = New System.Drawing.Point(0, 0)
        Me.pnlShowHide.Name = "pnlShowHide"
        Me.pnlShowHide.Size = New System.Drawing.Size(624, 419)
        Me.pnlShowHide.TabIndex = 0
        '
        'frmGXPreferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(651, 498)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGXPreferences"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Preferences"
        Me.grpTips.ResumeLayout(False)
        Me.GroupBox15.ResumeLayout(False)
        CType(Me.cboDefaultDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.ctxtConfirmPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPassword, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUsePassword.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox5.ResumeLayout(False)
        Me.grpGSTPSTOverride.ResumeLayout(False)
        Me.grpBackupReminder.ResumeLayout(False)
        CType(Me.ctxtBackupReminderDays, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpReference.ResumeLayout(False)
        CType(Me.chkEnableDocUsedWarning.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox19.ResumeLayout(False)
        CType(Me.chkShowNextTransactionNumber.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox20.ResumeLayout(False)
        CType(Me.chkShowStartupScreen.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox17.ResumeLayout(False)
        CType(Me.cboCaisProvince.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStatementPrintCoName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtStatementCopiesToPrint, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlStatementMessage.ResumeLayout(False)
        CType(Me.ctxtStatementMessage3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtStatementMessage2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtStatementMessage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkStatementPrintMessage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox13.ResumeLayout(False)
        CType(Me.cboStatementPrinterName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox14.ResumeLayout(False)
        CType(Me.picInvoiceTemplate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceTerms2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceTerms1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.colInvoiceColour.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.fntInvoiceFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInvoiceDateFormat.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboInvoicePrinterName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtInvoiceNextNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtInvoiceCopiesToPrint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInvoiceShowUnitPrice.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picInvoiceLogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox10.ResumeLayout(False)
        CType(Me.chkChequePrintImmediately.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboChequePrinterName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChequeTemplate.ResumeLayout(False)
        CType(Me.cboChequeTemplate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizPOSCashContactID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizPSTPayableContactID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizPSTReceivableContactID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizGSTPayableContactID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizGSTReceivableContactID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizPOSBankAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizChequingAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPrefShowPrintDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlReportFooterRtf.ResumeLayout(False)
        CType(Me.picReportLogoRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picReportLogoLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tabMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tabGeneral.ResumeLayout(False)
        Me.tabStatements.ResumeLayout(False)
        Me.tabInvoices.ResumeLayout(False)
        Me.tabCheques.ResumeLayout(False)
        Me.tabAccounts.ResumeLayout(False)
        Me.tabReports.ResumeLayout(False)
        Me.tabFeatures.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
