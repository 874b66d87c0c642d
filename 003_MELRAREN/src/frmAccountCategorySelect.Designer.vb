<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountCategorySelect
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
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents optCategory5 As System.Windows.Forms.RadioButton
    Friend WithEvents optCategory4 As System.Windows.Forms.RadioButton
    Friend WithEvents optCategory3 As System.Windows.Forms.RadioButton
    Friend WithEvents optCategory2 As System.Windows.Forms.RadioButton
    Friend WithEvents optCategory1 As System.Windows.Forms.RadioButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblMessage As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblMessage = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.optCategory5 = New System.Windows.Forms.RadioButton()
        Me.optCategory4 = New System.Windows.Forms.RadioButton()
        Me.optCategory3 = New System.Windows.Forms.RadioButton()
        Me.optCategory2 = New System.Windows.Forms.RadioButton()
        Me.optCategory1 = New System.Windows.Forms.RadioButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(47, 195)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(128, 195)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'lblMessage
        '
        Me.lblMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMessage.Location = New System.Drawing.Point(8, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(200, 40)
        Me.lblMessage.TabIndex = 7
        Me.lblMessage.Text = "Select the account category for the new account."
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.optCategory5)
        Me.Panel1.Controls.Add(Me.optCategory4)
        Me.Panel1.Controls.Add(Me.optCategory3)
        Me.Panel1.Controls.Add(Me.optCategory2)
        Me.Panel1.Controls.Add(Me.optCategory1)
        Me.Panel1.Location = New System.Drawing.Point(8, 48)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(192, 136)
        Me.Panel1.TabIndex = 8
        '
        'optCategory5
        '
        Me.optCategory5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCategory5.Location = New System.Drawing.Point(8, 104)
        Me.optCategory5.Name = "optCategory5"
        Me.optCategory5.Size = New System.Drawing.Size(176, 24)
        Me.optCategory5.TabIndex = 4
        Me.optCategory5.Text = "Expense"
        '
        'optCategory4
        '
        Me.optCategory4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCategory4.Location = New System.Drawing.Point(8, 80)
        Me.optCategory4.Name = "optCategory4"
        Me.optCategory4.Size = New System.Drawing.Size(176, 24)
        Me.optCategory4.TabIndex = 3
        Me.optCategory4.Text = "Income"
        '
        'optCategory3
        '
        Me.optCategory3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCategory3.Location = New System.Drawing.Point(8, 56)
        Me.optCategory3.Name = "optCategory3"
        Me.optCategory3.Size = New System.Drawing.Size(176, 24)
        Me.optCategory3.TabIndex = 2
        Me.optCategory3.Text = "Equity"
        '
        'optCategory2
        '
        Me.optCategory2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCategory2.Location = New System.Drawing.Point(8, 32)
        Me.optCategory2.Name = "optCategory2"
        Me.optCategory2.Size = New System.Drawing.Size(176, 24)
        Me.optCategory2.TabIndex = 1
        Me.optCategory2.Text = "Liability"
        '
        'optCategory1
        '
        Me.optCategory1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCategory1.Location = New System.Drawing.Point(8, 8)
        Me.optCategory1.Name = "optCategory1"
        Me.optCategory1.Size = New System.Drawing.Size(176, 24)
        Me.optCategory1.TabIndex = 0
        Me.optCategory1.Text = "Asset"
        '
        'frmAccountCategorySelect
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(210, 225)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAccountCategorySelect"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Category"
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
