<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeductionEdit
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents pnlNotASource As System.Windows.Forms.Panel
    Friend WithEvents pnlSource As System.Windows.Forms.Panel
    Friend WithEvents chkIsActive As GARDENIA.AECheckEdit
    Friend WithEvents ctxtEmpShareRate As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblRL1Box As System.Windows.Forms.Label
    Friend WithEvents lblT4Box As System.Windows.Forms.Label
    Friend WithEvents lblT4BoxLabel2 As System.Windows.Forms.Label
    Friend WithEvents lblRL1Label2 As System.Windows.Forms.Label
    Friend WithEvents lblDeductionGrpTag As System.Windows.Forms.Label
    Friend WithEvents lblMaxAnnCont As System.Windows.Forms.Label
    Friend WithEvents cboRL1BoxNo As GARDENIA.AEDropDownString
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cboCRASource As GARDENIA.AEDropDownString
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlExpense As System.Windows.Forms.Panel
    Friend WithEvents ctxtDeductionGrpTag As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtMaxAnnCont As C1.Win.C1Input.C1TextBox
    Friend WithEvents optIncome As System.Windows.Forms.RadioButton
    Friend WithEvents optExpense As System.Windows.Forms.RadioButton
    Friend WithEvents grpNoDeduction As System.Windows.Forms.GroupBox
    Friend WithEvents grpDeduction As System.Windows.Forms.GroupBox
    Friend WithEvents chkRemit As GARDENIA.AECheckEdit
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboT4BoxNo As GARDENIA.AEDropDownString
    Friend WithEvents ctxtName As C1.Win.C1Input.C1TextBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.ctxtName = New C1.Win.C1Input.C1TextBox()
        Me.grpDeduction = New System.Windows.Forms.GroupBox()
        Me.bizLiabAccountID = New AEPickerLabelAccount()
        Me.ctxtEmpShareRate = New C1.Win.C1Input.C1NumericEdit()
        Me.pnlExpense = New System.Windows.Forms.Panel()
        Me.bizEmpExpenseAccountID = New AEPickerLabelAccount()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkRemit = New GARDENIA.AECheckEdit()
        Me.grpNoDeduction = New System.Windows.Forms.GroupBox()
        Me.bizIncomeAccountID = New AEPickerLabelAccount()
        Me.bizExpenseAccountID = New AEPickerLabelAccount()
        Me.optIncome = New System.Windows.Forms.RadioButton()
        Me.optExpense = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cboCRASource = New GARDENIA.AEDropDownString()
        Me.chkIsActive = New GARDENIA.AECheckEdit()
        Me.pnlNotASource = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblDeductionGrpTag = New System.Windows.Forms.Label()
        Me.lblMaxAnnCont = New System.Windows.Forms.Label()
        Me.ctxtDeductionGrpTag = New C1.Win.C1Input.C1TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ctxtMaxAnnCont = New C1.Win.C1Input.C1TextBox()
        Me.cboRL1BoxNo = New GARDENIA.AEDropDownString()
        Me.cboT4BoxNo = New GARDENIA.AEDropDownString()
        Me.pnlSource = New System.Windows.Forms.Panel()
        Me.lblT4Box = New System.Windows.Forms.Label()
        Me.lblRL1Box = New System.Windows.Forms.Label()
        Me.lblT4BoxLabel2 = New System.Windows.Forms.Label()
        Me.lblRL1Label2 = New System.Windows.Forms.Label()
        CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDeduction.SuspendLayout()
        CType(Me.bizLiabAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtEmpShareRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExpense.SuspendLayout()
        CType(Me.bizEmpExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRemit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNoDeduction.SuspendLayout()
        CType(Me.bizIncomeAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboCRASource.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlNotASource.SuspendLayout()
        CType(Me.ctxtDeductionGrpTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtMaxAnnCont, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRL1BoxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboT4BoxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlSource.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(320, 312)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 102
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(240, 312)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 101
        Me.btnSave.Text = "&Save"
        '
        'ctxtName
        '
        Me.ctxtName.Location = New System.Drawing.Point(144, 9)
        Me.ctxtName.Name = "ctxtName"
        Me.ctxtName.Size = New System.Drawing.Size(248, 21)
        Me.ctxtName.TabIndex = 2
        Me.ctxtName.Tag = Nothing
        '
        'grpDeduction
        '
        Me.grpDeduction.Controls.Add(Me.bizLiabAccountID)
        Me.grpDeduction.Controls.Add(Me.ctxtEmpShareRate)
        Me.grpDeduction.Controls.Add(Me.pnlExpense)
        Me.grpDeduction.Controls.Add(Me.Label2)
        Me.grpDeduction.Controls.Add(Me.Label5)
        Me.grpDeduction.Location = New System.Drawing.Point(8, 52)
        Me.grpDeduction.Name = "grpDeduction"
        Me.grpDeduction.Size = New System.Drawing.Size(384, 103)
        Me.grpDeduction.TabIndex = 4
        Me.grpDeduction.TabStop = False
        '
        'bizLiabAccountID
        '
        Me.bizLiabAccountID.AEValue = ""
        Me.bizLiabAccountID.Location = New System.Drawing.Point(136, 14)
        Me.bizLiabAccountID.Name = "bizLiabAccountID"
        Me.bizLiabAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizLiabAccountID.Size = New System.Drawing.Size(242, 20)
        Me.bizLiabAccountID.TabIndex = 0
        '
        'ctxtEmpShareRate
        '
        Me.ctxtEmpShareRate.Location = New System.Drawing.Point(136, 43)
        Me.ctxtEmpShareRate.Name = "ctxtEmpShareRate"
        Me.ctxtEmpShareRate.Size = New System.Drawing.Size(100, 21)
        Me.ctxtEmpShareRate.TabIndex = 8
        Me.ctxtEmpShareRate.Tag = Nothing
        '
        'pnlExpense
        '
        Me.pnlExpense.Controls.Add(Me.bizEmpExpenseAccountID)
        Me.pnlExpense.Controls.Add(Me.Label3)
        Me.pnlExpense.Location = New System.Drawing.Point(1, 69)
        Me.pnlExpense.Name = "pnlExpense"
        Me.pnlExpense.Size = New System.Drawing.Size(381, 26)
        Me.pnlExpense.TabIndex = 13
        Me.pnlExpense.Visible = False
        '
        'bizEmpExpenseAccountID
        '
        Me.bizEmpExpenseAccountID.AEValue = ""
        Me.bizEmpExpenseAccountID.Location = New System.Drawing.Point(135, 2)
        Me.bizEmpExpenseAccountID.Name = "bizEmpExpenseAccountID"
        Me.bizEmpExpenseAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizEmpExpenseAccountID.Size = New System.Drawing.Size(242, 20)
        Me.bizEmpExpenseAccountID.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label3.Location = New System.Drawing.Point(7, -1)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(120, 23)
        Me.Label3.TabIndex = 13
        Me.Label3.Text = "Expense account:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(8, 44)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 23)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Employer rate:"
        '
        'Label5
        '
        Me.Label5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label5.Location = New System.Drawing.Point(8, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 23)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Liability account:"
        '
        'Label1
        '
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(8, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 22)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Deduction name:"
        '
        'chkRemit
        '
        Me.chkRemit.AEValue = True
        Me.chkRemit.EditValue = True
        Me.chkRemit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkRemit.Location = New System.Drawing.Point(8, 34)
        Me.chkRemit.Name = "chkRemit"
        Me.chkRemit.Properties.Appearance.Options.UseTextOptions = True
        Me.chkRemit.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkRemit.Properties.AutoWidth = True
        Me.chkRemit.Properties.Caption = "This deduction requires a remittance"
        Me.chkRemit.Properties.FullFocusRect = True
        Me.chkRemit.Size = New System.Drawing.Size(196, 19)
        Me.chkRemit.TabIndex = 3
        '
        'grpNoDeduction
        '
        Me.grpNoDeduction.Controls.Add(Me.bizIncomeAccountID)
        Me.grpNoDeduction.Controls.Add(Me.bizExpenseAccountID)
        Me.grpNoDeduction.Controls.Add(Me.optIncome)
        Me.grpNoDeduction.Controls.Add(Me.optExpense)
        Me.grpNoDeduction.Location = New System.Drawing.Point(8, 52)
        Me.grpNoDeduction.Name = "grpNoDeduction"
        Me.grpNoDeduction.Size = New System.Drawing.Size(384, 103)
        Me.grpNoDeduction.TabIndex = 13
        Me.grpNoDeduction.TabStop = False
        Me.grpNoDeduction.Visible = False
        '
        'bizIncomeAccountID
        '
        Me.bizIncomeAccountID.AEValue = ""
        Me.bizIncomeAccountID.Location = New System.Drawing.Point(154, 43)
        Me.bizIncomeAccountID.Name = "bizIncomeAccountID"
        Me.bizIncomeAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizIncomeAccountID.Size = New System.Drawing.Size(224, 20)
        Me.bizIncomeAccountID.TabIndex = 19
        '
        'bizExpenseAccountID
        '
        Me.bizExpenseAccountID.AEValue = ""
        Me.bizExpenseAccountID.Location = New System.Drawing.Point(154, 18)
        Me.bizExpenseAccountID.Name = "bizExpenseAccountID"
        Me.bizExpenseAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizExpenseAccountID.Size = New System.Drawing.Size(224, 20)
        Me.bizExpenseAccountID.TabIndex = 18
        '
        'optIncome
        '
        Me.optIncome.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optIncome.Location = New System.Drawing.Point(8, 43)
        Me.optIncome.Name = "optIncome"
        Me.optIncome.Size = New System.Drawing.Size(140, 22)
        Me.optIncome.TabIndex = 17
        Me.optIncome.Text = "Income account:"
        '
        'optExpense
        '
        Me.optExpense.Checked = True
        Me.optExpense.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optExpense.Location = New System.Drawing.Point(8, 17)
        Me.optExpense.Name = "optExpense"
        Me.optExpense.Size = New System.Drawing.Size(140, 21)
        Me.optExpense.TabIndex = 14
        Me.optExpense.TabStop = True
        Me.optExpense.Text = "Expense account:"
        '
        'Label6
        '
        Me.Label6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label6.Location = New System.Drawing.Point(8, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 22)
        Me.Label6.TabIndex = 21
        Me.Label6.Text = "CRA source:"
        '
        'cboCRASource
        '
        Me.cboCRASource.Location = New System.Drawing.Point(180, 168)
        Me.cboCRASource.Name = "cboCRASource"
        Me.cboCRASource.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboCRASource.Size = New System.Drawing.Size(208, 20)
        Me.cboCRASource.TabIndex = 22
        '
        'chkIsActive
        '
        Me.chkIsActive.Location = New System.Drawing.Point(8, 315)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActive.Properties.Appearance.Options.UseFont = True
        Me.chkIsActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkIsActive.Properties.AutoWidth = True
        Me.chkIsActive.Properties.Caption = "Active"
        Me.chkIsActive.Properties.FullFocusRect = True
        Me.chkIsActive.Size = New System.Drawing.Size(52, 19)
        Me.chkIsActive.TabIndex = 100
        '
        'pnlNotASource
        '
        Me.pnlNotASource.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlNotASource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlNotASource.Controls.Add(Me.Label4)
        Me.pnlNotASource.Controls.Add(Me.lblDeductionGrpTag)
        Me.pnlNotASource.Controls.Add(Me.lblMaxAnnCont)
        Me.pnlNotASource.Controls.Add(Me.ctxtDeductionGrpTag)
        Me.pnlNotASource.Controls.Add(Me.Label7)
        Me.pnlNotASource.Controls.Add(Me.ctxtMaxAnnCont)
        Me.pnlNotASource.Controls.Add(Me.cboRL1BoxNo)
        Me.pnlNotASource.Controls.Add(Me.cboT4BoxNo)
        Me.pnlNotASource.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.pnlNotASource.Location = New System.Drawing.Point(8, 192)
        Me.pnlNotASource.Name = "pnlNotASource"
        Me.pnlNotASource.Size = New System.Drawing.Size(384, 113)
        Me.pnlNotASource.TabIndex = 23
        '
        'Label4
        '
        Me.Label4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(168, 23)
        Me.Label4.TabIndex = 23
        Me.Label4.Text = "T4 box:"
        '
        'lblDeductionGrpTag
        '
        Me.lblDeductionGrpTag.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDeductionGrpTag.Location = New System.Drawing.Point(0, 77)
        Me.lblDeductionGrpTag.Name = "lblDeductionGrpTag"
        Me.lblDeductionGrpTag.Size = New System.Drawing.Size(208, 23)
        Me.lblDeductionGrpTag.TabIndex = 26
        Me.lblDeductionGrpTag.Text = "Deduction grouping tag:"
        '
        'lblMaxAnnCont
        '
        Me.lblMaxAnnCont.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMaxAnnCont.Location = New System.Drawing.Point(0, 53)
        Me.lblMaxAnnCont.Name = "lblMaxAnnCont"
        Me.lblMaxAnnCont.Size = New System.Drawing.Size(208, 22)
        Me.lblMaxAnnCont.TabIndex = 28
        Me.lblMaxAnnCont.Text = "Maximum annual contribution:"
        '
        'ctxtDeductionGrpTag
        '
        Me.ctxtDeductionGrpTag.Location = New System.Drawing.Point(291, 77)
        Me.ctxtDeductionGrpTag.Name = "ctxtDeductionGrpTag"
        Me.ctxtDeductionGrpTag.Size = New System.Drawing.Size(89, 20)
        Me.ctxtDeductionGrpTag.TabIndex = 3
        Me.ctxtDeductionGrpTag.Tag = Nothing
        '
        'Label7
        '
        Me.Label7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label7.Location = New System.Drawing.Point(0, 27)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(170, 23)
        Me.Label7.TabIndex = 32
        Me.Label7.Text = "RL-1 box:"
        '
        'ctxtMaxAnnCont
        '
        Me.ctxtMaxAnnCont.Location = New System.Drawing.Point(291, 53)
        Me.ctxtMaxAnnCont.Name = "ctxtMaxAnnCont"
        Me.ctxtMaxAnnCont.Size = New System.Drawing.Size(89, 20)
        Me.ctxtMaxAnnCont.TabIndex = 2
        Me.ctxtMaxAnnCont.Tag = Nothing
        '
        'cboRL1BoxNo
        '
        Me.cboRL1BoxNo.Location = New System.Drawing.Point(172, 27)
        Me.cboRL1BoxNo.Name = "cboRL1BoxNo"
        Me.cboRL1BoxNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRL1BoxNo.Size = New System.Drawing.Size(208, 20)
        Me.cboRL1BoxNo.TabIndex = 1
        '
        'cboT4BoxNo
        '
        Me.cboT4BoxNo.Location = New System.Drawing.Point(172, 1)
        Me.cboT4BoxNo.Name = "cboT4BoxNo"
        Me.cboT4BoxNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboT4BoxNo.Size = New System.Drawing.Size(208, 20)
        Me.cboT4BoxNo.TabIndex = 0
        '
        'pnlSource
        '
        Me.pnlSource.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlSource.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSource.Controls.Add(Me.lblT4Box)
        Me.pnlSource.Controls.Add(Me.lblRL1Box)
        Me.pnlSource.Controls.Add(Me.lblT4BoxLabel2)
        Me.pnlSource.Controls.Add(Me.lblRL1Label2)
        Me.pnlSource.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.pnlSource.Location = New System.Drawing.Point(8, 192)
        Me.pnlSource.Name = "pnlSource"
        Me.pnlSource.Size = New System.Drawing.Size(384, 113)
        Me.pnlSource.TabIndex = 34
        '
        'lblT4Box
        '
        Me.lblT4Box.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblT4Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblT4Box.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT4Box.Location = New System.Drawing.Point(172, 2)
        Me.lblT4Box.Name = "lblT4Box"
        Me.lblT4Box.Size = New System.Drawing.Size(208, 21)
        Me.lblT4Box.TabIndex = 36
        Me.lblT4Box.Text = "T4 box:"
        Me.lblT4Box.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblRL1Box
        '
        Me.lblRL1Box.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblRL1Box.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblRL1Box.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRL1Box.Location = New System.Drawing.Point(172, 27)
        Me.lblRL1Box.Name = "lblRL1Box"
        Me.lblRL1Box.Size = New System.Drawing.Size(208, 23)
        Me.lblRL1Box.TabIndex = 37
        Me.lblRL1Box.Text = "RL-1 box:"
        Me.lblRL1Box.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblT4BoxLabel2
        '
        Me.lblT4BoxLabel2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT4BoxLabel2.Location = New System.Drawing.Point(0, 0)
        Me.lblT4BoxLabel2.Name = "lblT4BoxLabel2"
        Me.lblT4BoxLabel2.Size = New System.Drawing.Size(168, 23)
        Me.lblT4BoxLabel2.TabIndex = 34
        Me.lblT4BoxLabel2.Text = "T4 box:"
        '
        'lblRL1Label2
        '
        Me.lblRL1Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRL1Label2.Location = New System.Drawing.Point(0, 27)
        Me.lblRL1Label2.Name = "lblRL1Label2"
        Me.lblRL1Label2.Size = New System.Drawing.Size(184, 23)
        Me.lblRL1Label2.TabIndex = 35
        Me.lblRL1Label2.Text = "RL-1 box:"
        '
        'frmDeductionEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(399, 340)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cboCRASource)
        Me.Controls.Add(Me.chkRemit)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ctxtName)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.pnlNotASource)
        Me.Controls.Add(Me.pnlSource)
        Me.Controls.Add(Me.grpDeduction)
        Me.Controls.Add(Me.grpNoDeduction)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmDeductionEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Deduction Edit"
        CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDeduction.ResumeLayout(False)
        CType(Me.bizLiabAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtEmpShareRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExpense.ResumeLayout(False)
        CType(Me.bizEmpExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRemit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNoDeduction.ResumeLayout(False)
        CType(Me.bizIncomeAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboCRASource.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlNotASource.ResumeLayout(False)
        CType(Me.ctxtDeductionGrpTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtMaxAnnCont, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRL1BoxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboT4BoxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlSource.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizIncomeAccountID As AEPickerLabelAccount
    Friend WithEvents bizExpenseAccountID As AEPickerLabelAccount
    Friend WithEvents bizLiabAccountID As AEPickerLabelAccount
    Friend WithEvents bizEmpExpenseAccountID As AEPickerLabelAccount
End Class
