<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmT2042CodeEdit
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblCode As MELRAREN.agxLabel
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton
    Friend WithEvents txtDescription As MELRAREN.agxTextBox
    Friend WithEvents lblDescription As MELRAREN.agxLabel
    Friend WithEvents txtCode As MELRAREN.agxTextBoxNumeric

	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Me.lblCode = New MELRAREN.agxLabel()
		Me.btnCancel = New GARDENIA.AEButton()
		Me.btnSave = New GARDENIA.AEButton()
		Me.txtDescription = New MELRAREN.agxTextBox()
		Me.lblDescription = New MELRAREN.agxLabel()
		Me.txtCode = New MELRAREN.agxTextBoxNumeric()
		CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'lblCode
		'
		Me.lblCode.agxText = "!!Code:"
		Me.lblCode.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblCode.BackColor = System.Drawing.Color.Transparent
		Me.lblCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblCode.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lblCode.Location = New System.Drawing.Point(8, 12)
		Me.lblCode.Name = "lblCode"
		Me.lblCode.Size = New System.Drawing.Size(116, 20)
		Me.lblCode.TabIndex = 0
		Me.lblCode.Text = "!!Code:"
		Me.lblCode.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'btnCancel
		'
		Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnCancel.Appearance.Options.UseForeColor = True
		Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnCancel.Location = New System.Drawing.Point(526, 88)
		Me.btnCancel.Name = "btnCancel"
		Me.btnCancel.Size = New System.Drawing.Size(75, 23)
		Me.btnCancel.TabIndex = 6
		Me.btnCancel.Text = "!!&Cancel"
		'
		'btnSave
		'
		Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnSave.Appearance.Options.UseForeColor = True
		Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.btnSave.Location = New System.Drawing.Point(445, 88)
		Me.btnSave.Name = "btnSave"
		Me.btnSave.Size = New System.Drawing.Size(75, 23)
		Me.btnSave.TabIndex = 5
		Me.btnSave.Text = "!!&Save"
		'
		'txtDescription
		'
		Me.txtDescription.agxMaxLength = 30
		Me.txtDescription.AutoSize = False
		Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtDescription.Location = New System.Drawing.Point(128, 40)
		Me.txtDescription.MaxLength = 30
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Size = New System.Drawing.Size(472, 20)
		Me.txtDescription.TabIndex = 1
		Me.txtDescription.Tag = Nothing
		Me.txtDescription.TextDetached = True
		Me.txtDescription.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
		'
		'lblDescription
		'
		Me.lblDescription.agxText = "!!Description:"
		Me.lblDescription.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
		Me.lblDescription.BackColor = System.Drawing.Color.Transparent
		Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
		Me.lblDescription.Location = New System.Drawing.Point(8, 40)
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.Size = New System.Drawing.Size(116, 20)
		Me.lblDescription.TabIndex = 39
		Me.lblDescription.Text = "!!Description:"
		Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
		'
		'txtCode
		'
		Me.txtCode.agxText = "txtCode"
		Me.txtCode.agxValue = New Decimal(New Integer() {0, 0, 0, 0})
		Me.txtCode.AutoSize = False
		Me.txtCode.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.txtCode.Location = New System.Drawing.Point(128, 12)
		Me.txtCode.Name = "txtCode"
		Me.txtCode.Size = New System.Drawing.Size(80, 20)
		Me.txtCode.TabIndex = 0
		Me.txtCode.Tag = Nothing
		Me.txtCode.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
		Me.txtCode.Value = New Decimal(New Integer() {0, 0, 0, 0})
		Me.txtCode.VisibleButtons = C1.Win.C1Input.DropDownControlButtonFlags.None
		'
		'frmT2042CodeEdit
		'
		Me.AEDialog = True
		Me.AEAutoResizeNoGrids = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
		Me.BackColor = System.Drawing.Color.WhiteSmoke
		Me.CancelButton = Me.btnCancel
		Me.ClientSize = New System.Drawing.Size(609, 118)
		Me.Controls.Add(Me.btnCancel)
		Me.Controls.Add(Me.btnSave)
		Me.Controls.Add(Me.txtCode)
		Me.Controls.Add(Me.lblCode)
		Me.Controls.Add(Me.txtDescription)
		Me.Controls.Add(Me.lblDescription)
		Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
		Me.Name = "frmT2042CodeEdit"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
		Me.Text = "!!Edit"
		CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub

End Class
