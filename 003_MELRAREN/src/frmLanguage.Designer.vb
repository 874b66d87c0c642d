<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLanguage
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
        Me.optEnglish = New System.Windows.Forms.RadioButton()
        Me.optFrench = New System.Windows.Forms.RadioButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.SuspendLayout()
        '
        'optEnglish
        '
        Me.optEnglish.Checked = True
        Me.optEnglish.Location = New System.Drawing.Point(24, 16)
        Me.optEnglish.Name = "optEnglish"
        Me.optEnglish.Size = New System.Drawing.Size(200, 17)
        Me.optEnglish.TabIndex = 0
        Me.optEnglish.Text = "English"
        '
        'optFrench
        '
        Me.optFrench.Location = New System.Drawing.Point(24, 42)
        Me.optFrench.Name = "optFrench"
        Me.optFrench.Size = New System.Drawing.Size(200, 17)
        Me.optFrench.TabIndex = 1
        Me.optFrench.Text = "Français"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(74, 95)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(84, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(164, 95)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(84, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel / Annuler"
        '
        'frmLanguage
        '
        Me.AcceptButton = Me.btnOk
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(260, 130)
        Me.Controls.Add(Me.optEnglish)
        Me.Controls.Add(Me.optFrench)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Name = "frmLanguage"
        Me.Text = "Language / Langue"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optEnglish As System.Windows.Forms.RadioButton
    Friend WithEvents optFrench As System.Windows.Forms.RadioButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
End Class
