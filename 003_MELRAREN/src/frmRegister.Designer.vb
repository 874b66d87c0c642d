<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegister
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblSerialNum = New System.Windows.Forms.Label()
        Me.txtSerialNumber = New System.Windows.Forms.TextBox()
        Me.lblSerialNumberHelp = New System.Windows.Forms.Label()
        Me.lblEmail = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.lblUserType = New System.Windows.Forms.Label()
        Me.cboUserType = New System.Windows.Forms.ComboBox()
        Me.chkPayroll = New System.Windows.Forms.CheckBox()
        Me.lblTransactionsRemaining = New System.Windows.Forms.Label()
        Me.lnkActivateByPhone = New System.Windows.Forms.LinkLabel()
        Me.btnActivate = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.SuspendLayout()
        '
        'lblDescription
        '
        Me.lblDescription.Location = New System.Drawing.Point(12, 9)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(396, 56)
        Me.lblDescription.TabIndex = 0
        Me.lblDescription.Text = "!!Description"
        '
        'lblSerialNum
        '
        Me.lblSerialNum.Location = New System.Drawing.Point(12, 76)
        Me.lblSerialNum.Name = "lblSerialNum"
        Me.lblSerialNum.Size = New System.Drawing.Size(120, 13)
        Me.lblSerialNum.TabIndex = 1
        Me.lblSerialNum.Text = "!!Serial number:"
        '
        'txtSerialNumber
        '
        Me.txtSerialNumber.MaxLength = 20
        Me.txtSerialNumber.Location = New System.Drawing.Point(140, 73)
        Me.txtSerialNumber.Name = "txtSerialNumber"
        Me.txtSerialNumber.Size = New System.Drawing.Size(160, 20)
        Me.txtSerialNumber.TabIndex = 2
        '
        'lblSerialNumberHelp
        '
        Me.lblSerialNumberHelp.Location = New System.Drawing.Point(140, 96)
        Me.lblSerialNumberHelp.Name = "lblSerialNumberHelp"
        Me.lblSerialNumberHelp.Size = New System.Drawing.Size(268, 26)
        Me.lblSerialNumberHelp.TabIndex = 3
        Me.lblSerialNumberHelp.Text = "!!Serial number help"
        '
        'lblEmail
        '
        Me.lblEmail.Location = New System.Drawing.Point(12, 130)
        Me.lblEmail.Name = "lblEmail"
        Me.lblEmail.Size = New System.Drawing.Size(120, 13)
        Me.lblEmail.TabIndex = 4
        Me.lblEmail.Text = "!!Email:"
        '
        'txtEmail
        '
        Me.txtEmail.MaxLength = 100
        Me.txtEmail.Location = New System.Drawing.Point(140, 127)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(268, 20)
        Me.txtEmail.TabIndex = 5
        '
        'lblUserType
        '
        Me.lblUserType.Location = New System.Drawing.Point(12, 157)
        Me.lblUserType.Name = "lblUserType"
        Me.lblUserType.Size = New System.Drawing.Size(120, 13)
        Me.lblUserType.TabIndex = 6
        Me.lblUserType.Text = "!!User type:"
        '
        'cboUserType
        '
        Me.cboUserType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserType.Location = New System.Drawing.Point(140, 154)
        Me.cboUserType.Name = "cboUserType"
        Me.cboUserType.Size = New System.Drawing.Size(200, 21)
        Me.cboUserType.TabIndex = 7
        '
        'chkPayroll
        '
        Me.chkPayroll.Location = New System.Drawing.Point(140, 182)
        Me.chkPayroll.Name = "chkPayroll"
        Me.chkPayroll.Size = New System.Drawing.Size(268, 17)
        Me.chkPayroll.TabIndex = 8
        Me.chkPayroll.Text = "!!Payroll"
        '
        'lblTransactionsRemaining
        '
        Me.lblTransactionsRemaining.Location = New System.Drawing.Point(12, 208)
        Me.lblTransactionsRemaining.Name = "lblTransactionsRemaining"
        Me.lblTransactionsRemaining.Size = New System.Drawing.Size(396, 26)
        Me.lblTransactionsRemaining.TabIndex = 9
        Me.lblTransactionsRemaining.Text = "!!Transactions remaining"
        '
        'lnkActivateByPhone
        '
        Me.lnkActivateByPhone.Location = New System.Drawing.Point(12, 268)
        Me.lnkActivateByPhone.Name = "lnkActivateByPhone"
        Me.lnkActivateByPhone.Size = New System.Drawing.Size(200, 13)
        Me.lnkActivateByPhone.TabIndex = 10
        Me.lnkActivateByPhone.Text = "!!Activate by phone"
        '
        'btnActivate
        '
        Me.btnActivate.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnActivate.Appearance.Options.UseForeColor = True
        Me.btnActivate.Location = New System.Drawing.Point(232, 263)
        Me.btnActivate.Name = "btnActivate"
        Me.btnActivate.Size = New System.Drawing.Size(84, 23)
        Me.btnActivate.TabIndex = 11
        Me.btnActivate.Text = "!!Activate"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(324, 263)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(84, 23)
        Me.btnCancel.TabIndex = 12
        Me.btnCancel.Text = "!!Cancel"
        '
        'frmRegister
        '
        Me.AcceptButton = Me.btnActivate
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(420, 300)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblSerialNum)
        Me.Controls.Add(Me.txtSerialNumber)
        Me.Controls.Add(Me.lblSerialNumberHelp)
        Me.Controls.Add(Me.lblEmail)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.lblUserType)
        Me.Controls.Add(Me.cboUserType)
        Me.Controls.Add(Me.chkPayroll)
        Me.Controls.Add(Me.lblTransactionsRemaining)
        Me.Controls.Add(Me.lnkActivateByPhone)
        Me.Controls.Add(Me.btnActivate)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "frmRegister"
        Me.Text = "!!Activate"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblSerialNum As System.Windows.Forms.Label
    Friend WithEvents txtSerialNumber As System.Windows.Forms.TextBox
    Friend WithEvents lblSerialNumberHelp As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents txtEmail As System.Windows.Forms.TextBox
    Friend WithEvents lblUserType As System.Windows.Forms.Label
    Friend WithEvents cboUserType As System.Windows.Forms.ComboBox
    Friend WithEvents chkPayroll As System.Windows.Forms.CheckBox
    Friend WithEvents lblTransactionsRemaining As System.Windows.Forms.Label
    Friend WithEvents lnkActivateByPhone As System.Windows.Forms.LinkLabel
    Friend WithEvents btnActivate As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
End Class
