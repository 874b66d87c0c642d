<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXBusinessInformation
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents lblCompanyName As agxLabel
    Friend WithEvents txtCompanyName As agxTextBox
    Friend WithEvents txtFirstName As agxTextBox
    Friend WithEvents lblFirstName As agxLabel
    Friend WithEvents lblLastName As agxLabel
    Friend WithEvents txtLastName As agxTextBox
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents ctxtPhone As agxTextBoxPhone
    Friend WithEvents ctxtFax As agxTextBoxPhone
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents ctxtPhoneEvening As agxTextBoxPhone
    Friend WithEvents ctxtQuebecEnterpriseNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cboPSTDetail As GARDENIA.AEDropDownString
    Friend WithEvents cboPSTBasis As GARDENIA.AEDropDownString
    Friend WithEvents cboPSTName As GARDENIA.AEDropDownString
    Friend WithEvents cboGSTName As GARDENIA.AEDropDownString
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents grpPST As System.Windows.Forms.GroupBox
    Friend WithEvents grpGST As System.Windows.Forms.GroupBox
    Friend WithEvents ctxtGSTRegistrationNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtPSTRegistrationNo As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtGSTRate As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtPSTRate As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblTypeOfBusiness As System.Windows.Forms.Label
    Friend WithEvents lblCellPhoneNumber As System.Windows.Forms.Label
    Friend WithEvents tpTaxInfo As System.Windows.Forms.TabPage
    Friend WithEvents tpBusinessInfo As System.Windows.Forms.TabPage
    Friend WithEvents tpNameAndAddress As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents cboProvince As GARDENIA.AEDropDownString
    Friend WithEvents ctxtEmail As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtPostalCode As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtTown As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtAddress2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtAddress1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblFaxNumber As System.Windows.Forms.Label
    Friend WithEvents lblPhoneNumber As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblPhoneNumber = New System.Windows.Forms.Label()
        Me.lblFaxNumber = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.ctxtAddress1 = New C1.Win.C1Input.C1TextBox()
        Me.ctxtAddress2 = New C1.Win.C1Input.C1TextBox()
        Me.ctxtTown = New C1.Win.C1Input.C1TextBox()
        Me.ctxtPostalCode = New C1.Win.C1Input.C1TextBox()
        Me.ctxtEmail = New C1.Win.C1Input.C1TextBox()
        Me.cboProvince = New GARDENIA.AEDropDownString()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tpNameAndAddress = New System.Windows.Forms.TabPage()
        Me.ctxtWebAddress = New C1.Win.C1Input.C1TextBox()
        Me.lblWebAddress = New System.Windows.Forms.Label()
        Me.lblCompanyName = New agxLabel()
        Me.txtCompanyName = New agxTextBox()
        Me.txtFirstName = New agxTextBox()
        Me.lblFirstName = New agxLabel()
        Me.lblLastName = New agxLabel()
        Me.txtLastName = New agxTextBox()
        Me.ctxtPhone = New agxTextBoxPhone()
        Me.ctxtFax = New agxTextBoxPhone()
        Me.ctxtPhoneEvening = New agxTextBoxPhone()
        Me.lblCellPhoneNumber = New System.Windows.Forms.Label()
        Me.tpBusinessInfo = New System.Windows.Forms.TabPage()
        Me.ctxtQuebecEnterpriseNo = New C1.Win.C1Input.C1TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblTypeOfBusiness = New System.Windows.Forms.Label()
        Me.tpTaxInfo = New System.Windows.Forms.TabPage()
        Me.grpGST = New System.Windows.Forms.GroupBox()
        Me.cboGSTName = New GARDENIA.AEDropDownString()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ctxtGSTRate = New C1.Win.C1Input.C1TextBox()
        Me.ctxtGSTRegistrationNo = New C1.Win.C1Input.C1TextBox()
        Me.grpPST = New System.Windows.Forms.GroupBox()
        Me.cboPSTName = New GARDENIA.AEDropDownString()
        Me.cboPSTBasis = New GARDENIA.AEDropDownString()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.cboPSTDetail = New GARDENIA.AEDropDownString()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.ctxtPSTRegistrationNo = New C1.Win.C1Input.C1TextBox()
        Me.ctxtPSTRate = New C1.Win.C1Input.C1TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        CType(Me.ctxtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtTown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tpNameAndAddress.SuspendLayout()
        CType(Me.ctxtWebAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPhone, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtFax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPhoneEvening, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpBusinessInfo.SuspendLayout()
        CType(Me.ctxtQuebecEnterpriseNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpTaxInfo.SuspendLayout()
        Me.grpGST.SuspendLayout()
        CType(Me.cboGSTName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtGSTRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtGSTRegistrationNo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpPST.SuspendLayout()
        CType(Me.cboPSTName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPSTBasis.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPSTDetail.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPSTRegistrationNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtPSTRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 88)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(140, 18)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Address 1:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(8, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(140, 18)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Address 2:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(8, 136)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 18)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "City or town:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(397, 160)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 18)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Postal code:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblPhoneNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPhoneNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPhoneNumber.Location = New System.Drawing.Point(8, 184)
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Size = New System.Drawing.Size(140, 18)
        Me.lblPhoneNumber.TabIndex = 5
        Me.lblPhoneNumber.Text = "Phone (day):"
        Me.lblPhoneNumber.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblFaxNumber
        '
        Me.lblFaxNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblFaxNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFaxNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFaxNumber.Location = New System.Drawing.Point(8, 232)
        Me.lblFaxNumber.Name = "lblFaxNumber"
        Me.lblFaxNumber.Size = New System.Drawing.Size(140, 18)
        Me.lblFaxNumber.TabIndex = 6
        Me.lblFaxNumber.Text = "Fax:"
        Me.lblFaxNumber.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label8.Location = New System.Drawing.Point(8, 256)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(140, 18)
        Me.Label8.TabIndex = 7
        Me.Label8.Text = "Email:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label9.Location = New System.Drawing.Point(8, 16)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(232, 18)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Type of business:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label16.Location = New System.Drawing.Point(8, 72)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(152, 20)
        Me.Label16.TabIndex = 37
        Me.Label16.Text = "Registration number:"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label15.Location = New System.Drawing.Point(8, 120)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(148, 20)
        Me.Label15.TabIndex = 36
        Me.Label15.Text = "Registration number:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label14.Location = New System.Drawing.Point(8, 48)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(152, 20)
        Me.Label14.TabIndex = 35
        Me.Label14.Text = "Rate (%):"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label13.Location = New System.Drawing.Point(8, 96)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(148, 18)
        Me.Label13.TabIndex = 34
        Me.Label13.Text = "Rate (%):"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label18.Location = New System.Drawing.Point(8, 160)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(140, 18)
        Me.Label18.TabIndex = 43
        Me.Label18.Text = "Province:"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(549, 361)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 41
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(468, 362)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 40
        Me.btnSave.Text = "&Save"
        '
        'ctxtAddress1
        '
        Me.ctxtAddress1.Location = New System.Drawing.Point(193, 88)
        Me.ctxtAddress1.Name = "ctxtAddress1"
        Me.ctxtAddress1.Size = New System.Drawing.Size(376, 21)
        Me.ctxtAddress1.TabIndex = 3
        Me.ctxtAddress1.Tag = Nothing
        '
        'ctxtAddress2
        '
        Me.ctxtAddress2.Location = New System.Drawing.Point(193, 112)
        Me.ctxtAddress2.Name = "ctxtAddress2"
        Me.ctxtAddress2.Size = New System.Drawing.Size(376, 21)
        Me.ctxtAddress2.TabIndex = 4
        Me.ctxtAddress2.Tag = Nothing
        '
        'ctxtTown
        '
        Me.ctxtTown.Location = New System.Drawing.Point(193, 136)
        Me.ctxtTown.Name = "ctxtTown"
        Me.ctxtTown.Size = New System.Drawing.Size(376, 21)
        Me.ctxtTown.TabIndex = 5
        Me.ctxtTown.Tag = Nothing
        '
        'ctxtPostalCode
        '
        Me.ctxtPostalCode.Location = New System.Drawing.Point(473, 160)
        Me.ctxtPostalCode.Name = "ctxtPostalCode"
        Me.ctxtPostalCode.Size = New System.Drawing.Size(96, 21)
        Me.ctxtPostalCode.TabIndex = 7
        Me.ctxtPostalCode.Tag = Nothing
        '
        'ctxtEmail
        '
        Me.ctxtEmail.Location = New System.Drawing.Point(193, 256)
        Me.ctxtEmail.Name = "ctxtEmail"
        Me.ctxtEmail.Size = New System.Drawing.Size(376, 21)
        Me.ctxtEmail.TabIndex = 11
        Me.ctxtEmail.Tag = Nothing
        '
        'cboProvince
        '
        Me.cboProvince.Location = New System.Drawing.Point(193, 160)
        Me.cboProvince.Name = "cboProvince"
        Me.cboProvince.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboProvince.Size = New System.Drawing.Size(176, 20)
        Me.cboProvince.TabIndex = 6
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tpNameAndAddress)
        Me.tabMain.Controls.Add(Me.tpBusinessInfo)
        Me.tabMain.Controls.Add(Me.tpTaxInfo)
        Me.tabMain.Location = New System.Drawing.Point(5, 8)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(623, 347)
        Me.tabMain.TabIndex = 50
        '
        'tpNameAndAddress
        '
        Me.tpNameAndAddress.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpNameAndAddress.Controls.Add(Me.ctxtWebAddress)
        Me.tpNameAndAddress.Controls.Add(Me.lblWebAddress)
        Me.tpNameAndAddress.Controls.Add(Me.lblCompanyName)
        Me.tpNameAndAddress.Controls.Add(Me.txtCompanyName)
        Me.tpNameAndAddress.Controls.Add(Me.txtFirstName)
        Me.tpNameAndAddress.Controls.Add(Me.lblFirstName)
        Me.tpNameAndAddress.Controls.Add(Me.lblLastName)
        Me.tpNameAndAddress.Controls.Add(Me.txtLastName)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtEmail)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtAddress1)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtAddress2)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtPhone)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtTown)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtPostalCode)
        Me.tpNameAndAddress.Controls.Add(Me.Label5)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtFax)
        Me.tpNameAndAddress.Controls.Add(Me.cboProvince)
        Me.tpNameAndAddress.Controls.Add(Me.lblPhoneNumber)
        Me.tpNameAndAddress.Controls.Add(Me.lblFaxNumber)
        Me.tpNameAndAddress.Controls.Add(Me.Label8)
        Me.tpNameAndAddress.Controls.Add(Me.Label2)
        Me.tpNameAndAddress.Controls.Add(Me.Label3)
        Me.tpNameAndAddress.Controls.Add(Me.Label4)
        Me.tpNameAndAddress.Controls.Add(Me.Label18)
        Me.tpNameAndAddress.Controls.Add(Me.ctxtPhoneEvening)
        Me.tpNameAndAddress.Controls.Add(Me.lblCellPhoneNumber)
        Me.tpNameAndAddress.Location = New System.Drawing.Point(4, 22)
        Me.tpNameAndAddress.Name = "tpNameAndAddress"
        Me.tpNameAndAddress.Size = New System.Drawing.Size(615, 321)
        Me.tpNameAndAddress.TabIndex = 0
        Me.tpNameAndAddress.Text = "Name and Address"
        '
        'ctxtWebAddress
        '
        Me.ctxtWebAddress.Location = New System.Drawing.Point(193, 283)
        Me.ctxtWebAddress.Name = "ctxtWebAddress"
        Me.ctxtWebAddress.Size = New System.Drawing.Size(376, 21)
        Me.ctxtWebAddress.TabIndex = 12
        Me.ctxtWebAddress.Tag = Nothing
        Me.ctxtWebAddress.Value = ""
        '
        'lblWebAddress
        '
        Me.lblWebAddress.BackColor = System.Drawing.Color.Transparent
        Me.lblWebAddress.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWebAddress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblWebAddress.Location = New System.Drawing.Point(8, 283)
        Me.lblWebAddress.Name = "lblWebAddress"
        Me.lblWebAddress.Size = New System.Drawing.Size(140, 18)
        Me.lblWebAddress.TabIndex = 51
        Me.lblWebAddress.Text = "Web address:"
        Me.lblWebAddress.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'lblCompanyName
        '
        Me.lblCompanyName.agxText = "!!Company:"
        Me.lblCompanyName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompanyName.BackColor = System.Drawing.Color.Transparent
        Me.lblCompanyName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCompanyName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCompanyName.Location = New System.Drawing.Point(8, 16)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(128, 20)
        Me.lblCompanyName.TabIndex = 50
        Me.lblCompanyName.Text = "!!Company:"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCompanyName
        '
        Me.txtCompanyName.agxMaxLength = 30
        Me.txtCompanyName.AutoSize = False
        Me.txtCompanyName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtCompanyName.Location = New System.Drawing.Point(193, 16)
        Me.txtCompanyName.MaxLength = 30
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(224, 20)
        Me.txtCompanyName.TabIndex = 0
        Me.txtCompanyName.Tag = Nothing
        Me.txtCompanyName.TextDetached = True
        Me.txtCompanyName.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'txtFirstName
        '
        Me.txtFirstName.agxMaxLength = 30
        Me.txtFirstName.AutoSize = False
        Me.txtFirstName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirstName.Location = New System.Drawing.Point(193, 40)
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
        Me.lblFirstName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirstName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFirstName.Location = New System.Drawing.Point(8, 40)
        Me.lblFirstName.Name = "lblFirstName"
        Me.lblFirstName.Size = New System.Drawing.Size(128, 20)
        Me.lblFirstName.TabIndex = 49
        Me.lblFirstName.Text = "!!First name:"
        Me.lblFirstName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastName
        '
        Me.lblLastName.agxText = "!!Last name:"
        Me.lblLastName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastName.BackColor = System.Drawing.Color.Transparent
        Me.lblLastName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblLastName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblLastName.Location = New System.Drawing.Point(8, 64)
        Me.lblLastName.Name = "lblLastName"
        Me.lblLastName.Size = New System.Drawing.Size(128, 20)
        Me.lblLastName.TabIndex = 47
        Me.lblLastName.Text = "!!Last name:"
        Me.lblLastName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtLastName
        '
        Me.txtLastName.agxMaxLength = 30
        Me.txtLastName.AutoSize = False
        Me.txtLastName.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLastName.Location = New System.Drawing.Point(193, 64)
        Me.txtLastName.MaxLength = 30
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(224, 20)
        Me.txtLastName.TabIndex = 2
        Me.txtLastName.Tag = Nothing
        Me.txtLastName.TextDetached = True
        Me.txtLastName.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'ctxtPhone
        '
        Me.ctxtPhone.agxValue = ""
        Me.ctxtPhone.AutoSize = False
        Me.ctxtPhone.EditMask = "(999) 999-9999"
        Me.ctxtPhone.EmptyAsNull = True
        Me.ctxtPhone.ErrorInfo.BeepOnError = True
        Me.ctxtPhone.ErrorInfo.ShowErrorMessage = False
        Me.ctxtPhone.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtPhone.Location = New System.Drawing.Point(193, 184)
        Me.ctxtPhone.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ctxtPhone.MaskInfo.SaveLiterals = False
        Me.ctxtPhone.MaskInfo.SkipOptional = False
        Me.ctxtPhone.Name = "ctxtPhone"
        Me.ctxtPhone.Size = New System.Drawing.Size(104, 20)
        Me.ctxtPhone.TabIndex = 8
        Me.ctxtPhone.Tag = Nothing
        '
        'ctxtFax
        '
        Me.ctxtFax.agxValue = ""
        Me.ctxtFax.AutoSize = False
        Me.ctxtFax.EditMask = "(999) 999-9999"
        Me.ctxtFax.EmptyAsNull = True
        Me.ctxtFax.ErrorInfo.BeepOnError = True
        Me.ctxtFax.ErrorInfo.ShowErrorMessage = False
        Me.ctxtFax.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtFax.Location = New System.Drawing.Point(193, 232)
        Me.ctxtFax.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ctxtFax.MaskInfo.SaveLiterals = False
        Me.ctxtFax.MaskInfo.SkipOptional = False
        Me.ctxtFax.Name = "ctxtFax"
        Me.ctxtFax.Size = New System.Drawing.Size(104, 20)
        Me.ctxtFax.TabIndex = 10
        Me.ctxtFax.Tag = Nothing
        '
        'ctxtPhoneEvening
        '
        Me.ctxtPhoneEvening.agxValue = ""
        Me.ctxtPhoneEvening.AutoSize = False
        Me.ctxtPhoneEvening.EditMask = "(999) 999-9999"
        Me.ctxtPhoneEvening.EmptyAsNull = True
        Me.ctxtPhoneEvening.ErrorInfo.BeepOnError = True
        Me.ctxtPhoneEvening.ErrorInfo.ShowErrorMessage = False
        Me.ctxtPhoneEvening.Font = New System.Drawing.Font("Tahoma", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtPhoneEvening.Location = New System.Drawing.Point(193, 208)
        Me.ctxtPhoneEvening.MaskInfo.PromptChar = Global.Microsoft.VisualBasic.ChrW(32)
        Me.ctxtPhoneEvening.MaskInfo.SaveLiterals = False
        Me.ctxtPhoneEvening.MaskInfo.SkipOptional = False
        Me.ctxtPhoneEvening.Name = "ctxtPhoneEvening"
        Me.ctxtPhoneEvening.Size = New System.Drawing.Size(104, 20)
        Me.ctxtPhoneEvening.TabIndex = 9
        Me.ctxtPhoneEvening.Tag = Nothing
        '
        'lblCellPhoneNumber
        '
        Me.lblCellPhoneNumber.BackColor = System.Drawing.Color.Transparent
        Me.lblCellPhoneNumber.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCellPhoneNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblCellPhoneNumber.Location = New System.Drawing.Point(8, 208)
        Me.lblCellPhoneNumber.Name = "lblCellPhoneNumber"
        Me.lblCellPhoneNumber.Size = New System.Drawing.Size(140, 18)
        Me.lblCellPhoneNumber.TabIndex = 5
        Me.lblCellPhoneNumber.Text = "Phone (evening):"
        Me.lblCellPhoneNumber.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'tpBusinessInfo
        '
        Me.tpBusinessInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpBusinessInfo.Controls.Add(Me.ctxtQuebecEnterpriseNo)
        Me.tpBusinessInfo.Controls.Add(Me.Label11)
        Me.tpBusinessInfo.Controls.Add(Me.Label9)
        Me.tpBusinessInfo.Controls.Add(Me.lblTypeOfBusiness)
        Me.tpBusinessInfo.Location = New System.Drawing.Point(4, 22)
        Me.tpBusinessInfo.Name = "tpBusinessInfo"
        Me.tpBusinessInfo.Size = New System.Drawing.Size(615, 321)
        Me.tpBusinessInfo.TabIndex = 1
        Me.tpBusinessInfo.Text = "Business Information"
        '
        'ctxtQuebecEnterpriseNo
        '
        Me.ctxtQuebecEnterpriseNo.Location = New System.Drawing.Point(241, 41)
        Me.ctxtQuebecEnterpriseNo.Name = "ctxtQuebecEnterpriseNo"
        Me.ctxtQuebecEnterpriseNo.Size = New System.Drawing.Size(176, 21)
        Me.ctxtQuebecEnterpriseNo.TabIndex = 23
        Me.ctxtQuebecEnterpriseNo.Tag = Nothing
        Me.ctxtQuebecEnterpriseNo.Visible = False
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label11.Location = New System.Drawing.Point(8, 42)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(232, 18)
        Me.Label11.TabIndex = 26
        Me.Label11.Text = "NEQ (Québec Enterprise Nombre) :"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        Me.Label11.Visible = False
        '
        'lblTypeOfBusiness
        '
        Me.lblTypeOfBusiness.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblTypeOfBusiness.Location = New System.Drawing.Point(241, 16)
        Me.lblTypeOfBusiness.Name = "lblTypeOfBusiness"
        Me.lblTypeOfBusiness.Size = New System.Drawing.Size(176, 20)
        Me.lblTypeOfBusiness.TabIndex = 21
        Me.lblTypeOfBusiness.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tpTaxInfo
        '
        Me.tpTaxInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tpTaxInfo.Controls.Add(Me.grpGST)
        Me.tpTaxInfo.Controls.Add(Me.grpPST)
        Me.tpTaxInfo.Location = New System.Drawing.Point(4, 22)
        Me.tpTaxInfo.Name = "tpTaxInfo"
        Me.tpTaxInfo.Size = New System.Drawing.Size(615, 321)
        Me.tpTaxInfo.TabIndex = 2
        Me.tpTaxInfo.Text = "Tax Information"
        '
        'grpGST
        '
        Me.grpGST.Controls.Add(Me.cboGSTName)
        Me.grpGST.Controls.Add(Me.Label21)
        Me.grpGST.Controls.Add(Me.Label14)
        Me.grpGST.Controls.Add(Me.Label16)
        Me.grpGST.Controls.Add(Me.ctxtGSTRate)
        Me.grpGST.Controls.Add(Me.ctxtGSTRegistrationNo)
        Me.grpGST.Location = New System.Drawing.Point(8, 12)
        Me.grpGST.Name = "grpGST"
        Me.grpGST.Size = New System.Drawing.Size(561, 104)
        Me.grpGST.TabIndex = 38
        Me.grpGST.TabStop = False
        Me.grpGST.Text = "GST / HST"
        '
        'cboGSTName
        '
        Me.cboGSTName.Location = New System.Drawing.Point(160, 24)
        Me.cboGSTName.Name = "cboGSTName"
        Me.cboGSTName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboGSTName.Size = New System.Drawing.Size(144, 20)
        Me.cboGSTName.TabIndex = 30
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label21.Location = New System.Drawing.Point(8, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(152, 20)
        Me.Label21.TabIndex = 38
        Me.Label21.Text = "Display name:"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtGSTRate
        '
        Me.ctxtGSTRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtGSTRate.Location = New System.Drawing.Point(160, 48)
        Me.ctxtGSTRate.Name = "ctxtGSTRate"
        Me.ctxtGSTRate.Size = New System.Drawing.Size(120, 21)
        Me.ctxtGSTRate.TabIndex = 31
        Me.ctxtGSTRate.Tag = Nothing
        '
        'ctxtGSTRegistrationNo
        '
        Me.ctxtGSTRegistrationNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtGSTRegistrationNo.Location = New System.Drawing.Point(160, 72)
        Me.ctxtGSTRegistrationNo.Name = "ctxtGSTRegistrationNo"
        Me.ctxtGSTRegistrationNo.Size = New System.Drawing.Size(120, 21)
        Me.ctxtGSTRegistrationNo.TabIndex = 32
        Me.ctxtGSTRegistrationNo.Tag = Nothing
        '
        'grpPST
        '
        Me.grpPST.Controls.Add(Me.cboPSTName)
        Me.grpPST.Controls.Add(Me.cboPSTBasis)
        Me.grpPST.Controls.Add(Me.Label23)
        Me.grpPST.Controls.Add(Me.cboPSTDetail)
        Me.grpPST.Controls.Add(Me.Label20)
        Me.grpPST.Controls.Add(Me.Label13)
        Me.grpPST.Controls.Add(Me.Label15)
        Me.grpPST.Controls.Add(Me.ctxtPSTRegistrationNo)
        Me.grpPST.Controls.Add(Me.ctxtPSTRate)
        Me.grpPST.Controls.Add(Me.Label22)
        Me.grpPST.Location = New System.Drawing.Point(8, 122)
        Me.grpPST.Name = "grpPST"
        Me.grpPST.Size = New System.Drawing.Size(561, 150)
        Me.grpPST.TabIndex = 38
        Me.grpPST.TabStop = False
        Me.grpPST.Text = "PST"
        '
        'cboPSTName
        '
        Me.cboPSTName.Location = New System.Drawing.Point(160, 48)
        Me.cboPSTName.Name = "cboPSTName"
        Me.cboPSTName.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPSTName.Size = New System.Drawing.Size(144, 20)
        Me.cboPSTName.TabIndex = 34
        '
        'cboPSTBasis
        '
        Me.cboPSTBasis.Location = New System.Drawing.Point(160, 72)
        Me.cboPSTBasis.Name = "cboPSTBasis"
        Me.cboPSTBasis.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPSTBasis.Size = New System.Drawing.Size(144, 20)
        Me.cboPSTBasis.TabIndex = 35
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label23.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label23.Location = New System.Drawing.Point(8, 72)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(148, 20)
        Me.Label23.TabIndex = 42
        Me.Label23.Text = "Calculate on:"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboPSTDetail
        '
        Me.cboPSTDetail.Location = New System.Drawing.Point(160, 24)
        Me.cboPSTDetail.Name = "cboPSTDetail"
        Me.cboPSTDetail.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPSTDetail.Size = New System.Drawing.Size(352, 20)
        Me.cboPSTDetail.TabIndex = 33
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label20.Location = New System.Drawing.Point(8, 24)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(148, 20)
        Me.Label20.TabIndex = 37
        Me.Label20.Text = "PST options:"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtPSTRegistrationNo
        '
        Me.ctxtPSTRegistrationNo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtPSTRegistrationNo.Location = New System.Drawing.Point(160, 120)
        Me.ctxtPSTRegistrationNo.Name = "ctxtPSTRegistrationNo"
        Me.ctxtPSTRegistrationNo.Size = New System.Drawing.Size(120, 21)
        Me.ctxtPSTRegistrationNo.TabIndex = 37
        Me.ctxtPSTRegistrationNo.Tag = Nothing
        '
        'ctxtPSTRate
        '
        Me.ctxtPSTRate.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtPSTRate.Location = New System.Drawing.Point(160, 96)
        Me.ctxtPSTRate.Name = "ctxtPSTRate"
        Me.ctxtPSTRate.Size = New System.Drawing.Size(120, 21)
        Me.ctxtPSTRate.TabIndex = 36
        Me.ctxtPSTRate.Tag = Nothing
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label22.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label22.Location = New System.Drawing.Point(8, 48)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(148, 20)
        Me.Label22.TabIndex = 40
        Me.Label22.Text = "Display name:"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmGXBusinessInformation
        '
        Me.AEAutoResizeNoGrids = True
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(632, 392)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmGXBusinessInformation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Business Setup"
        CType(Me.ctxtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtTown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tpNameAndAddress.ResumeLayout(False)
        CType(Me.ctxtWebAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPhone, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtFax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPhoneEvening, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpBusinessInfo.ResumeLayout(False)
        CType(Me.ctxtQuebecEnterpriseNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpTaxInfo.ResumeLayout(False)
        Me.grpGST.ResumeLayout(False)
        CType(Me.cboGSTName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtGSTRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtGSTRegistrationNo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpPST.ResumeLayout(False)
        CType(Me.cboPSTName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPSTBasis.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPSTDetail.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPSTRegistrationNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtPSTRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ctxtWebAddress As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblWebAddress As System.Windows.Forms.Label
End Class
