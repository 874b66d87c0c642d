<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXEnterpriseEdit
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

    Friend WithEvents lblMessage As MELRAREN.agxLabel
    Friend WithEvents lblDescription As MELRAREN.agxLabel
    Friend WithEvents txtDescription As MELRAREN.agxTextBox
    Friend WithEvents lblNotes As MELRAREN.agxLabel
    Friend WithEvents txtNotes As MELRAREN.agxTextBoxMultiLine
    Friend WithEvents chkIsActive As GARDENIA.AECheckEdit
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnSave As GARDENIA.AEButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblMessage = New MELRAREN.agxLabel()
        Me.lblDescription = New MELRAREN.agxLabel()
        Me.txtDescription = New MELRAREN.agxTextBox()
        Me.lblNotes = New MELRAREN.agxLabel()
        Me.txtNotes = New MELRAREN.agxTextBoxMultiLine()
        Me.chkIsActive = New GARDENIA.AECheckEdit()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnSave = New GARDENIA.AEButton()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblMessage
        '
        Me.lblMessage.agxText = "!!Message"
        Me.lblMessage.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMessage.BackColor = System.Drawing.Color.Transparent
        Me.lblMessage.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMessage.Location = New System.Drawing.Point(8, 8)
        Me.lblMessage.Name = "lblMessage"
        Me.lblMessage.Size = New System.Drawing.Size(424, 32)
        Me.lblMessage.TabIndex = 10
        Me.lblMessage.Text = "!!Message"
        Me.lblMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDescription
        '
        Me.lblDescription.agxText = "!!Enterprise:"
        Me.lblDescription.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblDescription.BackColor = System.Drawing.Color.Transparent
        Me.lblDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblDescription.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDescription.Location = New System.Drawing.Point(8, 48)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(96, 20)
        Me.lblDescription.TabIndex = 11
        Me.lblDescription.Text = "!!Enterprise:"
        Me.lblDescription.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtDescription
        '
        Me.txtDescription.agxMaxLength = 50
        Me.txtDescription.AutoSize = False
        Me.txtDescription.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtDescription.Location = New System.Drawing.Point(108, 48)
        Me.txtDescription.MaxLength = 50
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Size = New System.Drawing.Size(324, 20)
        Me.txtDescription.TabIndex = 0
        Me.txtDescription.Tag = Nothing
        Me.txtDescription.TextDetached = True
        Me.txtDescription.VerticalAlign = C1.Win.C1Input.VerticalAlignEnum.Center
        '
        'lblNotes
        '
        Me.lblNotes.agxText = "!!Notes:"
        Me.lblNotes.agxTextAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblNotes.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblNotes.Location = New System.Drawing.Point(8, 76)
        Me.lblNotes.Name = "lblNotes"
        Me.lblNotes.Size = New System.Drawing.Size(96, 20)
        Me.lblNotes.TabIndex = 12
        Me.lblNotes.Text = "!!Notes:"
        Me.lblNotes.TextAlign = System.Drawing.ContentAlignment.TopLeft
        '
        'txtNotes
        '
        Me.txtNotes.agxMaxLength = 1000
        Me.txtNotes.AutoSize = False
        Me.txtNotes.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtNotes.Location = New System.Drawing.Point(108, 76)
        Me.txtNotes.MaxLength = 1000
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(324, 80)
        Me.txtNotes.TabIndex = 1
        '
        'chkIsActive
        '
        Me.chkIsActive.EnterMoveNextControl = True
        Me.chkIsActive.Location = New System.Drawing.Point(106, 164)
        Me.chkIsActive.Name = "chkIsActive"
        Me.chkIsActive.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIsActive.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkIsActive.Properties.Appearance.Options.UseFont = True
        Me.chkIsActive.Properties.Appearance.Options.UseForeColor = True
        Me.chkIsActive.Properties.AutoWidth = True
        Me.chkIsActive.Properties.Caption = "!! Active"
        Me.chkIsActive.Properties.FullFocusRect = True
        Me.chkIsActive.Size = New System.Drawing.Size(63, 19)
        Me.chkIsActive.TabIndex = 2
        '
        'btnSave
        '
        Me.btnSave.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSave.Appearance.Options.UseForeColor = True
        Me.btnSave.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnSave.Location = New System.Drawing.Point(276, 192)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(75, 23)
        Me.btnSave.TabIndex = 3
        Me.btnSave.Text = "!!&Save"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(357, 192)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "!!&Cancel"
        '
        'frmGXEnterpriseEdit
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(440, 224)
        Me.Controls.Add(Me.lblMessage)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.txtDescription)
        Me.Controls.Add(Me.lblNotes)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.chkIsActive)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.btnCancel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGXEnterpriseEdit"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Enterprise"
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIsActive.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
