<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessage
    Inherits frmBaseDevX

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
        Me.flwButtons = New System.Windows.Forms.FlowLayoutPanel()
        Me.lblMessage = New agxLabelAutoSize()
        Me.lnkLaunch = New agxLinkLabel()
        Me.SuspendLayout()
        '
        'flwButtons
        '
        Me.flwButtons.BackColor = System.Drawing.Color.Transparent
        Me.flwButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.flwButtons.Location = New System.Drawing.Point(10, 112)
        Me.flwButtons.Name = "flwButtons"
        Me.flwButtons.Size = New System.Drawing.Size(364, 30)
        Me.flwButtons.TabIndex = 0
        '
        'lblMessage
        '
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Segoe UI", 9.0!)
        Me.lblMessage.Location = New System.Drawing.Point(14, 14)
        Me.lblMessage.Margin = New System.Windows.Forms.Padding(4, 4, 4, 14)
        Me.lblMessage.MaximumSize = New System.Drawing.Size(450, 0)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(107, 33)
        Me.lblMessage.TabIndex = 2
        Me.lblMessage.Text = "agxLabelAutoSize"
        '
        'lnkLaunch
        '
        Me.lnkLaunch.agxAutoSize = True
        Me.lnkLaunch.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lnkLaunch.agxText = "Launch Label"
        Me.lnkLaunch.AutoSize = True
        Me.lnkLaunch.BackColor = System.Drawing.Color.Transparent
        Me.lnkLaunch.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lnkLaunch.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
        Me.lnkLaunch.Location = New System.Drawing.Point(18, 96)
        Me.lnkLaunch.Name = "lnkLaunch"
        Me.lnkLaunch.Size = New System.Drawing.Size(69, 13)
        Me.lnkLaunch.TabIndex = 3
        Me.lnkLaunch.TabStop = True
        Me.lnkLaunch.Text = "Launch Label"
        Me.lnkLaunch.Visible = False
        '
        'frmMessage
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.ClientSize = New System.Drawing.Size(384, 152)
        Me.Controls.Add(Me.lnkLaunch)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.flwButtons)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessage"
        Me.Padding = New System.Windows.Forms.Padding(10)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Form1"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents flwButtons As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents lblMessage As agxLabelAutoSize
    Friend WithEvents lnkLaunch As agxLinkLabel
End Class
