<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCompetitorWizard
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnFinish As GARDENIA.AEButton
    Friend WithEvents btnNext As GARDENIA.AEButton
    Friend WithEvents btnBack As GARDENIA.AEButton
    Friend WithEvents btnCustomerGridSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblCustomerGridHeader As agxSectionHeaderLabel
    Friend WithEvents btnEmployeeGridSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents lblEmployeeGridHeader As agxSectionHeaderLabel
    Friend WithEvents lblDuplicateContacts As agxSectionHeaderLabel
    Friend WithEvents cflxCustomerGrid As agxFlexGrid
    Friend WithEvents cflxDuplicateGrid As agxFlexGrid
    Friend WithEvents cflxEmployeeGrid As agxFlexGrid
    Friend WithEvents cboPayType As GARDENIA.AEDropDownString
    Friend WithEvents linTop As System.Windows.Forms.Label
    Friend WithEvents lblDefaultPayType As System.Windows.Forms.Label
    Friend WithEvents lblVacExpAcctName As System.Windows.Forms.Label
    Friend WithEvents picStepEmployeeSettings As System.Windows.Forms.PictureBox
    Friend WithEvents lblStepEmployeeSettings As System.Windows.Forms.Label
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents lblEmployeeSettingsTitle As System.Windows.Forms.Label
    Friend WithEvents tbpFinish As System.Windows.Forms.TabPage
    Friend WithEvents tbpEmployeeSettings As System.Windows.Forms.TabPage
    Friend WithEvents tbpEmployees As System.Windows.Forms.TabPage
    Friend WithEvents tbpContacts As System.Windows.Forms.TabPage
    Friend WithEvents picStepFinish As System.Windows.Forms.PictureBox
    Friend WithEvents lblStepFinish As System.Windows.Forms.Label
    Friend WithEvents lblFinishTitle As System.Windows.Forms.Label
    Friend WithEvents lblEmployeesTitle As System.Windows.Forms.Label
    Friend WithEvents lblContactsTitle As System.Windows.Forms.Label
    Friend WithEvents picStepEmployees As System.Windows.Forms.PictureBox
    Friend WithEvents lblStepEmployees As System.Windows.Forms.Label
    Friend WithEvents picStepCustomers As System.Windows.Forms.PictureBox
    Friend WithEvents lblStepCustomers As System.Windows.Forms.Label
    Friend WithEvents imgGraphics As System.Windows.Forms.ImageList
    Friend WithEvents lblAgExpert As System.Windows.Forms.Label
    Friend WithEvents lblStepItems As System.Windows.Forms.Label
    Friend WithEvents picStepItems As System.Windows.Forms.PictureBox
    Friend WithEvents linBottom As System.Windows.Forms.Label
    Friend WithEvents pnlSteps As System.Windows.Forms.Panel
    Private components As System.ComponentModel.IContainer
    Friend WithEvents bizVacExpAcct As AEPickerLabelAccount
    Friend WithEvents tbpSelect As System.Windows.Forms.TabPage
    Friend WithEvents lblEmployees As System.Windows.Forms.Label
    Friend WithEvents lblSuppliers As System.Windows.Forms.Label
    Friend WithEvents lblCustomers As System.Windows.Forms.Label
    Friend WithEvents filImportEmployees As GARDENIA.AEPickerLabelFile
    Friend WithEvents filImportSuppliers As GARDENIA.AEPickerLabelFile
    Friend WithEvents filImportCustomers As GARDENIA.AEPickerLabelFile
    Friend WithEvents lblItemsTitle As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmCompetitorWizard))
        Me.pnlSteps = New System.Windows.Forms.Panel()
        Me.lblStepEmployeeSettings = New System.Windows.Forms.Label()
        Me.picStepEmployeeSettings = New System.Windows.Forms.PictureBox()
        Me.lblStepFinish = New System.Windows.Forms.Label()
        Me.picStepFinish = New System.Windows.Forms.PictureBox()
        Me.lblStepEmployees = New System.Windows.Forms.Label()
        Me.picStepEmployees = New System.Windows.Forms.PictureBox()
        Me.lblStepCustomers = New System.Windows.Forms.Label()
        Me.picStepCustomers = New System.Windows.Forms.PictureBox()
        Me.lblStepItems = New System.Windows.Forms.Label()
        Me.picStepItems = New System.Windows.Forms.PictureBox()
        Me.linBottom = New System.Windows.Forms.Label()
        Me.lblAgExpert = New System.Windows.Forms.Label()
        Me.btnFinish = New GARDENIA.AEButton()
        Me.btnNext = New GARDENIA.AEButton()
        Me.btnBack = New GARDENIA.AEButton()
        Me.imgGraphics = New System.Windows.Forms.ImageList(Me.components)
        Me.btnCustomerGridSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblContactsTitle = New System.Windows.Forms.Label()
        Me.btnEmployeeGridSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblEmployeesTitle = New System.Windows.Forms.Label()
        Me.lblFinishTitle = New System.Windows.Forms.Label()
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpSelect = New System.Windows.Forms.TabPage()
        Me.lblEmployees = New System.Windows.Forms.Label()
        Me.lblSuppliers = New System.Windows.Forms.Label()
        Me.lblCustomers = New System.Windows.Forms.Label()
        Me.filImportEmployees = New GARDENIA.AEPickerLabelFile()
        Me.filImportSuppliers = New GARDENIA.AEPickerLabelFile()
        Me.filImportCustomers = New GARDENIA.AEPickerLabelFile()
        Me.lblItemsTitle = New System.Windows.Forms.Label()
        Me.tbpContacts = New System.Windows.Forms.TabPage()
        Me.cflxDuplicateGrid = New MELRAREN.agxFlexGrid()
        Me.cflxCustomerGrid = New MELRAREN.agxFlexGrid()
        Me.lblCustomerGridHeader = New MELRAREN.agxSectionHeaderLabel()
        Me.lblDuplicateContacts = New MELRAREN.agxSectionHeaderLabel()
        Me.tbpEmployees = New System.Windows.Forms.TabPage()
        Me.cflxEmployeeGrid = New MELRAREN.agxFlexGrid()
        Me.lblEmployeeGridHeader = New MELRAREN.agxSectionHeaderLabel()
        Me.tbpEmployeeSettings = New System.Windows.Forms.TabPage()
        Me.bizVacExpAcct = New AEPickerLabelAccount()
        Me.cboPayType = New GARDENIA.AEDropDownString()
        Me.lblDefaultPayType = New System.Windows.Forms.Label()
        Me.lblEmployeeSettingsTitle = New System.Windows.Forms.Label()
        Me.lblVacExpAcctName = New System.Windows.Forms.Label()
        Me.tbpFinish = New System.Windows.Forms.TabPage()
        Me.linTop = New System.Windows.Forms.Label()
        Me.pnlSteps.SuspendLayout()
        CType(Me.picStepEmployeeSettings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepFinish, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepCustomers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picStepItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tabMain.SuspendLayout()
        Me.tbpSelect.SuspendLayout()
        CType(Me.filImportEmployees.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filImportSuppliers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filImportCustomers.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpContacts.SuspendLayout()
        CType(Me.cflxDuplicateGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxCustomerGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpEmployees.SuspendLayout()
        CType(Me.cflxEmployeeGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpEmployeeSettings.SuspendLayout()
        CType(Me.bizVacExpAcct.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPayType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tbpFinish.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlSteps
        '
        Me.pnlSteps.BackColor = System.Drawing.Color.White
        Me.pnlSteps.Controls.Add(Me.lblStepEmployeeSettings)
        Me.pnlSteps.Controls.Add(Me.picStepEmployeeSettings)
        Me.pnlSteps.Controls.Add(Me.lblStepFinish)
        Me.pnlSteps.Controls.Add(Me.picStepFinish)
        Me.pnlSteps.Controls.Add(Me.lblStepEmployees)
        Me.pnlSteps.Controls.Add(Me.picStepEmployees)
        Me.pnlSteps.Controls.Add(Me.lblStepCustomers)
        Me.pnlSteps.Controls.Add(Me.picStepCustomers)
        Me.pnlSteps.Controls.Add(Me.lblStepItems)
        Me.pnlSteps.Controls.Add(Me.picStepItems)
        Me.pnlSteps.Location = New System.Drawing.Point(0, 0)
        Me.pnlSteps.Name = "pnlSteps"
        Me.pnlSteps.Size = New System.Drawing.Size(190, 375)
        Me.pnlSteps.TabIndex = 0
        '
        'lblStepEmployeeSettings
        '
        Me.lblStepEmployeeSettings.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStepEmployeeSettings.Location = New System.Drawing.Point(56, 185)
        Me.lblStepEmployeeSettings.Name = "lblStepEmployeeSettings"
        Me.lblStepEmployeeSettings.Size = New System.Drawing.Size(136, 34)
        Me.lblStepEmployeeSettings.TabIndex = 11
        Me.lblStepEmployeeSettings.Text = "Employee Settings"
        Me.lblStepEmployeeSettings.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picStepEmployeeSettings
        '
        Me.picStepEmployeeSettings.BackColor = System.Drawing.Color.Transparent
        Me.picStepEmployeeSettings.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStepEmployeeSettings.Image = CType(resources.GetObject("picStepEmployeeSettings.Image"), System.Drawing.Image)
        Me.picStepEmployeeSettings.Location = New System.Drawing.Point(12, 186)
        Me.picStepEmployeeSettings.Name = "picStepEmployeeSettings"
        Me.picStepEmployeeSettings.Size = New System.Drawing.Size(36, 32)
        Me.picStepEmployeeSettings.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStepEmployeeSettings.TabIndex = 10
        Me.picStepEmployeeSettings.TabStop = False
        '
        'lblStepFinish
        '
        Me.lblStepFinish.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStepFinish.Location = New System.Drawing.Point(56, 248)
        Me.lblStepFinish.Name = "lblStepFinish"
        Me.lblStepFinish.Size = New System.Drawing.Size(136, 20)
        Me.lblStepFinish.TabIndex = 9
        Me.lblStepFinish.Text = "Finish"
        Me.lblStepFinish.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picStepFinish
        '
        Me.picStepFinish.BackColor = System.Drawing.Color.Transparent
        Me.picStepFinish.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStepFinish.Image = CType(resources.GetObject("picStepFinish.Image"), System.Drawing.Image)
        Me.picStepFinish.Location = New System.Drawing.Point(12, 242)
        Me.picStepFinish.Name = "picStepFinish"
        Me.picStepFinish.Size = New System.Drawing.Size(36, 32)
        Me.picStepFinish.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStepFinish.TabIndex = 8
        Me.picStepFinish.TabStop = False
        '
        'lblStepEmployees
        '
        Me.lblStepEmployees.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStepEmployees.Location = New System.Drawing.Point(56, 134)
        Me.lblStepEmployees.Name = "lblStepEmployees"
        Me.lblStepEmployees.Size = New System.Drawing.Size(136, 24)
        Me.lblStepEmployees.TabIndex = 7
        Me.lblStepEmployees.Text = "Employees"
        Me.lblStepEmployees.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picStepEmployees
        '
        Me.picStepEmployees.BackColor = System.Drawing.Color.Transparent
        Me.picStepEmployees.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStepEmployees.Image = CType(resources.GetObject("picStepEmployees.Image"), System.Drawing.Image)
        Me.picStepEmployees.Location = New System.Drawing.Point(12, 130)
        Me.picStepEmployees.Name = "picStepEmployees"
        Me.picStepEmployees.Size = New System.Drawing.Size(36, 32)
        Me.picStepEmployees.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStepEmployees.TabIndex = 6
        Me.picStepEmployees.TabStop = False
        '
        'lblStepCustomers
        '
        Me.lblStepCustomers.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStepCustomers.Location = New System.Drawing.Point(55, 80)
        Me.lblStepCustomers.Name = "lblStepCustomers"
        Me.lblStepCustomers.Size = New System.Drawing.Size(137, 21)
        Me.lblStepCustomers.TabIndex = 3
        Me.lblStepCustomers.Text = "Contacts"
        Me.lblStepCustomers.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picStepCustomers
        '
        Me.picStepCustomers.BackColor = System.Drawing.Color.Transparent
        Me.picStepCustomers.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStepCustomers.Image = CType(resources.GetObject("picStepCustomers.Image"), System.Drawing.Image)
        Me.picStepCustomers.Location = New System.Drawing.Point(11, 74)
        Me.picStepCustomers.Name = "picStepCustomers"
        Me.picStepCustomers.Size = New System.Drawing.Size(36, 32)
        Me.picStepCustomers.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStepCustomers.TabIndex = 2
        Me.picStepCustomers.TabStop = False
        '
        'lblStepItems
        '
        Me.lblStepItems.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblStepItems.Location = New System.Drawing.Point(55, 18)
        Me.lblStepItems.Name = "lblStepItems"
        Me.lblStepItems.Size = New System.Drawing.Size(137, 32)
        Me.lblStepItems.TabIndex = 1
        Me.lblStepItems.Text = "Choose Items"
        Me.lblStepItems.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'picStepItems
        '
        Me.picStepItems.BackColor = System.Drawing.Color.Transparent
        Me.picStepItems.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picStepItems.Image = CType(resources.GetObject("picStepItems.Image"), System.Drawing.Image)
        Me.picStepItems.Location = New System.Drawing.Point(11, 18)
        Me.picStepItems.Name = "picStepItems"
        Me.picStepItems.Size = New System.Drawing.Size(36, 32)
        Me.picStepItems.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picStepItems.TabIndex = 0
        Me.picStepItems.TabStop = False
        '
        'linBottom
        '
        Me.linBottom.BackColor = System.Drawing.Color.Black
        Me.linBottom.Location = New System.Drawing.Point(0, 373)
        Me.linBottom.Name = "linBottom"
        Me.linBottom.Size = New System.Drawing.Size(788, 4)
        Me.linBottom.TabIndex = 2
        '
        'lblAgExpert
        '
        Me.lblAgExpert.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAgExpert.Location = New System.Drawing.Point(2, 381)
        Me.lblAgExpert.Name = "lblAgExpert"
        Me.lblAgExpert.Size = New System.Drawing.Size(752, 37)
        Me.lblAgExpert.TabIndex = 4
        Me.lblAgExpert.Text = "If you have any questions about getting set up, call Example Support at 1-800-555-0199."
        '
        'btnFinish
        '
        Me.btnFinish.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnFinish.Appearance.Options.UseForeColor = True
        Me.btnFinish.Location = New System.Drawing.Point(696, 423)
        Me.btnFinish.Name = "btnFinish"
        Me.btnFinish.Size = New System.Drawing.Size(75, 23)
        Me.btnFinish.TabIndex = 5
        Me.btnFinish.Text = "&Finish"
        '
        'btnNext
        '
        Me.btnNext.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Appearance.Options.UseForeColor = True
        Me.btnNext.Location = New System.Drawing.Point(615, 423)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(75, 23)
        Me.btnNext.TabIndex = 6
        Me.btnNext.Text = "&Next"
        '
        'btnBack
        '
        Me.btnBack.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBack.Appearance.Options.UseForeColor = True
        Me.btnBack.Location = New System.Drawing.Point(534, 423)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(75, 23)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "&Back"
        '
        'imgGraphics
        '
        Me.imgGraphics.ImageStream = CType(resources.GetObject("imgGraphics.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgGraphics.TransparentColor = System.Drawing.Color.Transparent
        Me.imgGraphics.Images.SetKeyName(0, "")
        Me.imgGraphics.Images.SetKeyName(1, "")
        Me.imgGraphics.Images.SetKeyName(2, "")
        '
        'btnCustomerGridSelectAll
        '
        Me.btnCustomerGridSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCustomerGridSelectAll.Appearance.Options.UseForeColor = True
        Me.btnCustomerGridSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnCustomerGridSelectAll.Location = New System.Drawing.Point(11, 48)
        Me.btnCustomerGridSelectAll.Name = "btnCustomerGridSelectAll"
        Me.btnCustomerGridSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnCustomerGridSelectAll.TabIndex = 31
        Me.btnCustomerGridSelectAll.Text = "&All   "
        '
        'lblContactsTitle
        '
        Me.lblContactsTitle.Location = New System.Drawing.Point(8, 4)
        Me.lblContactsTitle.Name = "lblContactsTitle"
        Me.lblContactsTitle.Size = New System.Drawing.Size(560, 38)
        Me.lblContactsTitle.TabIndex = 0
        Me.lblContactsTitle.Text = "Contacts Title"
        '
        'btnEmployeeGridSelectAll
        '
        Me.btnEmployeeGridSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeeGridSelectAll.Appearance.Options.UseForeColor = True
        Me.btnEmployeeGridSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnEmployeeGridSelectAll.Location = New System.Drawing.Point(11, 54)
        Me.btnEmployeeGridSelectAll.Name = "btnEmployeeGridSelectAll"
        Me.btnEmployeeGridSelectAll.Size = New System.Drawing.Size(50, 21)
        Me.btnEmployeeGridSelectAll.TabIndex = 35
        Me.btnEmployeeGridSelectAll.Text = "&All   "
        '
        'lblEmployeesTitle
        '
        Me.lblEmployeesTitle.Location = New System.Drawing.Point(8, 4)
        Me.lblEmployeesTitle.Name = "lblEmployeesTitle"
        Me.lblEmployeesTitle.Size = New System.Drawing.Size(540, 40)
        Me.lblEmployeesTitle.TabIndex = 0
        Me.lblEmployeesTitle.Text = "Employees Title"
        '
        'lblFinishTitle
        '
        Me.lblFinishTitle.Location = New System.Drawing.Point(8, 32)
        Me.lblFinishTitle.Name = "lblFinishTitle"
        Me.lblFinishTitle.Size = New System.Drawing.Size(540, 108)
        Me.lblFinishTitle.TabIndex = 0
        Me.lblFinishTitle.Text = "Finish Title"
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpSelect)
        Me.tabMain.Controls.Add(Me.tbpContacts)
        Me.tabMain.Controls.Add(Me.tbpEmployees)
        Me.tabMain.Controls.Add(Me.tbpEmployeeSettings)
        Me.tabMain.Controls.Add(Me.tbpFinish)
        Me.tabMain.Location = New System.Drawing.Point(190, -21)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(602, 396)
        Me.tabMain.TabIndex = 11
        '
        'tbpSelect
        '
        Me.tbpSelect.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpSelect.Controls.Add(Me.lblEmployees)
        Me.tbpSelect.Controls.Add(Me.lblSuppliers)
        Me.tbpSelect.Controls.Add(Me.lblCustomers)
        Me.tbpSelect.Controls.Add(Me.filImportEmployees)
        Me.tbpSelect.Controls.Add(Me.filImportSuppliers)
        Me.tbpSelect.Controls.Add(Me.filImportCustomers)
        Me.tbpSelect.Controls.Add(Me.lblItemsTitle)
        Me.tbpSelect.Location = New System.Drawing.Point(4, 22)
        Me.tbpSelect.Name = "tbpSelect"
        Me.tbpSelect.Size = New System.Drawing.Size(594, 370)
        Me.tbpSelect.TabIndex = 0
        Me.tbpSelect.Text = "tbpSelect"
        '
        'lblEmployees
        '
        Me.lblEmployees.AutoSize = True
        Me.lblEmployees.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblEmployees.Location = New System.Drawing.Point(8, 220)
        Me.lblEmployees.Name = "lblEmployees"
        Me.lblEmployees.Size = New System.Drawing.Size(72, 15)
        Me.lblEmployees.TabIndex = 12
        Me.lblEmployees.Text = "Employees:"
        '
        'lblSuppliers
        '
        Me.lblSuppliers.AutoSize = True
        Me.lblSuppliers.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblSuppliers.Location = New System.Drawing.Point(8, 188)
        Me.lblSuppliers.Name = "lblSuppliers"
        Me.lblSuppliers.Size = New System.Drawing.Size(63, 15)
        Me.lblSuppliers.TabIndex = 11
        Me.lblSuppliers.Text = "Suppliers:"
        '
        'lblCustomers
        '
        Me.lblCustomers.AutoSize = True
        Me.lblCustomers.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.lblCustomers.Location = New System.Drawing.Point(8, 156)
        Me.lblCustomers.Name = "lblCustomers"
        Me.lblCustomers.Size = New System.Drawing.Size(72, 15)
        Me.lblCustomers.TabIndex = 10
        Me.lblCustomers.Text = "Customers:"
        '
        'filImportEmployees
        '
        Me.filImportEmployees.AEInError = False
        Me.filImportEmployees.AEValue = ""
        Me.filImportEmployees.Location = New System.Drawing.Point(105, 218)
        Me.filImportEmployees.Name = "filImportEmployees"
        Me.filImportEmployees.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filImportEmployees.Size = New System.Drawing.Size(401, 20)
        Me.filImportEmployees.TabIndex = 9
        '
        'filImportSuppliers
        '
        Me.filImportSuppliers.AEInError = False
        Me.filImportSuppliers.AEValue = ""
        Me.filImportSuppliers.Location = New System.Drawing.Point(105, 186)
        Me.filImportSuppliers.Name = "filImportSuppliers"
        Me.filImportSuppliers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filImportSuppliers.Size = New System.Drawing.Size(401, 20)
        Me.filImportSuppliers.TabIndex = 8
        '
        'filImportCustomers
        '
        Me.filImportCustomers.AEInError = False
        Me.filImportCustomers.AEValue = ""
        Me.filImportCustomers.Location = New System.Drawing.Point(105, 154)
        Me.filImportCustomers.Name = "filImportCustomers"
        Me.filImportCustomers.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filImportCustomers.Size = New System.Drawing.Size(401, 20)
        Me.filImportCustomers.TabIndex = 7
        '
        'lblItemsTitle
        '
        Me.lblItemsTitle.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblItemsTitle.Location = New System.Drawing.Point(8, 32)
        Me.lblItemsTitle.Name = "lblItemsTitle"
        Me.lblItemsTitle.Size = New System.Drawing.Size(540, 108)
        Me.lblItemsTitle.TabIndex = 0
        Me.lblItemsTitle.Text = "Choose Items Title"
        '
        'tbpContacts
        '
        Me.tbpContacts.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpContacts.Controls.Add(Me.cflxDuplicateGrid)
        Me.tbpContacts.Controls.Add(Me.cflxCustomerGrid)
        Me.tbpContacts.Controls.Add(Me.btnCustomerGridSelectAll)
        Me.tbpContacts.Controls.Add(Me.lblContactsTitle)
        Me.tbpContacts.Controls.Add(Me.lblCustomerGridHeader)
        Me.tbpContacts.Controls.Add(Me.lblDuplicateContacts)
        Me.tbpContacts.Location = New System.Drawing.Point(4, 22)
        Me.tbpContacts.Name = "tbpContacts"
        Me.tbpContacts.Size = New System.Drawing.Size(594, 370)
        Me.tbpContacts.TabIndex = 1
        Me.tbpContacts.Text = "tbpCustomers"
        '
        'cflxDuplicateGrid
        '
        Me.cflxDuplicateGrid.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxDuplicateGrid.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxDuplicateGrid.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxDuplicateGrid.Location = New System.Drawing.Point(8, 256)
        Me.cflxDuplicateGrid.Name = "cflxDuplicateGrid"
        Me.cflxDuplicateGrid.Rows.DefaultSize = 20
        Me.cflxDuplicateGrid.Size = New System.Drawing.Size(562, 110)
        Me.cflxDuplicateGrid.StyleInfo = resources.GetString("cflxDuplicateGrid.StyleInfo")
        Me.cflxDuplicateGrid.TabIndex = 37
        '
        'cflxCustomerGrid
        '
        Me.cflxCustomerGrid.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxCustomerGrid.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxCustomerGrid.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxCustomerGrid.Location = New System.Drawing.Point(8, 70)
        Me.cflxCustomerGrid.Name = "cflxCustomerGrid"
        Me.cflxCustomerGrid.Rows.DefaultSize = 20
        Me.cflxCustomerGrid.Size = New System.Drawing.Size(562, 160)
        Me.cflxCustomerGrid.StyleInfo = resources.GetString("cflxCustomerGrid.StyleInfo")
        Me.cflxCustomerGrid.TabIndex = 36
        '
        'lblCustomerGridHeader
        '
        Me.lblCustomerGridHeader.agxText = "Contacts"
        Me.lblCustomerGridHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCustomerGridHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCustomerGridHeader.Location = New System.Drawing.Point(8, 46)
        Me.lblCustomerGridHeader.Name = "lblCustomerGridHeader"
        Me.lblCustomerGridHeader.Size = New System.Drawing.Size(562, 24)
        Me.lblCustomerGridHeader.TabIndex = 33
        Me.lblCustomerGridHeader.Text = "Contacts"
        Me.lblCustomerGridHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblDuplicateContacts
        '
        Me.lblDuplicateContacts.agxText = "Duplicate Contacts"
        Me.lblDuplicateContacts.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblDuplicateContacts.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblDuplicateContacts.Location = New System.Drawing.Point(8, 232)
        Me.lblDuplicateContacts.Name = "lblDuplicateContacts"
        Me.lblDuplicateContacts.Size = New System.Drawing.Size(562, 24)
        Me.lblDuplicateContacts.TabIndex = 34
        Me.lblDuplicateContacts.Text = "Duplicate Contacts"
        Me.lblDuplicateContacts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbpEmployees
        '
        Me.tbpEmployees.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpEmployees.Controls.Add(Me.cflxEmployeeGrid)
        Me.tbpEmployees.Controls.Add(Me.btnEmployeeGridSelectAll)
        Me.tbpEmployees.Controls.Add(Me.lblEmployeesTitle)
        Me.tbpEmployees.Controls.Add(Me.lblEmployeeGridHeader)
        Me.tbpEmployees.Location = New System.Drawing.Point(4, 22)
        Me.tbpEmployees.Name = "tbpEmployees"
        Me.tbpEmployees.Size = New System.Drawing.Size(594, 370)
        Me.tbpEmployees.TabIndex = 3
        Me.tbpEmployees.Text = "tbpEmployees"
        '
        'cflxEmployeeGrid
        '
        Me.cflxEmployeeGrid.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.cflxEmployeeGrid.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.cflxEmployeeGrid.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.cflxEmployeeGrid.Location = New System.Drawing.Point(8, 76)
        Me.cflxEmployeeGrid.Name = "cflxEmployeeGrid"
        Me.cflxEmployeeGrid.Rows.DefaultSize = 20
        Me.cflxEmployeeGrid.Size = New System.Drawing.Size(550, 270)
        Me.cflxEmployeeGrid.StyleInfo = resources.GetString("cflxEmployeeGrid.StyleInfo")
        Me.cflxEmployeeGrid.TabIndex = 38
        '
        'lblEmployeeGridHeader
        '
        Me.lblEmployeeGridHeader.agxText = "Employees"
        Me.lblEmployeeGridHeader.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEmployeeGridHeader.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmployeeGridHeader.Location = New System.Drawing.Point(8, 52)
        Me.lblEmployeeGridHeader.Name = "lblEmployeeGridHeader"
        Me.lblEmployeeGridHeader.Size = New System.Drawing.Size(550, 24)
        Me.lblEmployeeGridHeader.TabIndex = 37
        Me.lblEmployeeGridHeader.Text = "Employees"
        Me.lblEmployeeGridHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tbpEmployeeSettings
        '
        Me.tbpEmployeeSettings.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpEmployeeSettings.Controls.Add(Me.bizVacExpAcct)
        Me.tbpEmployeeSettings.Controls.Add(Me.cboPayType)
        Me.tbpEmployeeSettings.Controls.Add(Me.lblDefaultPayType)
        Me.tbpEmployeeSettings.Controls.Add(Me.lblEmployeeSettingsTitle)
        Me.tbpEmployeeSettings.Controls.Add(Me.lblVacExpAcctName)
        Me.tbpEmployeeSettings.Location = New System.Drawing.Point(4, 22)
        Me.tbpEmployeeSettings.Name = "tbpEmployeeSettings"
        Me.tbpEmployeeSettings.Size = New System.Drawing.Size(594, 370)
        Me.tbpEmployeeSettings.TabIndex = 4
        Me.tbpEmployeeSettings.Text = "tbpEmployeeSettings"
        '
        'bizVacExpAcct
        '
        Me.bizVacExpAcct.AEValue = ""
        Me.bizVacExpAcct.Location = New System.Drawing.Point(224, 182)
        Me.bizVacExpAcct.Name = "bizVacExpAcct"
        Me.bizVacExpAcct.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizVacExpAcct.Size = New System.Drawing.Size(312, 20)
        Me.bizVacExpAcct.TabIndex = 2
        '
        'cboPayType
        '
        Me.cboPayType.Location = New System.Drawing.Point(224, 157)
        Me.cboPayType.Name = "cboPayType"
        Me.cboPayType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPayType.Size = New System.Drawing.Size(312, 20)
        Me.cboPayType.TabIndex = 1
        '
        'lblDefaultPayType
        '
        Me.lblDefaultPayType.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDefaultPayType.Location = New System.Drawing.Point(12, 157)
        Me.lblDefaultPayType.Name = "lblDefaultPayType"
        Me.lblDefaultPayType.Size = New System.Drawing.Size(208, 21)
        Me.lblDefaultPayType.TabIndex = 27
        Me.lblDefaultPayType.Text = "Default pay type:"
        Me.lblDefaultPayType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblEmployeeSettingsTitle
        '
        Me.lblEmployeeSettingsTitle.Location = New System.Drawing.Point(8, 32)
        Me.lblEmployeeSettingsTitle.Name = "lblEmployeeSettingsTitle"
        Me.lblEmployeeSettingsTitle.Size = New System.Drawing.Size(568, 108)
        Me.lblEmployeeSettingsTitle.TabIndex = 1
        Me.lblEmployeeSettingsTitle.Text = "Employees Settings Title"
        '
        'lblVacExpAcctName
        '
        Me.lblVacExpAcctName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblVacExpAcctName.Location = New System.Drawing.Point(12, 185)
        Me.lblVacExpAcctName.Name = "lblVacExpAcctName"
        Me.lblVacExpAcctName.Size = New System.Drawing.Size(208, 39)
        Me.lblVacExpAcctName.TabIndex = 22
        Me.lblVacExpAcctName.Text = "Vacation pay expense account:"
        '
        'tbpFinish
        '
        Me.tbpFinish.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpFinish.Controls.Add(Me.lblFinishTitle)
        Me.tbpFinish.Location = New System.Drawing.Point(4, 22)
        Me.tbpFinish.Name = "tbpFinish"
        Me.tbpFinish.Size = New System.Drawing.Size(594, 370)
        Me.tbpFinish.TabIndex = 5
        Me.tbpFinish.Text = "tbpFinish"
        '
        'linTop
        '
        Me.linTop.BackColor = System.Drawing.Color.Black
        Me.linTop.Location = New System.Drawing.Point(190, 0)
        Me.linTop.Name = "linTop"
        Me.linTop.Size = New System.Drawing.Size(4, 373)
        Me.linTop.TabIndex = 12
        '
        'frmCompetitorWizard
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(778, 453)
        Me.Controls.Add(Me.linTop)
        Me.Controls.Add(Me.linBottom)
        Me.Controls.Add(Me.btnBack)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnFinish)
        Me.Controls.Add(Me.lblAgExpert)
        Me.Controls.Add(Me.tabMain)
        Me.Controls.Add(Me.pnlSteps)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Name = "frmCompetitorWizard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmCompetitorWizard"
        Me.pnlSteps.ResumeLayout(False)
        CType(Me.picStepEmployeeSettings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepFinish, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepCustomers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picStepItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tabMain.ResumeLayout(False)
        Me.tbpSelect.ResumeLayout(False)
        Me.tbpSelect.PerformLayout()
        CType(Me.filImportEmployees.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filImportSuppliers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filImportCustomers.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpContacts.ResumeLayout(False)
        CType(Me.cflxDuplicateGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxCustomerGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpEmployees.ResumeLayout(False)
        CType(Me.cflxEmployeeGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpEmployeeSettings.ResumeLayout(False)
        CType(Me.bizVacExpAcct.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPayType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tbpFinish.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
