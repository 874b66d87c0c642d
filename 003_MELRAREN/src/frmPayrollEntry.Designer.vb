<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayrollEntry
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnRemit As GARDENIA.AEButton
    Friend WithEvents btnCreate As GARDENIA.AEButton
    Friend WithEvents btnCreateCancel As GARDENIA.AEButton
    Friend WithEvents btnRecord As GARDENIA.AEButton
    Friend WithEvents btnRecordCancel As GARDENIA.AEButton
    Friend WithEvents btnEdit As GARDENIA.AEButton
    Friend WithEvents btnDelete As GARDENIA.AEButton
    Friend WithEvents lblEmployees As agxSectionHeaderLabel
    Friend WithEvents flxEmployees As agxFlexGrid
    Friend WithEvents pnlEmployees As System.Windows.Forms.Panel
    Friend WithEvents btnEmployeesAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents AgxPanel1 As System.Windows.Forms.Panel
    Friend WithEvents lblCheques As agxSectionHeaderLabel
    Friend WithEvents btnChequesAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents flxCheques As agxFlexGrid
    Friend WithEvents cboPayCycle As GARDENIA.AEDropDownString
    Friend WithEvents txtAuditNumber As System.Windows.Forms.TextBox
    Friend WithEvents tbpRecord As System.Windows.Forms.TabPage
    Friend WithEvents tabMain As System.Windows.Forms.TabControl
    Friend WithEvents optCreManual As System.Windows.Forms.RadioButton
    Friend WithEvents optCreAuto As System.Windows.Forms.RadioButton
    Friend WithEvents grpProcessMode As System.Windows.Forms.GroupBox
    Friend WithEvents optCreRegular As System.Windows.Forms.RadioButton
    Friend WithEvents optCreAdvance As System.Windows.Forms.RadioButton
    Friend WithEvents optCreVacation As System.Windows.Forms.RadioButton
    Friend WithEvents grpChequeType As System.Windows.Forms.GroupBox
    Friend WithEvents lblPaychequeDate As System.Windows.Forms.Label
    Friend WithEvents lblPayPeriod As System.Windows.Forms.Label
    Friend WithEvents lblPayCycle As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents tbpCreate As System.Windows.Forms.TabPage

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPayrollEntry))
        Me.tabMain = New System.Windows.Forms.TabControl()
        Me.tbpCreate = New System.Windows.Forms.TabPage()
        Me.pnlEmployees = New System.Windows.Forms.Panel()
        Me.btnEmployeesAll = New GARDENIA.AEButtonWithIconAndText()
        Me.flxEmployees = New agxFlexGrid()
        Me.lblEmployees = New agxSectionHeaderLabel()
        Me.btnCreate = New GARDENIA.AEButton()
        Me.btnCreateCancel = New GARDENIA.AEButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.bizBankAccount = New AEPickerLookupAccount()
        Me.txtPayChequeDate = New GARDENIA.AEDateEdit()
        Me.lblBankAccount = New System.Windows.Forms.Label()
        Me.txtPayPeriodDate = New GARDENIA.AEDateEdit()
        Me.cboPayCycle = New GARDENIA.AEDropDownString()
        Me.lblPaychequeDate = New System.Windows.Forms.Label()
        Me.lblPayPeriod = New System.Windows.Forms.Label()
        Me.lblPayCycle = New System.Windows.Forms.Label()
        Me.grpChequeType = New System.Windows.Forms.GroupBox()
        Me.optCreVacation = New System.Windows.Forms.RadioButton()
        Me.optCreAdvance = New System.Windows.Forms.RadioButton()
        Me.optCreRegular = New System.Windows.Forms.RadioButton()
        Me.grpProcessMode = New System.Windows.Forms.GroupBox()
        Me.optCreAuto = New System.Windows.Forms.RadioButton()
        Me.optCreManual = New System.Windows.Forms.RadioButton()
        Me.tbpRecord = New System.Windows.Forms.TabPage()
        Me.btnPrint = New GARDENIA.AEButton()
        Me.AgxPanel1 = New System.Windows.Forms.Panel()
        Me.flxCheques = New agxFlexGrid()
        Me.btnChequesAll = New GARDENIA.AEButtonWithIconAndText()
        Me.lblCheques = New agxSectionHeaderLabel()
        Me.btnRemit = New GARDENIA.AEButton()
        Me.btnEdit = New GARDENIA.AEButton()
        Me.btnDelete = New GARDENIA.AEButton()
        Me.btnRecord = New GARDENIA.AEButton()
        Me.btnRecordCancel = New GARDENIA.AEButton()
        Me.txtAuditNumber = New System.Windows.Forms.TextBox()
        Me.tabMain.SuspendLayout()
        Me.tbpCreate.SuspendLayout()
        Me.pnlEmployees.SuspendLayout()
        CType(Me.flxEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayChequeDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayChequeDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayPeriodDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayPeriodDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboPayCycle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpChequeType.SuspendLayout()
        Me.grpProcessMode.SuspendLayout()
        Me.tbpRecord.SuspendLayout()
        Me.AgxPanel1.SuspendLayout()
        CType(Me.flxCheques, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'tabMain
        '
        Me.tabMain.Controls.Add(Me.tbpCreate)
        Me.tabMain.Controls.Add(Me.tbpRecord)
        Me.tabMain.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tabMain.ItemSize = New System.Drawing.Size(90, 18)
        Me.tabMain.Location = New System.Drawing.Point(5, 5)
        Me.tabMain.Name = "tabMain"
        Me.tabMain.SelectedIndex = 0
        Me.tabMain.Size = New System.Drawing.Size(606, 479)
        Me.tabMain.TabIndex = 0
        '
        'tbpCreate
        '
        Me.tbpCreate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpCreate.Controls.Add(Me.pnlEmployees)
        Me.tbpCreate.Controls.Add(Me.btnCreate)
        Me.tbpCreate.Controls.Add(Me.btnCreateCancel)
        Me.tbpCreate.Controls.Add(Me.GroupBox3)
        Me.tbpCreate.Controls.Add(Me.grpChequeType)
        Me.tbpCreate.Controls.Add(Me.grpProcessMode)
        Me.tbpCreate.Location = New System.Drawing.Point(4, 22)
        Me.tbpCreate.Name = "tbpCreate"
        Me.tbpCreate.Size = New System.Drawing.Size(598, 453)
        Me.tbpCreate.TabIndex = 0
        Me.tbpCreate.Tag = "Create"
        Me.tbpCreate.Text = "Create"
        '
        'pnlEmployees
        '
        Me.pnlEmployees.BackColor = System.Drawing.Color.Transparent
        Me.pnlEmployees.Controls.Add(Me.btnEmployeesAll)
        Me.pnlEmployees.Controls.Add(Me.flxEmployees)
        Me.pnlEmployees.Controls.Add(Me.lblEmployees)
        Me.pnlEmployees.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.pnlEmployees.Location = New System.Drawing.Point(9, 237)
        Me.pnlEmployees.Name = "pnlEmployees"
        Me.pnlEmployees.Size = New System.Drawing.Size(578, 172)
        Me.pnlEmployees.TabIndex = 9
        '
        'btnEmployeesAll
        '
        Me.btnEmployeesAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEmployeesAll.Appearance.Options.UseForeColor = True
        Me.btnEmployeesAll.Image = My.Resources.Resources.imgCheck
        Me.btnEmployeesAll.Location = New System.Drawing.Point(2, 2)
        Me.btnEmployeesAll.Name = "btnEmployeesAll"
        Me.btnEmployeesAll.Size = New System.Drawing.Size(53, 21)
        Me.btnEmployeesAll.TabIndex = 0
        Me.btnEmployeesAll.Text = "All"
        '
        'flxEmployees
        '
        Me.flxEmployees.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxEmployees.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxEmployees.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxEmployees.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.flxEmployees.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxEmployees.Location = New System.Drawing.Point(0, 25)
        Me.flxEmployees.Name = "flxEmployees"
        Me.flxEmployees.Rows.DefaultSize = 19
        Me.flxEmployees.Size = New System.Drawing.Size(578, 147)
        Me.flxEmployees.StyleInfo = resources.GetString("flxEmployees.StyleInfo")
        Me.flxEmployees.TabIndex = 1
        '
        'lblEmployees
        '
        Me.lblEmployees.agxText = "!!Active employees with the selected pay cycle"
        Me.lblEmployees.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblEmployees.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblEmployees.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblEmployees.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmployees.Location = New System.Drawing.Point(0, 0)
        Me.lblEmployees.Name = "lblEmployees"
        Me.lblEmployees.Size = New System.Drawing.Size(578, 25)
        Me.lblEmployees.TabIndex = 1
        Me.lblEmployees.Text = "!!Active employees with the selected pay cycle"
        Me.lblEmployees.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnCreate
        '
        Me.btnCreate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCreate.Appearance.Options.UseForeColor = True
        Me.btnCreate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCreate.Location = New System.Drawing.Point(351, 423)
        Me.btnCreate.Name = "btnCreate"
        Me.btnCreate.Size = New System.Drawing.Size(156, 23)
        Me.btnCreate.TabIndex = 3
        Me.btnCreate.Text = "C&reate Paycheques"
        '
        'btnCreateCancel
        '
        Me.btnCreateCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCreateCancel.Appearance.Options.UseForeColor = True
        Me.btnCreateCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCreateCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCreateCancel.Location = New System.Drawing.Point(513, 423)
        Me.btnCreateCancel.Name = "btnCreateCancel"
        Me.btnCreateCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCreateCancel.TabIndex = 4
        Me.btnCreateCancel.Text = "&Cancel"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.bizBankAccount)
        Me.GroupBox3.Controls.Add(Me.txtPayChequeDate)
        Me.GroupBox3.Controls.Add(Me.lblBankAccount)
        Me.GroupBox3.Controls.Add(Me.txtPayPeriodDate)
        Me.GroupBox3.Controls.Add(Me.cboPayCycle)
        Me.GroupBox3.Controls.Add(Me.lblPaychequeDate)
        Me.GroupBox3.Controls.Add(Me.lblPayPeriod)
        Me.GroupBox3.Controls.Add(Me.lblPayCycle)
        Me.GroupBox3.Location = New System.Drawing.Point(9, 110)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(578, 119)
        Me.GroupBox3.TabIndex = 2
        Me.GroupBox3.TabStop = False
        '
        'bizBankAccount
        '
        Me.bizBankAccount.AEValue = ""
        Me.bizBankAccount.Location = New System.Drawing.Point(12, 35)
        Me.bizBankAccount.Name = "bizBankAccount"
        Me.bizBankAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizBankAccount.Size = New System.Drawing.Size(337, 20)
        Me.bizBankAccount.TabIndex = 0
        '
        'txtPayChequeDate
        '
        Me.txtPayChequeDate.AEHelpMessage = Nothing
        Me.txtPayChequeDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtPayChequeDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtPayChequeDate.Location = New System.Drawing.Point(305, 86)
        Me.txtPayChequeDate.Name = "txtPayChequeDate"
        Me.txtPayChequeDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPayChequeDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPayChequeDate.Size = New System.Drawing.Size(100, 20)
        Me.txtPayChequeDate.TabIndex = 3
        '
        'lblBankAccount
        '
        Me.lblBankAccount.BackColor = System.Drawing.Color.Transparent
        Me.lblBankAccount.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblBankAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBankAccount.Location = New System.Drawing.Point(9, 14)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(275, 18)
        Me.lblBankAccount.TabIndex = 5011
        Me.lblBankAccount.Text = "!!Bank account:!!"
        Me.lblBankAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtPayPeriodDate
        '
        Me.txtPayPeriodDate.AEHelpMessage = Nothing
        Me.txtPayPeriodDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtPayPeriodDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtPayPeriodDate.Location = New System.Drawing.Point(188, 86)
        Me.txtPayPeriodDate.Name = "txtPayPeriodDate"
        Me.txtPayPeriodDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPayPeriodDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtPayPeriodDate.Size = New System.Drawing.Size(100, 20)
        Me.txtPayPeriodDate.TabIndex = 2
        '
        'cboPayCycle
        '
        Me.cboPayCycle.Location = New System.Drawing.Point(12, 86)
        Me.cboPayCycle.Name = "cboPayCycle"
        Me.cboPayCycle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboPayCycle.Size = New System.Drawing.Size(160, 20)
        Me.cboPayCycle.TabIndex = 1
        '
        'lblPaychequeDate
        '
        Me.lblPaychequeDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPaychequeDate.Location = New System.Drawing.Point(302, 61)
        Me.lblPaychequeDate.Name = "lblPaychequeDate"
        Me.lblPaychequeDate.Size = New System.Drawing.Size(129, 22)
        Me.lblPaychequeDate.TabIndex = 4
        Me.lblPaychequeDate.Text = "!!Paycheque date:"
        Me.lblPaychequeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPayPeriod.Location = New System.Drawing.Point(185, 61)
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Size = New System.Drawing.Size(111, 22)
        Me.lblPayPeriod.TabIndex = 2
        Me.lblPayPeriod.Text = "!!Pay period:"
        Me.lblPayPeriod.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblPayCycle
        '
        Me.lblPayCycle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblPayCycle.Location = New System.Drawing.Point(9, 61)
        Me.lblPayCycle.Name = "lblPayCycle"
        Me.lblPayCycle.Size = New System.Drawing.Size(163, 22)
        Me.lblPayCycle.TabIndex = 0
        Me.lblPayCycle.Text = "!!Pay cycle:"
        Me.lblPayCycle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpChequeType
        '
        Me.grpChequeType.Controls.Add(Me.optCreVacation)
        Me.grpChequeType.Controls.Add(Me.optCreAdvance)
        Me.grpChequeType.Controls.Add(Me.optCreRegular)
        Me.grpChequeType.Location = New System.Drawing.Point(304, 7)
        Me.grpChequeType.Name = "grpChequeType"
        Me.grpChequeType.Size = New System.Drawing.Size(285, 102)
        Me.grpChequeType.TabIndex = 1
        Me.grpChequeType.TabStop = False
        Me.grpChequeType.Text = "!!Type"
        '
        'optCreVacation
        '
        Me.optCreVacation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCreVacation.Location = New System.Drawing.Point(11, 70)
        Me.optCreVacation.Name = "optCreVacation"
        Me.optCreVacation.Size = New System.Drawing.Size(273, 24)
        Me.optCreVacation.TabIndex = 2
        Me.optCreVacation.Text = "!!Accrued vacation pay"
        '
        'optCreAdvance
        '
        Me.optCreAdvance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCreAdvance.Location = New System.Drawing.Point(11, 45)
        Me.optCreAdvance.Name = "optCreAdvance"
        Me.optCreAdvance.Size = New System.Drawing.Size(273, 24)
        Me.optCreAdvance.TabIndex = 1
        Me.optCreAdvance.Text = "!!Payroll advances"
        '
        'optCreRegular
        '
        Me.optCreRegular.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCreRegular.Location = New System.Drawing.Point(11, 20)
        Me.optCreRegular.Name = "optCreRegular"
        Me.optCreRegular.Size = New System.Drawing.Size(273, 24)
        Me.optCreRegular.TabIndex = 0
        Me.optCreRegular.Text = "!!Regular paycheques"
        '
        'grpProcessMode
        '
        Me.grpProcessMode.Controls.Add(Me.optCreAuto)
        Me.grpProcessMode.Controls.Add(Me.optCreManual)
        Me.grpProcessMode.Location = New System.Drawing.Point(9, 7)
        Me.grpProcessMode.Name = "grpProcessMode"
        Me.grpProcessMode.Size = New System.Drawing.Size(287, 102)
        Me.grpProcessMode.TabIndex = 0
        Me.grpProcessMode.TabStop = False
        Me.grpProcessMode.Text = "!!Processing mode"
        '
        'optCreAuto
        '
        Me.optCreAuto.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCreAuto.Location = New System.Drawing.Point(11, 45)
        Me.optCreAuto.Name = "optCreAuto"
        Me.optCreAuto.Size = New System.Drawing.Size(275, 24)
        Me.optCreAuto.TabIndex = 1
        Me.optCreAuto.Text = "!!Automatically create paycheques"
        '
        'optCreManual
        '
        Me.optCreManual.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCreManual.Location = New System.Drawing.Point(11, 20)
        Me.optCreManual.Name = "optCreManual"
        Me.optCreManual.Size = New System.Drawing.Size(275, 24)
        Me.optCreManual.TabIndex = 0
        Me.optCreManual.Text = "!!Manually enter paycheques"
        '
        'tbpRecord
        '
        Me.tbpRecord.BackColor = System.Drawing.Color.WhiteSmoke
        Me.tbpRecord.Controls.Add(Me.btnPrint)
        Me.tbpRecord.Controls.Add(Me.AgxPanel1)
        Me.tbpRecord.Controls.Add(Me.btnRemit)
        Me.tbpRecord.Controls.Add(Me.btnEdit)
        Me.tbpRecord.Controls.Add(Me.btnDelete)
        Me.tbpRecord.Controls.Add(Me.btnRecord)
        Me.tbpRecord.Controls.Add(Me.btnRecordCancel)
        Me.tbpRecord.Location = New System.Drawing.Point(4, 22)
        Me.tbpRecord.Name = "tbpRecord"
        Me.tbpRecord.Size = New System.Drawing.Size(598, 453)
        Me.tbpRecord.TabIndex = 2
        Me.tbpRecord.Tag = "Record"
        Me.tbpRecord.Text = "Record"
        '
        'btnPrint
        '
        Me.btnPrint.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrint.Appearance.Options.UseForeColor = True
        Me.btnPrint.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrint.Location = New System.Drawing.Point(89, 423)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(144, 23)
        Me.btnPrint.TabIndex = 22
        Me.btnPrint.Text = "Print"
        Me.btnPrint.ToolTip = "Print (Ctrl-P)"
        '
        'AgxPanel1
        '
        Me.AgxPanel1.BackColor = System.Drawing.Color.Transparent
        Me.AgxPanel1.Controls.Add(Me.flxCheques)
        Me.AgxPanel1.Controls.Add(Me.btnChequesAll)
        Me.AgxPanel1.Controls.Add(Me.lblCheques)
        Me.AgxPanel1.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.AgxPanel1.Location = New System.Drawing.Point(8, 9)
        Me.AgxPanel1.Name = "AgxPanel1"
        Me.AgxPanel1.Size = New System.Drawing.Size(581, 399)
        Me.AgxPanel1.TabIndex = 21
        '
        'flxCheques
        '
        Me.flxCheques.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxCheques.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxCheques.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.FixedSingle
        Me.flxCheques.ColumnInfo = "10,1,0,0,0,95,Columns:"
        Me.flxCheques.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flxCheques.Location = New System.Drawing.Point(0, 25)
        Me.flxCheques.Name = "flxCheques"
        Me.flxCheques.Rows.DefaultSize = 19
        Me.flxCheques.Size = New System.Drawing.Size(581, 374)
        Me.flxCheques.StyleInfo = resources.GetString("flxCheques.StyleInfo")
        Me.flxCheques.TabIndex = 22
        '
        'btnChequesAll
        '
        Me.btnChequesAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnChequesAll.Appearance.Options.UseForeColor = True
        Me.btnChequesAll.Image = My.Resources.Resources.imgCheck
        Me.btnChequesAll.Location = New System.Drawing.Point(2, 2)
        Me.btnChequesAll.Name = "btnChequesAll"
        Me.btnChequesAll.Size = New System.Drawing.Size(53, 21)
        Me.btnChequesAll.TabIndex = 21
        Me.btnChequesAll.Text = "All"
        '
        'lblCheques
        '
        Me.lblCheques.agxText = "!!Paycheques available for recording"
        Me.lblCheques.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblCheques.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCheques.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblCheques.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Bold)
        Me.lblCheques.Location = New System.Drawing.Point(0, 0)
        Me.lblCheques.Name = "lblCheques"
        Me.lblCheques.Size = New System.Drawing.Size(581, 25)
        Me.lblCheques.TabIndex = 20
        Me.lblCheques.Text = "!!Paycheques available for recording"
        Me.lblCheques.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnRemit
        '
        Me.btnRemit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRemit.Appearance.Options.UseForeColor = True
        Me.btnRemit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRemit.Location = New System.Drawing.Point(8, 423)
        Me.btnRemit.Name = "btnRemit"
        Me.btnRemit.Size = New System.Drawing.Size(75, 23)
        Me.btnRemit.TabIndex = 19
        Me.btnRemit.Text = "Re&mit"
        '
        'btnEdit
        '
        Me.btnEdit.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnEdit.Appearance.Options.UseForeColor = True
        Me.btnEdit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnEdit.Location = New System.Drawing.Point(270, 423)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(75, 23)
        Me.btnEdit.TabIndex = 18
        Me.btnEdit.Text = "&Edit"
        '
        'btnDelete
        '
        Me.btnDelete.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDelete.Appearance.Options.UseForeColor = True
        Me.btnDelete.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDelete.Location = New System.Drawing.Point(351, 423)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(75, 23)
        Me.btnDelete.TabIndex = 17
        Me.btnDelete.Text = "&Delete..."
        '
        'btnRecord
        '
        Me.btnRecord.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecord.Appearance.Options.UseForeColor = True
        Me.btnRecord.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecord.Location = New System.Drawing.Point(432, 423)
        Me.btnRecord.Name = "btnRecord"
        Me.btnRecord.Size = New System.Drawing.Size(75, 23)
        Me.btnRecord.TabIndex = 16
        Me.btnRecord.Text = "&Record"
        '
        'btnRecordCancel
        '
        Me.btnRecordCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRecordCancel.Appearance.Options.UseForeColor = True
        Me.btnRecordCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnRecordCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnRecordCancel.Location = New System.Drawing.Point(513, 423)
        Me.btnRecordCancel.Name = "btnRecordCancel"
        Me.btnRecordCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnRecordCancel.TabIndex = 15
        Me.btnRecordCancel.Text = "&Cancel"
        '
        'txtAuditNumber
        '
        Me.txtAuditNumber.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtAuditNumber.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtAuditNumber.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtAuditNumber.Location = New System.Drawing.Point(559, 5)
        Me.txtAuditNumber.Name = "txtAuditNumber"
        Me.txtAuditNumber.ReadOnly = True
        Me.txtAuditNumber.Size = New System.Drawing.Size(48, 16)
        Me.txtAuditNumber.TabIndex = 5009
        Me.txtAuditNumber.Text = "#34"
        Me.txtAuditNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'frmPayrollEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(614, 488)
        Me.Controls.Add(Me.txtAuditNumber)
        Me.Controls.Add(Me.tabMain)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmPayrollEntry"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Payroll"
        Me.tabMain.ResumeLayout(False)
        Me.tbpCreate.ResumeLayout(False)
        Me.pnlEmployees.ResumeLayout(False)
        CType(Me.flxEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayChequeDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayChequeDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayPeriodDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayPeriodDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboPayCycle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpChequeType.ResumeLayout(False)
        Me.grpProcessMode.ResumeLayout(False)
        Me.tbpRecord.ResumeLayout(False)
        Me.AgxPanel1.ResumeLayout(False)
        CType(Me.flxCheques, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPayChequeDate As GARDENIA.AEDateEdit
    Friend WithEvents txtPayPeriodDate As GARDENIA.AEDateEdit
    Friend WithEvents bizBankAccount As AEPickerLookupAccount
    Friend WithEvents lblBankAccount As System.Windows.Forms.Label
    Friend WithEvents btnPrint As GARDENIA.AEButton
End Class
