Partial Class frmPayrollWizard
    Inherits frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayrollWizard))
        Me.pnlSteps = New System.Windows.Forms.Panel()
        Me.lblStep41 = New System.Windows.Forms.Label()
        Me.lblStep8 = New System.Windows.Forms.Label()
        Me.lblStep7 = New System.Windows.Forms.Label()
        Me.lblStep6 = New System.Windows.Forms.Label()
        Me.lblStep5 = New System.Windows.Forms.Label()
        Me.lblStep4 = New System.Windows.Forms.Label()
        Me.lblStep3 = New System.Windows.Forms.Label()
        Me.lblStep2 = New System.Windows.Forms.Label()
        Me.lblStep1 = New System.Windows.Forms.Label()
        Me.lblAgExpert = New System.Windows.Forms.Label()
        Me.btnClose = New GARDENIA.AEButton()
        Me.imgGraphics = New System.Windows.Forms.ImageList(Me.components)
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpStep1 = New System.Windows.Forms.TabPage()
        Me.btnPayTypeDelete = New GARDENIA.AEButton()
        Me.btnPayTypeAdd = New GARDENIA.AEButton()
        Me.btnPayTypeEdit = New GARDENIA.AEButton()
        Me.cflxPayTypes = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblPayTypes = New System.Windows.Forms.Label()
        Me.tbpStep3 = New System.Windows.Forms.TabPage()
        Me.btnDeductionDelete = New GARDENIA.AEButton()
        Me.btnDeductionAdd = New GARDENIA.AEButton()
        Me.btnDeductionEdit = New GARDENIA.AEButton()
        Me.cflxDeductions = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblDeductions = New System.Windows.Forms.Label()
        Me.tbpStep5 = New System.Windows.Forms.TabPage()
        Me.chkPrintPayStubOnly = New GARDENIA.AECheckEdit()
        Me.btnPayCycleSave = New GARDENIA.AEButton()
        Me.lblOnPayrollCheques = New System.Windows.Forms.Label()
        Me.lblPreferredPayCycle = New System.Windows.Forms.Label()
        Me.lblPayCycleCheques = New System.Windows.Forms.Label()
        Me.cboPrefCycle = New GARDENIA.AEDropDownString()
        Me.chkShowEmployeeNumberOnCheques = New GARDENIA.AECheckEdit()
        Me.chkShowPayPeriodOnCheques = New GARDENIA.AECheckEdit()
        Me.tbpStep7 = New System.Windows.Forms.TabPage()
        Me.btnEmployeeImport = New GARDENIA.AEButtonMenu()
        Me.btnEmployeeProfile = New GARDENIA.AEButton()
        Me.btnEmployeeYTD = New GARDENIA.AEButton()
        Me.btnEmployeeDelete = New GARDENIA.AEButton()
        Me.btnEmployeeAdd = New GARDENIA.AEButton()
        Me.btnEmployeeEdit = New GARDENIA.AEButton()
        Me.cflxEmployees = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblEmployees = New System.Windows.Forms.Label()
        Me.tbpStep2 = New System.Windows.Forms.TabPage()
        Me.btnBenefitDelete = New GARDENIA.AEButton()
        Me.btnBenefitAdd = New GARDENIA.AEButton()
        Me.btnBenefitEdit = New GARDENIA.AEButton()
        Me.cflxBenefits = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblBenefits = New System.Windows.Forms.Label()
        Me.tbpStep6 = New System.Windows.Forms.TabPage()
        Me.pnlVac3 = New System.Windows.Forms.Panel()
        Me.ctxtYear3 = New agxTextBoxNumeric()
        Me.lblYear3 = New System.Windows.Forms.Label()
        Me.ctxtRate3 = New agxTextBoxNumeric()
        Me.lbl3 = New System.Windows.Forms.Label()
        Me.lblRate3 = New System.Windows.Forms.Label()
        Me.pnlVac2 = New System.Windows.Forms.Panel()
        Me.lblRate2 = New System.Windows.Forms.Label()
        Me.lbl2 = New System.Windows.Forms.Label()
        Me.ctxtRate2 = New agxTextBoxNumeric()
        Me.ctxtYear2 = New agxTextBoxNumeric()
        Me.lblYear2 = New System.Windows.Forms.Label()
        Me.pnlVac1 = New System.Windows.Forms.Panel()
        Me.lblRate1 = New System.Windows.Forms.Label()
        Me.ctxtYear1 = New agxTextBoxNumeric()
        Me.lblYear1 = New System.Windows.Forms.Label()
        Me.ctxtRate1 = New agxTextBoxNumeric()
        Me.lbl1 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optWeeks = New System.Windows.Forms.RadioButton()
        Me.optPercent = New System.Windows.Forms.RadioButton()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.btnVacationSave = New GARDENIA.AEButton()
        Me.lblEmployeesReceive = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.optRates0 = New System.Windows.Forms.RadioButton()
        Me.optRates3 = New System.Windows.Forms.RadioButton()
        Me.optRates2 = New System.Windows.Forms.RadioButton()
        Me.optRates1 = New System.Windows.Forms.RadioButton()
        Me.tbpStep8 = New System.Windows.Forms.TabPage()
        Me.btnTD1Save = New GARDENIA.AEButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.chkFD = New GARDENIA.AECheckEdit()
        Me.ctxtFD_A = New agxTextBoxNumeric()
        Me.ctxtFD_F = New agxTextBoxNumeric()
        Me.chkNU = New GARDENIA.AECheckEdit()
        Me.chkNT = New GARDENIA.AECheckEdit()
        Me.chkYT = New GARDENIA.AECheckEdit()
        Me.chkNF = New GARDENIA.AECheckEdit()
        Me.chkPE = New GARDENIA.AECheckEdit()
        Me.chkNB = New GARDENIA.AECheckEdit()
        Me.chkNS = New GARDENIA.AECheckEdit()
        Me.chkQC = New GARDENIA.AECheckEdit()
        Me.chkON = New GARDENIA.AECheckEdit()
        Me.chkMB = New GARDENIA.AECheckEdit()
        Me.chkSK = New GARDENIA.AECheckEdit()
        Me.chkAB = New GARDENIA.AECheckEdit()
        Me.chkBC = New GARDENIA.AECheckEdit()
        Me.ctxtNU_A = New agxTextBoxNumeric()
        Me.ctxtNT_A = New agxTextBoxNumeric()
        Me.ctxtNU_F = New agxTextBoxNumeric()
        Me.ctxtYT_A = New agxTextBoxNumeric()
        Me.ctxtNT_F = New agxTextBoxNumeric()
        Me.ctxtNF_A = New agxTextBoxNumeric()
        Me.ctxtYT_F = New agxTextBoxNumeric()
        Me.ctxtPE_A = New agxTextBoxNumeric()
        Me.ctxtNF_F = New agxTextBoxNumeric()
        Me.ctxtNB_F = New agxTextBoxNumeric()
        Me.ctxtNS_A = New agxTextBoxNumeric()
        Me.ctxtNS_F = New agxTextBoxNumeric()
        Me.ctxtNB_A = New agxTextBoxNumeric()
        Me.ctxtPE_F = New agxTextBoxNumeric()
        Me.ctxtQC_A = New agxTextBoxNumeric()
        Me.ctxtON_A = New agxTextBoxNumeric()
        Me.ctxtQC_F = New agxTextBoxNumeric()
        Me.ctxtMB_A = New agxTextBoxNumeric()
        Me.ctxtON_F = New agxTextBoxNumeric()
        Me.ctxtSK_A = New agxTextBoxNumeric()
        Me.ctxtMB_F = New agxTextBoxNumeric()
        Me.ctxtAB_A = New agxTextBoxNumeric()
        Me.ctxtSK_F = New agxTextBoxNumeric()
        Me.ctxtBC_F = New agxTextBoxNumeric()
        Me.ctxtBC_A = New agxTextBoxNumeric()
        Me.ctxtAB_F = New agxTextBoxNumeric()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.tbpStep4 = New System.Windows.Forms.TabPage()
        Me.bizWCBAcctName = New MELRAREN.AEPickerLabelAccount()
        Me.bizHSFAcctName = New MELRAREN.AEPickerLabelAccount()
        Me.bizAdvanceAcctName = New MELRAREN.AEPickerLabelAccount()
        Me.bizVacLiabAcctName = New MELRAREN.AEPickerLabelAccount()
        Me.bizBankAcctName = New MELRAREN.AEPickerLabelAccount()
        Me.lblWCBAccount = New System.Windows.Forms.Label()
        Me.btnAccountsSave = New GARDENIA.AEButton()
        Me.lblPayrollAccounts = New System.Windows.Forms.Label()
        Me.lblAdvancesAccount = New System.Windows.Forms.Label()
        Me.lblHSFAccount = New System.Windows.Forms.Label()
        Me.lblChequingAccount = New System.Windows.Forms.Label()
        Me.lblVacationPayAccount = New System.Windows.Forms.Label()
        Me.tbpStep41 = New System.Windows.Forms.TabPage()
        Me.txtAccountNumber = New agxTextBox()
        Me.lblAccountNumber = New System.Windows.Forms.Label()
        Me.txtQuebecAccountNumber = New agxTextBox()
        Me.lblQuebecAccountNumber = New System.Windows.Forms.Label()
        Me.bizWCBRemitCardName = New MELRAREN.AEPickerLabelContact()
        Me.bizQuebecRemitCardName = New MELRAREN.AEPickerLabelContact()
        Me.bizRemitCardName = New MELRAREN.AEPickerLabelContact()
        Me.btnRemittancesSave = New GARDENIA.AEButton()
        Me.lblWCBRemitFrequency = New System.Windows.Forms.Label()
        Me.cboWCBRemitFrequency = New GARDENIA.AEDropDownInteger()
        Me.lblWCBRemittancePayableCard = New System.Windows.Forms.Label()
        Me.lblQuebecRemittancePayableCard = New System.Windows.Forms.Label()
        Me.lblRemittancePayableCard = New System.Windows.Forms.Label()
        Me.lblRemittanceFrequency = New System.Windows.Forms.Label()
        Me.lblPayrollRemittance = New System.Windows.Forms.Label()
        Me.cboRemitFrequency = New GARDENIA.AEDropDownInteger()
        Me.lblRemittancePayableNote = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblFocusOnColor = New System.Windows.Forms.Label()
        Me.lblFocusOffColor = New System.Windows.Forms.Label()
        Me.lblBackColour = New System.Windows.Forms.Label()
        Me.linTop = New System.Windows.Forms.Label()
        Me.linBottom = New System.Windows.Forms.Label()
        Me.btnEmployeeROE = New GARDENIA.AEButton()
        Me.pnlSteps.SuspendLayout()
        Me.tabMain.SuspendLayout()
        Me.tbpStep1.SuspendLayout()
        CType(Me.cflxPayTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep3.SuspendLayout()
        CType(Me.cflxDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep5.SuspendLayout()
        CType(Me.chkPrintPayStubOnly.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPrefCycle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowEmployeeNumberOnCheques.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShowPayPeriodOnCheques.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep7.SuspendLayout()
        CType(Me.cflxEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep2.SuspendLayout()
        CType(Me.cflxBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep6.SuspendLayout()
        Me.pnlVac3.SuspendLayout()
        CType(Me.ctxtYear3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRate3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVac2.SuspendLayout()
        CType(Me.ctxtRate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtYear2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlVac1.SuspendLayout()
        CType(Me.ctxtYear1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRate1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.tbpStep8.SuspendLayout()
        CType(Me.chkFD.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtFD_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtFD_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNU.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkYT.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkPE.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkNS.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkQC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkON.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkMB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSK.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkBC.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNU_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNT_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNU_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtYT_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNT_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNF_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtYT_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPE_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNF_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNB_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNS_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNS_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtNB_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPE_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtQC_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtON_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtQC_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtMB_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtON_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtSK_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtMB_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAB_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtSK_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtBC_F, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtBC_A, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAB_F, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep4.SuspendLayout()
        CType(Me.bizWCBAcctName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizHSFAcctName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizAdvanceAcctName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizVacLiabAcctName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizBankAcctName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpStep41.SuspendLayout()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuebecAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizWCBRemitCardName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizQuebecRemitCardName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizRemitCardName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboWCBRemitFrequency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRemitFrequency.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'pnlSteps
        '
        Me.pnlSteps.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.pnlSteps.Controls.Add(Me.lblStep41)
        Me.pnlSteps.Controls.Add(Me.lblStep8)
        Me.pnlSteps.Controls.Add(Me.lblStep7)
        Me.pnlSteps.Controls.Add(Me.lblStep6)
        Me.pnlSteps.Controls.Add(Me.lblStep5)
        Me.pnlSteps.Controls.Add(Me.lblStep4)
        Me.pnlSteps.Controls.Add(Me.lblStep3)
        Me.pnlSteps.Controls.Add(Me.lblStep2)
        Me.pnlSteps.Controls.Add(Me.lblStep1)
        Me.pnlSteps.Location = New System.Drawing.Point(3, 3)
        Me.pnlSteps.Name = "pnlSteps"
        Me.pnlSteps.Size = New System.Drawing.Size(166, 379)
        Me.pnlSteps.TabIndex = 0
        '
        'lblStep41
        '
        Me.lblStep41.BackColor = System.Drawing.Color.Transparent
        Me.lblStep41.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep41.ForeColor = System.Drawing.Color.White
        Me.lblStep41.Location = New System.Drawing.Point(3, 96)
        Me.lblStep41.Name = "lblStep41"
        Me.lblStep41.Size = New System.Drawing.Size(160, 20)
        Me.lblStep41.TabIndex = 4
        Me.lblStep41.Text = " Payroll remittance"
        Me.lblStep41.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep8
        '
        Me.lblStep8.BackColor = System.Drawing.Color.Transparent
        Me.lblStep8.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep8.ForeColor = System.Drawing.Color.White
        Me.lblStep8.Location = New System.Drawing.Point(3, 189)
        Me.lblStep8.Name = "lblStep8"
        Me.lblStep8.Size = New System.Drawing.Size(160, 20)
        Me.lblStep8.TabIndex = 8
        Me.lblStep8.Text = " TD1 Index"
        Me.lblStep8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep7
        '
        Me.lblStep7.BackColor = System.Drawing.Color.Transparent
        Me.lblStep7.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep7.ForeColor = System.Drawing.Color.White
        Me.lblStep7.Location = New System.Drawing.Point(3, 166)
        Me.lblStep7.Name = "lblStep7"
        Me.lblStep7.Size = New System.Drawing.Size(160, 20)
        Me.lblStep7.TabIndex = 7
        Me.lblStep7.Text = " Employees / ROE"
        Me.lblStep7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep6
        '
        Me.lblStep6.BackColor = System.Drawing.Color.Transparent
        Me.lblStep6.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep6.ForeColor = System.Drawing.Color.White
        Me.lblStep6.Location = New System.Drawing.Point(3, 143)
        Me.lblStep6.Name = "lblStep6"
        Me.lblStep6.Size = New System.Drawing.Size(160, 20)
        Me.lblStep6.TabIndex = 6
        Me.lblStep6.Text = " Vacation"
        Me.lblStep6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep5
        '
        Me.lblStep5.BackColor = System.Drawing.Color.Transparent
        Me.lblStep5.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep5.ForeColor = System.Drawing.Color.White
        Me.lblStep5.Location = New System.Drawing.Point(3, 120)
        Me.lblStep5.Name = "lblStep5"
        Me.lblStep5.Size = New System.Drawing.Size(160, 20)
        Me.lblStep5.TabIndex = 5
        Me.lblStep5.Text = " Paycheques"
        Me.lblStep5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep4
        '
        Me.lblStep4.BackColor = System.Drawing.Color.Transparent
        Me.lblStep4.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep4.ForeColor = System.Drawing.Color.White
        Me.lblStep4.Location = New System.Drawing.Point(3, 72)
        Me.lblStep4.Name = "lblStep4"
        Me.lblStep4.Size = New System.Drawing.Size(160, 20)
        Me.lblStep4.TabIndex = 3
        Me.lblStep4.Text = " Accounts"
        Me.lblStep4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep3
        '
        Me.lblStep3.BackColor = System.Drawing.Color.Transparent
        Me.lblStep3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep3.ForeColor = System.Drawing.Color.White
        Me.lblStep3.Location = New System.Drawing.Point(3, 49)
        Me.lblStep3.Name = "lblStep3"
        Me.lblStep3.Size = New System.Drawing.Size(160, 20)
        Me.lblStep3.TabIndex = 2
        Me.lblStep3.Text = " Deductions"
        Me.lblStep3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep2
        '
        Me.lblStep2.BackColor = System.Drawing.Color.Transparent
        Me.lblStep2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep2.ForeColor = System.Drawing.Color.White
        Me.lblStep2.Location = New System.Drawing.Point(3, 26)
        Me.lblStep2.Name = "lblStep2"
        Me.lblStep2.Size = New System.Drawing.Size(160, 20)
        Me.lblStep2.TabIndex = 1
        Me.lblStep2.Text = " Benefits"
        Me.lblStep2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblStep1
        '
        Me.lblStep1.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lblStep1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold)
        Me.lblStep1.ForeColor = System.Drawing.Color.White
        Me.lblStep1.Location = New System.Drawing.Point(3, 3)
        Me.lblStep1.Name = "lblStep1"
        Me.lblStep1.Size = New System.Drawing.Size(160, 20)
        Me.lblStep1.TabIndex = 0
        Me.lblStep1.Text = " Pay Types"
        Me.lblStep1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAgExpert
        '
        Me.lblAgExpert.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.lblAgExpert.Location = New System.Drawing.Point(5, 391)
        Me.lblAgExpert.Name = "lblAgExpert"
        Me.lblAgExpert.Size = New System.Drawing.Size(715, 29)
        Me.lblAgExpert.TabIndex = 4
        Me.lblAgExpert.Text = "If you have any questions about getting set up, call SYTATO Management Software at 1" &
    "-800-555-0100."
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(641, 423)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 103
        Me.btnClose.Text = "&Close"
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
        Me.tabMain.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.tabMain.Controls.Add(Me.tbpStep1)
        Me.tabMain.Controls.Add(Me.tbpStep3)
        Me.tabMain.Controls.Add(Me.tbpStep5)
        Me.tabMain.Controls.Add(Me.tbpStep7)
        Me.tabMain.Controls.Add(Me.tbpStep2)
        Me.tabMain.Controls.Add(Me.tbpStep6)
        Me.tabMain.Controls.Add(Me.tbpStep8)
        Me.tabMain.Controls.Add(Me.tbpStep4)
        Me.tabMain.Controls.Add(Me.tbpStep41)
        Me.tabMain.Location = New System.Drawing.Point(169, -23)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(556, 407)
        Me.tabMain.TabIndex = 0
        Me.tabMain.TabStop = False
        '
        'tbpStep1
        '
        Me.tbpStep1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep1.Controls.Add(Me.btnPayTypeDelete)
        Me.tbpStep1.Controls.Add(Me.btnPayTypeAdd)
        Me.tbpStep1.Controls.Add(Me.btnPayTypeEdit)
        Me.tbpStep1.Controls.Add(Me.cflxPayTypes)
        Me.tbpStep1.Controls.Add(Me.lblPayTypes)
        Me.tbpStep1.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep1.Name = "tbpStep1"
        Me.tbpStep1.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep1.TabIndex = 1
        Me.tbpStep1.Text = "tbpStep1"
        Me.tbpStep1.UseVisualStyleBackColor = True
        '
        'btnPayTypeDelete
        '
        Me.btnPayTypeDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPayTypeDelete.Appearance.Options.UseForeColor = True
        Me.btnPayTypeDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayTypeDelete.Location = New System.Drawing.Point(469, 89)
        Me.btnPayTypeDelete.Name = "btnPayTypeDelete"
        Me.btnPayTypeDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnPayTypeDelete.TabIndex = 3
        Me.btnPayTypeDelete.Text = "&Delete..."
        '
        'btnPayTypeAdd
        '
        Me.btnPayTypeAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPayTypeAdd.Appearance.Options.UseForeColor = True
        Me.btnPayTypeAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayTypeAdd.Location = New System.Drawing.Point(469, 33)
        Me.btnPayTypeAdd.Name = "btnPayTypeAdd"
        Me.btnPayTypeAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnPayTypeAdd.TabIndex = 1
        Me.btnPayTypeAdd.Text = "&Add..."
        '
        'btnPayTypeEdit
        '
        Me.btnPayTypeEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPayTypeEdit.Appearance.Options.UseForeColor = True
        Me.btnPayTypeEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayTypeEdit.Location = New System.Drawing.Point(469, 61)
        Me.btnPayTypeEdit.Name = "btnPayTypeEdit"
        Me.btnPayTypeEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnPayTypeEdit.TabIndex = 2
        Me.btnPayTypeEdit.Text = "&Edit..."
        '
        'cflxPayTypes
        '
        Me.cflxPayTypes.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.cflxPayTypes.ColumnInfo = "2,1,0,0,0,95,Columns:"
        Me.cflxPayTypes.Location = New System.Drawing.Point(1, 34)
        Me.cflxPayTypes.Name = "cflxPayTypes"
        Me.cflxPayTypes.Rows.DefaultSize = 19
        Me.cflxPayTypes.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.cflxPayTypes.Size = New System.Drawing.Size(463, 346)
        Me.cflxPayTypes.StyleInfo = resources.GetString("cflxPayTypes.StyleInfo")
        Me.cflxPayTypes.TabIndex = 0
        Me.cflxPayTypes.TabStop = False
        '
        'lblPayTypes
        '
        Me.lblPayTypes.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPayTypes.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayTypes.ForeColor = System.Drawing.Color.Black
        Me.lblPayTypes.Location = New System.Drawing.Point(1, 5)
        Me.lblPayTypes.Name = "lblPayTypes"
        Me.lblPayTypes.Size = New System.Drawing.Size(547, 24)
        Me.lblPayTypes.TabIndex = 14
        Me.lblPayTypes.Text = " Pay Types"
        Me.lblPayTypes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbpStep3
        '
        Me.tbpStep3.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep3.Controls.Add(Me.btnDeductionDelete)
        Me.tbpStep3.Controls.Add(Me.btnDeductionAdd)
        Me.tbpStep3.Controls.Add(Me.btnDeductionEdit)
        Me.tbpStep3.Controls.Add(Me.cflxDeductions)
        Me.tbpStep3.Controls.Add(Me.lblDeductions)
        Me.tbpStep3.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep3.Name = "tbpStep3"
        Me.tbpStep3.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep3.TabIndex = 3
        Me.tbpStep3.Text = "tbpStep4"
        Me.tbpStep3.UseVisualStyleBackColor = True
        '
        'btnDeductionDelete
        '
        Me.btnDeductionDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDeductionDelete.Appearance.Options.UseForeColor = True
        Me.btnDeductionDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeductionDelete.Location = New System.Drawing.Point(469, 89)
        Me.btnDeductionDelete.Name = "btnDeductionDelete"
        Me.btnDeductionDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDeductionDelete.TabIndex = 3
        Me.btnDeductionDelete.Text = "&Delete..."
        '
        'btnDeductionAdd
        '
        Me.btnDeductionAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDeductionAdd.Appearance.Options.UseForeColor = True
        Me.btnDeductionAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeductionAdd.Location = New System.Drawing.Point(469, 33)
        Me.btnDeductionAdd.Name = "btnDeductionAdd"
        Me.btnDeductionAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnDeductionAdd.TabIndex = 1
        Me.btnDeductionAdd.Text = "&Add..."
        '
        'btnDeductionEdit
        '
        Me.btnDeductionEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDeductionEdit.Appearance.Options.UseForeColor = True
        Me.btnDeductionEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDeductionEdit.Location = New System.Drawing.Point(469, 61)
        Me.btnDeductionEdit.Name = "btnDeductionEdit"
        Me.btnDeductionEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnDeductionEdit.TabIndex = 2
        Me.btnDeductionEdit.Text = "&Edit..."
        '
        'cflxDeductions
        '
        Me.cflxDeductions.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.cflxDeductions.ColumnInfo = "2,1,0,0,0,95,Columns:"
        Me.cflxDeductions.Location = New System.Drawing.Point(1, 34)
        Me.cflxDeductions.Name = "cflxDeductions"
        Me.cflxDeductions.Rows.DefaultSize = 19
        Me.cflxDeductions.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.cflxDeductions.Size = New System.Drawing.Size(463, 346)
        Me.cflxDeductions.StyleInfo = resources.GetString("cflxDeductions.StyleInfo")
        Me.cflxDeductions.TabIndex = 0
        '
        'lblDeductions
        '
        Me.lblDeductions.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDeductions.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDeductions.ForeColor = System.Drawing.Color.Black
        Me.lblDeductions.Location = New System.Drawing.Point(1, 5)
        Me.lblDeductions.Name = "lblDeductions"
        Me.lblDeductions.Size = New System.Drawing.Size(547, 24)
        Me.lblDeductions.TabIndex = 16
        Me.lblDeductions.Text = " Deductions"
        Me.lblDeductions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbpStep5
        '
        Me.tbpStep5.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep5.Controls.Add(Me.chkPrintPayStubOnly)
        Me.tbpStep5.Controls.Add(Me.btnPayCycleSave)
        Me.tbpStep5.Controls.Add(Me.lblOnPayrollCheques)
        Me.tbpStep5.Controls.Add(Me.lblPreferredPayCycle)
        Me.tbpStep5.Controls.Add(Me.lblPayCycleCheques)
        Me.tbpStep5.Controls.Add(Me.cboPrefCycle)
        Me.tbpStep5.Controls.Add(Me.chkShowEmployeeNumberOnCheques)
        Me.tbpStep5.Controls.Add(Me.chkShowPayPeriodOnCheques)
        Me.tbpStep5.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep5.Name = "tbpStep5"
        Me.tbpStep5.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep5.TabIndex = 6
        Me.tbpStep5.Text = "tbpStep7"
        Me.tbpStep5.UseVisualStyleBackColor = True
        '
        'chkPrintPayStubOnly
        '
        Me.chkPrintPayStubOnly.EnterMoveNextControl = True
        Me.chkPrintPayStubOnly.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkPrintPayStubOnly.Location = New System.Drawing.Point(22, 177)
        Me.chkPrintPayStubOnly.Name = "chkPrintPayStubOnly"
        Me.chkPrintPayStubOnly.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPrintPayStubOnly.Properties.Appearance.Options.UseForeColor = True
        Me.chkPrintPayStubOnly.Properties.Appearance.Options.UseTextOptions = True
        Me.chkPrintPayStubOnly.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkPrintPayStubOnly.Properties.AutoWidth = True
        Me.chkPrintPayStubOnly.Properties.Caption = "!!Print pay stub only!!"
        Me.chkPrintPayStubOnly.Properties.FullFocusRect = True
        Me.chkPrintPayStubOnly.Size = New System.Drawing.Size(128, 19)
        Me.chkPrintPayStubOnly.TabIndex = 4
        '
        'btnPayCycleSave
        '
        Me.btnPayCycleSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPayCycleSave.Appearance.Options.UseForeColor = True
        Me.btnPayCycleSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPayCycleSave.Location = New System.Drawing.Point(396, 344)
        Me.btnPayCycleSave.Name = "btnPayCycleSave"
        Me.btnPayCycleSave.Size = New System.Drawing.Size(144, 23)
        Me.btnPayCycleSave.TabIndex = 10
        Me.btnPayCycleSave.Text = "&Apply Changes"
        '
        'lblOnPayrollCheques
        '
        Me.lblOnPayrollCheques.AutoSize = True
        Me.lblOnPayrollCheques.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnPayrollCheques.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOnPayrollCheques.Location = New System.Drawing.Point(20, 104)
        Me.lblOnPayrollCheques.Name = "lblOnPayrollCheques"
        Me.lblOnPayrollCheques.Size = New System.Drawing.Size(120, 14)
        Me.lblOnPayrollCheques.TabIndex = 53
        Me.lblOnPayrollCheques.Text = "On printed paycheques"
        '
        'lblPreferredPayCycle
        '
        Me.lblPreferredPayCycle.AutoSize = True
        Me.lblPreferredPayCycle.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreferredPayCycle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPreferredPayCycle.Location = New System.Drawing.Point(20, 40)
        Me.lblPreferredPayCycle.Name = "lblPreferredPayCycle"
        Me.lblPreferredPayCycle.Size = New System.Drawing.Size(106, 14)
        Me.lblPreferredPayCycle.TabIndex = 52
        Me.lblPreferredPayCycle.Text = "Preferred pay cycle:"
        '
        'lblPayCycleCheques
        '
        Me.lblPayCycleCheques.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPayCycleCheques.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayCycleCheques.ForeColor = System.Drawing.Color.Black
        Me.lblPayCycleCheques.Location = New System.Drawing.Point(1, 5)
        Me.lblPayCycleCheques.Name = "lblPayCycleCheques"
        Me.lblPayCycleCheques.Size = New System.Drawing.Size(547, 24)
        Me.lblPayCycleCheques.TabIndex = 51
        Me.lblPayCycleCheques.Text = " Paycheques"
        Me.lblPayCycleCheques.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPrefCycle
        '
        Me.cboPrefCycle.Location = New System.Drawing.Point(22, 60)
        Me.cboPrefCycle.Name = "cboPrefCycle"
        Me.cboPrefCycle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPrefCycle.Size = New System.Drawing.Size(232, 20)
        Me.cboPrefCycle.TabIndex = 1
        '
        'chkShowEmployeeNumberOnCheques
        '
        Me.chkShowEmployeeNumberOnCheques.EnterMoveNextControl = True
        Me.chkShowEmployeeNumberOnCheques.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowEmployeeNumberOnCheques.Location = New System.Drawing.Point(22, 152)
        Me.chkShowEmployeeNumberOnCheques.Name = "chkShowEmployeeNumberOnCheques"
        Me.chkShowEmployeeNumberOnCheques.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowEmployeeNumberOnCheques.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowEmployeeNumberOnCheques.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowEmployeeNumberOnCheques.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkShowEmployeeNumberOnCheques.Properties.AutoWidth = True
        Me.chkShowEmployeeNumberOnCheques.Properties.Caption = "Show employee number"
        Me.chkShowEmployeeNumberOnCheques.Properties.FullFocusRect = True
        Me.chkShowEmployeeNumberOnCheques.Size = New System.Drawing.Size(136, 19)
        Me.chkShowEmployeeNumberOnCheques.TabIndex = 3
        '
        'chkShowPayPeriodOnCheques
        '
        Me.chkShowPayPeriodOnCheques.EnterMoveNextControl = True
        Me.chkShowPayPeriodOnCheques.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowPayPeriodOnCheques.Location = New System.Drawing.Point(22, 128)
        Me.chkShowPayPeriodOnCheques.Name = "chkShowPayPeriodOnCheques"
        Me.chkShowPayPeriodOnCheques.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowPayPeriodOnCheques.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowPayPeriodOnCheques.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowPayPeriodOnCheques.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkShowPayPeriodOnCheques.Properties.AutoWidth = True
        Me.chkShowPayPeriodOnCheques.Properties.Caption = "Show pay period"
        Me.chkShowPayPeriodOnCheques.Properties.FullFocusRect = True
        Me.chkShowPayPeriodOnCheques.Size = New System.Drawing.Size(102, 19)
        Me.chkShowPayPeriodOnCheques.TabIndex = 2
        '
        'tbpStep7
        '
        Me.tbpStep7.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep7.Controls.Add(Me.btnEmployeeROE)
        Me.tbpStep7.Controls.Add(Me.btnEmployeeImport)
        Me.tbpStep7.Controls.Add(Me.btnEmployeeProfile)
        Me.tbpStep7.Controls.Add(Me.btnEmployeeYTD)
        Me.tbpStep7.Controls.Add(Me.btnEmployeeDelete)
        Me.tbpStep7.Controls.Add(Me.btnEmployeeAdd)
        Me.tbpStep7.Controls.Add(Me.btnEmployeeEdit)
        Me.tbpStep7.Controls.Add(Me.cflxEmployees)
        Me.tbpStep7.Controls.Add(Me.lblEmployees)
        Me.tbpStep7.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep7.Name = "tbpStep7"
        Me.tbpStep7.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep7.TabIndex = 4
        Me.tbpStep7.Text = "tbpStep5"
        Me.tbpStep7.UseVisualStyleBackColor = True
        '
        'btnEmployeeImport
        '
        Me.btnEmployeeImport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeImport.Appearance.Options.UseForeColor = True
        Me.btnEmployeeImport.Location = New System.Drawing.Point(469, 117)
        Me.btnEmployeeImport.Name = "btnEmployeeImport"
        Me.btnEmployeeImport.Size = New System.Drawing.Size(75, 23)
        Me.btnEmployeeImport.TabIndex = 4
        Me.btnEmployeeImport.Text = "Import..."
        '
        'btnEmployeeProfile
        '
        Me.btnEmployeeProfile.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeProfile.Appearance.Options.UseForeColor = True
        Me.btnEmployeeProfile.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmployeeProfile.Location = New System.Drawing.Point(469, 188)
        Me.btnEmployeeProfile.Name = "btnEmployeeProfile"
        Me.btnEmployeeProfile.Size = New System.Drawing.Size(75, 23)
        Me.btnEmployeeProfile.TabIndex = 6
        Me.btnEmployeeProfile.Text = "&Profile"
        '
        'btnEmployeeYTD
        '
        Me.btnEmployeeYTD.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeYTD.Appearance.Options.UseForeColor = True
        Me.btnEmployeeYTD.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmployeeYTD.Location = New System.Drawing.Point(469, 160)
        Me.btnEmployeeYTD.Name = "btnEmployeeYTD"
        Me.btnEmployeeYTD.Size = New System.Drawing.Size(75, 23)
        Me.btnEmployeeYTD.TabIndex = 5
        Me.btnEmployeeYTD.Text = "&YTD"
        '
        'btnEmployeeDelete
        '
        Me.btnEmployeeDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeDelete.Appearance.Options.UseForeColor = True
        Me.btnEmployeeDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmployeeDelete.Location = New System.Drawing.Point(469, 89)
        Me.btnEmployeeDelete.Name = "btnEmployeeDelete"
        Me.btnEmployeeDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnEmployeeDelete.TabIndex = 3
        Me.btnEmployeeDelete.Text = "&Delete..."
        '
        'btnEmployeeAdd
        '
        Me.btnEmployeeAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeAdd.Appearance.Options.UseForeColor = True
        Me.btnEmployeeAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmployeeAdd.Location = New System.Drawing.Point(469, 33)
        Me.btnEmployeeAdd.Name = "btnEmployeeAdd"
        Me.btnEmployeeAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnEmployeeAdd.TabIndex = 1
        Me.btnEmployeeAdd.Text = "&Add..."
        '
        'btnEmployeeEdit
        '
        Me.btnEmployeeEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeEdit.Appearance.Options.UseForeColor = True
        Me.btnEmployeeEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmployeeEdit.Location = New System.Drawing.Point(469, 61)
        Me.btnEmployeeEdit.Name = "btnEmployeeEdit"
        Me.btnEmployeeEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEmployeeEdit.TabIndex = 2
        Me.btnEmployeeEdit.Text = "&Edit..."
        '
        'cflxEmployees
        '
        Me.cflxEmployees.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.cflxEmployees.ColumnInfo = "2,1,0,0,0,95,Columns:"
        Me.cflxEmployees.Location = New System.Drawing.Point(1, 34)
        Me.cflxEmployees.Name = "cflxEmployees"
        Me.cflxEmployees.Rows.DefaultSize = 19
        Me.cflxEmployees.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.cflxEmployees.Size = New System.Drawing.Size(463, 346)
        Me.cflxEmployees.StyleInfo = resources.GetString("cflxEmployees.StyleInfo")
        Me.cflxEmployees.TabIndex = 0
        '
        'lblEmployees
        '
        Me.lblEmployees.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblEmployees.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployees.ForeColor = System.Drawing.Color.Black
        Me.lblEmployees.Location = New System.Drawing.Point(1, 5)
        Me.lblEmployees.Name = "lblEmployees"
        Me.lblEmployees.Size = New System.Drawing.Size(547, 24)
        Me.lblEmployees.TabIndex = 225
        Me.lblEmployees.Text = " Employees"
        Me.lblEmployees.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbpStep2
        '
        Me.tbpStep2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep2.Controls.Add(Me.btnBenefitDelete)
        Me.tbpStep2.Controls.Add(Me.btnBenefitAdd)
        Me.tbpStep2.Controls.Add(Me.btnBenefitEdit)
        Me.tbpStep2.Controls.Add(Me.cflxBenefits)
        Me.tbpStep2.Controls.Add(Me.lblBenefits)
        Me.tbpStep2.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep2.Name = "tbpStep2"
        Me.tbpStep2.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep2.TabIndex = 2
        Me.tbpStep2.Text = "tbpStep3"
        Me.tbpStep2.UseVisualStyleBackColor = True
        '
        'btnBenefitDelete
        '
        Me.btnBenefitDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBenefitDelete.Appearance.Options.UseForeColor = True
        Me.btnBenefitDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBenefitDelete.Location = New System.Drawing.Point(469, 89)
        Me.btnBenefitDelete.Name = "btnBenefitDelete"
        Me.btnBenefitDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnBenefitDelete.TabIndex = 3
        Me.btnBenefitDelete.Text = "&Delete..."
        '
        'btnBenefitAdd
        '
        Me.btnBenefitAdd.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBenefitAdd.Appearance.Options.UseForeColor = True
        Me.btnBenefitAdd.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBenefitAdd.Location = New System.Drawing.Point(469, 33)
        Me.btnBenefitAdd.Name = "btnBenefitAdd"
        Me.btnBenefitAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnBenefitAdd.TabIndex = 1
        Me.btnBenefitAdd.Text = "&Add..."
        '
        'btnBenefitEdit
        '
        Me.btnBenefitEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBenefitEdit.Appearance.Options.UseForeColor = True
        Me.btnBenefitEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnBenefitEdit.Location = New System.Drawing.Point(469, 61)
        Me.btnBenefitEdit.Name = "btnBenefitEdit"
        Me.btnBenefitEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnBenefitEdit.TabIndex = 2
        Me.btnBenefitEdit.Text = "&Edit..."
        '
        'cflxBenefits
        '
        Me.cflxBenefits.AutoSearch = C1.Win.C1FlexGrid.AutoSearchEnum.FromTop
        Me.cflxBenefits.ColumnInfo = "2,1,0,0,0,95,Columns:"
        Me.cflxBenefits.Location = New System.Drawing.Point(1, 34)
        Me.cflxBenefits.Name = "cflxBenefits"
        Me.cflxBenefits.Rows.DefaultSize = 19
        Me.cflxBenefits.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.cflxBenefits.Size = New System.Drawing.Size(463, 346)
        Me.cflxBenefits.StyleInfo = resources.GetString("cflxBenefits.StyleInfo")
        Me.cflxBenefits.TabIndex = 0
        Me.cflxBenefits.TabStop = False
        '
        'lblBenefits
        '
        Me.lblBenefits.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblBenefits.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBenefits.ForeColor = System.Drawing.Color.Black
        Me.lblBenefits.Location = New System.Drawing.Point(1, 5)
        Me.lblBenefits.Name = "lblBenefits"
        Me.lblBenefits.Size = New System.Drawing.Size(547, 24)
        Me.lblBenefits.TabIndex = 15
        Me.lblBenefits.Text = " Benefits"
        Me.lblBenefits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tbpStep6
        '
        Me.tbpStep6.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep6.Controls.Add(Me.pnlVac3)
        Me.tbpStep6.Controls.Add(Me.pnlVac2)
        Me.tbpStep6.Controls.Add(Me.pnlVac1)
        Me.tbpStep6.Controls.Add(Me.Panel1)
        Me.tbpStep6.Controls.Add(Me.Label24)
        Me.tbpStep6.Controls.Add(Me.Label27)
        Me.tbpStep6.Controls.Add(Me.Label26)
        Me.tbpStep6.Controls.Add(Me.btnVacationSave)
        Me.tbpStep6.Controls.Add(Me.lblEmployeesReceive)
        Me.tbpStep6.Controls.Add(Me.Panel2)
        Me.tbpStep6.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep6.Name = "tbpStep6"
        Me.tbpStep6.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep6.TabIndex = 8
        Me.tbpStep6.Text = "TabPage1"
        Me.tbpStep6.UseVisualStyleBackColor = True
        '
        'pnlVac3
        '
        Me.pnlVac3.Controls.Add(Me.ctxtYear3)
        Me.pnlVac3.Controls.Add(Me.lblYear3)
        Me.pnlVac3.Controls.Add(Me.ctxtRate3)
        Me.pnlVac3.Controls.Add(Me.lbl3)
        Me.pnlVac3.Controls.Add(Me.lblRate3)
        Me.pnlVac3.Location = New System.Drawing.Point(40, 315)
        Me.pnlVac3.Name = "pnlVac3"
        Me.pnlVac3.Size = New System.Drawing.Size(265, 25)
        Me.pnlVac3.TabIndex = 91
        '
        'ctxtYear3
        '
        Me.ctxtYear3.agxText = "ctxtYear3"
        Me.ctxtYear3.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYear3.AutoSize = False
        Me.ctxtYear3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtYear3.Location = New System.Drawing.Point(162, 3)
        Me.ctxtYear3.Name = "ctxtYear3"
        Me.ctxtYear3.Size = New System.Drawing.Size(40, 20)
        Me.ctxtYear3.TabIndex = 12
        Me.ctxtYear3.Tag = Nothing
        Me.ctxtYear3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtYear3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYear3.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lblYear3
        '
        Me.lblYear3.AutoSize = True
        Me.lblYear3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYear3.Location = New System.Drawing.Point(205, 4)
        Me.lblYear3.Name = "lblYear3"
        Me.lblYear3.Size = New System.Drawing.Size(35, 14)
        Me.lblYear3.TabIndex = 78
        Me.lblYear3.Text = "years"
        Me.lblYear3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtRate3
        '
        Me.ctxtRate3.agxText = "ctxtRate3"
        Me.ctxtRate3.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtRate3.AutoSize = False
        Me.ctxtRate3.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtRate3.Location = New System.Drawing.Point(27, 3)
        Me.ctxtRate3.Name = "ctxtRate3"
        Me.ctxtRate3.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRate3.TabIndex = 11
        Me.ctxtRate3.Tag = Nothing
        Me.ctxtRate3.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtRate3.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtRate3.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lbl3
        '
        Me.lbl3.AutoSize = True
        Me.lbl3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl3.Location = New System.Drawing.Point(5, 4)
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Size = New System.Drawing.Size(16, 14)
        Me.lbl3.TabIndex = 81
        Me.lbl3.Text = "3."
        Me.lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRate3
        '
        Me.lblRate3.AutoSize = True
        Me.lblRate3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRate3.Location = New System.Drawing.Point(70, 4)
        Me.lblRate3.Name = "lblRate3"
        Me.lblRate3.Size = New System.Drawing.Size(66, 14)
        Me.lblRate3.TabIndex = 76
        Me.lblRate3.Text = "weeks after"
        Me.lblRate3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlVac2
        '
        Me.pnlVac2.Controls.Add(Me.lblRate2)
        Me.pnlVac2.Controls.Add(Me.lbl2)
        Me.pnlVac2.Controls.Add(Me.ctxtRate2)
        Me.pnlVac2.Controls.Add(Me.ctxtYear2)
        Me.pnlVac2.Controls.Add(Me.lblYear2)
        Me.pnlVac2.Location = New System.Drawing.Point(40, 285)
        Me.pnlVac2.Name = "pnlVac2"
        Me.pnlVac2.Size = New System.Drawing.Size(265, 25)
        Me.pnlVac2.TabIndex = 90
        '
        'lblRate2
        '
        Me.lblRate2.AutoSize = True
        Me.lblRate2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRate2.Location = New System.Drawing.Point(70, 4)
        Me.lblRate2.Name = "lblRate2"
        Me.lblRate2.Size = New System.Drawing.Size(66, 14)
        Me.lblRate2.TabIndex = 72
        Me.lblRate2.Text = "weeks after"
        Me.lblRate2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lbl2
        '
        Me.lbl2.AutoSize = True
        Me.lbl2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl2.Location = New System.Drawing.Point(5, 4)
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Size = New System.Drawing.Size(16, 14)
        Me.lbl2.TabIndex = 80
        Me.lbl2.Text = "2."
        Me.lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtRate2
        '
        Me.ctxtRate2.agxText = "ctxtRate2"
        Me.ctxtRate2.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtRate2.AutoSize = False
        Me.ctxtRate2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtRate2.Location = New System.Drawing.Point(27, 3)
        Me.ctxtRate2.Name = "ctxtRate2"
        Me.ctxtRate2.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRate2.TabIndex = 9
        Me.ctxtRate2.Tag = Nothing
        Me.ctxtRate2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtRate2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtRate2.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtYear2
        '
        Me.ctxtYear2.agxText = "ctxtYear2"
        Me.ctxtYear2.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYear2.AutoSize = False
        Me.ctxtYear2.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtYear2.Location = New System.Drawing.Point(162, 3)
        Me.ctxtYear2.Name = "ctxtYear2"
        Me.ctxtYear2.Size = New System.Drawing.Size(40, 20)
        Me.ctxtYear2.TabIndex = 10
        Me.ctxtYear2.Tag = Nothing
        Me.ctxtYear2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtYear2.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYear2.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lblYear2
        '
        Me.lblYear2.AutoSize = True
        Me.lblYear2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYear2.Location = New System.Drawing.Point(205, 4)
        Me.lblYear2.Name = "lblYear2"
        Me.lblYear2.Size = New System.Drawing.Size(35, 14)
        Me.lblYear2.TabIndex = 74
        Me.lblYear2.Text = "years"
        Me.lblYear2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlVac1
        '
        Me.pnlVac1.Controls.Add(Me.lblRate1)
        Me.pnlVac1.Controls.Add(Me.ctxtYear1)
        Me.pnlVac1.Controls.Add(Me.lblYear1)
        Me.pnlVac1.Controls.Add(Me.ctxtRate1)
        Me.pnlVac1.Controls.Add(Me.lbl1)
        Me.pnlVac1.Location = New System.Drawing.Point(40, 255)
        Me.pnlVac1.Name = "pnlVac1"
        Me.pnlVac1.Size = New System.Drawing.Size(265, 25)
        Me.pnlVac1.TabIndex = 89
        '
        'lblRate1
        '
        Me.lblRate1.AutoSize = True
        Me.lblRate1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRate1.Location = New System.Drawing.Point(70, 4)
        Me.lblRate1.Name = "lblRate1"
        Me.lblRate1.Size = New System.Drawing.Size(66, 14)
        Me.lblRate1.TabIndex = 68
        Me.lblRate1.Text = "weeks after"
        Me.lblRate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtYear1
        '
        Me.ctxtYear1.agxText = "ctxtYear1"
        Me.ctxtYear1.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYear1.AutoSize = False
        Me.ctxtYear1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtYear1.Location = New System.Drawing.Point(162, 3)
        Me.ctxtYear1.Name = "ctxtYear1"
        Me.ctxtYear1.Size = New System.Drawing.Size(40, 20)
        Me.ctxtYear1.TabIndex = 8
        Me.ctxtYear1.Tag = Nothing
        Me.ctxtYear1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtYear1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYear1.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lblYear1
        '
        Me.lblYear1.AutoSize = True
        Me.lblYear1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblYear1.Location = New System.Drawing.Point(205, 4)
        Me.lblYear1.Name = "lblYear1"
        Me.lblYear1.Size = New System.Drawing.Size(35, 14)
        Me.lblYear1.TabIndex = 70
        Me.lblYear1.Text = "years"
        Me.lblYear1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtRate1
        '
        Me.ctxtRate1.agxText = "ctxtRate1"
        Me.ctxtRate1.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtRate1.AutoSize = False
        Me.ctxtRate1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtRate1.Location = New System.Drawing.Point(27, 3)
        Me.ctxtRate1.Name = "ctxtRate1"
        Me.ctxtRate1.Size = New System.Drawing.Size(40, 20)
        Me.ctxtRate1.TabIndex = 7
        Me.ctxtRate1.Tag = Nothing
        Me.ctxtRate1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtRate1.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtRate1.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'lbl1
        '
        Me.lbl1.AutoSize = True
        Me.lbl1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lbl1.Location = New System.Drawing.Point(5, 4)
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Size = New System.Drawing.Size(16, 14)
        Me.lbl1.TabIndex = 79
        Me.lbl1.Text = "1."
        Me.lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optWeeks)
        Me.Panel1.Controls.Add(Me.optPercent)
        Me.Panel1.Location = New System.Drawing.Point(40, 60)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(235, 50)
        Me.Panel1.TabIndex = 0
        '
        'optWeeks
        '
        Me.optWeeks.Checked = True
        Me.optWeeks.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optWeeks.Location = New System.Drawing.Point(4, 4)
        Me.optWeeks.Name = "optWeeks"
        Me.optWeeks.Size = New System.Drawing.Size(100, 20)
        Me.optWeeks.TabIndex = 1
        Me.optWeeks.TabStop = True
        Me.optWeeks.Text = "Weeks"
        '
        'optPercent
        '
        Me.optPercent.BackColor = System.Drawing.Color.WhiteSmoke
        Me.optPercent.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optPercent.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optPercent.Location = New System.Drawing.Point(4, 24)
        Me.optPercent.Name = "optPercent"
        Me.optPercent.Size = New System.Drawing.Size(100, 20)
        Me.optPercent.TabIndex = 2
        Me.optPercent.Text = "%"
        Me.optPercent.UseVisualStyleBackColor = False
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Label24.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.ForeColor = System.Drawing.Color.Black
        Me.Label24.Location = New System.Drawing.Point(1, 5)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(547, 24)
        Me.Label24.TabIndex = 86
        Me.Label24.Text = " Vacation"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label27.Location = New System.Drawing.Point(20, 120)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(101, 14)
        Me.Label27.TabIndex = 85
        Me.Label27.Text = "Vacation pay rates:"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label26.Location = New System.Drawing.Point(20, 40)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(143, 14)
        Me.Label26.TabIndex = 84
        Me.Label26.Text = "Enter vacation pay rates as:"
        '
        'btnVacationSave
        '
        Me.btnVacationSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnVacationSave.Appearance.Options.UseForeColor = True
        Me.btnVacationSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnVacationSave.Location = New System.Drawing.Point(395, 345)
        Me.btnVacationSave.Name = "btnVacationSave"
        Me.btnVacationSave.Size = New System.Drawing.Size(144, 23)
        Me.btnVacationSave.TabIndex = 30
        Me.btnVacationSave.Text = "&Apply Changes"
        '
        'lblEmployeesReceive
        '
        Me.lblEmployeesReceive.AutoSize = True
        Me.lblEmployeesReceive.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblEmployeesReceive.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEmployeesReceive.Location = New System.Drawing.Point(20, 235)
        Me.lblEmployeesReceive.Name = "lblEmployeesReceive"
        Me.lblEmployeesReceive.Size = New System.Drawing.Size(101, 14)
        Me.lblEmployeesReceive.TabIndex = 66
        Me.lblEmployeesReceive.Text = "Employees receive:"
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.optRates0)
        Me.Panel2.Controls.Add(Me.optRates3)
        Me.Panel2.Controls.Add(Me.optRates2)
        Me.Panel2.Controls.Add(Me.optRates1)
        Me.Panel2.Location = New System.Drawing.Point(40, 135)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(235, 86)
        Me.Panel2.TabIndex = 88
        '
        'optRates0
        '
        Me.optRates0.Checked = True
        Me.optRates0.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optRates0.Location = New System.Drawing.Point(4, 4)
        Me.optRates0.Name = "optRates0"
        Me.optRates0.Size = New System.Drawing.Size(208, 20)
        Me.optRates0.TabIndex = 3
        Me.optRates0.TabStop = True
        Me.optRates0.Text = "No vacation pay"
        '
        'optRates3
        '
        Me.optRates3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optRates3.Location = New System.Drawing.Point(4, 64)
        Me.optRates3.Name = "optRates3"
        Me.optRates3.Size = New System.Drawing.Size(208, 20)
        Me.optRates3.TabIndex = 6
        Me.optRates3.Text = "Three consecutive rates"
        '
        'optRates2
        '
        Me.optRates2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optRates2.Location = New System.Drawing.Point(4, 44)
        Me.optRates2.Name = "optRates2"
        Me.optRates2.Size = New System.Drawing.Size(208, 20)
        Me.optRates2.TabIndex = 5
        Me.optRates2.Text = "Two consecutive rates"
        '
        'optRates1
        '
        Me.optRates1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optRates1.Location = New System.Drawing.Point(4, 24)
        Me.optRates1.Name = "optRates1"
        Me.optRates1.Size = New System.Drawing.Size(208, 20)
        Me.optRates1.TabIndex = 4
        Me.optRates1.Text = "One rate"
        '
        'tbpStep8
        '
        Me.tbpStep8.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep8.Controls.Add(Me.btnTD1Save)
        Me.tbpStep8.Controls.Add(Me.Label7)
        Me.tbpStep8.Controls.Add(Me.Label4)
        Me.tbpStep8.Controls.Add(Me.chkFD)
        Me.tbpStep8.Controls.Add(Me.ctxtFD_A)
        Me.tbpStep8.Controls.Add(Me.ctxtFD_F)
        Me.tbpStep8.Controls.Add(Me.chkNU)
        Me.tbpStep8.Controls.Add(Me.chkNT)
        Me.tbpStep8.Controls.Add(Me.chkYT)
        Me.tbpStep8.Controls.Add(Me.chkNF)
        Me.tbpStep8.Controls.Add(Me.chkPE)
        Me.tbpStep8.Controls.Add(Me.chkNB)
        Me.tbpStep8.Controls.Add(Me.chkNS)
        Me.tbpStep8.Controls.Add(Me.chkQC)
        Me.tbpStep8.Controls.Add(Me.chkON)
        Me.tbpStep8.Controls.Add(Me.chkMB)
        Me.tbpStep8.Controls.Add(Me.chkSK)
        Me.tbpStep8.Controls.Add(Me.chkAB)
        Me.tbpStep8.Controls.Add(Me.chkBC)
        Me.tbpStep8.Controls.Add(Me.ctxtNU_A)
        Me.tbpStep8.Controls.Add(Me.ctxtNT_A)
        Me.tbpStep8.Controls.Add(Me.ctxtNU_F)
        Me.tbpStep8.Controls.Add(Me.ctxtYT_A)
        Me.tbpStep8.Controls.Add(Me.ctxtNT_F)
        Me.tbpStep8.Controls.Add(Me.ctxtNF_A)
        Me.tbpStep8.Controls.Add(Me.ctxtYT_F)
        Me.tbpStep8.Controls.Add(Me.ctxtPE_A)
        Me.tbpStep8.Controls.Add(Me.ctxtNF_F)
        Me.tbpStep8.Controls.Add(Me.ctxtNB_F)
        Me.tbpStep8.Controls.Add(Me.ctxtNS_A)
        Me.tbpStep8.Controls.Add(Me.ctxtNS_F)
        Me.tbpStep8.Controls.Add(Me.ctxtNB_A)
        Me.tbpStep8.Controls.Add(Me.ctxtPE_F)
        Me.tbpStep8.Controls.Add(Me.ctxtQC_A)
        Me.tbpStep8.Controls.Add(Me.ctxtON_A)
        Me.tbpStep8.Controls.Add(Me.ctxtQC_F)
        Me.tbpStep8.Controls.Add(Me.ctxtMB_A)
        Me.tbpStep8.Controls.Add(Me.ctxtON_F)
        Me.tbpStep8.Controls.Add(Me.ctxtSK_A)
        Me.tbpStep8.Controls.Add(Me.ctxtMB_F)
        Me.tbpStep8.Controls.Add(Me.ctxtAB_A)
        Me.tbpStep8.Controls.Add(Me.ctxtSK_F)
        Me.tbpStep8.Controls.Add(Me.ctxtBC_F)
        Me.tbpStep8.Controls.Add(Me.ctxtBC_A)
        Me.tbpStep8.Controls.Add(Me.ctxtAB_F)
        Me.tbpStep8.Controls.Add(Me.Label16)
        Me.tbpStep8.Controls.Add(Me.Label17)
        Me.tbpStep8.Controls.Add(Me.Label18)
        Me.tbpStep8.Controls.Add(Me.Label19)
        Me.tbpStep8.Controls.Add(Me.Label2)
        Me.tbpStep8.Controls.Add(Me.Label1)
        Me.tbpStep8.Controls.Add(Me.Label3)
        Me.tbpStep8.Controls.Add(Me.Label8)
        Me.tbpStep8.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep8.Name = "tbpStep8"
        Me.tbpStep8.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep8.TabIndex = 7
        Me.tbpStep8.Text = "tbpStep8"
        Me.tbpStep8.UseVisualStyleBackColor = True
        '
        'btnTD1Save
        '
        Me.btnTD1Save.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTD1Save.Appearance.Options.UseForeColor = True
        Me.btnTD1Save.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTD1Save.Location = New System.Drawing.Point(301, 349)
        Me.btnTD1Save.Name = "btnTD1Save"
        Me.btnTD1Save.Size = New System.Drawing.Size(240, 23)
        Me.btnTD1Save.TabIndex = 43
        Me.btnTD1Save.Text = "&Apply Index to Selected Regions"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Gainsboro
        Me.Label7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(417, 297)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(80, 18)
        Me.Label7.TabIndex = 111
        Me.Label7.Text = "Amount"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Gainsboro
        Me.Label4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(328, 297)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(80, 18)
        Me.Label4.TabIndex = 110
        Me.Label4.Text = "Factor"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkFD
        '
        Me.chkFD.EnterMoveNextControl = True
        Me.chkFD.Location = New System.Drawing.Point(34, 301)
        Me.chkFD.Name = "chkFD"
        Me.chkFD.Properties.Appearance.BackColor = System.Drawing.Color.Gainsboro
        Me.chkFD.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkFD.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkFD.Properties.Appearance.Options.UseBackColor = True
        Me.chkFD.Properties.Appearance.Options.UseFont = True
        Me.chkFD.Properties.Appearance.Options.UseForeColor = True
        Me.chkFD.Properties.Appearance.Options.UseTextOptions = True
        Me.chkFD.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkFD.Properties.AutoWidth = True
        Me.chkFD.Properties.Caption = "Update TD1 federal claim amounts"
        Me.chkFD.Properties.FullFocusRect = True
        Me.chkFD.Size = New System.Drawing.Size(186, 19)
        Me.chkFD.TabIndex = 40
        '
        'ctxtFD_A
        '
        Me.ctxtFD_A.agxText = "ctxtFD_A"
        Me.ctxtFD_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtFD_A.AutoSize = False
        Me.ctxtFD_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtFD_A.Location = New System.Drawing.Point(417, 317)
        Me.ctxtFD_A.Name = "ctxtFD_A"
        Me.ctxtFD_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtFD_A.TabIndex = 42
        Me.ctxtFD_A.Tag = Nothing
        Me.ctxtFD_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtFD_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtFD_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtFD_F
        '
        Me.ctxtFD_F.AcceptsEscape = False
        Me.ctxtFD_F.agxText = "ctxtFD_F"
        Me.ctxtFD_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtFD_F.AutoSize = False
        Me.ctxtFD_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtFD_F.Location = New System.Drawing.Point(328, 317)
        Me.ctxtFD_F.Name = "ctxtFD_F"
        Me.ctxtFD_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtFD_F.TabIndex = 41
        Me.ctxtFD_F.Tag = Nothing
        Me.ctxtFD_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtFD_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtFD_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'chkNU
        '
        Me.chkNU.EnterMoveNextControl = True
        Me.chkNU.Location = New System.Drawing.Point(279, 251)
        Me.chkNU.Name = "chkNU"
        Me.chkNU.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNU.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkNU.Properties.Appearance.Options.UseFont = True
        Me.chkNU.Properties.Appearance.Options.UseForeColor = True
        Me.chkNU.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNU.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkNU.Properties.AutoWidth = True
        Me.chkNU.Properties.Caption = "NU"
        Me.chkNU.Properties.FullFocusRect = True
        Me.chkNU.Size = New System.Drawing.Size(36, 19)
        Me.chkNU.TabIndex = 34
        '
        'chkNT
        '
        Me.chkNT.EnterMoveNextControl = True
        Me.chkNT.Location = New System.Drawing.Point(279, 231)
        Me.chkNT.Name = "chkNT"
        Me.chkNT.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkNT.Properties.Appearance.Options.UseFont = True
        Me.chkNT.Properties.Appearance.Options.UseForeColor = True
        Me.chkNT.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNT.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkNT.Properties.AutoWidth = True
        Me.chkNT.Properties.Caption = "NT"
        Me.chkNT.Properties.FullFocusRect = True
        Me.chkNT.Size = New System.Drawing.Size(36, 19)
        Me.chkNT.TabIndex = 28
        '
        'chkYT
        '
        Me.chkYT.EnterMoveNextControl = True
        Me.chkYT.Location = New System.Drawing.Point(279, 211)
        Me.chkYT.Name = "chkYT"
        Me.chkYT.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkYT.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkYT.Properties.Appearance.Options.UseFont = True
        Me.chkYT.Properties.Appearance.Options.UseForeColor = True
        Me.chkYT.Properties.Appearance.Options.UseTextOptions = True
        Me.chkYT.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkYT.Properties.AutoWidth = True
        Me.chkYT.Properties.Caption = "YT"
        Me.chkYT.Properties.FullFocusRect = True
        Me.chkYT.Size = New System.Drawing.Size(37, 19)
        Me.chkYT.TabIndex = 22
        '
        'chkNF
        '
        Me.chkNF.EnterMoveNextControl = True
        Me.chkNF.Location = New System.Drawing.Point(279, 191)
        Me.chkNF.Name = "chkNF"
        Me.chkNF.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNF.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkNF.Properties.Appearance.Options.UseFont = True
        Me.chkNF.Properties.Appearance.Options.UseForeColor = True
        Me.chkNF.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNF.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkNF.Properties.AutoWidth = True
        Me.chkNF.Properties.Caption = "NF"
        Me.chkNF.Properties.FullFocusRect = True
        Me.chkNF.Size = New System.Drawing.Size(35, 19)
        Me.chkNF.TabIndex = 16
        '
        'chkPE
        '
        Me.chkPE.EnterMoveNextControl = True
        Me.chkPE.Location = New System.Drawing.Point(279, 171)
        Me.chkPE.Name = "chkPE"
        Me.chkPE.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkPE.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkPE.Properties.Appearance.Options.UseFont = True
        Me.chkPE.Properties.Appearance.Options.UseForeColor = True
        Me.chkPE.Properties.Appearance.Options.UseTextOptions = True
        Me.chkPE.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkPE.Properties.AutoWidth = True
        Me.chkPE.Properties.Caption = "PE"
        Me.chkPE.Properties.FullFocusRect = True
        Me.chkPE.Size = New System.Drawing.Size(34, 19)
        Me.chkPE.TabIndex = 10
        '
        'chkNB
        '
        Me.chkNB.EnterMoveNextControl = True
        Me.chkNB.Location = New System.Drawing.Point(279, 151)
        Me.chkNB.Name = "chkNB"
        Me.chkNB.Properties.Appearance.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkNB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkNB.Properties.Appearance.Options.UseFont = True
        Me.chkNB.Properties.Appearance.Options.UseForeColor = True
        Me.chkNB.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNB.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkNB.Properties.AutoWidth = True
        Me.chkNB.Properties.Caption = "NB"
        Me.chkNB.Properties.FullFocusRect = True
        Me.chkNB.Size = New System.Drawing.Size(36, 19)
        Me.chkNB.TabIndex = 4
        '
        'chkNS
        '
        Me.chkNS.EnterMoveNextControl = True
        Me.chkNS.Location = New System.Drawing.Point(34, 267)
        Me.chkNS.Name = "chkNS"
        Me.chkNS.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkNS.Properties.Appearance.Options.UseForeColor = True
        Me.chkNS.Properties.Appearance.Options.UseTextOptions = True
        Me.chkNS.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkNS.Properties.AutoWidth = True
        Me.chkNS.Properties.Caption = "NS"
        Me.chkNS.Properties.FullFocusRect = True
        Me.chkNS.Size = New System.Drawing.Size(35, 19)
        Me.chkNS.TabIndex = 37
        '
        'chkQC
        '
        Me.chkQC.EnterMoveNextControl = True
        Me.chkQC.Location = New System.Drawing.Point(34, 247)
        Me.chkQC.Name = "chkQC"
        Me.chkQC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkQC.Properties.Appearance.Options.UseForeColor = True
        Me.chkQC.Properties.Appearance.Options.UseTextOptions = True
        Me.chkQC.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkQC.Properties.AutoWidth = True
        Me.chkQC.Properties.Caption = "QC"
        Me.chkQC.Properties.FullFocusRect = True
        Me.chkQC.Size = New System.Drawing.Size(37, 19)
        Me.chkQC.TabIndex = 31
        '
        'chkON
        '
        Me.chkON.EnterMoveNextControl = True
        Me.chkON.Location = New System.Drawing.Point(34, 227)
        Me.chkON.Name = "chkON"
        Me.chkON.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkON.Properties.Appearance.Options.UseForeColor = True
        Me.chkON.Properties.Appearance.Options.UseTextOptions = True
        Me.chkON.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkON.Properties.AutoWidth = True
        Me.chkON.Properties.Caption = "ON"
        Me.chkON.Properties.FullFocusRect = True
        Me.chkON.Size = New System.Drawing.Size(37, 19)
        Me.chkON.TabIndex = 25
        '
        'chkMB
        '
        Me.chkMB.EnterMoveNextControl = True
        Me.chkMB.Location = New System.Drawing.Point(34, 207)
        Me.chkMB.Name = "chkMB"
        Me.chkMB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkMB.Properties.Appearance.Options.UseForeColor = True
        Me.chkMB.Properties.Appearance.Options.UseTextOptions = True
        Me.chkMB.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkMB.Properties.AutoWidth = True
        Me.chkMB.Properties.Caption = "MB"
        Me.chkMB.Properties.FullFocusRect = True
        Me.chkMB.Size = New System.Drawing.Size(36, 19)
        Me.chkMB.TabIndex = 19
        '
        'chkSK
        '
        Me.chkSK.EnterMoveNextControl = True
        Me.chkSK.Location = New System.Drawing.Point(34, 187)
        Me.chkSK.Name = "chkSK"
        Me.chkSK.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkSK.Properties.Appearance.Options.UseForeColor = True
        Me.chkSK.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSK.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkSK.Properties.AutoWidth = True
        Me.chkSK.Properties.Caption = "SK"
        Me.chkSK.Properties.FullFocusRect = True
        Me.chkSK.Size = New System.Drawing.Size(34, 19)
        Me.chkSK.TabIndex = 13
        '
        'chkAB
        '
        Me.chkAB.EnterMoveNextControl = True
        Me.chkAB.Location = New System.Drawing.Point(34, 167)
        Me.chkAB.Name = "chkAB"
        Me.chkAB.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkAB.Properties.Appearance.Options.UseForeColor = True
        Me.chkAB.Properties.Appearance.Options.UseTextOptions = True
        Me.chkAB.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkAB.Properties.AutoWidth = True
        Me.chkAB.Properties.Caption = "AB"
        Me.chkAB.Properties.FullFocusRect = True
        Me.chkAB.Size = New System.Drawing.Size(35, 19)
        Me.chkAB.TabIndex = 7
        '
        'chkBC
        '
        Me.chkBC.EnterMoveNextControl = True
        Me.chkBC.Location = New System.Drawing.Point(34, 147)
        Me.chkBC.Name = "chkBC"
        Me.chkBC.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkBC.Properties.Appearance.Options.UseForeColor = True
        Me.chkBC.Properties.Appearance.Options.UseTextOptions = True
        Me.chkBC.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkBC.Properties.AutoWidth = True
        Me.chkBC.Properties.Caption = "BC"
        Me.chkBC.Properties.FullFocusRect = True
        Me.chkBC.Size = New System.Drawing.Size(35, 19)
        Me.chkBC.TabIndex = 1
        '
        'ctxtNU_A
        '
        Me.ctxtNU_A.agxText = "ctxtNU_A"
        Me.ctxtNU_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNU_A.AutoSize = False
        Me.ctxtNU_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNU_A.Location = New System.Drawing.Point(417, 251)
        Me.ctxtNU_A.Name = "ctxtNU_A"
        Me.ctxtNU_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNU_A.TabIndex = 36
        Me.ctxtNU_A.Tag = Nothing
        Me.ctxtNU_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNU_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNU_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNT_A
        '
        Me.ctxtNT_A.agxText = "ctxtNT_A"
        Me.ctxtNT_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNT_A.AutoSize = False
        Me.ctxtNT_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNT_A.Location = New System.Drawing.Point(417, 231)
        Me.ctxtNT_A.Name = "ctxtNT_A"
        Me.ctxtNT_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNT_A.TabIndex = 30
        Me.ctxtNT_A.Tag = Nothing
        Me.ctxtNT_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNT_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNT_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNU_F
        '
        Me.ctxtNU_F.agxText = "ctxtNU_F"
        Me.ctxtNU_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNU_F.AutoSize = False
        Me.ctxtNU_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNU_F.Location = New System.Drawing.Point(328, 251)
        Me.ctxtNU_F.Name = "ctxtNU_F"
        Me.ctxtNU_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNU_F.TabIndex = 35
        Me.ctxtNU_F.Tag = Nothing
        Me.ctxtNU_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNU_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNU_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtYT_A
        '
        Me.ctxtYT_A.agxText = "ctxtYT_A"
        Me.ctxtYT_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYT_A.AutoSize = False
        Me.ctxtYT_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtYT_A.Location = New System.Drawing.Point(417, 211)
        Me.ctxtYT_A.Name = "ctxtYT_A"
        Me.ctxtYT_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtYT_A.TabIndex = 24
        Me.ctxtYT_A.Tag = Nothing
        Me.ctxtYT_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtYT_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYT_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNT_F
        '
        Me.ctxtNT_F.agxText = "ctxtNT_F"
        Me.ctxtNT_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNT_F.AutoSize = False
        Me.ctxtNT_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNT_F.Location = New System.Drawing.Point(328, 231)
        Me.ctxtNT_F.Name = "ctxtNT_F"
        Me.ctxtNT_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNT_F.TabIndex = 29
        Me.ctxtNT_F.Tag = Nothing
        Me.ctxtNT_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNT_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNT_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNF_A
        '
        Me.ctxtNF_A.agxText = "ctxtNF_A"
        Me.ctxtNF_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNF_A.AutoSize = False
        Me.ctxtNF_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNF_A.Location = New System.Drawing.Point(417, 191)
        Me.ctxtNF_A.Name = "ctxtNF_A"
        Me.ctxtNF_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNF_A.TabIndex = 18
        Me.ctxtNF_A.Tag = Nothing
        Me.ctxtNF_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNF_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNF_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtYT_F
        '
        Me.ctxtYT_F.agxText = "ctxtYT_F"
        Me.ctxtYT_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYT_F.AutoSize = False
        Me.ctxtYT_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtYT_F.Location = New System.Drawing.Point(328, 211)
        Me.ctxtYT_F.Name = "ctxtYT_F"
        Me.ctxtYT_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtYT_F.TabIndex = 23
        Me.ctxtYT_F.Tag = Nothing
        Me.ctxtYT_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtYT_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtYT_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtPE_A
        '
        Me.ctxtPE_A.agxText = "ctxtPE_A"
        Me.ctxtPE_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtPE_A.AutoSize = False
        Me.ctxtPE_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtPE_A.Location = New System.Drawing.Point(417, 171)
        Me.ctxtPE_A.Name = "ctxtPE_A"
        Me.ctxtPE_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtPE_A.TabIndex = 12
        Me.ctxtPE_A.Tag = Nothing
        Me.ctxtPE_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtPE_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtPE_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNF_F
        '
        Me.ctxtNF_F.agxText = "ctxtNF_F"
        Me.ctxtNF_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNF_F.AutoSize = False
        Me.ctxtNF_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNF_F.Location = New System.Drawing.Point(328, 191)
        Me.ctxtNF_F.Name = "ctxtNF_F"
        Me.ctxtNF_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNF_F.TabIndex = 17
        Me.ctxtNF_F.Tag = Nothing
        Me.ctxtNF_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNF_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNF_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNB_F
        '
        Me.ctxtNB_F.agxText = "ctxtNB_F"
        Me.ctxtNB_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNB_F.AutoSize = False
        Me.ctxtNB_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNB_F.Location = New System.Drawing.Point(328, 151)
        Me.ctxtNB_F.Name = "ctxtNB_F"
        Me.ctxtNB_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNB_F.TabIndex = 5
        Me.ctxtNB_F.Tag = Nothing
        Me.ctxtNB_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNB_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNB_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNS_A
        '
        Me.ctxtNS_A.agxText = "ctxtNS_A"
        Me.ctxtNS_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNS_A.AutoSize = False
        Me.ctxtNS_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNS_A.Location = New System.Drawing.Point(172, 271)
        Me.ctxtNS_A.Name = "ctxtNS_A"
        Me.ctxtNS_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNS_A.TabIndex = 39
        Me.ctxtNS_A.Tag = Nothing
        Me.ctxtNS_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNS_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNS_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNS_F
        '
        Me.ctxtNS_F.AcceptsEscape = False
        Me.ctxtNS_F.agxText = "ctxtNS_F"
        Me.ctxtNS_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNS_F.AutoSize = False
        Me.ctxtNS_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNS_F.Location = New System.Drawing.Point(83, 271)
        Me.ctxtNS_F.Name = "ctxtNS_F"
        Me.ctxtNS_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNS_F.TabIndex = 38
        Me.ctxtNS_F.Tag = Nothing
        Me.ctxtNS_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNS_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNS_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtNB_A
        '
        Me.ctxtNB_A.agxText = "ctxtNB_A"
        Me.ctxtNB_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNB_A.AutoSize = False
        Me.ctxtNB_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtNB_A.Location = New System.Drawing.Point(417, 151)
        Me.ctxtNB_A.Name = "ctxtNB_A"
        Me.ctxtNB_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtNB_A.TabIndex = 6
        Me.ctxtNB_A.Tag = Nothing
        Me.ctxtNB_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtNB_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtNB_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtPE_F
        '
        Me.ctxtPE_F.agxText = "ctxtPE_F"
        Me.ctxtPE_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtPE_F.AutoSize = False
        Me.ctxtPE_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtPE_F.Location = New System.Drawing.Point(328, 171)
        Me.ctxtPE_F.Name = "ctxtPE_F"
        Me.ctxtPE_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtPE_F.TabIndex = 11
        Me.ctxtPE_F.Tag = Nothing
        Me.ctxtPE_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtPE_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtPE_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtQC_A
        '
        Me.ctxtQC_A.agxText = "ctxtQC_A"
        Me.ctxtQC_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtQC_A.AutoSize = False
        Me.ctxtQC_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtQC_A.Location = New System.Drawing.Point(172, 251)
        Me.ctxtQC_A.Name = "ctxtQC_A"
        Me.ctxtQC_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtQC_A.TabIndex = 33
        Me.ctxtQC_A.Tag = Nothing
        Me.ctxtQC_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtQC_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtQC_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtON_A
        '
        Me.ctxtON_A.agxText = "ctxtON_A"
        Me.ctxtON_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtON_A.AutoSize = False
        Me.ctxtON_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtON_A.Location = New System.Drawing.Point(172, 231)
        Me.ctxtON_A.Name = "ctxtON_A"
        Me.ctxtON_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtON_A.TabIndex = 27
        Me.ctxtON_A.Tag = Nothing
        Me.ctxtON_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtON_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtON_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtQC_F
        '
        Me.ctxtQC_F.agxText = "ctxtQC_F"
        Me.ctxtQC_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtQC_F.AutoSize = False
        Me.ctxtQC_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtQC_F.Location = New System.Drawing.Point(83, 251)
        Me.ctxtQC_F.Name = "ctxtQC_F"
        Me.ctxtQC_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtQC_F.TabIndex = 32
        Me.ctxtQC_F.Tag = Nothing
        Me.ctxtQC_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtQC_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtQC_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtMB_A
        '
        Me.ctxtMB_A.agxText = "ctxtMB_A"
        Me.ctxtMB_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtMB_A.AutoSize = False
        Me.ctxtMB_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtMB_A.Location = New System.Drawing.Point(172, 211)
        Me.ctxtMB_A.Name = "ctxtMB_A"
        Me.ctxtMB_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtMB_A.TabIndex = 21
        Me.ctxtMB_A.Tag = Nothing
        Me.ctxtMB_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtMB_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtMB_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtON_F
        '
        Me.ctxtON_F.agxText = "ctxtON_F"
        Me.ctxtON_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtON_F.AutoSize = False
        Me.ctxtON_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtON_F.Location = New System.Drawing.Point(83, 231)
        Me.ctxtON_F.Name = "ctxtON_F"
        Me.ctxtON_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtON_F.TabIndex = 26
        Me.ctxtON_F.Tag = Nothing
        Me.ctxtON_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtON_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtON_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtSK_A
        '
        Me.ctxtSK_A.agxText = "ctxtSK_A"
        Me.ctxtSK_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtSK_A.AutoSize = False
        Me.ctxtSK_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtSK_A.Location = New System.Drawing.Point(172, 191)
        Me.ctxtSK_A.Name = "ctxtSK_A"
        Me.ctxtSK_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtSK_A.TabIndex = 15
        Me.ctxtSK_A.Tag = Nothing
        Me.ctxtSK_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtSK_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtSK_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtMB_F
        '
        Me.ctxtMB_F.agxText = "ctxtMB_F"
        Me.ctxtMB_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtMB_F.AutoSize = False
        Me.ctxtMB_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtMB_F.Location = New System.Drawing.Point(83, 211)
        Me.ctxtMB_F.Name = "ctxtMB_F"
        Me.ctxtMB_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtMB_F.TabIndex = 20
        Me.ctxtMB_F.Tag = Nothing
        Me.ctxtMB_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtMB_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtMB_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtAB_A
        '
        Me.ctxtAB_A.agxText = "ctxtAB_A"
        Me.ctxtAB_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAB_A.AutoSize = False
        Me.ctxtAB_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtAB_A.Location = New System.Drawing.Point(172, 171)
        Me.ctxtAB_A.Name = "ctxtAB_A"
        Me.ctxtAB_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtAB_A.TabIndex = 9
        Me.ctxtAB_A.Tag = Nothing
        Me.ctxtAB_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtAB_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAB_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtSK_F
        '
        Me.ctxtSK_F.agxText = "ctxtSK_F"
        Me.ctxtSK_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtSK_F.AutoSize = False
        Me.ctxtSK_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtSK_F.Location = New System.Drawing.Point(83, 191)
        Me.ctxtSK_F.Name = "ctxtSK_F"
        Me.ctxtSK_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtSK_F.TabIndex = 14
        Me.ctxtSK_F.Tag = Nothing
        Me.ctxtSK_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtSK_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtSK_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtBC_F
        '
        Me.ctxtBC_F.agxText = "ctxtBC_F"
        Me.ctxtBC_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtBC_F.AutoSize = False
        Me.ctxtBC_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtBC_F.Location = New System.Drawing.Point(83, 151)
        Me.ctxtBC_F.Name = "ctxtBC_F"
        Me.ctxtBC_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtBC_F.TabIndex = 2
        Me.ctxtBC_F.Tag = Nothing
        Me.ctxtBC_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtBC_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtBC_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtBC_A
        '
        Me.ctxtBC_A.agxText = "ctxtBC_A"
        Me.ctxtBC_A.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtBC_A.AutoSize = False
        Me.ctxtBC_A.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtBC_A.Location = New System.Drawing.Point(172, 151)
        Me.ctxtBC_A.Name = "ctxtBC_A"
        Me.ctxtBC_A.Size = New System.Drawing.Size(80, 20)
        Me.ctxtBC_A.TabIndex = 3
        Me.ctxtBC_A.Tag = Nothing
        Me.ctxtBC_A.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtBC_A.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtBC_A.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'ctxtAB_F
        '
        Me.ctxtAB_F.agxText = "ctxtAB_F"
        Me.ctxtAB_F.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAB_F.AutoSize = False
        Me.ctxtAB_F.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtAB_F.Location = New System.Drawing.Point(83, 171)
        Me.ctxtAB_F.Name = "ctxtAB_F"
        Me.ctxtAB_F.Size = New System.Drawing.Size(80, 20)
        Me.ctxtAB_F.TabIndex = 8
        Me.ctxtAB_F.Tag = Nothing
        Me.ctxtAB_F.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtAB_F.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAB_F.VisibleButtons = CType(0, C1.Win.C1Input.DropDownControlButtonFlags)
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(83, 132)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(77, 18)
        Me.Label16.TabIndex = 56
        Me.Label16.Text = "Factor"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(172, 132)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(80, 18)
        Me.Label17.TabIndex = 55
        Me.Label17.Text = "Amount"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(328, 132)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(80, 18)
        Me.Label18.TabIndex = 54
        Me.Label18.Text = "Factor"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ImageAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(417, 132)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(80, 18)
        Me.Label19.TabIndex = 52
        Me.Label19.Text = "Amount"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(4, 43)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(536, 57)
        Me.Label2.TabIndex = 49
        Me.Label2.Text = resources.GetString("Label2.Text")
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(4, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(536, 32)
        Me.Label1.TabIndex = 48
        Me.Label1.Text = "Update all employee TD1 claim amounts by the index value specified by Canada Reve" &
    "nue Agency (CRA) and Ministère du Revenu du Québec (MRQ)."
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(4, 101)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(536, 31)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Indexing can't be easily reversed.  Make a backup before you index if you are uns" &
    "ure. "
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Gainsboro
        Me.Label8.Location = New System.Drawing.Point(22, 295)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(518, 52)
        Me.Label8.TabIndex = 113
        '
        'tbpStep4
        '
        Me.tbpStep4.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep4.Controls.Add(Me.bizWCBAcctName)
        Me.tbpStep4.Controls.Add(Me.bizHSFAcctName)
        Me.tbpStep4.Controls.Add(Me.bizAdvanceAcctName)
        Me.tbpStep4.Controls.Add(Me.bizVacLiabAcctName)
        Me.tbpStep4.Controls.Add(Me.bizBankAcctName)
        Me.tbpStep4.Controls.Add(Me.lblWCBAccount)
        Me.tbpStep4.Controls.Add(Me.btnAccountsSave)
        Me.tbpStep4.Controls.Add(Me.lblPayrollAccounts)
        Me.tbpStep4.Controls.Add(Me.lblAdvancesAccount)
        Me.tbpStep4.Controls.Add(Me.lblHSFAccount)
        Me.tbpStep4.Controls.Add(Me.lblChequingAccount)
        Me.tbpStep4.Controls.Add(Me.lblVacationPayAccount)
        Me.tbpStep4.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep4.Name = "tbpStep4"
        Me.tbpStep4.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep4.TabIndex = 5
        Me.tbpStep4.Text = "tbpStep6"
        Me.tbpStep4.UseVisualStyleBackColor = True
        '
        'bizWCBAcctName
        '
        Me.bizWCBAcctName.AEValue = ""
        Me.bizWCBAcctName.Location = New System.Drawing.Point(23, 289)
        Me.bizWCBAcctName.Name = "bizWCBAcctName"
        Me.bizWCBAcctName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizWCBAcctName.Size = New System.Drawing.Size(298, 20)
        Me.bizWCBAcctName.TabIndex = 5
        '
        'bizHSFAcctName
        '
        Me.bizHSFAcctName.AEValue = ""
        Me.bizHSFAcctName.Location = New System.Drawing.Point(23, 230)
        Me.bizHSFAcctName.Name = "bizHSFAcctName"
        Me.bizHSFAcctName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizHSFAcctName.Size = New System.Drawing.Size(298, 20)
        Me.bizHSFAcctName.TabIndex = 4
        '
        'bizAdvanceAcctName
        '
        Me.bizAdvanceAcctName.AEValue = ""
        Me.bizAdvanceAcctName.Location = New System.Drawing.Point(23, 173)
        Me.bizAdvanceAcctName.Name = "bizAdvanceAcctName"
        Me.bizAdvanceAcctName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizAdvanceAcctName.Size = New System.Drawing.Size(298, 20)
        Me.bizAdvanceAcctName.TabIndex = 3
        '
        'bizVacLiabAcctName
        '
        Me.bizVacLiabAcctName.AEValue = ""
        Me.bizVacLiabAcctName.Location = New System.Drawing.Point(23, 120)
        Me.bizVacLiabAcctName.Name = "bizVacLiabAcctName"
        Me.bizVacLiabAcctName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizVacLiabAcctName.Size = New System.Drawing.Size(298, 20)
        Me.bizVacLiabAcctName.TabIndex = 2
        '
        'bizBankAcctName
        '
        Me.bizBankAcctName.AEValue = ""
        Me.bizBankAcctName.Location = New System.Drawing.Point(23, 60)
        Me.bizBankAcctName.Name = "bizBankAcctName"
        Me.bizBankAcctName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizBankAcctName.Size = New System.Drawing.Size(298, 20)
        Me.bizBankAcctName.TabIndex = 1
        '
        'lblWCBAccount
        '
        Me.lblWCBAccount.AutoSize = True
        Me.lblWCBAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWCBAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWCBAccount.Location = New System.Drawing.Point(20, 268)
        Me.lblWCBAccount.Name = "lblWCBAccount"
        Me.lblWCBAccount.Size = New System.Drawing.Size(87, 14)
        Me.lblWCBAccount.TabIndex = 19
        Me.lblWCBAccount.Text = "!!WCB account :!!"
        '
        'btnAccountsSave
        '
        Me.btnAccountsSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAccountsSave.Appearance.Options.UseForeColor = True
        Me.btnAccountsSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnAccountsSave.Location = New System.Drawing.Point(396, 344)
        Me.btnAccountsSave.Name = "btnAccountsSave"
        Me.btnAccountsSave.Size = New System.Drawing.Size(144, 23)
        Me.btnAccountsSave.TabIndex = 99
        Me.btnAccountsSave.Text = "&Apply Changes"
        '
        'lblPayrollAccounts
        '
        Me.lblPayrollAccounts.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPayrollAccounts.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollAccounts.ForeColor = System.Drawing.Color.Black
        Me.lblPayrollAccounts.Location = New System.Drawing.Point(1, 5)
        Me.lblPayrollAccounts.Name = "lblPayrollAccounts"
        Me.lblPayrollAccounts.Size = New System.Drawing.Size(547, 24)
        Me.lblPayrollAccounts.TabIndex = 0
        Me.lblPayrollAccounts.Text = " Accounts"
        Me.lblPayrollAccounts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdvancesAccount
        '
        Me.lblAdvancesAccount.AutoSize = True
        Me.lblAdvancesAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdvancesAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAdvancesAccount.Location = New System.Drawing.Point(20, 151)
        Me.lblAdvancesAccount.Name = "lblAdvancesAccount"
        Me.lblAdvancesAccount.Size = New System.Drawing.Size(102, 14)
        Me.lblAdvancesAccount.TabIndex = 7
        Me.lblAdvancesAccount.Text = "Advances account:"
        '
        'lblHSFAccount
        '
        Me.lblHSFAccount.AutoSize = True
        Me.lblHSFAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHSFAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblHSFAccount.Location = New System.Drawing.Point(20, 209)
        Me.lblHSFAccount.Name = "lblHSFAccount"
        Me.lblHSFAccount.Size = New System.Drawing.Size(75, 14)
        Me.lblHSFAccount.TabIndex = 10
        Me.lblHSFAccount.Text = "HSF account :"
        '
        'lblChequingAccount
        '
        Me.lblChequingAccount.AutoSize = True
        Me.lblChequingAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblChequingAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChequingAccount.Location = New System.Drawing.Point(20, 40)
        Me.lblChequingAccount.Name = "lblChequingAccount"
        Me.lblChequingAccount.Size = New System.Drawing.Size(97, 14)
        Me.lblChequingAccount.TabIndex = 1
        Me.lblChequingAccount.Text = "Chequing account:"
        '
        'lblVacationPayAccount
        '
        Me.lblVacationPayAccount.AutoSize = True
        Me.lblVacationPayAccount.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVacationPayAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVacationPayAccount.Location = New System.Drawing.Point(20, 97)
        Me.lblVacationPayAccount.Name = "lblVacationPayAccount"
        Me.lblVacationPayAccount.Size = New System.Drawing.Size(149, 14)
        Me.lblVacationPayAccount.TabIndex = 4
        Me.lblVacationPayAccount.Text = "Vacation pay liability account:"
        '
        'tbpStep41
        '
        Me.tbpStep41.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpStep41.Controls.Add(Me.txtAccountNumber)
        Me.tbpStep41.Controls.Add(Me.lblAccountNumber)
        Me.tbpStep41.Controls.Add(Me.txtQuebecAccountNumber)
        Me.tbpStep41.Controls.Add(Me.lblQuebecAccountNumber)
        Me.tbpStep41.Controls.Add(Me.bizWCBRemitCardName)
        Me.tbpStep41.Controls.Add(Me.bizQuebecRemitCardName)
        Me.tbpStep41.Controls.Add(Me.bizRemitCardName)
        Me.tbpStep41.Controls.Add(Me.btnRemittancesSave)
        Me.tbpStep41.Controls.Add(Me.lblWCBRemitFrequency)
        Me.tbpStep41.Controls.Add(Me.cboWCBRemitFrequency)
        Me.tbpStep41.Controls.Add(Me.lblWCBRemittancePayableCard)
        Me.tbpStep41.Controls.Add(Me.lblQuebecRemittancePayableCard)
        Me.tbpStep41.Controls.Add(Me.lblRemittancePayableCard)
        Me.tbpStep41.Controls.Add(Me.lblRemittanceFrequency)
        Me.tbpStep41.Controls.Add(Me.lblPayrollRemittance)
        Me.tbpStep41.Controls.Add(Me.cboRemitFrequency)
        Me.tbpStep41.Controls.Add(Me.lblRemittancePayableNote)
        Me.tbpStep41.Location = New System.Drawing.Point(4, 26)
        Me.tbpStep41.Name = "tbpStep41"
        Me.tbpStep41.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpStep41.Size = New System.Drawing.Size(548, 377)
        Me.tbpStep41.TabIndex = 10
        Me.tbpStep41.Text = "tbpStep41"
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.agxMaxLength = 32767
        Me.txtAccountNumber.AutoSize = False
        Me.txtAccountNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtAccountNumber.Location = New System.Drawing.Point(249, 101)
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Size = New System.Drawing.Size(142, 20)
        Me.txtAccountNumber.TabIndex = 2
        Me.txtAccountNumber.Tag = Nothing
        Me.txtAccountNumber.TextDetached = True
        '
        'lblAccountNumber
        '
        Me.lblAccountNumber.AutoSize = True
        Me.lblAccountNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAccountNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccountNumber.Location = New System.Drawing.Point(20, 104)
        Me.lblAccountNumber.Name = "lblAccountNumber"
        Me.lblAccountNumber.Size = New System.Drawing.Size(112, 14)
        Me.lblAccountNumber.TabIndex = 76
        Me.lblAccountNumber.Text = "CRA account number:"
        '
        'txtQuebecAccountNumber
        '
        Me.txtQuebecAccountNumber.agxMaxLength = 32767
        Me.txtQuebecAccountNumber.AutoSize = False
        Me.txtQuebecAccountNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtQuebecAccountNumber.Location = New System.Drawing.Point(249, 180)
        Me.txtQuebecAccountNumber.Name = "txtQuebecAccountNumber"
        Me.txtQuebecAccountNumber.Size = New System.Drawing.Size(142, 20)
        Me.txtQuebecAccountNumber.TabIndex = 4
        Me.txtQuebecAccountNumber.Tag = Nothing
        Me.txtQuebecAccountNumber.TextDetached = True
        '
        'lblQuebecAccountNumber
        '
        Me.lblQuebecAccountNumber.AutoSize = True
        Me.lblQuebecAccountNumber.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuebecAccountNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblQuebecAccountNumber.Location = New System.Drawing.Point(20, 183)
        Me.lblQuebecAccountNumber.Name = "lblQuebecAccountNumber"
        Me.lblQuebecAccountNumber.Size = New System.Drawing.Size(194, 14)
        Me.lblQuebecAccountNumber.TabIndex = 74
        Me.lblQuebecAccountNumber.Text = "!!Revenu Québec identification number:"
        '
        'bizWCBRemitCardName
        '
        Me.bizWCBRemitCardName.AEValue = ""
        Me.bizWCBRemitCardName.Location = New System.Drawing.Point(249, 236)
        Me.bizWCBRemitCardName.Name = "bizWCBRemitCardName"
        Me.bizWCBRemitCardName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizWCBRemitCardName.Size = New System.Drawing.Size(240, 20)
        Me.bizWCBRemitCardName.TabIndex = 5
        '
        'bizQuebecRemitCardName
        '
        Me.bizQuebecRemitCardName.AEValue = ""
        Me.bizQuebecRemitCardName.Location = New System.Drawing.Point(249, 154)
        Me.bizQuebecRemitCardName.Name = "bizQuebecRemitCardName"
        Me.bizQuebecRemitCardName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizQuebecRemitCardName.Size = New System.Drawing.Size(240, 20)
        Me.bizQuebecRemitCardName.TabIndex = 3
        '
        'bizRemitCardName
        '
        Me.bizRemitCardName.AEValue = ""
        Me.bizRemitCardName.Location = New System.Drawing.Point(249, 49)
        Me.bizRemitCardName.Name = "bizRemitCardName"
        Me.bizRemitCardName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizRemitCardName.Size = New System.Drawing.Size(240, 20)
        Me.bizRemitCardName.TabIndex = 0
        '
        'btnRemittancesSave
        '
        Me.btnRemittancesSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRemittancesSave.Appearance.Options.UseForeColor = True
        Me.btnRemittancesSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRemittancesSave.Location = New System.Drawing.Point(396, 344)
        Me.btnRemittancesSave.Name = "btnRemittancesSave"
        Me.btnRemittancesSave.Size = New System.Drawing.Size(144, 23)
        Me.btnRemittancesSave.TabIndex = 7
        Me.btnRemittancesSave.Text = "&Apply Changes"
        '
        'lblWCBRemitFrequency
        '
        Me.lblWCBRemitFrequency.AutoSize = True
        Me.lblWCBRemitFrequency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWCBRemitFrequency.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWCBRemitFrequency.Location = New System.Drawing.Point(20, 265)
        Me.lblWCBRemitFrequency.Name = "lblWCBRemitFrequency"
        Me.lblWCBRemitFrequency.Size = New System.Drawing.Size(148, 14)
        Me.lblWCBRemitFrequency.TabIndex = 45
        Me.lblWCBRemitFrequency.Text = "!!WCB remittance frequency:!!"
        '
        'cboWCBRemitFrequency
        '
        Me.cboWCBRemitFrequency.Location = New System.Drawing.Point(249, 262)
        Me.cboWCBRemitFrequency.Name = "cboWCBRemitFrequency"
        Me.cboWCBRemitFrequency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboWCBRemitFrequency.Size = New System.Drawing.Size(142, 20)
        Me.cboWCBRemitFrequency.TabIndex = 6
        '
        'lblWCBRemittancePayableCard
        '
        Me.lblWCBRemittancePayableCard.AutoSize = True
        Me.lblWCBRemittancePayableCard.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWCBRemittancePayableCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWCBRemittancePayableCard.Location = New System.Drawing.Point(20, 239)
        Me.lblWCBRemittancePayableCard.Name = "lblWCBRemittancePayableCard"
        Me.lblWCBRemittancePayableCard.Size = New System.Drawing.Size(161, 14)
        Me.lblWCBRemittancePayableCard.TabIndex = 44
        Me.lblWCBRemittancePayableCard.Text = "!!WCB remittance payable card:!!"
        '
        'lblQuebecRemittancePayableCard
        '
        Me.lblQuebecRemittancePayableCard.AutoSize = True
        Me.lblQuebecRemittancePayableCard.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblQuebecRemittancePayableCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblQuebecRemittancePayableCard.Location = New System.Drawing.Point(20, 157)
        Me.lblQuebecRemittancePayableCard.Name = "lblQuebecRemittancePayableCard"
        Me.lblQuebecRemittancePayableCard.Size = New System.Drawing.Size(211, 14)
        Me.lblQuebecRemittancePayableCard.TabIndex = 43
        Me.lblQuebecRemittancePayableCard.Text = "!!Revenu Québec remittance payable card:"
        '
        'lblRemittancePayableCard
        '
        Me.lblRemittancePayableCard.AutoSize = True
        Me.lblRemittancePayableCard.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemittancePayableCard.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRemittancePayableCard.Location = New System.Drawing.Point(20, 52)
        Me.lblRemittancePayableCard.Name = "lblRemittancePayableCard"
        Me.lblRemittancePayableCard.Size = New System.Drawing.Size(150, 14)
        Me.lblRemittancePayableCard.TabIndex = 40
        Me.lblRemittancePayableCard.Text = "CRA remittance payable card:"
        '
        'lblRemittanceFrequency
        '
        Me.lblRemittanceFrequency.AutoSize = True
        Me.lblRemittanceFrequency.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRemittanceFrequency.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRemittanceFrequency.Location = New System.Drawing.Point(20, 78)
        Me.lblRemittanceFrequency.Name = "lblRemittanceFrequency"
        Me.lblRemittanceFrequency.Size = New System.Drawing.Size(137, 14)
        Me.lblRemittanceFrequency.TabIndex = 41
        Me.lblRemittanceFrequency.Text = "CRA remittance frequency:"
        '
        'lblPayrollRemittance
        '
        Me.lblPayrollRemittance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblPayrollRemittance.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPayrollRemittance.ForeColor = System.Drawing.Color.Black
        Me.lblPayrollRemittance.Location = New System.Drawing.Point(1, 5)
        Me.lblPayrollRemittance.Name = "lblPayrollRemittance"
        Me.lblPayrollRemittance.Size = New System.Drawing.Size(547, 24)
        Me.lblPayrollRemittance.TabIndex = 36
        Me.lblPayrollRemittance.Text = " Payroll remittance"
        Me.lblPayrollRemittance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboRemitFrequency
        '
        Me.cboRemitFrequency.Location = New System.Drawing.Point(249, 75)
        Me.cboRemitFrequency.Name = "cboRemitFrequency"
        Me.cboRemitFrequency.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRemitFrequency.Size = New System.Drawing.Size(142, 20)
        Me.cboRemitFrequency.TabIndex = 1
        '
        'lblRemittancePayableNote
        '
        Me.lblRemittancePayableNote.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRemittancePayableNote.Location = New System.Drawing.Point(20, 298)
        Me.lblRemittancePayableNote.Name = "lblRemittancePayableNote"
        Me.lblRemittancePayableNote.Size = New System.Drawing.Size(370, 69)
        Me.lblRemittancePayableNote.TabIndex = 42
        Me.lblRemittancePayableNote.Text = "Remitted amounts are transferred from the liability accounts to the payable card " &
    "of your choice.  The card selected here can be changed when the remittance is re" &
    "corded."
        Me.lblRemittancePayableNote.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(207, Byte), Integer), CType(CType(225, Byte), Integer), CType(CType(239, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(404, 425)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 23)
        Me.Label5.TabIndex = 132
        Me.Label5.Visible = False
        '
        'lblFocusOnColor
        '
        Me.lblFocusOnColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(27, Byte), Integer), CType(CType(56, Byte), Integer), CType(CType(80, Byte), Integer))
        Me.lblFocusOnColor.Location = New System.Drawing.Point(345, 425)
        Me.lblFocusOnColor.Name = "lblFocusOnColor"
        Me.lblFocusOnColor.Size = New System.Drawing.Size(52, 23)
        Me.lblFocusOnColor.TabIndex = 131
        Me.lblFocusOnColor.Visible = False
        '
        'lblFocusOffColor
        '
        Me.lblFocusOffColor.BackColor = System.Drawing.Color.FromArgb(CType(CType(26, Byte), Integer), CType(CType(52, Byte), Integer), CType(CType(74, Byte), Integer))
        Me.lblFocusOffColor.Location = New System.Drawing.Point(286, 425)
        Me.lblFocusOffColor.Name = "lblFocusOffColor"
        Me.lblFocusOffColor.Size = New System.Drawing.Size(52, 23)
        Me.lblFocusOffColor.TabIndex = 130
        Me.lblFocusOffColor.Visible = False
        '
        'lblBackColour
        '
        Me.lblBackColour.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(101, Byte), Integer), CType(CType(143, Byte), Integer))
        Me.lblBackColour.Location = New System.Drawing.Point(227, 425)
        Me.lblBackColour.Name = "lblBackColour"
        Me.lblBackColour.Size = New System.Drawing.Size(52, 23)
        Me.lblBackColour.TabIndex = 129
        Me.lblBackColour.Visible = False
        '
        'linTop
        '
        Me.linTop.BackColor = System.Drawing.Color.WhiteSmoke
        Me.linTop.Location = New System.Drawing.Point(169, -1)
        Me.linTop.Name = "linTop"
        Me.linTop.Size = New System.Drawing.Size(4, 385)
        Me.linTop.TabIndex = 1
        '
        'linBottom
        '
        Me.linBottom.BackColor = System.Drawing.Color.WhiteSmoke
        Me.linBottom.Location = New System.Drawing.Point(0, 384)
        Me.linBottom.Name = "linBottom"
        Me.linBottom.Size = New System.Drawing.Size(728, 3)
        Me.linBottom.TabIndex = 2
        '
        'btnEmployeeROE
        '
        Me.btnEmployeeROE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeROE.Appearance.Options.UseForeColor = True
        Me.btnEmployeeROE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEmployeeROE.Location = New System.Drawing.Point(469, 216)
        Me.btnEmployeeROE.Name = "btnROE"
        Me.btnEmployeeROE.Size = New System.Drawing.Size(75, 23)
        Me.btnEmployeeROE.TabIndex = 7
        Me.btnEmployeeROE.Text = "&ROE..."
        '
        'frmPayrollWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(722, 450)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblFocusOnColor)
        Me.Controls.Add(Me.lblFocusOffColor)
        Me.Controls.Add(Me.lblBackColour)
        Me.Controls.Add(Me.linTop)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.lblAgExpert)
        Me.Controls.Add(Me.linBottom)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.pnlSteps)
        Me.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmPayrollWizard"
        Me.Text = "Payroll"
        Me.pnlSteps.ResumeLayout(False)
        Me.tabMain.ResumeLayout(False)
        Me.tbpStep1.ResumeLayout(False)
        CType(Me.cflxPayTypes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep3.ResumeLayout(False)
        CType(Me.cflxDeductions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep5.ResumeLayout(False)
        Me.tbpStep5.PerformLayout()
        CType(Me.chkPrintPayStubOnly.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPrefCycle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowEmployeeNumberOnCheques.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShowPayPeriodOnCheques.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep7.ResumeLayout(False)
        CType(Me.cflxEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep2.ResumeLayout(False)
        CType(Me.cflxBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep6.ResumeLayout(False)
        Me.tbpStep6.PerformLayout()
        Me.pnlVac3.ResumeLayout(False)
        Me.pnlVac3.PerformLayout()
        CType(Me.ctxtYear3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRate3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVac2.ResumeLayout(False)
        Me.pnlVac2.PerformLayout()
        CType(Me.ctxtRate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtYear2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlVac1.ResumeLayout(False)
        Me.pnlVac1.PerformLayout()
        CType(Me.ctxtYear1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRate1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.tbpStep8.ResumeLayout(False)
        CType(Me.chkFD.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtFD_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtFD_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNU.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkYT.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkPE.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkNS.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkQC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkON.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkMB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSK.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkBC.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNU_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNT_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNU_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtYT_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNT_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNF_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtYT_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPE_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNF_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNB_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNS_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNS_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtNB_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPE_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtQC_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtON_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtQC_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtMB_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtON_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtSK_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtMB_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAB_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtSK_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtBC_F, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtBC_A, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAB_F, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep4.ResumeLayout(False)
        Me.tbpStep4.PerformLayout()
        CType(Me.bizWCBAcctName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizHSFAcctName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizAdvanceAcctName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizVacLiabAcctName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizBankAcctName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpStep41.ResumeLayout(False)
        Me.tbpStep41.PerformLayout()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuebecAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizWCBRemitCardName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizQuebecRemitCardName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizRemitCardName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboWCBRemitFrequency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRemitFrequency.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
