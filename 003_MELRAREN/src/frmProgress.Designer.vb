<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmProgress
	Inherits MELRAREN.frmBase

	'From Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub

	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.lblUserMessage = New MELRAREN.agxLabel
		Me.prgProgress = New MELRAREN.agxProgressBar
		Me.btnClose = New GARDENIA.AEButton
		Me.SuspendLayout()
		'
		'lblUserMessage
		'
		Me.lblUserMessage.BackColor = System.Drawing.Color.Transparent
		Me.lblUserMessage.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblUserMessage.Location = New System.Drawing.Point(12, 20)
		Me.lblUserMessage.Name = "lblUserMessage"
		Me.lblUserMessage.Size = New System.Drawing.Size(369, 53)
		Me.lblUserMessage.TabIndex = 99
		'
		'prgProgress
		'
		Me.prgProgress.agxStep = 10
		Me.prgProgress.agxValue = 0
		Me.prgProgress.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.prgProgress.Location = New System.Drawing.Point(12, 97)
		Me.prgProgress.Name = "prgProgress"
		Me.prgProgress.Size = New System.Drawing.Size(369, 23)
		Me.prgProgress.TabIndex = 100
		'
		'btnClose
		'
		Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnClose.Appearance.Options.UseForeColor = True
		Me.btnClose.Enabled = False
		Me.btnClose.Location = New System.Drawing.Point(305, 132)
		Me.btnClose.Name = "btnClose"
		Me.btnClose.Size = New System.Drawing.Size(76, 24)
		Me.btnClose.TabIndex = 101
		Me.btnClose.Text = "&Close"
		'
		'frmProgress
		'
		Me.AEDialog = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.ClientSize = New System.Drawing.Size(393, 168)
		Me.ControlBox = False
		Me.Controls.Add(Me.btnClose)
		Me.Controls.Add(Me.prgProgress)
		Me.Controls.Add(Me.lblUserMessage)
		Me.MaximizeBox = False
		Me.MinimizeBox = False
		Me.Name = "frmProgress"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = " Working..."
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents lblUserMessage As MELRAREN.agxLabel
	Friend WithEvents prgProgress As MELRAREN.agxProgressBar
	Friend WithEvents btnClose As GARDENIA.AEButton
End Class
