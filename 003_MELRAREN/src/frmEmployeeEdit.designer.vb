Partial Class frmEmployeeEdit
    Inherits MELRAREN.frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEmployeeEdit))
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ctxtPostalCode = New C1.Win.C1Input.C1TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ctxtTown = New C1.Win.C1Input.C1TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ctxtAddress2 = New C1.Win.C1Input.C1TextBox()
        Me.ctxtAddress1 = New C1.Win.C1Input.C1TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.ctxtFirstName = New C1.Win.C1Input.C1TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ctxtLastName = New C1.Win.C1Input.C1TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.ctxtTag = New C1.Win.C1Input.C1TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ctxtEmployeeNumber = New C1.Win.C1Input.C1TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpPersonal = New System.Windows.Forms.TabPage()
        Me.txtSINExpiryDate = New GARDENIA.AEDateEdit()
        Me.txtDateOfBirth = New GARDENIA.AEDateEdit()
        Me.lblJobTitle = New System.Windows.Forms.Label()
        Me.txtJobTitle = New C1.Win.C1Input.C1TextBox()
        Me.lblMiddleInitial = New System.Windows.Forms.Label()
        Me.ctxtMiddleInitial = New C1.Win.C1Input.C1TextBox()
        Me.lblSINExpiryDate = New System.Windows.Forms.Label()
        Me.cboProvince = New GARDENIA.AEDropDownString()
        Me.ctxtSIN = New agxTextBoxSIN()
        Me.ctxtFax = New agxTextBoxPhone()
        Me.ctxtPhone = New agxTextBoxPhone()
        Me.tbpPayroll = New System.Windows.Forms.TabPage()
        Me.lblT4Box29 = New System.Windows.Forms.Label()
        Me.cboT4Box29 = New GARDENIA.AEDropDownString()
        Me.lblT4Box45 = New System.Windows.Forms.Label()
        Me.cboT4Box45 = New GARDENIA.AEDropDownString()
        Me.txtDateTerminated = New GARDENIA.AEDateEdit()
        Me.txtDateHired = New GARDENIA.AEDateEdit()
        Me.bizVacExpAcct = New MELRAREN.AEPickerLabelAccount()
        Me.btnROE = New GARDENIA.AEButton()
        Me.lblHyperLinkRevCan = New System.Windows.Forms.LinkLabel()
        Me.lblWCBRate = New System.Windows.Forms.Label()
        Me.lblRL1BoxOSourceLong = New System.Windows.Forms.Label()
        Me.lblRL1BoxOSource = New System.Windows.Forms.Label()
        Me.ctxtRPPRegistrationNumber = New C1.Win.C1Input.C1TextBox()
        Me.lblRPPRegistrationNumber = New System.Windows.Forms.Label()
        Me.chkVacationOnVacationPay = New GARDENIA.AECheckEdit()
        Me.ctxtAccruedAdvances = New C1.Win.C1Input.C1TextBox()
        Me.ctxtAccruedVacationPay = New C1.Win.C1Input.C1TextBox()
        Me.ctxtTD1ClaimP = New C1.Win.C1Input.C1TextBox()
        Me.ctxtTD1ClaimF = New C1.Win.C1Input.C1TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.lblRL1Numbers = New System.Windows.Forms.Label()
        Me.ctxWCBRate = New agxTextBoxNumeric()
        Me.cboRL1BoxOSource = New GARDENIA.AEDropDownString()
        Me.cboRetainVacationPay = New GARDENIA.AEDropDownString()
        Me.cboTaxTable = New GARDENIA.AEDropDownString()
        Me.cboPayCycle = New GARDENIA.AEDropDownString()
        Me.cboStatus = New GARDENIA.AEDropDownString()
        Me.tbpCheque = New System.Windows.Forms.TabPage()
        Me.lblDeductionInstructions = New agxLabel()
        Me.btnDeletePayType = New GARDENIA.AEButtonWithIcon()
        Me.btnAddBenefit = New GARDENIA.AEButtonWithIcon()
        Me.btnDeleteBenefit = New GARDENIA.AEButtonWithIcon()
        Me.btnAddDeduction = New GARDENIA.AEButtonWithIcon()
        Me.btnDeleteDeduction = New GARDENIA.AEButtonWithIcon()
        Me.btnAddPayType = New GARDENIA.AEButtonWithIcon()
        Me.lblDeductionsHeader = New agxSectionHeaderLabel()
        Me.lblPayTypesHeader = New agxSectionHeaderLabel()
        Me.lblBenefitsHeader = New agxSectionHeaderLabel()
        Me.flxPayTypes = New agxFlexGrid()
        Me.flxBenefits = New agxFlexGrid()
        Me.flxDeductions = New agxFlexGrid()
        Me.lblRL1Number = New System.Windows.Forms.LinkLabel()
        CType(Me.ctxtPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtEmployeeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpPersonal.SuspendLayout()
        CType(Me.txtSINExpiryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSINExpiryDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateOfBirth.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateOfBirth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJobTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtMiddleInitial, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtSIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpPayroll.SuspendLayout()
        CType(Me.cboT4Box29.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboT4Box45.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTerminated.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTerminated.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateHired.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateHired.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizVacExpAcct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRPPRegistrationNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVacationOnVacationPay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAccruedAdvances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAccruedVacationPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTD1ClaimP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTD1ClaimF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxWCBRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRL1BoxOSource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRetainVacationPay.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboTaxTable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPayCycle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpCheque.SuspendLayout()
        CType(Me.flxPayTypes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label12.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label12.Location = New System.Drawing.Point(12, 348)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(248, 20)
        Me.Label12.TabIndex = 23
        Me.Label12.Text = "Date of birth:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(12, 372)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(248, 20)
        Me.Label11.TabIndex = 21
        Me.Label11.Text = "Social Insurance Number:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label10.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label10.Location = New System.Drawing.Point(13, 315)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(248, 20)
        Me.Label10.TabIndex = 19
        Me.Label10.Text = "Fax:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(13, 291)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(248, 20)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "Phone:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtPostalCode
        '
        Me.ctxtPostalCode.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtPostalCode.Location = New System.Drawing.Point(269, 269)
        Me.ctxtPostalCode.Name = "ctxtPostalCode"
        Me.ctxtPostalCode.Size = New System.Drawing.Size(100, 21)
        Me.ctxtPostalCode.TabIndex = 10
        Me.ctxtPostalCode.Tag = Nothing
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(13, 267)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(248, 20)
        Me.Label8.TabIndex = 15
        Me.Label8.Text = "Postal code:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(13, 243)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(248, 20)
        Me.Label7.TabIndex = 13
        Me.Label7.Text = "Province:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtTown
        '
        Me.ctxtTown.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtTown.Location = New System.Drawing.Point(269, mcintColWidthPayTypeName)
        Me.ctxtTown.Name = "ctxtTown"
        Me.ctxtTown.Size = New System.Drawing.Size(172, 21)
        Me.ctxtTown.TabIndex = 8
        Me.ctxtTown.Tag = Nothing
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(13, 219)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(248, 20)
        Me.Label6.TabIndex = 11
        Me.Label6.Text = "City or town:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtAddress2
        '
        Me.ctxtAddress2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtAddress2.Location = New System.Drawing.Point(269, 196)
        Me.ctxtAddress2.Name = "ctxtAddress2"
        Me.ctxtAddress2.Size = New System.Drawing.Size(172, 21)
        Me.ctxtAddress2.TabIndex = 7
        Me.ctxtAddress2.Tag = Nothing
        '
        'ctxtAddress1
        '
        Me.ctxtAddress1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtAddress1.Location = New System.Drawing.Point(269, 172)
        Me.ctxtAddress1.Name = "ctxtAddress1"
        Me.ctxtAddress1.Size = New System.Drawing.Size(172, 21)
        Me.ctxtAddress1.TabIndex = 6
        Me.ctxtAddress1.Tag = Nothing
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(12, 172)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(248, 20)
        Me.Label5.TabIndex = 8
        Me.Label5.Text = "Address:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtFirstName
        '
        Me.ctxtFirstName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtFirstName.Location = New System.Drawing.Point(269, 116)
        Me.ctxtFirstName.Name = "ctxtFirstName"
        Me.ctxtFirstName.Size = New System.Drawing.Size(172, 21)
        Me.ctxtFirstName.TabIndex = 4
        Me.ctxtFirstName.Tag = Nothing
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(12, 116)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(248, 20)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "First name:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtLastName
        '
        Me.ctxtLastName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtLastName.Location = New System.Drawing.Point(269, 92)
        Me.ctxtLastName.Name = "ctxtLastName"
        Me.ctxtLastName.Size = New System.Drawing.Size(172, 21)
        Me.ctxtLastName.TabIndex = 3
        Me.ctxtLastName.Tag = Nothing
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(12, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(248, 20)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Last name:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtTag
        '
        Me.ctxtTag.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtTag.Location = New System.Drawing.Point(269, 36)
        Me.ctxtTag.Name = "ctxtTag"
        Me.ctxtTag.Size = New System.Drawing.Size(100, 21)
        Me.ctxtTag.TabIndex = 1
        Me.ctxtTag.Tag = Nothing
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(11, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(248, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Tag:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtEmployeeNumber
        '
        Me.ctxtEmployeeNumber.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtEmployeeNumber.Location = New System.Drawing.Point(269, 12)
        Me.ctxtEmployeeNumber.Name = "ctxtEmployeeNumber"
        Me.ctxtEmployeeNumber.Size = New System.Drawing.Size(100, 21)
        Me.ctxtEmployeeNumber.TabIndex = 0
        Me.ctxtEmployeeNumber.Tag = Nothing
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(12, 12)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(248, 20)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Number:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(507, 585)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(426, 585)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 2
        Me.btnSave.Text = "&Save"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpPersonal)
        Me.tabMain.Controls.Add(Me.tbpPayroll)
        Me.tabMain.Controls.Add(Me.tbpCheque)
        Me.tabMain.Location = New System.Drawing.Point(6, 6)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(576, 573)
        Me.tabMain.TabIndex = 0
        '
        'tbpPersonal
        '
        Me.tbpPersonal.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpPersonal.Controls.Add(Me.txtSINExpiryDate)
        Me.tbpPersonal.Controls.Add(Me.txtDateOfBirth)
        Me.tbpPersonal.Controls.Add(Me.lblJobTitle)
        Me.tbpPersonal.Controls.Add(Me.txtJobTitle)
        Me.tbpPersonal.Controls.Add(Me.lblMiddleInitial)
        Me.tbpPersonal.Controls.Add(Me.ctxtMiddleInitial)
        Me.tbpPersonal.Controls.Add(Me.lblSINExpiryDate)
        Me.tbpPersonal.Controls.Add(Me.cboProvince)
        Me.tbpPersonal.Controls.Add(Me.Label12)
        Me.tbpPersonal.Controls.Add(Me.Label1)
        Me.tbpPersonal.Controls.Add(Me.ctxtSIN)
        Me.tbpPersonal.Controls.Add(Me.ctxtEmployeeNumber)
        Me.tbpPersonal.Controls.Add(Me.Label11)
        Me.tbpPersonal.Controls.Add(Me.Label2)
        Me.tbpPersonal.Controls.Add(Me.ctxtFax)
        Me.tbpPersonal.Controls.Add(Me.ctxtTag)
        Me.tbpPersonal.Controls.Add(Me.Label10)
        Me.tbpPersonal.Controls.Add(Me.Label3)
        Me.tbpPersonal.Controls.Add(Me.ctxtPhone)
        Me.tbpPersonal.Controls.Add(Me.ctxtLastName)
        Me.tbpPersonal.Controls.Add(Me.Label9)
        Me.tbpPersonal.Controls.Add(Me.Label4)
        Me.tbpPersonal.Controls.Add(Me.ctxtPostalCode)
        Me.tbpPersonal.Controls.Add(Me.ctxtFirstName)
        Me.tbpPersonal.Controls.Add(Me.Label8)
        Me.tbpPersonal.Controls.Add(Me.Label5)
        Me.tbpPersonal.Controls.Add(Me.Label7)
        Me.tbpPersonal.Controls.Add(Me.ctxtAddress1)
        Me.tbpPersonal.Controls.Add(Me.ctxtTown)
        Me.tbpPersonal.Controls.Add(Me.ctxtAddress2)
        Me.tbpPersonal.Controls.Add(Me.Label6)
        Me.tbpPersonal.Location = New System.Drawing.Point(4, 22)
        Me.tbpPersonal.Name = "tbpPersonal"
        Me.tbpPersonal.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpPersonal.Size = New System.Drawing.Size(568, 547)
        Me.tbpPersonal.TabIndex = 0
        Me.tbpPersonal.Text = "Personal Information"
        '
        'txtSINExpiryDate
        '
        Me.txtSINExpiryDate.AEHelpMessage = Nothing
        Me.txtSINExpiryDate.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtSINExpiryDate.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtSINExpiryDate.Location = New System.Drawing.Point(269, 393)
        Me.txtSINExpiryDate.Name = "txtSINExpiryDate"
        Me.txtSINExpiryDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSINExpiryDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSINExpiryDate.Size = New System.Drawing.Size(100, 20)
        Me.txtSINExpiryDate.TabIndex = 15
        '
        'txtDateOfBirth
        '
        Me.txtDateOfBirth.AEHelpMessage = Nothing
        Me.txtDateOfBirth.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtDateOfBirth.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtDateOfBirth.Location = New System.Drawing.Point(269, 348)
        Me.txtDateOfBirth.Name = "txtDateOfBirth"
        Me.txtDateOfBirth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDateOfBirth.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDateOfBirth.Size = New System.Drawing.Size(100, 20)
        Me.txtDateOfBirth.TabIndex = 13
        '
        'lblJobTitle
        '
        Me.lblJobTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblJobTitle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblJobTitle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblJobTitle.Location = New System.Drawing.Point(11, 60)
        Me.lblJobTitle.Name = "lblJobTitle"
        Me.lblJobTitle.Size = New System.Drawing.Size(248, 20)
        Me.lblJobTitle.TabIndex = 29
        Me.lblJobTitle.Text = "Job title:"
        Me.lblJobTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtJobTitle
        '
        Me.txtJobTitle.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.txtJobTitle.Location = New System.Drawing.Point(269, 60)
        Me.txtJobTitle.Name = "txtJobTitle"
        Me.txtJobTitle.Size = New System.Drawing.Size(283, 21)
        Me.txtJobTitle.TabIndex = 2
        Me.txtJobTitle.Tag = Nothing
        '
        'lblMiddleInitial
        '
        Me.lblMiddleInitial.BackColor = System.Drawing.Color.Transparent
        Me.lblMiddleInitial.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblMiddleInitial.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMiddleInitial.Location = New System.Drawing.Point(12, 140)
        Me.lblMiddleInitial.Name = "lblMiddleInitial"
        Me.lblMiddleInitial.Size = New System.Drawing.Size(248, 20)
        Me.lblMiddleInitial.TabIndex = 27
        Me.lblMiddleInitial.Text = "Initial:"
        Me.lblMiddleInitial.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtMiddleInitial
        '
        Me.ctxtMiddleInitial.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtMiddleInitial.Location = New System.Drawing.Point(269, 140)
        Me.ctxtMiddleInitial.Name = "ctxtMiddleInitial"
        Me.ctxtMiddleInitial.Size = New System.Drawing.Size(24, 21)
        Me.ctxtMiddleInitial.TabIndex = 5
        Me.ctxtMiddleInitial.Tag = Nothing
        '
        'lblSINExpiryDate
        '
        Me.lblSINExpiryDate.BackColor = System.Drawing.Color.Transparent
        Me.lblSINExpiryDate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblSINExpiryDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSINExpiryDate.Location = New System.Drawing.Point(44, 395)
        Me.lblSINExpiryDate.Name = "lblSINExpiryDate"
        Me.lblSINExpiryDate.Size = New System.Drawing.Size(216, 20)
        Me.lblSINExpiryDate.TabIndex = 25
        Me.lblSINExpiryDate.Text = "Expires:"
        Me.lblSINExpiryDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboProvince
        '
        Me.cboProvince.Location = New System.Drawing.Point(269, 244)
        Me.cboProvince.Name = "cboProvince"
        Me.cboProvince.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProvince.Size = New System.Drawing.Size(172, 20)
        Me.cboProvince.TabIndex = 9
        '
        'ctxtSIN
        '
        Me.ctxtSIN.agxMaxLength = 32767
        Me.ctxtSIN.agxValue = ""
        Me.ctxtSIN.AutoSize = False
        Me.ctxtSIN.EditMask = "999 999 999"
        Me.ctxtSIN.EmptyAsNull = True
        Me.ctxtSIN.ErrorInfo.BeepOnError = True
        Me.ctxtSIN.ErrorInfo.ShowErrorMessage = False
        Me.ctxtSIN.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtSIN.Location = New System.Drawing.Point(269, 371)
        Me.ctxtSIN.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ctxtSIN.MaskInfo.SaveLiterals = False
        Me.ctxtSIN.MaskInfo.SkipOptional = False
        Me.ctxtSIN.Name = "ctxtSIN"
        Me.ctxtSIN.Size = New System.Drawing.Size(100, 20)
        Me.ctxtSIN.TabIndex = 14
        Me.ctxtSIN.Tag = Nothing
        Me.ctxtSIN.Value = ""
        '
        'ctxtFax
        '
        Me.ctxtFax.agxValue = ""
        Me.ctxtFax.AutoSize = False
        Me.ctxtFax.EditMask = "(999) 999-9999"
        Me.ctxtFax.EmptyAsNull = True
        Me.ctxtFax.ErrorInfo.BeepOnError = True
        Me.ctxtFax.ErrorInfo.ShowErrorMessage = False
        Me.ctxtFax.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtFax.Location = New System.Drawing.Point(269, 315)
        Me.ctxtFax.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ctxtFax.MaskInfo.SaveLiterals = False
        Me.ctxtFax.MaskInfo.SkipOptional = False
        Me.ctxtFax.Name = "ctxtFax"
        Me.ctxtFax.Size = New System.Drawing.Size(100, 20)
        Me.ctxtFax.TabIndex = 12
        Me.ctxtFax.Tag = Nothing
        Me.ctxtFax.Value = ""
        '
        'ctxtPhone
        '
        Me.ctxtPhone.agxValue = ""
        Me.ctxtPhone.AutoSize = False
        Me.ctxtPhone.EditMask = "(999) 999-9999"
        Me.ctxtPhone.EmptyAsNull = True
        Me.ctxtPhone.ErrorInfo.BeepOnError = True
        Me.ctxtPhone.ErrorInfo.ShowErrorMessage = False
        Me.ctxtPhone.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtPhone.Location = New System.Drawing.Point(269, 292)
        Me.ctxtPhone.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ctxtPhone.MaskInfo.SaveLiterals = False
        Me.ctxtPhone.MaskInfo.SkipOptional = False
        Me.ctxtPhone.Name = "ctxtPhone"
        Me.ctxtPhone.Size = New System.Drawing.Size(100, 20)
        Me.ctxtPhone.TabIndex = 11
        Me.ctxtPhone.Tag = Nothing
        Me.ctxtPhone.Value = ""
        '
        'tbpPayroll
        '
        Me.tbpPayroll.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpPayroll.Controls.Add(Me.lblRL1Number)
        Me.tbpPayroll.Controls.Add(Me.lblT4Box29)
        Me.tbpPayroll.Controls.Add(Me.cboT4Box29)
        Me.tbpPayroll.Controls.Add(Me.lblT4Box45)
        Me.tbpPayroll.Controls.Add(Me.cboT4Box45)
        Me.tbpPayroll.Controls.Add(Me.txtDateTerminated)
        Me.tbpPayroll.Controls.Add(Me.txtDateHired)
        Me.tbpPayroll.Controls.Add(Me.bizVacExpAcct)
        Me.tbpPayroll.Controls.Add(Me.btnROE)
        Me.tbpPayroll.Controls.Add(Me.lblHyperLinkRevCan)
        Me.tbpPayroll.Controls.Add(Me.lblWCBRate)
        Me.tbpPayroll.Controls.Add(Me.lblRL1BoxOSourceLong)
        Me.tbpPayroll.Controls.Add(Me.lblRL1BoxOSource)
        Me.tbpPayroll.Controls.Add(Me.ctxtRPPRegistrationNumber)
        Me.tbpPayroll.Controls.Add(Me.lblRPPRegistrationNumber)
        Me.tbpPayroll.Controls.Add(Me.chkVacationOnVacationPay)
        Me.tbpPayroll.Controls.Add(Me.ctxtAccruedAdvances)
        Me.tbpPayroll.Controls.Add(Me.ctxtAccruedVacationPay)
        Me.tbpPayroll.Controls.Add(Me.ctxtTD1ClaimP)
        Me.tbpPayroll.Controls.Add(Me.ctxtTD1ClaimF)
        Me.tbpPayroll.Controls.Add(Me.Label24)
        Me.tbpPayroll.Controls.Add(Me.Label22)
        Me.tbpPayroll.Controls.Add(Me.Label21)
        Me.tbpPayroll.Controls.Add(Me.Label20)
        Me.tbpPayroll.Controls.Add(Me.Label19)
        Me.tbpPayroll.Controls.Add(Me.Label17)
        Me.tbpPayroll.Controls.Add(Me.Label16)
        Me.tbpPayroll.Controls.Add(Me.Label15)
        Me.tbpPayroll.Controls.Add(Me.Label14)
        Me.tbpPayroll.Controls.Add(Me.Label13)
        Me.tbpPayroll.Controls.Add(Me.Label23)
        Me.tbpPayroll.Controls.Add(Me.lblRL1Numbers)
        Me.tbpPayroll.Controls.Add(Me.ctxWCBRate)
        Me.tbpPayroll.Controls.Add(Me.cboRL1BoxOSource)
        Me.tbpPayroll.Controls.Add(Me.cboRetainVacationPay)
        Me.tbpPayroll.Controls.Add(Me.cboTaxTable)
        Me.tbpPayroll.Controls.Add(Me.cboPayCycle)
        Me.tbpPayroll.Controls.Add(Me.cboStatus)
        Me.tbpPayroll.Location = New System.Drawing.Point(4, 22)
        Me.tbpPayroll.Name = "tbpPayroll"
        Me.tbpPayroll.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpPayroll.Size = New System.Drawing.Size(568, 547)
        Me.tbpPayroll.TabIndex = 2
        Me.tbpPayroll.Text = "Payroll Information"
        '
        'lblT4Box29
        '
        Me.lblT4Box29.BackColor = System.Drawing.Color.Transparent
        Me.lblT4Box29.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblT4Box29.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT4Box29.Location = New System.Drawing.Point(12, 383)
        Me.lblT4Box29.Name = "lblT4Box29"
        Me.lblT4Box29.Size = New System.Drawing.Size(248, 20)
        Me.lblT4Box29.TabIndex = 62
        Me.lblT4Box29.Text = "T4 Box 29:"
        Me.lblT4Box29.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboT4Box29
        '
        Me.cboT4Box29.Location = New System.Drawing.Point(268, 384)
        Me.cboT4Box29.Name = "cboT4Box29"
        Me.cboT4Box29.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboT4Box29.Size = New System.Drawing.Size(293, 20)
        Me.cboT4Box29.TabIndex = 15
        '
        'lblT4Box45
        '
        Me.lblT4Box45.BackColor = System.Drawing.Color.Transparent
        Me.lblT4Box45.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblT4Box45.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT4Box45.Location = New System.Drawing.Point(12, 409)
        Me.lblT4Box45.Name = "lblT4Box45"
        Me.lblT4Box45.Size = New System.Drawing.Size(248, 20)
        Me.lblT4Box45.TabIndex = 60
        Me.lblT4Box45.Text = "T4 Box 45:"
        Me.lblT4Box45.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboT4Box45
        '
        Me.cboT4Box45.Location = New System.Drawing.Point(268, 410)
        Me.cboT4Box45.Name = "cboT4Box45"
        Me.cboT4Box45.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboT4Box45.Size = New System.Drawing.Size(293, 20)
        Me.cboT4Box45.TabIndex = 16
        '
        'txtDateTerminated
        '
        Me.txtDateTerminated.AEHelpMessage = Nothing
        Me.txtDateTerminated.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtDateTerminated.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtDateTerminated.Location = New System.Drawing.Point(268, 61)
        Me.txtDateTerminated.Name = "txtDateTerminated"
        Me.txtDateTerminated.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDateTerminated.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDateTerminated.Size = New System.Drawing.Size(109, 20)
        Me.txtDateTerminated.TabIndex = 2
        '
        'txtDateHired
        '
        Me.txtDateHired.AEHelpMessage = Nothing
        Me.txtDateHired.AEValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtDateHired.EditValue = New Date(2015, 2, 5, 0, 0, 0, 0)
        Me.txtDateHired.Location = New System.Drawing.Point(268, 37)
        Me.txtDateHired.Name = "txtDateHired"
        Me.txtDateHired.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDateHired.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDateHired.Size = New System.Drawing.Size(109, 20)
        Me.txtDateHired.TabIndex = 1
        '
        'bizVacExpAcct
        '
        Me.bizVacExpAcct.AEValue = ""
        Me.bizVacExpAcct.Location = New System.Drawing.Point(268, 201)
        Me.bizVacExpAcct.Name = "bizVacExpAcct"
        Me.bizVacExpAcct.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizVacExpAcct.Size = New System.Drawing.Size(293, 20)
        Me.bizVacExpAcct.TabIndex = 7
        '
        'btnROE
        '
        Me.btnROE.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnROE.Appearance.Options.UseForeColor = True
        Me.btnROE.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnROE.Location = New System.Drawing.Point(381, 61)
        Me.btnROE.Name = "btnROE"
        Me.btnROE.Size = New System.Drawing.Size(50, 20)
        Me.btnROE.TabIndex = 2
        Me.btnROE.Text = "&ROE..."
        '
        'lblHyperLinkRevCan
        '
        Me.lblHyperLinkRevCan.Location = New System.Drawing.Point(406, 284)
        Me.lblHyperLinkRevCan.Name = "lblHyperLinkRevCan"
        Me.lblHyperLinkRevCan.Size = New System.Drawing.Size(155, 21)
        Me.lblHyperLinkRevCan.TabIndex = 58
        Me.lblHyperLinkRevCan.TabStop = True
        Me.lblHyperLinkRevCan.Tag = "http://www.google.com"
        Me.lblHyperLinkRevCan.Text = "LinkLabel1"
        Me.lblHyperLinkRevCan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblWCBRate
        '
        Me.lblWCBRate.BackColor = System.Drawing.Color.Transparent
        Me.lblWCBRate.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblWCBRate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWCBRate.Location = New System.Drawing.Point(11, 358)
        Me.lblWCBRate.Name = "lblWCBRate"
        Me.lblWCBRate.Size = New System.Drawing.Size(248, 20)
        Me.lblWCBRate.TabIndex = 56
        Me.lblWCBRate.Text = "!!WCB rate:!!"
        Me.lblWCBRate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRL1BoxOSourceLong
        '
        Me.lblRL1BoxOSourceLong.BackColor = System.Drawing.Color.Transparent
        Me.lblRL1BoxOSourceLong.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRL1BoxOSourceLong.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRL1BoxOSourceLong.Location = New System.Drawing.Point(268, 483)
        Me.lblRL1BoxOSourceLong.Name = "lblRL1BoxOSourceLong"
        Me.lblRL1BoxOSourceLong.Size = New System.Drawing.Size(297, 53)
        Me.lblRL1BoxOSourceLong.TabIndex = 17
        '
        'lblRL1BoxOSource
        '
        Me.lblRL1BoxOSource.BackColor = System.Drawing.Color.Transparent
        Me.lblRL1BoxOSource.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRL1BoxOSource.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRL1BoxOSource.Location = New System.Drawing.Point(12, 459)
        Me.lblRL1BoxOSource.Name = "lblRL1BoxOSource"
        Me.lblRL1BoxOSource.Size = New System.Drawing.Size(248, 20)
        Me.lblRL1BoxOSource.TabIndex = 52
        Me.lblRL1BoxOSource.Text = "RL-1 Box 0 source (Quebec):"
        Me.lblRL1BoxOSource.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtRPPRegistrationNumber
        '
        Me.ctxtRPPRegistrationNumber.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtRPPRegistrationNumber.Location = New System.Drawing.Point(268, 333)
        Me.ctxtRPPRegistrationNumber.Name = "ctxtRPPRegistrationNumber"
        Me.ctxtRPPRegistrationNumber.Size = New System.Drawing.Size(129, 21)
        Me.ctxtRPPRegistrationNumber.TabIndex = 13
        Me.ctxtRPPRegistrationNumber.Tag = Nothing
        '
        'lblRPPRegistrationNumber
        '
        Me.lblRPPRegistrationNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblRPPRegistrationNumber.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRPPRegistrationNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRPPRegistrationNumber.Location = New System.Drawing.Point(12, 332)
        Me.lblRPPRegistrationNumber.Name = "lblRPPRegistrationNumber"
        Me.lblRPPRegistrationNumber.Size = New System.Drawing.Size(248, 20)
        Me.lblRPPRegistrationNumber.TabIndex = 51
        Me.lblRPPRegistrationNumber.Text = "RPP or DPSP registration number:"
        Me.lblRPPRegistrationNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkVacationOnVacationPay
        '
        Me.chkVacationOnVacationPay.AEValue = True
        Me.chkVacationOnVacationPay.EditValue = True
        Me.chkVacationOnVacationPay.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkVacationOnVacationPay.Location = New System.Drawing.Point(14, 229)
        Me.chkVacationOnVacationPay.Name = "chkVacationOnVacationPay"
        Me.chkVacationOnVacationPay.Properties.Appearance.Options.UseTextOptions = True
        Me.chkVacationOnVacationPay.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkVacationOnVacationPay.Properties.AutoWidth = True
        Me.chkVacationOnVacationPay.Properties.Caption = "Pay vacation pay on vacation paid"
        Me.chkVacationOnVacationPay.Properties.FullFocusRect = True
        Me.chkVacationOnVacationPay.Size = New System.Drawing.Size(187, 19)
        Me.chkVacationOnVacationPay.TabIndex = 9
        '
        'ctxtAccruedAdvances
        '
        Me.ctxtAccruedAdvances.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtAccruedAdvances.Location = New System.Drawing.Point(268, 260)
        Me.ctxtAccruedAdvances.Name = "ctxtAccruedAdvances"
        Me.ctxtAccruedAdvances.Size = New System.Drawing.Size(129, 21)
        Me.ctxtAccruedAdvances.TabIndex = 10
        Me.ctxtAccruedAdvances.Tag = Nothing
        '
        'ctxtAccruedVacationPay
        '
        Me.ctxtAccruedVacationPay.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtAccruedVacationPay.Location = New System.Drawing.Point(268, 177)
        Me.ctxtAccruedVacationPay.Name = "ctxtAccruedVacationPay"
        Me.ctxtAccruedVacationPay.Size = New System.Drawing.Size(129, 21)
        Me.ctxtAccruedVacationPay.TabIndex = 6
        Me.ctxtAccruedVacationPay.Tag = Nothing
        '
        'ctxtTD1ClaimP
        '
        Me.ctxtTD1ClaimP.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtTD1ClaimP.Location = New System.Drawing.Point(268, 309)
        Me.ctxtTD1ClaimP.Name = "ctxtTD1ClaimP"
        Me.ctxtTD1ClaimP.Size = New System.Drawing.Size(129, 21)
        Me.ctxtTD1ClaimP.TabIndex = 12
        Me.ctxtTD1ClaimP.Tag = Nothing
        '
        'ctxtTD1ClaimF
        '
        Me.ctxtTD1ClaimF.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.ctxtTD1ClaimF.Location = New System.Drawing.Point(268, 285)
        Me.ctxtTD1ClaimF.Name = "ctxtTD1ClaimF"
        Me.ctxtTD1ClaimF.Size = New System.Drawing.Size(129, 21)
        Me.ctxtTD1ClaimF.TabIndex = 11
        Me.ctxtTD1ClaimF.Tag = Nothing
        '
        'Label24
        '
        Me.Label24.BackColor = System.Drawing.Color.Transparent
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label24.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label24.Location = New System.Drawing.Point(12, 60)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(248, 20)
        Me.Label24.TabIndex = 49
        Me.Label24.Text = "Date terminated:"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(12, 200)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(248, 20)
        Me.Label22.TabIndex = 39
        Me.Label22.Text = "Vacation pay expense account:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(12, 176)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(248, 20)
        Me.Label21.TabIndex = 37
        Me.Label21.Text = "Accrued vacation pay:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(12, 152)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(248, 20)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "Retain vacation pay:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label19.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label19.Location = New System.Drawing.Point(12, 116)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(248, 20)
        Me.Label19.TabIndex = 30
        Me.Label19.Text = "Tax table:"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label17.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label17.Location = New System.Drawing.Point(12, 308)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(248, 20)
        Me.Label17.TabIndex = 29
        Me.Label17.Text = "TD1 provincial claim amount:"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(12, 284)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(248, 20)
        Me.Label16.TabIndex = 28
        Me.Label16.Text = "TD1 federal claim amount:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(12, 92)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(248, 20)
        Me.Label15.TabIndex = 27
        Me.Label15.Text = "Pay cycle:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(12, 36)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(248, 20)
        Me.Label14.TabIndex = 26
        Me.Label14.Text = "Date hired:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(12, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(248, 20)
        Me.Label13.TabIndex = 25
        Me.Label13.Text = "Status:"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(12, 259)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(248, 20)
        Me.Label23.TabIndex = 44
        Me.Label23.Text = "Accrued advances:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRL1Numbers
        '
        Me.lblRL1Numbers.BackColor = System.Drawing.Color.Transparent
        Me.lblRL1Numbers.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblRL1Numbers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRL1Numbers.Location = New System.Drawing.Point(268, 435)
        Me.lblRL1Numbers.Name = "lblRL1Numbers"
        Me.lblRL1Numbers.Size = New System.Drawing.Size(293, 20)
        Me.lblRL1Numbers.TabIndex = 47
        Me.lblRL1Numbers.Text = "987654321 (+2 more)"
        Me.lblRL1Numbers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxWCBRate
        '
        Me.ctxWCBRate.agxText = "ctxWCBRate"
        Me.ctxWCBRate.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxWCBRate.AutoSize = False
        Me.ctxWCBRate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxWCBRate.Location = New System.Drawing.Point(268, 359)
        Me.ctxWCBRate.Name = "ctxWCBRate"
        Me.ctxWCBRate.Size = New System.Drawing.Size(129, 20)
        Me.ctxWCBRate.TabIndex = 14
        Me.ctxWCBRate.Tag = Nothing
        Me.ctxWCBRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxWCBRate.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxWCBRate.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'cboRL1BoxOSource
        '
        Me.cboRL1BoxOSource.Location = New System.Drawing.Point(268, 460)
        Me.cboRL1BoxOSource.Name = "cboRL1BoxOSource"
        Me.cboRL1BoxOSource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRL1BoxOSource.Size = New System.Drawing.Size(129, 20)
        Me.cboRL1BoxOSource.TabIndex = 18
        '
        'cboRetainVacationPay
        '
        Me.cboRetainVacationPay.Location = New System.Drawing.Point(268, 153)
        Me.cboRetainVacationPay.Name = "cboRetainVacationPay"
        Me.cboRetainVacationPay.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRetainVacationPay.Size = New System.Drawing.Size(293, 20)
        Me.cboRetainVacationPay.TabIndex = 5
        '
        'cboTaxTable
        '
        Me.cboTaxTable.Location = New System.Drawing.Point(268, 117)
        Me.cboTaxTable.Name = "cboTaxTable"
        Me.cboTaxTable.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboTaxTable.Size = New System.Drawing.Size(184, 20)
        Me.cboTaxTable.TabIndex = 4
        '
        'cboPayCycle
        '
        Me.cboPayCycle.Location = New System.Drawing.Point(268, 93)
        Me.cboPayCycle.Name = "cboPayCycle"
        Me.cboPayCycle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPayCycle.Size = New System.Drawing.Size(184, 20)
        Me.cboPayCycle.TabIndex = 3
        '
        'cboStatus
        '
        Me.cboStatus.Location = New System.Drawing.Point(268, 13)
        Me.cboStatus.Name = "cboStatus"
        Me.cboStatus.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboStatus.Size = New System.Drawing.Size(129, 20)
        Me.cboStatus.TabIndex = 0
        '
        'tbpCheque
        '
        Me.tbpCheque.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpCheque.Controls.Add(Me.lblDeductionInstructions)
        Me.tbpCheque.Controls.Add(Me.btnDeletePayType)
        Me.tbpCheque.Controls.Add(Me.btnAddBenefit)
        Me.tbpCheque.Controls.Add(Me.btnDeleteBenefit)
        Me.tbpCheque.Controls.Add(Me.btnAddDeduction)
        Me.tbpCheque.Controls.Add(Me.btnDeleteDeduction)
        Me.tbpCheque.Controls.Add(Me.btnAddPayType)
        Me.tbpCheque.Controls.Add(Me.lblDeductionsHeader)
        Me.tbpCheque.Controls.Add(Me.lblPayTypesHeader)
        Me.tbpCheque.Controls.Add(Me.lblBenefitsHeader)
        Me.tbpCheque.Controls.Add(Me.flxPayTypes)
        Me.tbpCheque.Controls.Add(Me.flxBenefits)
        Me.tbpCheque.Controls.Add(Me.flxDeductions)
        Me.tbpCheque.Location = New System.Drawing.Point(4, 22)
        Me.tbpCheque.Name = "tbpCheque"
        Me.tbpCheque.Padding = New System.Windows.Forms.Padding(3)
        Me.tbpCheque.Size = New System.Drawing.Size(568, 547)
        Me.tbpCheque.TabIndex = 1
        Me.tbpCheque.Text = "Pay Types, Benefits and Deductions"
        '
        'lblDeductionInstructions
        '
        Me.lblDeductionInstructions.agxText = "If the deduction Amount column is 0, the software will use the current CRA rate w" &
    "hen creating a paycheque." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Otherwise, the software will use the supplied A" &
    "mount."
        Me.lblDeductionInstructions.BackColor = System.Drawing.Color.Transparent
        Me.lblDeductionInstructions.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDeductionInstructions.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblDeductionInstructions.Location = New System.Drawing.Point(8, 440)
        Me.lblDeductionInstructions.Name = "lblDeductionInstructions"
        Me.lblDeductionInstructions.Size = New System.Drawing.Size(544, 40)
        Me.lblDeductionInstructions.TabIndex = 33
        Me.lblDeductionInstructions.Text = "If the deduction Amount column is 0, the software will use the current CRA rate w" &
    "hen creating a paycheque." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Otherwise, the software will use the supplied A" &
    "mount."
        '
        'btnDeletePayType
        '
        Me.btnDeletePayType.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDeletePayType.Appearance.Options.UseForeColor = True
        Me.btnDeletePayType.Image = CType(resources.GetObject("btnDeletePayType.Image"), System.Drawing.Image)
        Me.btnDeletePayType.Location = New System.Drawing.Point(39, 15)
        Me.btnDeletePayType.Name = "btnDeletePayType"
        Me.btnDeletePayType.Size = New System.Drawing.Size(26, 21)
        Me.btnDeletePayType.TabIndex = 1
        '
        'btnAddBenefit
        '
        Me.btnAddBenefit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAddBenefit.Appearance.Options.UseForeColor = True
        Me.btnAddBenefit.Image = CType(resources.GetObject("btnAddBenefit.Image"), System.Drawing.Image)
        Me.btnAddBenefit.Location = New System.Drawing.Point(11, 152)
        Me.btnAddBenefit.Name = "btnAddBenefit"
        Me.btnAddBenefit.Size = New System.Drawing.Size(26, 21)
        Me.btnAddBenefit.TabIndex = 3
        '
        'btnDeleteBenefit
        '
        Me.btnDeleteBenefit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteBenefit.Appearance.Options.UseForeColor = True
        Me.btnDeleteBenefit.Image = CType(resources.GetObject("btnDeleteBenefit.Image"), System.Drawing.Image)
        Me.btnDeleteBenefit.Location = New System.Drawing.Point(38, 152)
        Me.btnDeleteBenefit.Name = "btnDeleteBenefit"
        Me.btnDeleteBenefit.Size = New System.Drawing.Size(26, 21)
        Me.btnDeleteBenefit.TabIndex = 4
        '
        'btnAddDeduction
        '
        Me.btnAddDeduction.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAddDeduction.Appearance.Options.UseForeColor = True
        Me.btnAddDeduction.Image = CType(resources.GetObject("btnAddDeduction.Image"), System.Drawing.Image)
        Me.btnAddDeduction.Location = New System.Drawing.Point(12, 290)
        Me.btnAddDeduction.Name = "btnAddDeduction"
        Me.btnAddDeduction.Size = New System.Drawing.Size(26, 21)
        Me.btnAddDeduction.TabIndex = 6
        '
        'btnDeleteDeduction
        '
        Me.btnDeleteDeduction.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDeleteDeduction.Appearance.Options.UseForeColor = True
        Me.btnDeleteDeduction.Image = CType(resources.GetObject("btnDeleteDeduction.Image"), System.Drawing.Image)
        Me.btnDeleteDeduction.Location = New System.Drawing.Point(39, 290)
        Me.btnDeleteDeduction.Name = "btnDeleteDeduction"
        Me.btnDeleteDeduction.Size = New System.Drawing.Size(26, 21)
        Me.btnDeleteDeduction.TabIndex = 7
        '
        'btnAddPayType
        '
        Me.btnAddPayType.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnAddPayType.Appearance.Options.UseForeColor = True
        Me.btnAddPayType.Image = CType(resources.GetObject("btnAddPayType.Image"), System.Drawing.Image)
        Me.btnAddPayType.Location = New System.Drawing.Point(12, 15)
        Me.btnAddPayType.Name = "btnAddPayType"
        Me.btnAddPayType.Size = New System.Drawing.Size(26, 21)
        Me.btnAddPayType.TabIndex = 0
        '
        'lblDeductionsHeader
        '
        Me.lblDeductionsHeader.agxText = "Deductions"
        Me.lblDeductionsHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDeductionsHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblDeductionsHeader.Location = New System.Drawing.Point(10, 288)
        Me.lblDeductionsHeader.Name = "lblDeductionsHeader"
        Me.lblDeductionsHeader.Size = New System.Drawing.Size(549, 24)
        Me.lblDeductionsHeader.TabIndex = 32
        Me.lblDeductionsHeader.Text = "Deductions"
        Me.lblDeductionsHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblPayTypesHeader
        '
        Me.lblPayTypesHeader.agxText = "Pay Types"
        Me.lblPayTypesHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblPayTypesHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblPayTypesHeader.Location = New System.Drawing.Point(10, 13)
        Me.lblPayTypesHeader.Name = "lblPayTypesHeader"
        Me.lblPayTypesHeader.Size = New System.Drawing.Size(548, 24)
        Me.lblPayTypesHeader.TabIndex = 31
        Me.lblPayTypesHeader.Text = "Pay Types"
        Me.lblPayTypesHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblBenefitsHeader
        '
        Me.lblBenefitsHeader.agxText = "Benefits"
        Me.lblBenefitsHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblBenefitsHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblBenefitsHeader.Location = New System.Drawing.Point(9, 150)
        Me.lblBenefitsHeader.Name = "lblBenefitsHeader"
        Me.lblBenefitsHeader.Size = New System.Drawing.Size(549, 24)
        Me.lblBenefitsHeader.TabIndex = 30
        Me.lblBenefitsHeader.Text = "Benefits"
        Me.lblBenefitsHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'flxPayTypes
        '
        Me.flxPayTypes.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxPayTypes.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxPayTypes.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flxPayTypes.Location = New System.Drawing.Point(10, 37)
        Me.flxPayTypes.Name = "flxPayTypes"
        Me.flxPayTypes.Rows.DefaultSize = 19
        Me.flxPayTypes.Size = New System.Drawing.Size(549, 89)
        Me.flxPayTypes.StyleInfo = resources.GetString("flxPayTypes.StyleInfo")
        Me.flxPayTypes.TabIndex = 2
        '
        'flxBenefits
        '
        Me.flxBenefits.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxBenefits.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxBenefits.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flxBenefits.Location = New System.Drawing.Point(9, 174)
        Me.flxBenefits.Name = "flxBenefits"
        Me.flxBenefits.Rows.DefaultSize = 19
        Me.flxBenefits.Size = New System.Drawing.Size(549, 89)
        Me.flxBenefits.StyleInfo = resources.GetString("flxBenefits.StyleInfo")
        Me.flxBenefits.TabIndex = 5
        '
        'flxDeductions
        '
        Me.flxDeductions.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxDeductions.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxDeductions.ColumnInfo = "10,1,0,0,0,90,Columns:"
        Me.flxDeductions.Location = New System.Drawing.Point(10, 312)
        Me.flxDeductions.Name = "flxDeductions"
        Me.flxDeductions.Rows.DefaultSize = 19
        Me.flxDeductions.Size = New System.Drawing.Size(549, 120)
        Me.flxDeductions.StyleInfo = resources.GetString("flxDeductions.StyleInfo")
        Me.flxDeductions.TabIndex = 8
        '
        'lblRL1Number
        '
        Me.lblRL1Number.AutoSize = True
        Me.lblRL1Number.Location = New System.Drawing.Point(11, 439)
        Me.lblRL1Number.Name = "lblRL1Number"
        Me.lblRL1Number.Size = New System.Drawing.Size(167, 13)
        Me.lblRL1Number.TabIndex = 63
        Me.lblRL1Number.TabStop = True
        Me.lblRL1Number.Text = "Last used RL-1 number (Quebec):"
        '
        'frmEmployeeEdit
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(586, 616)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Name = "frmEmployeeEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmEmployeeEdit"
        CType(Me.ctxtPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtEmployeeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tbpPersonal.ResumeLayout(False)
        CType(Me.txtSINExpiryDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSINExpiryDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateOfBirth.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateOfBirth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJobTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtMiddleInitial, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtSIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpPayroll.ResumeLayout(False)
        Me.tbpPayroll.PerformLayout()
        CType(Me.cboT4Box29.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboT4Box45.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTerminated.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTerminated.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateHired.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateHired.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizVacExpAcct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRPPRegistrationNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVacationOnVacationPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAccruedAdvances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAccruedVacationPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTD1ClaimP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTD1ClaimF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxWCBRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRL1BoxOSource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRetainVacationPay.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboTaxTable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPayCycle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboStatus.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpCheque.ResumeLayout(False)
        CType(Me.flxPayTypes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxDeductions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
