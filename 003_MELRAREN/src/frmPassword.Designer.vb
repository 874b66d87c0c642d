<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPassword
	Inherits MELRAREN.frmBase

	'Form overrides dispose to clean up the component list.
	<System.Diagnostics.DebuggerNonUserCode()> _
	Protected Overrides Sub Dispose(ByVal disposing As Boolean)
		If disposing AndAlso components IsNot Nothing Then
			components.Dispose()
		End If
		MyBase.Dispose(disposing)
	End Sub
	Friend WithEvents btnOk As GARDENIA.AEButton
	Friend WithEvents btnCancel As GARDENIA.AEButton
	Friend WithEvents lblFileName As System.Windows.Forms.Label
	Friend WithEvents ctxtPassword As C1.Win.C1Input.C1TextBox
	Friend WithEvents Label2 As System.Windows.Forms.Label
	Friend WithEvents Label1 As System.Windows.Forms.Label
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer

	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.  
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.Label1 = New System.Windows.Forms.Label()
		Me.Label2 = New System.Windows.Forms.Label()
		Me.ctxtPassword = New C1.Win.C1Input.C1TextBox()
		Me.btnOk = New GARDENIA.AEButton()
		Me.lblFileName = New System.Windows.Forms.Label()
		Me.btnCancel = New GARDENIA.AEButton()
		CType(Me.ctxtPassword, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Label1
		'
		Me.Label1.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label1.Location = New System.Drawing.Point(4, 7)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(330, 18)
		Me.Label1.TabIndex = 0
		Me.Label1.Text = "Enter the password for the following data file:"
		'
		'Label2
		'
		Me.Label2.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.Label2.Location = New System.Drawing.Point(44, 93)
		Me.Label2.Name = "Label2"
		Me.Label2.Size = New System.Drawing.Size(90, 18)
		Me.Label2.TabIndex = 2
		Me.Label2.Text = "Password:"
		Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'ctxtPassword
		'
		Me.ctxtPassword.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.ctxtPassword.Location = New System.Drawing.Point(139, 93)
		Me.ctxtPassword.Name = "ctxtPassword"
		Me.ctxtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
		Me.ctxtPassword.Size = New System.Drawing.Size(108, 21)
		Me.ctxtPassword.TabIndex = 3
		Me.ctxtPassword.Tag = Nothing
		'
		'btnOk
		'
		Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnOk.Appearance.Options.UseForeColor = True
		Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnOk.Location = New System.Drawing.Point(176, 135)
		Me.btnOk.Name = "btnOk"
		Me.btnOk.Size = New System.Drawing.Size(75, 23)
		Me.btnOk.TabIndex = 4
		Me.btnOk.Text = "&OK"
		'
		'lblFileName
		'
		Me.lblFileName.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
		Me.lblFileName.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lblFileName.Location = New System.Drawing.Point(4, 34)
		Me.lblFileName.Name = "lblFileName"
		Me.lblFileName.Size = New System.Drawing.Size(330, 41)
		Me.lblFileName.TabIndex = 1
		Me.lblFileName.Text = "FILENAME"
		Me.lblFileName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
		'
		'btnCancel
		'
		Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnCancel.Appearance.Options.UseForeColor = True
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnCancel.Location = New System.Drawing.Point(257, 135)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 5
		Me.btnCancel.Text = "&Cancel"
		'
		'frmPassword
		'
		Me.AcceptButton = Me.btnOk
		Me.AEDialog = True
		Me.AEAutoResizeNoGrids = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(338, 164)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.lblFileName)
		Me.Controls.Add(Me.btnOk)
		Me.Controls.Add(Me.ctxtPassword)
		Me.Controls.Add(Me.Label2)
		Me.Controls.Add(Me.Label1)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Name = "frmPassword"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "Password"
		CType(Me.ctxtPassword, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
