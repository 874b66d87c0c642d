<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChequeEditAdvance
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
    Friend WithEvents ctxtAccruedAdvances As MELRAREN.agxTextBoxNumeric
    Friend WithEvents ctxtAdvancePay As MELRAREN.agxTextBoxNumeric
    Friend WithEvents txtMemo As MELRAREN.agxTextBox
    Friend WithEvents lblMemo As MELRAREN.agxLabel
    Friend WithEvents ctxtChequeNumber As MELRAREN.agxTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAdvancePayLabel As System.Windows.Forms.Label
    Friend WithEvents lblAccruedAdvancesLabel As System.Windows.Forms.Label
    Friend WithEvents lblEmployeeName As System.Windows.Forms.Label
    Friend WithEvents lblChequeNumberLabel As System.Windows.Forms.Label
    Friend WithEvents lblChequeDateLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.lblChequeDate = New System.Windows.Forms.Label()
        Me.txtMemo = New MELRAREN.agxTextBox()
        Me.ctxtChequeNumber = New MELRAREN.agxTextBox()
        Me.lblChequeDateLabel = New System.Windows.Forms.Label()
        Me.lblChequeNumberLabel = New System.Windows.Forms.Label()
        Me.lblEmployeeName = New System.Windows.Forms.Label()
        Me.lblMemo = New MELRAREN.agxLabel()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        Me.lblAccruedAdvancesLabel = New System.Windows.Forms.Label()
        Me.lblAdvancePayLabel = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.ctxtAccruedAdvances = New MELRAREN.agxTextBoxNumeric()
        Me.ctxtAdvancePay = New MELRAREN.agxTextBoxNumeric()
        Me.GroupBox2.SuspendLayout()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtChequeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.ctxtAccruedAdvances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAdvancePay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.lblChequeDate)
        Me.GroupBox2.Controls.Add(Me.txtMemo)
        Me.GroupBox2.Controls.Add(Me.ctxtChequeNumber)
        Me.GroupBox2.Controls.Add(Me.lblChequeDateLabel)
        Me.GroupBox2.Controls.Add(Me.lblChequeNumberLabel)
        Me.GroupBox2.Controls.Add(Me.lblEmployeeName)
        Me.GroupBox2.Controls.Add(Me.lblMemo)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 5)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(344, 136)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        '
        'lblChequeDate
        '
        Me.lblChequeDate.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblChequeDate.Location = New System.Drawing.Point(224, 104)
        Me.lblChequeDate.Name = "lblChequeDate"
        Me.lblChequeDate.Size = New System.Drawing.Size(96, 20)
        Me.lblChequeDate.TabIndex = 105
        Me.lblChequeDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMemo
        '
        Me.txtMemo.agxMaxLength = 32767
        Me.txtMemo.AutoSize = False
        Me.txtMemo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtMemo.Location = New System.Drawing.Point(8, 104)
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Size = New System.Drawing.Size(208, 20)
        Me.txtMemo.TabIndex = 1
        Me.txtMemo.Tag = Nothing
        Me.txtMemo.TextDetached = True
        '
        'ctxtChequeNumber
        '
        Me.ctxtChequeNumber.agxMaxLength = 32767
        Me.ctxtChequeNumber.AutoSize = False
        Me.ctxtChequeNumber.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtChequeNumber.Location = New System.Drawing.Point(8, 64)
        Me.ctxtChequeNumber.Name = "ctxtChequeNumber"
        Me.ctxtChequeNumber.Size = New System.Drawing.Size(96, 20)
        Me.ctxtChequeNumber.TabIndex = 0
        Me.ctxtChequeNumber.Tag = Nothing
        Me.ctxtChequeNumber.TextDetached = True
        '
        'lblChequeDateLabel
        '
        Me.lblChequeDateLabel.AutoSize = True
        Me.lblChequeDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChequeDateLabel.Location = New System.Drawing.Point(224, 88)
        Me.lblChequeDateLabel.Name = "lblChequeDateLabel"
        Me.lblChequeDateLabel.Size = New System.Drawing.Size(34, 13)
        Me.lblChequeDateLabel.TabIndex = 4
        Me.lblChequeDateLabel.Text = "Date:"
        '
        'lblChequeNumberLabel
        '
        Me.lblChequeNumberLabel.AutoSize = True
        Me.lblChequeNumberLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblChequeNumberLabel.Location = New System.Drawing.Point(8, 48)
        Me.lblChequeNumberLabel.Name = "lblChequeNumberLabel"
        Me.lblChequeNumberLabel.Size = New System.Drawing.Size(61, 13)
        Me.lblChequeNumberLabel.TabIndex = 2
        Me.lblChequeNumberLabel.Text = "Reference:"
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.AutoSize = True
        Me.lblEmployeeName.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblEmployeeName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEmployeeName.Location = New System.Drawing.Point(8, 16)
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Size = New System.Drawing.Size(173, 19)
        Me.lblEmployeeName.TabIndex = 1
        Me.lblEmployeeName.Text = "Employee Name Here"
        '
        'lblMemo
        '
        Me.lblMemo.agxText = "!!Memo:!!"
        Me.lblMemo.BackColor = System.Drawing.Color.Transparent
        Me.lblMemo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMemo.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblMemo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMemo.Location = New System.Drawing.Point(7, 87)
        Me.lblMemo.Name = "lblMemo"
        Me.lblMemo.Size = New System.Drawing.Size(247, 21)
        Me.lblMemo.TabIndex = 44
        Me.lblMemo.Text = "!!Memo:!!"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(279, 247)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(199, 247)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 0
        Me.btnSave.Text = "&Save"
        '
        'lblAccruedAdvancesLabel
        '
        Me.lblAccruedAdvancesLabel.AutoSize = True
        Me.lblAccruedAdvancesLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAccruedAdvancesLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblAccruedAdvancesLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccruedAdvancesLabel.Location = New System.Drawing.Point(8, 52)
        Me.lblAccruedAdvancesLabel.Name = "lblAccruedAdvancesLabel"
        Me.lblAccruedAdvancesLabel.Size = New System.Drawing.Size(50, 13)
        Me.lblAccruedAdvancesLabel.TabIndex = 9
        Me.lblAccruedAdvancesLabel.Text = "Accrued:"
        Me.lblAccruedAdvancesLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblAdvancePayLabel
        '
        Me.lblAdvancePayLabel.AutoSize = True
        Me.lblAdvancePayLabel.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAdvancePayLabel.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblAdvancePayLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAdvancePayLabel.Location = New System.Drawing.Point(8, 23)
        Me.lblAdvancePayLabel.Name = "lblAdvancePayLabel"
        Me.lblAdvancePayLabel.Size = New System.Drawing.Size(67, 13)
        Me.lblAdvancePayLabel.TabIndex = 7
        Me.lblAdvancePayLabel.Text = "Net amount:"
        Me.lblAdvancePayLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.GroupBox1.Controls.Add(Me.ctxtAccruedAdvances)
        Me.GroupBox1.Controls.Add(Me.lblAccruedAdvancesLabel)
        Me.GroupBox1.Controls.Add(Me.ctxtAdvancePay)
        Me.GroupBox1.Controls.Add(Me.lblAdvancePayLabel)
        Me.GroupBox1.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 144)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(344, 82)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        '
        'ctxtAccruedAdvances
        '
        Me.ctxtAccruedAdvances.agxText = "ctxtAccruedAdvances"
        Me.ctxtAccruedAdvances.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAccruedAdvances.AutoSize = False
        Me.ctxtAccruedAdvances.Enabled = False
        Me.ctxtAccruedAdvances.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtAccruedAdvances.Location = New System.Drawing.Point(224, 50)
        Me.ctxtAccruedAdvances.Name = "ctxtAccruedAdvances"
        Me.ctxtAccruedAdvances.Size = New System.Drawing.Size(96, 20)
        Me.ctxtAccruedAdvances.TabIndex = 1
        Me.ctxtAccruedAdvances.Tag = Nothing
        Me.ctxtAccruedAdvances.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtAccruedAdvances.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAccruedAdvances.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'ctxtAdvancePay
        '
        Me.ctxtAdvancePay.agxText = "ctxtAdvancePay"
        Me.ctxtAdvancePay.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAdvancePay.AutoSize = False
        Me.ctxtAdvancePay.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.ctxtAdvancePay.Location = New System.Drawing.Point(224, 20)
        Me.ctxtAdvancePay.Name = "ctxtAdvancePay"
        Me.ctxtAdvancePay.Size = New System.Drawing.Size(96, 20)
        Me.ctxtAdvancePay.TabIndex = 0
        Me.ctxtAdvancePay.Tag = Nothing
        Me.ctxtAdvancePay.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ctxtAdvancePay.Value = New Decimal(New Integer() {0, 0, 0, 0})
        Me.ctxtAdvancePay.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
        '
        'frmChequeEditAdvance
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(359, 276)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSave)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmChequeEditAdvance"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Advance Paycheque"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtChequeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.ctxtAccruedAdvances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAdvancePay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblChequeDate As System.Windows.Forms.Label
End Class
