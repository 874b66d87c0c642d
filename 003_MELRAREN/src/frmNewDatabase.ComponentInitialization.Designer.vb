Partial Class frmNewDatabase
    Inherits frmBase

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
   Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmNewDatabase))
   Me.btnCancel = New GARDENIA.AEButton
   Me.btnOk = New GARDENIA.AEButton
   Me.btnNext = New GARDENIA.AEButton
   Me.btnBack = New GARDENIA.AEButton
   Me.btnSetupChecklist = New GARDENIA.AEButton
   Me.pnlMain = New System.Windows.Forms.Panel
   Me.grpGeneral = New agxGroupBox
   Me.txtFiscalYearEnd = New GARDENIA.AEDateEdit
   Me.txtFiscalYearBeg = New GARDENIA.AEDateEdit
   Me.lblTo = New System.Windows.Forms.Label
   Me.lblBusinessName = New System.Windows.Forms.Label
   Me.lblFiscalYear = New System.Windows.Forms.Label
   Me.cboProvince = New GARDENIA.AEDropDownString
   Me.lblTypeOfBusiness = New System.Windows.Forms.Label
   Me.cboBusType = New GARDENIA.AEDropDownString
   Me.lblBusinessProvince = New System.Windows.Forms.Label
   Me.ctxtName = New C1.Win.C1Input.C1TextBox
   Me.grpSetup = New agxGroupBox
   Me.filImport = New GARDENIA.AEPickerLabelFile
   Me.pnlCategories = New System.Windows.Forms.Panel
   Me.lnkStarterCategory13 = New agxLinkLabel
   Me.lnkStarterCategory12 = New agxLinkLabel
   Me.lnkStarterCategory14 = New agxLinkLabel
   Me.lnkStarterCategory11 = New agxLinkLabel
   Me.lnkStarterCategory24 = New agxLinkLabel
   Me.lnkStarterCategory10 = New agxLinkLabel
   Me.lnkStarterCategory15 = New agxLinkLabel
   Me.lnkStarterCategory9 = New agxLinkLabel
   Me.lnkStarterCategory23 = New agxLinkLabel
   Me.lnkStarterCategory8 = New agxLinkLabel
   Me.lnkStarterCategory16 = New agxLinkLabel
   Me.lnkStarterCategory7 = New agxLinkLabel
   Me.lnkStarterCategory22 = New agxLinkLabel
   Me.lnkStarterCategory6 = New agxLinkLabel
   Me.lnkStarterCategory17 = New agxLinkLabel
   Me.lnkStarterCategory5 = New agxLinkLabel
   Me.lnkStarterCategory21 = New agxLinkLabel
   Me.lnkStarterCategory4 = New agxLinkLabel
   Me.lnkStarterCategory18 = New agxLinkLabel
   Me.lnkStarterCategory3 = New agxLinkLabel
   Me.lnkStarterCategory20 = New agxLinkLabel
   Me.lnkStarterCategory2 = New agxLinkLabel
   Me.lnkStarterCategory19 = New agxLinkLabel
   Me.lnkStarterCategory1 = New agxLinkLabel
   Me.chkStarterCategory1 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory24 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory16 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory13 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory4 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory6 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory22 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory10 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory15 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory3 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory19 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory7 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory12 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory2 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory8 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory20 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory9 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory5 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory11 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory23 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory18 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory17 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory14 = New GARDENIA.AECheckEdit
   Me.chkStarterCategory21 = New GARDENIA.AECheckEdit
   Me.optStartWithNew = New System.Windows.Forms.RadioButton
   Me.optStartWithImport = New System.Windows.Forms.RadioButton
   Me.pnlCustomFeatures = New System.Windows.Forms.Panel
   Me.pnlFeatureSet = New System.Windows.Forms.Panel
   Me.lblCustomDescription = New agxLabel
   Me.lblAllDescription = New agxLabel
   Me.lblBasicDescription = New agxLabel
   Me.lblFeatureHeader = New agxLabel
   Me.optAllFeatures = New System.Windows.Forms.RadioButton
   Me.optBasic = New System.Windows.Forms.RadioButton
   Me.optCustom = New System.Windows.Forms.RadioButton
   Me.pnlMain.SuspendLayout()
   Me.grpGeneral.SuspendLayout()
   CType(Me.txtFiscalYearEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.txtFiscalYearEnd.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.txtFiscalYearBeg.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.txtFiscalYearBeg.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.cboBusType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).BeginInit()
   Me.grpSetup.SuspendLayout()
   CType(Me.filImport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   Me.pnlCategories.SuspendLayout()
   CType(Me.chkStarterCategory1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory24.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory16.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory13.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory22.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory10.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory15.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory19.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory7.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory12.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory8.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory20.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory9.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory11.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory23.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory18.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory17.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory14.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   CType(Me.chkStarterCategory21.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
   Me.pnlFeatureSet.SuspendLayout()
   Me.SuspendLayout()
   '
   'btnCancel
   '
   Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
   Me.btnCancel.Appearance.Options.UseForeColor = True
   Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
   Me.btnCancel.Location = New System.Drawing.Point(698, 418)
   Me.btnCancel.Name = "btnCancel"
   Me.btnCancel.Size = New System.Drawing.Size(75, 23)
   Me.btnCancel.TabIndex = 3
   Me.btnCancel.Text = "!!Cancel"
   '
   'btnOk
   '
   Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
   Me.btnOk.Appearance.Options.UseForeColor = True
   Me.btnOk.Location = New System.Drawing.Point(617, 418)
   Me.btnOk.Name = "btnOk"
   Me.btnOk.Size = New System.Drawing.Size(75, 23)
   Me.btnOk.TabIndex = 2
   Me.btnOk.Text = "!!OK"
   '
   'btnNext
   '
   Me.btnNext.Appearance.ForeColor = System.Drawing.Color.Black
   Me.btnNext.Appearance.Options.UseForeColor = True
   Me.btnNext.Location = New System.Drawing.Point(617, 418)
   Me.btnNext.Name = "btnNext"
   Me.btnNext.Size = New System.Drawing.Size(75, 23)
   Me.btnNext.TabIndex = 105
   Me.btnNext.Text = "!!Next"
   '
   'btnBack
   '
   Me.btnBack.Appearance.ForeColor = System.Drawing.Color.Black
   Me.btnBack.Appearance.Options.UseForeColor = True
   Me.btnBack.Location = New System.Drawing.Point(536, 418)
   Me.btnBack.Name = "btnBack"
   Me.btnBack.Size = New System.Drawing.Size(75, 23)
   Me.btnBack.TabIndex = 104
   Me.btnBack.Text = "!!Back"
   '
   'btnSetupChecklist
   '
   Me.btnSetupChecklist.Appearance.ForeColor = System.Drawing.Color.Black
   Me.btnSetupChecklist.Appearance.Options.UseForeColor = True
   Me.btnSetupChecklist.Location = New System.Drawing.Point(8, 418)
   Me.btnSetupChecklist.Name = "btnSetupChecklist"
   Me.btnSetupChecklist.Size = New System.Drawing.Size(235, 23)
   Me.btnSetupChecklist.TabIndex = 103
   Me.btnSetupChecklist.Text = "!!View Checklist"
   '
   'pnlMain
   '
   Me.pnlMain.BackColor = System.Drawing.Color.WhiteSmoke
   Me.pnlMain.Controls.Add(Me.grpGeneral)
   Me.pnlMain.Controls.Add(Me.grpSetup)
   Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Top
   Me.pnlMain.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.pnlMain.Location = New System.Drawing.Point(0, 0)
   Me.pnlMain.Name = "pnlMain"
   Me.pnlMain.Size = New System.Drawing.Size(781, 410)
   Me.pnlMain.TabIndex = 1
   '
   'grpGeneral
   '
   Me.grpGeneral.agxText = "!!General"
   Me.grpGeneral.Controls.Add(Me.txtFiscalYearEnd)
   Me.grpGeneral.Controls.Add(Me.txtFiscalYearBeg)
   Me.grpGeneral.Controls.Add(Me.lblTo)
   Me.grpGeneral.Controls.Add(Me.lblBusinessName)
   Me.grpGeneral.Controls.Add(Me.lblFiscalYear)
   Me.grpGeneral.Controls.Add(Me.cboProvince)
   Me.grpGeneral.Controls.Add(Me.lblTypeOfBusiness)
   Me.grpGeneral.Controls.Add(Me.cboBusType)
   Me.grpGeneral.Controls.Add(Me.lblBusinessProvince)
   Me.grpGeneral.Controls.Add(Me.ctxtName)
   Me.grpGeneral.FlatStyle = System.Windows.Forms.FlatStyle.Flat
   Me.grpGeneral.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.grpGeneral.Location = New System.Drawing.Point(3, 3)
   Me.grpGeneral.Name = "grpGeneral"
   Me.grpGeneral.Size = New System.Drawing.Size(328, 396)
   Me.grpGeneral.TabIndex = 0
   Me.grpGeneral.TabStop = False
   Me.grpGeneral.Text = "!!General"
   '
   'txtFiscalYearEnd
   '
   Me.txtFiscalYearEnd.AEHelpMessage = Nothing
   Me.txtFiscalYearEnd.AEValue = New Date(2015, 2, 3, 0, 0, 0, 0)
   Me.txtFiscalYearEnd.EditValue = New Date(2015, 2, 3, 7, 59, 45, 0)
   Me.txtFiscalYearEnd.Location = New System.Drawing.Point(135, 214)
   Me.txtFiscalYearEnd.Name = "txtFiscalYearEnd"
   Me.txtFiscalYearEnd.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
   Me.txtFiscalYearEnd.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
   Me.txtFiscalYearEnd.Size = New System.Drawing.Size(90, 20)
   Me.txtFiscalYearEnd.TabIndex = 7
   '
   'txtFiscalYearBeg
   '
   Me.txtFiscalYearBeg.AEHelpMessage = Nothing
   Me.txtFiscalYearBeg.AEValue = New Date(2015, 2, 3, 0, 0, 0, 0)
   Me.txtFiscalYearBeg.EditValue = New Date(2015, 2, 3, 7, 59, 36, 0)
   Me.txtFiscalYearBeg.Location = New System.Drawing.Point(17, 214)
   Me.txtFiscalYearBeg.Name = "txtFiscalYearBeg"
   Me.txtFiscalYearBeg.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
   Me.txtFiscalYearBeg.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
   Me.txtFiscalYearBeg.Size = New System.Drawing.Size(90, 20)
   Me.txtFiscalYearBeg.TabIndex = 6
   '
   'lblTo
   '
   Me.lblTo.AutoSize = True
   Me.lblTo.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.lblTo.Location = New System.Drawing.Point(113, 217)
   Me.lblTo.Name = "lblTo"
   Me.lblTo.Size = New System.Drawing.Size(17, 13)
   Me.lblTo.TabIndex = 10
   Me.lblTo.Text = "to"
   Me.lblTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
   '
   'lblBusinessName
   '
   Me.lblBusinessName.AutoSize = True
   Me.lblBusinessName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.lblBusinessName.Location = New System.Drawing.Point(14, 31)
   Me.lblBusinessName.Name = "lblBusinessName"
   Me.lblBusinessName.Size = New System.Drawing.Size(89, 13)
   Me.lblBusinessName.TabIndex = 0
   Me.lblBusinessName.Text = "!!Business name:"
   Me.lblBusinessName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
   '
   'lblFiscalYear
   '
   Me.lblFiscalYear.AutoSize = True
   Me.lblFiscalYear.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.lblFiscalYear.Location = New System.Drawing.Point(14, 194)
   Me.lblFiscalYear.Name = "lblFiscalYear"
   Me.lblFiscalYear.Size = New System.Drawing.Size(70, 13)
   Me.lblFiscalYear.TabIndex = 6
   Me.lblFiscalYear.Text = "!!Fiscal year:"
   Me.lblFiscalYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
   '
   'cboProvince
   '
   Me.cboProvince.Location = New System.Drawing.Point(14, 100)
   Me.cboProvince.Name = "cboProvince"
   Me.cboProvince.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
   Me.cboProvince.Size = New System.Drawing.Size(211, 20)
   Me.cboProvince.TabIndex = 3
   '
   'lblTypeOfBusiness
   '
   Me.lblTypeOfBusiness.AutoSize = True
   Me.lblTypeOfBusiness.BackColor = System.Drawing.Color.Transparent
   Me.lblTypeOfBusiness.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.lblTypeOfBusiness.ImeMode = System.Windows.Forms.ImeMode.NoControl
   Me.lblTypeOfBusiness.Location = New System.Drawing.Point(14, 137)
   Me.lblTypeOfBusiness.Name = "lblTypeOfBusiness"
   Me.lblTypeOfBusiness.Size = New System.Drawing.Size(100, 13)
   Me.lblTypeOfBusiness.TabIndex = 4
   Me.lblTypeOfBusiness.Text = "!!Type of business:"
   Me.lblTypeOfBusiness.TextAlign = System.Drawing.ContentAlignment.BottomLeft
   '
   'cboBusType
   '
   Me.cboBusType.Location = New System.Drawing.Point(14, 154)
   Me.cboBusType.Name = "cboBusType"
   Me.cboBusType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
   Me.cboBusType.Size = New System.Drawing.Size(211, 20)
   Me.cboBusType.TabIndex = 5
   '
   'lblBusinessProvince
   '
   Me.lblBusinessProvince.AutoSize = True
   Me.lblBusinessProvince.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.lblBusinessProvince.Location = New System.Drawing.Point(14, 83)
   Me.lblBusinessProvince.Name = "lblBusinessProvince"
   Me.lblBusinessProvince.Size = New System.Drawing.Size(104, 13)
   Me.lblBusinessProvince.TabIndex = 2
   Me.lblBusinessProvince.Text = "!!Business province:"
   Me.lblBusinessProvince.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
   '
   'ctxtName
   '
   Me.ctxtName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.ctxtName.Location = New System.Drawing.Point(14, 48)
   Me.ctxtName.Name = "ctxtName"
   Me.ctxtName.Size = New System.Drawing.Size(211, 21)
   Me.ctxtName.TabIndex = 1
   Me.ctxtName.Tag = Nothing
   '
   'grpSetup
   '
   Me.grpSetup.agxText = "!!Setup"
   Me.grpSetup.Controls.Add(Me.filImport)
   Me.grpSetup.Controls.Add(Me.pnlCategories)
   Me.grpSetup.Controls.Add(Me.optStartWithNew)
   Me.grpSetup.Controls.Add(Me.optStartWithImport)
   Me.grpSetup.FlatStyle = System.Windows.Forms.FlatStyle.Flat
   Me.grpSetup.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.grpSetup.Location = New System.Drawing.Point(339, 3)
   Me.grpSetup.Name = "grpSetup"
   Me.grpSetup.Size = New System.Drawing.Size(434, 396)
   Me.grpSetup.TabIndex = 1
   Me.grpSetup.TabStop = False
   Me.grpSetup.Text = "!!Setup"
   '
   'filImport
   '
   Me.filImport.AEInError = False
   Me.filImport.AEValue = ""
   Me.filImport.EditValue = ""
   Me.filImport.Location = New System.Drawing.Point(35, 359)
   Me.filImport.Name = "filImport"
   Me.filImport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
   Me.filImport.Size = New System.Drawing.Size(385, 20)
   Me.filImport.TabIndex = 4
   '
   'pnlCategories
   '
   Me.pnlCategories.BackColor = System.Drawing.Color.Transparent
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory13)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory12)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory14)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory11)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory24)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory10)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory15)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory9)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory23)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory8)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory16)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory7)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory22)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory6)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory17)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory5)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory21)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory4)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory18)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory3)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory20)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory2)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory19)
   Me.pnlCategories.Controls.Add(Me.lnkStarterCategory1)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory1)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory24)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory16)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory13)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory4)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory6)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory22)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory10)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory15)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory3)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory19)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory7)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory12)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory2)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory8)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory20)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory9)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory5)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory11)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory23)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory18)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory17)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory14)
   Me.pnlCategories.Controls.Add(Me.chkStarterCategory21)
   Me.pnlCategories.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.pnlCategories.Location = New System.Drawing.Point(35, 53)
   Me.pnlCategories.Name = "pnlCategories"
   Me.pnlCategories.Size = New System.Drawing.Size(397, 273)
   Me.pnlCategories.TabIndex = 25
   '
   'lnkStarterCategory13
   '
   Me.lnkStarterCategory13.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory13.agxText = "AgxLinkLabel13"
   Me.lnkStarterCategory13.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory13.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory13.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory13.Location = New System.Drawing.Point(224, 6)
   Me.lnkStarterCategory13.Name = "lnkStarterCategory13"
   Me.lnkStarterCategory13.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory13.TabIndex = 47
   Me.lnkStarterCategory13.TabStop = True
   Me.lnkStarterCategory13.Text = "AgxLinkLabel13"
   Me.lnkStarterCategory13.Visible = False
   '
   'lnkStarterCategory12
   '
   Me.lnkStarterCategory12.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory12.agxText = "AgxLinkLabel12"
   Me.lnkStarterCategory12.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory12.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory12.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory12.Location = New System.Drawing.Point(20, 248)
   Me.lnkStarterCategory12.Name = "lnkStarterCategory12"
   Me.lnkStarterCategory12.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory12.TabIndex = 35
   Me.lnkStarterCategory12.TabStop = True
   Me.lnkStarterCategory12.Text = "AgxLinkLabel12"
   Me.lnkStarterCategory12.Visible = False
   '
   'lnkStarterCategory14
   '
   Me.lnkStarterCategory14.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory14.agxText = "AgxLinkLabel14"
   Me.lnkStarterCategory14.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory14.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory14.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory14.Location = New System.Drawing.Point(224, 28)
   Me.lnkStarterCategory14.Name = "lnkStarterCategory14"
   Me.lnkStarterCategory14.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory14.TabIndex = 46
   Me.lnkStarterCategory14.TabStop = True
   Me.lnkStarterCategory14.Text = "AgxLinkLabel14"
   Me.lnkStarterCategory14.Visible = False
   '
   'lnkStarterCategory11
   '
   Me.lnkStarterCategory11.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory11.agxText = "AgxLinkLabel11"
   Me.lnkStarterCategory11.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory11.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory11.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory11.Location = New System.Drawing.Point(20, 226)
   Me.lnkStarterCategory11.Name = "lnkStarterCategory11"
   Me.lnkStarterCategory11.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory11.TabIndex = 34
   Me.lnkStarterCategory11.TabStop = True
   Me.lnkStarterCategory11.Text = "AgxLinkLabel11"
   Me.lnkStarterCategory11.Visible = False
   '
   'lnkStarterCategory24
   '
   Me.lnkStarterCategory24.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory24.agxText = "AgxLinkLabel24"
   Me.lnkStarterCategory24.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory24.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory24.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory24.Location = New System.Drawing.Point(224, 248)
   Me.lnkStarterCategory24.Name = "lnkStarterCategory24"
   Me.lnkStarterCategory24.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory24.TabIndex = 36
   Me.lnkStarterCategory24.TabStop = True
   Me.lnkStarterCategory24.Text = "AgxLinkLabel24"
   Me.lnkStarterCategory24.Visible = False
   '
   'lnkStarterCategory10
   '
   Me.lnkStarterCategory10.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory10.agxText = "AgxLinkLabel10"
   Me.lnkStarterCategory10.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory10.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory10.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory10.Location = New System.Drawing.Point(20, 204)
   Me.lnkStarterCategory10.Name = "lnkStarterCategory10"
   Me.lnkStarterCategory10.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory10.TabIndex = 33
   Me.lnkStarterCategory10.TabStop = True
   Me.lnkStarterCategory10.Text = "AgxLinkLabel10"
   Me.lnkStarterCategory10.Visible = False
   '
   'lnkStarterCategory15
   '
   Me.lnkStarterCategory15.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory15.agxText = "AgxLinkLabel15"
   Me.lnkStarterCategory15.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory15.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory15.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory15.Location = New System.Drawing.Point(224, 50)
   Me.lnkStarterCategory15.Name = "lnkStarterCategory15"
   Me.lnkStarterCategory15.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory15.TabIndex = 45
   Me.lnkStarterCategory15.TabStop = True
   Me.lnkStarterCategory15.Text = "AgxLinkLabel15"
   Me.lnkStarterCategory15.Visible = False
   '
   'lnkStarterCategory9
   '
   Me.lnkStarterCategory9.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory9.agxText = "AgxLinkLabel9"
   Me.lnkStarterCategory9.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory9.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory9.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory9.Location = New System.Drawing.Point(20, 182)
   Me.lnkStarterCategory9.Name = "lnkStarterCategory9"
   Me.lnkStarterCategory9.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory9.TabIndex = 32
   Me.lnkStarterCategory9.TabStop = True
   Me.lnkStarterCategory9.Text = "AgxLinkLabel9"
   Me.lnkStarterCategory9.Visible = False
   '
   'lnkStarterCategory23
   '
   Me.lnkStarterCategory23.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory23.agxText = "AgxLinkLabel23"
   Me.lnkStarterCategory23.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory23.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory23.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory23.Location = New System.Drawing.Point(224, 226)
   Me.lnkStarterCategory23.Name = "lnkStarterCategory23"
   Me.lnkStarterCategory23.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory23.TabIndex = 37
   Me.lnkStarterCategory23.TabStop = True
   Me.lnkStarterCategory23.Text = "AgxLinkLabel23"
   Me.lnkStarterCategory23.Visible = False
   '
   'lnkStarterCategory8
   '
   Me.lnkStarterCategory8.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory8.agxText = "AgxLinkLabel8"
   Me.lnkStarterCategory8.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory8.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory8.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory8.Location = New System.Drawing.Point(20, 160)
   Me.lnkStarterCategory8.Name = "lnkStarterCategory8"
   Me.lnkStarterCategory8.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory8.TabIndex = 31
   Me.lnkStarterCategory8.TabStop = True
   Me.lnkStarterCategory8.Text = "AgxLinkLabel8"
   Me.lnkStarterCategory8.Visible = False
   '
   'lnkStarterCategory16
   '
   Me.lnkStarterCategory16.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory16.agxText = "AgxLinkLabel16"
   Me.lnkStarterCategory16.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory16.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory16.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory16.Location = New System.Drawing.Point(224, 72)
   Me.lnkStarterCategory16.Name = "lnkStarterCategory16"
   Me.lnkStarterCategory16.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory16.TabIndex = 44
   Me.lnkStarterCategory16.TabStop = True
   Me.lnkStarterCategory16.Text = "AgxLinkLabel16"
   Me.lnkStarterCategory16.Visible = False
   '
   'lnkStarterCategory7
   '
   Me.lnkStarterCategory7.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory7.agxText = "AgxLinkLabel7"
   Me.lnkStarterCategory7.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory7.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory7.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory7.Location = New System.Drawing.Point(20, 138)
   Me.lnkStarterCategory7.Name = "lnkStarterCategory7"
   Me.lnkStarterCategory7.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory7.TabIndex = 30
   Me.lnkStarterCategory7.TabStop = True
   Me.lnkStarterCategory7.Text = "AgxLinkLabel7"
   Me.lnkStarterCategory7.Visible = False
   '
   'lnkStarterCategory22
   '
   Me.lnkStarterCategory22.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory22.agxText = "AgxLinkLabel22"
   Me.lnkStarterCategory22.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory22.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory22.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory22.Location = New System.Drawing.Point(224, 204)
   Me.lnkStarterCategory22.Name = "lnkStarterCategory22"
   Me.lnkStarterCategory22.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory22.TabIndex = 38
   Me.lnkStarterCategory22.TabStop = True
   Me.lnkStarterCategory22.Text = "AgxLinkLabel22"
   Me.lnkStarterCategory22.Visible = False
   '
   'lnkStarterCategory6
   '
   Me.lnkStarterCategory6.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory6.agxText = "AgxLinkLabel6"
   Me.lnkStarterCategory6.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory6.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory6.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory6.Location = New System.Drawing.Point(20, 116)
   Me.lnkStarterCategory6.Name = "lnkStarterCategory6"
   Me.lnkStarterCategory6.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory6.TabIndex = 29
   Me.lnkStarterCategory6.TabStop = True
   Me.lnkStarterCategory6.Text = "AgxLinkLabel6"
   Me.lnkStarterCategory6.Visible = False
   '
   'lnkStarterCategory17
   '
   Me.lnkStarterCategory17.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory17.agxText = "AgxLinkLabel17"
   Me.lnkStarterCategory17.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory17.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory17.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory17.Location = New System.Drawing.Point(224, 94)
   Me.lnkStarterCategory17.Name = "lnkStarterCategory17"
   Me.lnkStarterCategory17.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory17.TabIndex = 43
   Me.lnkStarterCategory17.TabStop = True
   Me.lnkStarterCategory17.Text = "AgxLinkLabel17"
   Me.lnkStarterCategory17.Visible = False
   '
   'lnkStarterCategory5
   '
   Me.lnkStarterCategory5.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory5.agxText = "AgxLinkLabel5"
   Me.lnkStarterCategory5.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory5.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory5.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory5.Location = New System.Drawing.Point(20, 94)
   Me.lnkStarterCategory5.Name = "lnkStarterCategory5"
   Me.lnkStarterCategory5.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory5.TabIndex = 28
   Me.lnkStarterCategory5.TabStop = True
   Me.lnkStarterCategory5.Text = "AgxLinkLabel5"
   Me.lnkStarterCategory5.Visible = False
   '
   'lnkStarterCategory21
   '
   Me.lnkStarterCategory21.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory21.agxText = "AgxLinkLabel21"
   Me.lnkStarterCategory21.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory21.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory21.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory21.Location = New System.Drawing.Point(224, 182)
   Me.lnkStarterCategory21.Name = "lnkStarterCategory21"
   Me.lnkStarterCategory21.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory21.TabIndex = 39
   Me.lnkStarterCategory21.TabStop = True
   Me.lnkStarterCategory21.Text = "AgxLinkLabel21"
   Me.lnkStarterCategory21.Visible = False
   '
   'lnkStarterCategory4
   '
   Me.lnkStarterCategory4.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory4.agxText = "AgxLinkLabel4"
   Me.lnkStarterCategory4.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory4.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory4.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory4.Location = New System.Drawing.Point(20, 72)
   Me.lnkStarterCategory4.Name = "lnkStarterCategory4"
   Me.lnkStarterCategory4.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory4.TabIndex = 27
   Me.lnkStarterCategory4.TabStop = True
   Me.lnkStarterCategory4.Text = "AgxLinkLabel4"
   Me.lnkStarterCategory4.Visible = False
   '
   'lnkStarterCategory18
   '
   Me.lnkStarterCategory18.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory18.agxText = "AgxLinkLabel18"
   Me.lnkStarterCategory18.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory18.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory18.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory18.Location = New System.Drawing.Point(224, 116)
   Me.lnkStarterCategory18.Name = "lnkStarterCategory18"
   Me.lnkStarterCategory18.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory18.TabIndex = 42
   Me.lnkStarterCategory18.TabStop = True
   Me.lnkStarterCategory18.Text = "AgxLinkLabel18"
   Me.lnkStarterCategory18.Visible = False
   '
   'lnkStarterCategory3
   '
   Me.lnkStarterCategory3.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory3.agxText = "AgxLinkLabel3"
   Me.lnkStarterCategory3.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory3.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory3.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory3.Location = New System.Drawing.Point(20, 50)
   Me.lnkStarterCategory3.Name = "lnkStarterCategory3"
   Me.lnkStarterCategory3.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory3.TabIndex = 26
   Me.lnkStarterCategory3.TabStop = True
   Me.lnkStarterCategory3.Text = "AgxLinkLabel3"
   Me.lnkStarterCategory3.Visible = False
   '
   'lnkStarterCategory20
   '
   Me.lnkStarterCategory20.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory20.agxText = "AgxLinkLabel20"
   Me.lnkStarterCategory20.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory20.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory20.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory20.Location = New System.Drawing.Point(224, 160)
   Me.lnkStarterCategory20.Name = "lnkStarterCategory20"
   Me.lnkStarterCategory20.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory20.TabIndex = 40
   Me.lnkStarterCategory20.TabStop = True
   Me.lnkStarterCategory20.Text = "AgxLinkLabel20"
   Me.lnkStarterCategory20.Visible = False
   '
   'lnkStarterCategory2
   '
   Me.lnkStarterCategory2.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory2.agxText = "AgxLinkLabel2"
   Me.lnkStarterCategory2.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory2.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory2.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory2.Location = New System.Drawing.Point(20, 28)
   Me.lnkStarterCategory2.Name = "lnkStarterCategory2"
   Me.lnkStarterCategory2.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory2.TabIndex = 25
   Me.lnkStarterCategory2.TabStop = True
   Me.lnkStarterCategory2.Text = "AgxLinkLabel2"
   Me.lnkStarterCategory2.Visible = False
   '
   'lnkStarterCategory19
   '
   Me.lnkStarterCategory19.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory19.agxText = "AgxLinkLabel19"
   Me.lnkStarterCategory19.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory19.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory19.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory19.Location = New System.Drawing.Point(224, 138)
   Me.lnkStarterCategory19.Name = "lnkStarterCategory19"
   Me.lnkStarterCategory19.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory19.TabIndex = 41
   Me.lnkStarterCategory19.TabStop = True
   Me.lnkStarterCategory19.Text = "AgxLinkLabel19"
   Me.lnkStarterCategory19.Visible = False
   '
   'lnkStarterCategory1
   '
   Me.lnkStarterCategory1.agxForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory1.agxText = "AgxLinkLabel1"
   Me.lnkStarterCategory1.BackColor = System.Drawing.Color.Transparent
   Me.lnkStarterCategory1.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lnkStarterCategory1.ForeColor = System.Drawing.SystemColors.ControlText
   Me.lnkStarterCategory1.Location = New System.Drawing.Point(20, 6)
   Me.lnkStarterCategory1.Name = "lnkStarterCategory1"
   Me.lnkStarterCategory1.Size = New System.Drawing.Size(169, 18)
   Me.lnkStarterCategory1.TabIndex = 24
   Me.lnkStarterCategory1.TabStop = True
   Me.lnkStarterCategory1.Text = "AgxLinkLabel1"
   Me.lnkStarterCategory1.Visible = False
   '
   'chkStarterCategory1
   '
   Me.chkStarterCategory1.EnterMoveNextControl = True
   Me.chkStarterCategory1.Location = New System.Drawing.Point(3, 3)
   Me.chkStarterCategory1.Name = "chkStarterCategory1"
   Me.chkStarterCategory1.Properties.AllowFocused = False
   Me.chkStarterCategory1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory1.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory1.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory1.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory1.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory1.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory1.Properties.AutoWidth = True
   Me.chkStarterCategory1.Properties.Caption = "Agx"
   Me.chkStarterCategory1.Properties.FullFocusRect = True
   Me.chkStarterCategory1.Size = New System.Drawing.Size(41, 19)
   Me.chkStarterCategory1.TabIndex = 0
   '
   'chkStarterCategory24
   '
   Me.chkStarterCategory24.EnterMoveNextControl = True
   Me.chkStarterCategory24.Location = New System.Drawing.Point(207, 245)
   Me.chkStarterCategory24.Name = "chkStarterCategory24"
   Me.chkStarterCategory24.Properties.AllowFocused = False
   Me.chkStarterCategory24.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory24.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory24.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory24.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory24.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory24.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory24.Properties.AutoWidth = True
   Me.chkStarterCategory24.Properties.FullFocusRect = True
   Me.chkStarterCategory24.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory24.TabIndex = 23
   '
   'chkStarterCategory16
   '
   Me.chkStarterCategory16.EnterMoveNextControl = True
   Me.chkStarterCategory16.Location = New System.Drawing.Point(207, 69)
   Me.chkStarterCategory16.Name = "chkStarterCategory16"
   Me.chkStarterCategory16.Properties.AllowFocused = False
   Me.chkStarterCategory16.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory16.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory16.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory16.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory16.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory16.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory16.Properties.AutoWidth = True
   Me.chkStarterCategory16.Properties.FullFocusRect = True
   Me.chkStarterCategory16.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory16.TabIndex = 15
   '
   'chkStarterCategory13
   '
   Me.chkStarterCategory13.EnterMoveNextControl = True
   Me.chkStarterCategory13.Location = New System.Drawing.Point(207, 3)
   Me.chkStarterCategory13.Name = "chkStarterCategory13"
   Me.chkStarterCategory13.Properties.AllowFocused = False
   Me.chkStarterCategory13.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory13.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory13.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory13.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory13.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory13.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory13.Properties.AutoWidth = True
   Me.chkStarterCategory13.Properties.FullFocusRect = True
   Me.chkStarterCategory13.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory13.TabIndex = 12
   '
   'chkStarterCategory4
   '
   Me.chkStarterCategory4.EnterMoveNextControl = True
   Me.chkStarterCategory4.Location = New System.Drawing.Point(3, 69)
   Me.chkStarterCategory4.Name = "chkStarterCategory4"
   Me.chkStarterCategory4.Properties.AllowFocused = False
   Me.chkStarterCategory4.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory4.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory4.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory4.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory4.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory4.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory4.Properties.AutoWidth = True
   Me.chkStarterCategory4.Properties.FullFocusRect = True
   Me.chkStarterCategory4.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory4.TabIndex = 3
   '
   'chkStarterCategory6
   '
   Me.chkStarterCategory6.EnterMoveNextControl = True
   Me.chkStarterCategory6.Location = New System.Drawing.Point(3, 113)
   Me.chkStarterCategory6.Name = "chkStarterCategory6"
   Me.chkStarterCategory6.Properties.AllowFocused = False
   Me.chkStarterCategory6.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory6.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory6.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory6.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory6.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory6.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory6.Properties.AutoWidth = True
   Me.chkStarterCategory6.Properties.FullFocusRect = True
   Me.chkStarterCategory6.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory6.TabIndex = 5
   '
   'chkStarterCategory22
   '
   Me.chkStarterCategory22.EnterMoveNextControl = True
   Me.chkStarterCategory22.Location = New System.Drawing.Point(207, 201)
   Me.chkStarterCategory22.Name = "chkStarterCategory22"
   Me.chkStarterCategory22.Properties.AllowFocused = False
   Me.chkStarterCategory22.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory22.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory22.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory22.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory22.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory22.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory22.Properties.AutoWidth = True
   Me.chkStarterCategory22.Properties.FullFocusRect = True
   Me.chkStarterCategory22.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory22.TabIndex = 21
   '
   'chkStarterCategory10
   '
   Me.chkStarterCategory10.EnterMoveNextControl = True
   Me.chkStarterCategory10.Location = New System.Drawing.Point(3, 201)
   Me.chkStarterCategory10.Name = "chkStarterCategory10"
   Me.chkStarterCategory10.Properties.AllowFocused = False
   Me.chkStarterCategory10.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory10.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory10.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory10.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory10.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory10.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory10.Properties.AutoWidth = True
   Me.chkStarterCategory10.Properties.FullFocusRect = True
   Me.chkStarterCategory10.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory10.TabIndex = 9
   '
   'chkStarterCategory15
   '
   Me.chkStarterCategory15.EnterMoveNextControl = True
   Me.chkStarterCategory15.Location = New System.Drawing.Point(207, 47)
   Me.chkStarterCategory15.Name = "chkStarterCategory15"
   Me.chkStarterCategory15.Properties.AllowFocused = False
   Me.chkStarterCategory15.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory15.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory15.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory15.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory15.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory15.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory15.Properties.AutoWidth = True
   Me.chkStarterCategory15.Properties.FullFocusRect = True
   Me.chkStarterCategory15.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory15.TabIndex = 14
   '
   'chkStarterCategory3
   '
   Me.chkStarterCategory3.EnterMoveNextControl = True
   Me.chkStarterCategory3.Location = New System.Drawing.Point(3, 47)
   Me.chkStarterCategory3.Name = "chkStarterCategory3"
   Me.chkStarterCategory3.Properties.AllowFocused = False
   Me.chkStarterCategory3.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory3.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory3.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory3.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory3.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory3.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory3.Properties.AutoWidth = True
   Me.chkStarterCategory3.Properties.FullFocusRect = True
   Me.chkStarterCategory3.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory3.TabIndex = 2
   '
   'chkStarterCategory19
   '
   Me.chkStarterCategory19.EnterMoveNextControl = True
   Me.chkStarterCategory19.Location = New System.Drawing.Point(207, 135)
   Me.chkStarterCategory19.Name = "chkStarterCategory19"
   Me.chkStarterCategory19.Properties.AllowFocused = False
   Me.chkStarterCategory19.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory19.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory19.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory19.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory19.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory19.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory19.Properties.AutoWidth = True
   Me.chkStarterCategory19.Properties.FullFocusRect = True
   Me.chkStarterCategory19.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory19.TabIndex = 18
   '
   'chkStarterCategory7
   '
   Me.chkStarterCategory7.EnterMoveNextControl = True
   Me.chkStarterCategory7.Location = New System.Drawing.Point(3, 135)
   Me.chkStarterCategory7.Name = "chkStarterCategory7"
   Me.chkStarterCategory7.Properties.AllowFocused = False
   Me.chkStarterCategory7.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory7.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory7.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory7.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory7.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory7.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory7.Properties.AutoWidth = True
   Me.chkStarterCategory7.Properties.FullFocusRect = True
   Me.chkStarterCategory7.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory7.TabIndex = 6
   '
   'chkStarterCategory12
   '
   Me.chkStarterCategory12.EnterMoveNextControl = True
   Me.chkStarterCategory12.Location = New System.Drawing.Point(3, 245)
   Me.chkStarterCategory12.Name = "chkStarterCategory12"
   Me.chkStarterCategory12.Properties.AllowFocused = False
   Me.chkStarterCategory12.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory12.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory12.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory12.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory12.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory12.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory12.Properties.AutoWidth = True
   Me.chkStarterCategory12.Properties.FullFocusRect = True
   Me.chkStarterCategory12.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory12.TabIndex = 11
   '
   'chkStarterCategory2
   '
   Me.chkStarterCategory2.EnterMoveNextControl = True
   Me.chkStarterCategory2.Location = New System.Drawing.Point(3, 25)
   Me.chkStarterCategory2.Name = "chkStarterCategory2"
   Me.chkStarterCategory2.Properties.AllowFocused = False
   Me.chkStarterCategory2.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory2.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory2.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory2.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory2.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory2.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory2.Properties.AutoWidth = True
   Me.chkStarterCategory2.Properties.FullFocusRect = True
   Me.chkStarterCategory2.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory2.TabIndex = 1
   '
   'chkStarterCategory8
   '
   Me.chkStarterCategory8.EnterMoveNextControl = True
   Me.chkStarterCategory8.Location = New System.Drawing.Point(3, 157)
   Me.chkStarterCategory8.Name = "chkStarterCategory8"
   Me.chkStarterCategory8.Properties.AllowFocused = False
   Me.chkStarterCategory8.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory8.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory8.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory8.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory8.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory8.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory8.Properties.AutoWidth = True
   Me.chkStarterCategory8.Properties.FullFocusRect = True
   Me.chkStarterCategory8.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory8.TabIndex = 7
   '
   'chkStarterCategory20
   '
   Me.chkStarterCategory20.EnterMoveNextControl = True
   Me.chkStarterCategory20.Location = New System.Drawing.Point(207, 157)
   Me.chkStarterCategory20.Name = "chkStarterCategory20"
   Me.chkStarterCategory20.Properties.AllowFocused = False
   Me.chkStarterCategory20.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory20.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory20.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory20.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory20.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory20.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory20.Properties.AutoWidth = True
   Me.chkStarterCategory20.Properties.FullFocusRect = True
   Me.chkStarterCategory20.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory20.TabIndex = 19
   '
   'chkStarterCategory9
   '
   Me.chkStarterCategory9.EnterMoveNextControl = True
   Me.chkStarterCategory9.Location = New System.Drawing.Point(3, 179)
   Me.chkStarterCategory9.Name = "chkStarterCategory9"
   Me.chkStarterCategory9.Properties.AllowFocused = False
   Me.chkStarterCategory9.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory9.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory9.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory9.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory9.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory9.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory9.Properties.AutoWidth = True
   Me.chkStarterCategory9.Properties.FullFocusRect = True
   Me.chkStarterCategory9.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory9.TabIndex = 8
   '
   'chkStarterCategory5
   '
   Me.chkStarterCategory5.EnterMoveNextControl = True
   Me.chkStarterCategory5.Location = New System.Drawing.Point(3, 91)
   Me.chkStarterCategory5.Name = "chkStarterCategory5"
   Me.chkStarterCategory5.Properties.AllowFocused = False
   Me.chkStarterCategory5.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory5.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory5.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory5.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory5.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory5.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory5.Properties.AutoWidth = True
   Me.chkStarterCategory5.Properties.FullFocusRect = True
   Me.chkStarterCategory5.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory5.TabIndex = 4
   '
   'chkStarterCategory11
   '
   Me.chkStarterCategory11.EnterMoveNextControl = True
   Me.chkStarterCategory11.Location = New System.Drawing.Point(3, 223)
   Me.chkStarterCategory11.Name = "chkStarterCategory11"
   Me.chkStarterCategory11.Properties.AllowFocused = False
   Me.chkStarterCategory11.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory11.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory11.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory11.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory11.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory11.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory11.Properties.AutoWidth = True
   Me.chkStarterCategory11.Properties.FullFocusRect = True
   Me.chkStarterCategory11.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory11.TabIndex = 10
   '
   'chkStarterCategory23
   '
   Me.chkStarterCategory23.EnterMoveNextControl = True
   Me.chkStarterCategory23.Location = New System.Drawing.Point(207, 223)
   Me.chkStarterCategory23.Name = "chkStarterCategory23"
   Me.chkStarterCategory23.Properties.AllowFocused = False
   Me.chkStarterCategory23.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory23.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory23.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory23.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory23.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory23.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory23.Properties.AutoWidth = True
   Me.chkStarterCategory23.Properties.FullFocusRect = True
   Me.chkStarterCategory23.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory23.TabIndex = 22
   '
   'chkStarterCategory18
   '
   Me.chkStarterCategory18.EnterMoveNextControl = True
   Me.chkStarterCategory18.Location = New System.Drawing.Point(207, 113)
   Me.chkStarterCategory18.Name = "chkStarterCategory18"
   Me.chkStarterCategory18.Properties.AllowFocused = False
   Me.chkStarterCategory18.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory18.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory18.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory18.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory18.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory18.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory18.Properties.AutoWidth = True
   Me.chkStarterCategory18.Properties.FullFocusRect = True
   Me.chkStarterCategory18.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory18.TabIndex = 17
   '
   'chkStarterCategory17
   '
   Me.chkStarterCategory17.EnterMoveNextControl = True
   Me.chkStarterCategory17.Location = New System.Drawing.Point(207, 91)
   Me.chkStarterCategory17.Name = "chkStarterCategory17"
   Me.chkStarterCategory17.Properties.AllowFocused = False
   Me.chkStarterCategory17.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory17.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory17.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory17.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory17.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory17.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory17.Properties.AutoWidth = True
   Me.chkStarterCategory17.Properties.FullFocusRect = True
   Me.chkStarterCategory17.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory17.TabIndex = 16
   '
   'chkStarterCategory14
   '
   Me.chkStarterCategory14.EnterMoveNextControl = True
   Me.chkStarterCategory14.Location = New System.Drawing.Point(207, 25)
   Me.chkStarterCategory14.Name = "chkStarterCategory14"
   Me.chkStarterCategory14.Properties.AllowFocused = False
   Me.chkStarterCategory14.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory14.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory14.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory14.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory14.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory14.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory14.Properties.AutoWidth = True
   Me.chkStarterCategory14.Properties.FullFocusRect = True
   Me.chkStarterCategory14.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory14.TabIndex = 13
   '
   'chkStarterCategory21
   '
   Me.chkStarterCategory21.EnterMoveNextControl = True
   Me.chkStarterCategory21.Location = New System.Drawing.Point(207, 179)
   Me.chkStarterCategory21.Name = "chkStarterCategory21"
   Me.chkStarterCategory21.Properties.AllowFocused = False
   Me.chkStarterCategory21.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.chkStarterCategory21.Properties.Appearance.ForeColor = System.Drawing.Color.Black
   Me.chkStarterCategory21.Properties.Appearance.Options.UseFont = True
   Me.chkStarterCategory21.Properties.Appearance.Options.UseForeColor = True
   Me.chkStarterCategory21.Properties.Appearance.Options.UseTextOptions = True
   Me.chkStarterCategory21.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
   Me.chkStarterCategory21.Properties.AutoWidth = True
   Me.chkStarterCategory21.Properties.FullFocusRect = True
   Me.chkStarterCategory21.Size = New System.Drawing.Size(69, 19)
   Me.chkStarterCategory21.TabIndex = 20
   '
   'optStartWithNew
   '
   Me.optStartWithNew.AutoSize = True
   Me.optStartWithNew.Checked = True
   Me.optStartWithNew.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.optStartWithNew.Location = New System.Drawing.Point(19, 29)
   Me.optStartWithNew.Name = "optStartWithNew"
   Me.optStartWithNew.Size = New System.Drawing.Size(205, 17)
   Me.optStartWithNew.TabIndex = 0
   Me.optStartWithNew.TabStop = True
   Me.optStartWithNew.Text = "!!Setup based on business categories"
   Me.optStartWithNew.UseVisualStyleBackColor = True
   '
   'optStartWithImport
   '
   Me.optStartWithImport.AutoSize = True
   Me.optStartWithImport.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.optStartWithImport.Location = New System.Drawing.Point(19, 333)
   Me.optStartWithImport.Name = "optStartWithImport"
   Me.optStartWithImport.Size = New System.Drawing.Size(274, 17)
   Me.optStartWithImport.TabIndex = 2
   Me.optStartWithImport.Text = "!!Setup from an existing AgExpert Analyst data file."
   Me.optStartWithImport.UseVisualStyleBackColor = True
   '
   'pnlCustomFeatures
   '
   Me.pnlCustomFeatures.BackColor = System.Drawing.Color.WhiteSmoke
   Me.pnlCustomFeatures.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.pnlCustomFeatures.Location = New System.Drawing.Point(0, 0)
   Me.pnlCustomFeatures.Name = "pnlCustomFeatures"
   Me.pnlCustomFeatures.Size = New System.Drawing.Size(775, 410)
   Me.pnlCustomFeatures.TabIndex = 106
   '
   'pnlFeatureSet
   '
   Me.pnlFeatureSet.BackColor = System.Drawing.Color.WhiteSmoke
   Me.pnlFeatureSet.Controls.Add(Me.lblCustomDescription)
   Me.pnlFeatureSet.Controls.Add(Me.lblAllDescription)
   Me.pnlFeatureSet.Controls.Add(Me.lblBasicDescription)
   Me.pnlFeatureSet.Controls.Add(Me.lblFeatureHeader)
   Me.pnlFeatureSet.Controls.Add(Me.optAllFeatures)
   Me.pnlFeatureSet.Controls.Add(Me.optBasic)
   Me.pnlFeatureSet.Controls.Add(Me.optCustom)
   Me.pnlFeatureSet.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.pnlFeatureSet.Location = New System.Drawing.Point(0, 0)
   Me.pnlFeatureSet.Name = "pnlFeatureSet"
   Me.pnlFeatureSet.Size = New System.Drawing.Size(773, 410)
   Me.pnlFeatureSet.TabIndex = 2
   '
   'lblCustomDescription
   '
   Me.lblCustomDescription.agxText = "You can choose individual optional features to display.  Recommended for experien" & _
       "ced users."
   Me.lblCustomDescription.BackColor = System.Drawing.Color.Transparent
   Me.lblCustomDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lblCustomDescription.Location = New System.Drawing.Point(94, 293)
   Me.lblCustomDescription.Name = "lblCustomDescription"
   Me.lblCustomDescription.Size = New System.Drawing.Size(665, 29)
   Me.lblCustomDescription.TabIndex = 107
   Me.lblCustomDescription.Text = "You can choose individual optional features to display.  Recommended for experien" & _
       "ced users."
   '
   'lblAllDescription
   '
   Me.lblAllDescription.agxText = "- One" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Two" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Three"
   Me.lblAllDescription.BackColor = System.Drawing.Color.Transparent
   Me.lblAllDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lblAllDescription.Location = New System.Drawing.Point(94, 208)
   Me.lblAllDescription.Name = "lblAllDescription"
   Me.lblAllDescription.Size = New System.Drawing.Size(665, 45)
   Me.lblAllDescription.TabIndex = 106
   Me.lblAllDescription.Text = "- One" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Two" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Three"
   '
   'lblBasicDescription
   '
   Me.lblBasicDescription.agxText = "- One" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Two" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Three"
   Me.lblBasicDescription.BackColor = System.Drawing.Color.Transparent
   Me.lblBasicDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lblBasicDescription.Location = New System.Drawing.Point(94, 120)
   Me.lblBasicDescription.Name = "lblBasicDescription"
   Me.lblBasicDescription.Size = New System.Drawing.Size(665, 46)
   Me.lblBasicDescription.TabIndex = 105
   Me.lblBasicDescription.Text = "- One" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Two" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "- Three"
   '
   'lblFeatureHeader
   '
   Me.lblFeatureHeader.agxText = resources.GetString("lblFeatureHeader.agxText")
   Me.lblFeatureHeader.BackColor = System.Drawing.Color.Transparent
   Me.lblFeatureHeader.Font = New System.Drawing.Font("Tahoma", 8.0!)
   Me.lblFeatureHeader.Location = New System.Drawing.Point(8, 11)
   Me.lblFeatureHeader.Name = "lblFeatureHeader"
   Me.lblFeatureHeader.Size = New System.Drawing.Size(760, 42)
   Me.lblFeatureHeader.TabIndex = 104
   Me.lblFeatureHeader.Text = resources.GetString("lblFeatureHeader.Text")
   '
   'optAllFeatures
   '
   Me.optAllFeatures.Location = New System.Drawing.Point(72, 176)
   Me.optAllFeatures.Name = "optAllFeatures"
   Me.optAllFeatures.Size = New System.Drawing.Size(685, 32)
   Me.optAllFeatures.TabIndex = 103
   Me.optAllFeatures.Text = "All"
   Me.optAllFeatures.UseVisualStyleBackColor = True
   '
   'optBasic
   '
   Me.optBasic.Checked = True
   Me.optBasic.Location = New System.Drawing.Point(72, 90)
   Me.optBasic.Name = "optBasic"
   Me.optBasic.Size = New System.Drawing.Size(685, 32)
   Me.optBasic.TabIndex = 0
   Me.optBasic.TabStop = True
   Me.optBasic.Text = "Basic"
   Me.optBasic.UseVisualStyleBackColor = True
   '
   'optCustom
   '
   Me.optCustom.Location = New System.Drawing.Point(72, 263)
   Me.optCustom.Name = "optCustom"
   Me.optCustom.Size = New System.Drawing.Size(685, 32)
   Me.optCustom.TabIndex = 1
   Me.optCustom.Text = "Custom"
   Me.optCustom.UseVisualStyleBackColor = True
   '
   'frmNewDatabase
   '
   Me.AEDialog = True
   Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
   Me.BackColor = System.Drawing.Color.WhiteSmoke
   Me.CancelButton = Me.btnCancel
   Me.ClientSize = New System.Drawing.Size(781, 449)
   Me.Controls.Add(Me.btnBack)
   Me.Controls.Add(Me.btnSetupChecklist)
   Me.Controls.Add(Me.btnNext)
   Me.Controls.Add(Me.btnOk)
   Me.Controls.Add(Me.btnCancel)
   Me.Controls.Add(Me.pnlMain)
   Me.Controls.Add(Me.pnlCustomFeatures)
   Me.Controls.Add(Me.pnlFeatureSet)
   Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
   Me.HelpButton = True
   Me.KeyPreview = True
   Me.Name = "frmNewDatabase"
   Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Show
   Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
   Me.Text = "New Data File Wizard"
   Me.pnlMain.ResumeLayout(False)
   Me.grpGeneral.ResumeLayout(False)
   Me.grpGeneral.PerformLayout()
   CType(Me.txtFiscalYearEnd.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.txtFiscalYearEnd.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.txtFiscalYearBeg.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.txtFiscalYearBeg.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.cboProvince.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.cboBusType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).EndInit()
   Me.grpSetup.ResumeLayout(False)
   Me.grpSetup.PerformLayout()
   CType(Me.filImport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   Me.pnlCategories.ResumeLayout(False)
   CType(Me.chkStarterCategory1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory24.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory16.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory13.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory22.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory10.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory15.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory19.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory7.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory12.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory8.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory20.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory9.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory11.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory23.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory18.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory17.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory14.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   CType(Me.chkStarterCategory21.Properties, System.ComponentModel.ISupportInitialize).EndInit()
   Me.pnlFeatureSet.ResumeLayout(False)
   Me.ResumeLayout(False)

End Sub
End Class
