<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPayTypeEdit
    Inherits MELRAREN.frmBase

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
    Friend WithEvents chkIsActive As GARDENIA.AECheckEdit
    Friend WithEvents chkIncludeOnROEEarnings As GARDENIA.AECheckEdit
    Friend WithEvents chkIncludeOnROEHours As GARDENIA.AECheckEdit
    Friend WithEvents chkVac As GARDENIA.AECheckEdit
    Friend WithEvents chkWCB As GARDENIA.AECheckEdit
    Friend WithEvents cboRL1 As GARDENIA.AEDropDownString
    Friend WithEvents lblRL1 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboT4BoxNo As GARDENIA.AEDropDownString
    Friend WithEvents ctxtName As C1.Win.C1Input.C1TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblT4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents chkHSF As GARDENIA.AECheckEdit
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblT4Notice = New System.Windows.Forms.Label()
        Me.cboT4BoxNo = New GARDENIA.AEDropDownString()
        Me.cboRL1 = New GARDENIA.AEDropDownString()
        Me.lblT4 = New System.Windows.Forms.Label()
        Me.lblRL1 = New System.Windows.Forms.Label()
        Me.chkWCB = New GARDENIA.AECheckEdit()
        Me.chkVac = New GARDENIA.AECheckEdit()
        Me.chkHSF = New GARDENIA.AECheckEdit()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.bizExpenseAccountID = New AEPickerLabelAccount()
        Me.chkIncludeOnROEHours = New GARDENIA.AECheckEdit()
        Me.chkIncludeOnROEEarnings = New GARDENIA.AECheckEdit()
        Me.ctxtName = New C1.Win.C1Input.C1TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkIsActive = New GARDENIA.AECheckEdit()
        Me.lblRL1Notice = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        CType(Me.cboT4BoxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRL1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWCB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkVac.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHSF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.bizExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludeOnROEHours.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncludeOnROEEarnings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(668, 270)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(587, 270)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.lblRL1Notice)
        Me.GroupBox1.Controls.Add(Me.lblT4Notice)
        Me.GroupBox1.Controls.Add(Me.cboT4BoxNo)
        Me.GroupBox1.Controls.Add(Me.cboRL1)
        Me.GroupBox1.Controls.Add(Me.lblT4)
        Me.GroupBox1.Controls.Add(Me.lblRL1)
        Me.GroupBox1.Location = New System.Drawing.Point(312, 8)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(431, 256)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'lblT4Notice
        '
        Me.lblT4Notice.BackColor = System.Drawing.Color.Transparent
        Me.lblT4Notice.Location = New System.Drawing.Point(13, 54)
        Me.lblT4Notice.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblT4Notice.Name = "lblT4Notice"
        Me.lblT4Notice.Size = New System.Drawing.Size(412, 28)
        Me.lblT4Notice.TabIndex = 4
        Me.lblT4Notice.Text = "The selected code is tax exempt and will not be included in box 14."
        Me.lblT4Notice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboT4BoxNo
        '
        Me.cboT4BoxNo.Location = New System.Drawing.Point(11, 34)
        Me.cboT4BoxNo.Name = "cboT4BoxNo"
        Me.cboT4BoxNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboT4BoxNo.Size = New System.Drawing.Size(414, 20)
        Me.cboT4BoxNo.TabIndex = 1
        '
        'cboRL1
        '
        Me.cboRL1.Location = New System.Drawing.Point(11, 150)
        Me.cboRL1.Name = "cboRL1"
        Me.cboRL1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRL1.Size = New System.Drawing.Size(414, 20)
        Me.cboRL1.TabIndex = 3
        '
        'lblT4
        '
        Me.lblT4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT4.Location = New System.Drawing.Point(11, 16)
        Me.lblT4.Name = "lblT4"
        Me.lblT4.Size = New System.Drawing.Size(414, 14)
        Me.lblT4.TabIndex = 0
        Me.lblT4.Text = "Include on T4 Box"
        '
        'lblRL1
        '
        Me.lblRL1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRL1.Location = New System.Drawing.Point(11, 129)
        Me.lblRL1.Name = "lblRL1"
        Me.lblRL1.Size = New System.Drawing.Size(277, 48)
        Me.lblRL1.TabIndex = 2
        Me.lblRL1.Text = "Include on RL-1 Box"
        '
        'chkWCB
        '
        Me.chkWCB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWCB.Location = New System.Drawing.Point(11, 152)
        Me.chkWCB.Name = "chkWCB"
        Me.chkWCB.Properties.Appearance.Options.UseTextOptions = True
        Me.chkWCB.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkWCB.Properties.AutoWidth = True
        Me.chkWCB.Properties.Caption = "!!WCB"
        Me.chkWCB.Properties.FullFocusRect = True
        Me.chkWCB.Size = New System.Drawing.Size(53, 19)
        Me.chkWCB.TabIndex = 4
        '
        'chkVac
        '
        Me.chkVac.AEValue = True
        Me.chkVac.EditValue = True
        Me.chkVac.Location = New System.Drawing.Point(11, 224)
        Me.chkVac.Name = "chkVac"
        Me.chkVac.Properties.Appearance.Options.UseTextOptions = True
        Me.chkVac.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkVac.Properties.AutoWidth = True
        Me.chkVac.Properties.Caption = "Vacationable earnings"
        Me.chkVac.Properties.FullFocusRect = True
        Me.chkVac.Size = New System.Drawing.Size(127, 19)
        Me.chkVac.TabIndex = 7
        '
        'chkHSF
        '
        Me.chkHSF.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkHSF.Location = New System.Drawing.Point(11, 128)
        Me.chkHSF.Name = "chkHSF"
        Me.chkHSF.Properties.Appearance.Options.UseTextOptions = True
        Me.chkHSF.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkHSF.Properties.AutoWidth = True
        Me.chkHSF.Properties.Caption = "HSF"
        Me.chkHSF.Properties.FullFocusRect = True
        Me.chkHSF.Size = New System.Drawing.Size(41, 19)
        Me.chkHSF.TabIndex = 3
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.bizExpenseAccountID)
        Me.GroupBox2.Controls.Add(Me.chkIncludeOnROEHours)
        Me.GroupBox2.Controls.Add(Me.chkIncludeOnROEEarnings)
        Me.GroupBox2.Controls.Add(Me.chkVac)
        Me.GroupBox2.Controls.Add(Me.ctxtName)
        Me.GroupBox2.Controls.Add(Me.chkWCB)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.chkHSF)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(296, 256)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'bizExpenseAccountID
        '
        Me.bizExpenseAccountID.AEValue = ""
        Me.bizExpenseAccountID.Location = New System.Drawing.Point(11, 87)
        Me.bizExpenseAccountID.Name = "bizExpenseAccountID"
        Me.bizExpenseAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizExpenseAccountID.Size = New System.Drawing.Size(251, 20)
        Me.bizExpenseAccountID.TabIndex = 1
        '
        'chkIncludeOnROEHours
        '
        Me.chkIncludeOnROEHours.AEValue = True
        Me.chkIncludeOnROEHours.EditValue = True
        Me.chkIncludeOnROEHours.Location = New System.Drawing.Point(11, 200)
        Me.chkIncludeOnROEHours.Name = "chkIncludeOnROEHours"
        Me.chkIncludeOnROEHours.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIncludeOnROEHours.Properties.Appearance.Options.UseFont = True
        Me.chkIncludeOnROEHours.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIncludeOnROEHours.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIncludeOnROEHours.Properties.AutoWidth = True
        Me.chkIncludeOnROEHours.Properties.Caption = "ROE (Hours)"
        Me.chkIncludeOnROEHours.Properties.FullFocusRect = True
        Me.chkIncludeOnROEHours.Size = New System.Drawing.Size(82, 19)
        Me.chkIncludeOnROEHours.TabIndex = 6
        '
        'chkIncludeOnROEEarnings
        '
        Me.chkIncludeOnROEEarnings.AEValue = True
        Me.chkIncludeOnROEEarnings.EditValue = True
        Me.chkIncludeOnROEEarnings.Location = New System.Drawing.Point(11, 176)
        Me.chkIncludeOnROEEarnings.Name = "chkIncludeOnROEEarnings"
        Me.chkIncludeOnROEEarnings.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIncludeOnROEEarnings.Properties.Appearance.Options.UseFont = True
        Me.chkIncludeOnROEEarnings.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIncludeOnROEEarnings.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIncludeOnROEEarnings.Properties.AutoWidth = True
        Me.chkIncludeOnROEEarnings.Properties.Caption = "ROE (Earnings)"
        Me.chkIncludeOnROEEarnings.Properties.FullFocusRect = True
        Me.chkIncludeOnROEEarnings.Size = New System.Drawing.Size(95, 19)
        Me.chkIncludeOnROEEarnings.TabIndex = 5
        '
        'ctxtName
        '
        Me.ctxtName.InitialSelection = C1.Win.C1Input.InitialSelectionEnum.CaretAtStart
        Me.ctxtName.Location = New System.Drawing.Point(11, 34)
        Me.ctxtName.Name = "ctxtName"
        Me.ctxtName.Size = New System.Drawing.Size(251, 21)
        Me.ctxtName.TabIndex = 0
        Me.ctxtName.Tag = Nothing
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label1.Location = New System.Drawing.Point(11, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Pay type name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label2.Location = New System.Drawing.Point(11, 69)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Expense account:"
        '
        'chkIsActive
        '
        Me.chkIsActive.Location = New System.Drawing.Point(9, 274)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActive.Properties.Appearance.Options.UseFont = True
        Me.chkIsActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActive.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIsActive.Properties.AutoWidth = True
        Me.chkIsActive.Properties.Caption = "Active"
        Me.chkIsActive.Properties.FullFocusRect = True
        Me.chkIsActive.Size = New System.Drawing.Size(52, 19)
        Me.chkIsActive.TabIndex = 2
        '
        'lblRL1Notice
        '
        Me.lblRL1Notice.BackColor = System.Drawing.Color.Transparent
        Me.lblRL1Notice.Location = New System.Drawing.Point(13, 171)
        Me.lblRL1Notice.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblRL1Notice.Name = "lblRL1Notice"
        Me.lblRL1Notice.Size = New System.Drawing.Size(412, 28)
        Me.lblRL1Notice.TabIndex = 5
        Me.lblRL1Notice.Text = "The selected code is not included in Box A of the RL-1."
        Me.lblRL1Notice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmPayTypeEdit
        '
        Me.AEAutoResizeNoGrids = True
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(754, 303)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmPayTypeEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Pay Type Edit"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.cboT4BoxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRL1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWCB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkVac.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHSF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.bizExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludeOnROEHours.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncludeOnROEEarnings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizExpenseAccountID As AEPickerLabelAccount
    Friend WithEvents lblT4Notice As System.Windows.Forms.Label
    Friend WithEvents lblRL1Notice As System.Windows.Forms.Label
End Class
