<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBenefitEdit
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
    Friend WithEvents chkTaxable As GARDENIA.AECheckEdit
    Friend WithEvents chkWCB As GARDENIA.AECheckEdit
    Friend WithEvents cboT4BoxNo As GARDENIA.AEDropDownString
    Friend WithEvents lblT4 As System.Windows.Forms.Label
    Friend WithEvents cboRL1 As GARDENIA.AEDropDownString
    Friend WithEvents lblRL1 As System.Windows.Forms.Label
    Friend WithEvents chkHSF As GARDENIA.AECheckEdit
    Friend WithEvents chkCashBenefit As GARDENIA.AECheckEdit
    Friend WithEvents lblExpenseAccountID As System.Windows.Forms.Label
    Friend WithEvents pnlExpenseAccount As System.Windows.Forms.Panel
    Friend WithEvents lblBenefitName As System.Windows.Forms.Label
    Friend WithEvents ctxtName As C1.Win.C1Input.C1TextBox
    Friend WithEvents grpMain As System.Windows.Forms.GroupBox
    Friend WithEvents grpTax As System.Windows.Forms.GroupBox
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.grpTax = New System.Windows.Forms.GroupBox()
        Me.chkTaxable = New GARDENIA.AECheckEdit()
        Me.cboRL1 = New GARDENIA.AEDropDownString()
        Me.chkWCB = New GARDENIA.AECheckEdit()
        Me.cboT4BoxNo = New GARDENIA.AEDropDownString()
        Me.lblRL1 = New System.Windows.Forms.Label()
        Me.lblT4 = New System.Windows.Forms.Label()
        Me.chkHSF = New GARDENIA.AECheckEdit()
        Me.grpMain = New System.Windows.Forms.GroupBox()
        Me.chkIncludeOnROEEarnings = New GARDENIA.AECheckEdit()
        Me.pnlExpenseAccount = New System.Windows.Forms.Panel()
        Me.bizExpenseAccountID = New MELRAREN.AEPickerLabelAccount()
        Me.lblExpenseAccountID = New System.Windows.Forms.Label()
        Me.chkCashBenefit = New GARDENIA.AECheckEdit()
        Me.ctxtName = New C1.Win.C1Input.C1TextBox()
        Me.lblBenefitName = New System.Windows.Forms.Label()
        Me.chkIsActive = New GARDENIA.AECheckEdit()
        Me.grpTax.SuspendLayout()
        CType(Me.chkTaxable.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboRL1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkWCB.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cboT4BoxNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkHSF.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMain.SuspendLayout()
        CType(Me.chkIncludeOnROEEarnings.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlExpenseAccount.SuspendLayout()
        CType(Me.bizExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCashBenefit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.btnCancel.Location = New System.Drawing.Point(527, 312)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(447, 312)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "&Save"
        '
        'grpTax
        '
        Me.grpTax.Controls.Add(Me.chkTaxable)
        Me.grpTax.Controls.Add(Me.cboRL1)
        Me.grpTax.Controls.Add(Me.chkWCB)
        Me.grpTax.Controls.Add(Me.cboT4BoxNo)
        Me.grpTax.Controls.Add(Me.lblRL1)
        Me.grpTax.Controls.Add(Me.lblT4)
        Me.grpTax.Controls.Add(Me.chkHSF)
        Me.grpTax.Location = New System.Drawing.Point(296, 8)
        Me.grpTax.Name = "grpTax"
        Me.grpTax.Size = New System.Drawing.Size(304, 295)
        Me.grpTax.TabIndex = 1
        Me.grpTax.TabStop = False
        '
        'chkTaxable
        '
        Me.chkTaxable.AEValue = True
        Me.chkTaxable.EditValue = True
        Me.chkTaxable.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkTaxable.Location = New System.Drawing.Point(13, 16)
        Me.chkTaxable.Name = "chkTaxable"
        Me.chkTaxable.Properties.Appearance.Options.UseTextOptions = True
        Me.chkTaxable.Properties.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.chkTaxable.Properties.AutoWidth = True
        Me.chkTaxable.Properties.Caption = "Taxable"
        Me.chkTaxable.Properties.FullFocusRect = True
        Me.chkTaxable.Size = New System.Drawing.Size(60, 19)
        Me.chkTaxable.TabIndex = 0
        '
        'cboRL1
        '
        Me.cboRL1.Location = New System.Drawing.Point(11, 185)
        Me.cboRL1.Name = "cboRL1"
        Me.cboRL1.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboRL1.Size = New System.Drawing.Size(215, 20)
        Me.cboRL1.TabIndex = 1
        '
        'chkWCB
        '
        Me.chkWCB.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkWCB.Location = New System.Drawing.Point(11, 261)
        Me.chkWCB.Name = "chkWCB"
        Me.chkWCB.Properties.Appearance.Options.UseTextOptions = True
        Me.chkWCB.Properties.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.chkWCB.Properties.AutoWidth = True
        Me.chkWCB.Properties.Caption = "!!WCB!!"
        Me.chkWCB.Properties.FullFocusRect = True
        Me.chkWCB.Size = New System.Drawing.Size(61, 19)
        Me.chkWCB.TabIndex = 3
        '
        'cboT4BoxNo
        '
        Me.cboT4BoxNo.Location = New System.Drawing.Point(11, 95)
        Me.cboT4BoxNo.Name = "cboT4BoxNo"
        Me.cboT4BoxNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboT4BoxNo.Size = New System.Drawing.Size(215, 20)
        Me.cboT4BoxNo.TabIndex = 0
        '
        'lblRL1
        '
        Me.lblRL1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblRL1.Location = New System.Drawing.Point(11, 138)
        Me.lblRL1.Name = "lblRL1"
        Me.lblRL1.Size = New System.Drawing.Size(269, 48)
        Me.lblRL1.TabIndex = 4
        Me.lblRL1.Text = "All  benefits are included in box A on the RL-1.  Select an additional box on whic" & _
            "h this  benefit is to be included."
        '
        'lblT4
        '
        Me.lblT4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblT4.Location = New System.Drawing.Point(11, 48)
        Me.lblT4.Name = "lblT4"
        Me.lblT4.Size = New System.Drawing.Size(269, 48)
        Me.lblT4.TabIndex = 1
        Me.lblT4.Text = "All benefits are included in box 14 on the T4.  Select an additional box on which " & _
            "this benefit is to be included."
        '
        'chkHSF
        '
        Me.chkHSF.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkHSF.Location = New System.Drawing.Point(11, 230)
        Me.chkHSF.Name = "chkHSF"
        Me.chkHSF.Properties.Appearance.Options.UseTextOptions = True
        Me.chkHSF.Properties.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.chkHSF.Properties.AutoWidth = True
        Me.chkHSF.Properties.Caption = "HSF"
        Me.chkHSF.Properties.FullFocusRect = True
        Me.chkHSF.Size = New System.Drawing.Size(41, 19)
        Me.chkHSF.TabIndex = 2
        '
        'grpMain
        '
        Me.grpMain.Controls.Add(Me.chkIncludeOnROEEarnings)
        Me.grpMain.Controls.Add(Me.pnlExpenseAccount)
        Me.grpMain.Controls.Add(Me.chkCashBenefit)
        Me.grpMain.Controls.Add(Me.ctxtName)
        Me.grpMain.Controls.Add(Me.lblBenefitName)
        Me.grpMain.Location = New System.Drawing.Point(8, 8)
        Me.grpMain.Name = "grpMain"
        Me.grpMain.Size = New System.Drawing.Size(280, 295)
        Me.grpMain.TabIndex = 0
        Me.grpMain.TabStop = False
        '
        'chkIncludeOnROEEarnings
        '
        Me.chkIncludeOnROEEarnings.AEValue = True
        Me.chkIncludeOnROEEarnings.EditValue = True
        Me.chkIncludeOnROEEarnings.Location = New System.Drawing.Point(11, 76)
        Me.chkIncludeOnROEEarnings.Name = "chkIncludeOnROEEarnings"
        Me.chkIncludeOnROEEarnings.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIncludeOnROEEarnings.Properties.Appearance.Options.UseFont = True
        Me.chkIncludeOnROEEarnings.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIncludeOnROEEarnings.Properties.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.chkIncludeOnROEEarnings.Properties.AutoWidth = True
        Me.chkIncludeOnROEEarnings.Properties.Caption = "!!ROE (Earnings)"
        Me.chkIncludeOnROEEarnings.Properties.FullFocusRect = True
        Me.chkIncludeOnROEEarnings.Size = New System.Drawing.Size(103, 19)
        Me.chkIncludeOnROEEarnings.TabIndex = 3
        '
        'pnlExpenseAccount
        '
        Me.pnlExpenseAccount.Controls.Add(Me.bizExpenseAccountID)
        Me.pnlExpenseAccount.Controls.Add(Me.lblExpenseAccountID)
        Me.pnlExpenseAccount.Location = New System.Drawing.Point(11, 123)
        Me.pnlExpenseAccount.Name = "pnlExpenseAccount"
        Me.pnlExpenseAccount.Size = New System.Drawing.Size(264, 48)
        Me.pnlExpenseAccount.TabIndex = 5
        '
        'bizExpenseAccountID
        '
        Me.bizExpenseAccountID.AEValue = ""
        Me.bizExpenseAccountID.Location = New System.Drawing.Point(13, 22)
        Me.bizExpenseAccountID.Name = "bizExpenseAccountID"
        Me.bizExpenseAccountID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.bizExpenseAccountID.Size = New System.Drawing.Size(248, 20)
        Me.bizExpenseAccountID.TabIndex = 19
        '
        'lblExpenseAccountID
        '
        Me.lblExpenseAccountID.AutoSize = True
        Me.lblExpenseAccountID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExpenseAccountID.Location = New System.Drawing.Point(12, 6)
        Me.lblExpenseAccountID.Name = "lblExpenseAccountID"
        Me.lblExpenseAccountID.Size = New System.Drawing.Size(93, 13)
        Me.lblExpenseAccountID.TabIndex = 4
        Me.lblExpenseAccountID.Text = "Expense account:"
        '
        'chkCashBenefit
        '
        Me.chkCashBenefit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkCashBenefit.Location = New System.Drawing.Point(11, 105)
        Me.chkCashBenefit.Name = "chkCashBenefit"
        Me.chkCashBenefit.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCashBenefit.Properties.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.chkCashBenefit.Properties.AutoWidth = True
        Me.chkCashBenefit.Properties.Caption = "Cash benefit"
        Me.chkCashBenefit.Properties.FullFocusRect = True
        Me.chkCashBenefit.Size = New System.Drawing.Size(83, 19)
        Me.chkCashBenefit.TabIndex = 4
        '
        'ctxtName
        '
        Me.ctxtName.Location = New System.Drawing.Point(11, 34)
        Me.ctxtName.Name = "ctxtName"
        Me.ctxtName.Size = New System.Drawing.Size(237, 21)
        Me.ctxtName.TabIndex = 0
        Me.ctxtName.Tag = Nothing
        '
        'lblBenefitName
        '
        Me.lblBenefitName.AutoSize = True
        Me.lblBenefitName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBenefitName.Location = New System.Drawing.Point(11, 16)
        Me.lblBenefitName.Name = "lblBenefitName"
        Me.lblBenefitName.Size = New System.Drawing.Size(74, 13)
        Me.lblBenefitName.TabIndex = 0
        Me.lblBenefitName.Text = "Benefit name:"
        '
        'chkIsActive
        '
        Me.chkIsActive.Location = New System.Drawing.Point(9, 315)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActive.Properties.Appearance.Options.UseFont = True
        Me.chkIsActive.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIsActive.Properties.Appearance.TextOptions.WordWrap = CType(2, DevExpress.Utils.WordWrap)
        Me.chkIsActive.Properties.AutoWidth = True
        Me.chkIsActive.Properties.Caption = "Active"
        Me.chkIsActive.Properties.FullFocusRect = True
        Me.chkIsActive.Size = New System.Drawing.Size(52, 19)
        Me.chkIsActive.TabIndex = 2
        '
        'frmBenefitEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(609, 342)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.grpMain)
        Me.Controls.Add(Me.grpTax)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmBenefitEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Benefit Edit"
        Me.grpTax.ResumeLayout(False)
        CType(Me.chkTaxable.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboRL1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkWCB.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cboT4BoxNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkHSF.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMain.ResumeLayout(False)
        Me.grpMain.PerformLayout()
        CType(Me.chkIncludeOnROEEarnings.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlExpenseAccount.ResumeLayout(False)
        Me.pnlExpenseAccount.PerformLayout()
        CType(Me.bizExpenseAccountID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCashBenefit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizExpenseAccountID As MELRAREN.AEPickerLabelAccount
End Class
