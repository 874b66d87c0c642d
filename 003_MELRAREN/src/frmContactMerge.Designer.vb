<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmContactMerge
    Inherits frmBase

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
    Friend WithEvents cboContact As GARDENIA.AEDropDownString
    Friend WithEvents lblInstructions As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOk = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.cboContact = New GARDENIA.AEDropDownString()
        Me.lblMergeFrom = New MELRAREN.agxLabel()
        Me.lblMergeFromName = New MELRAREN.agxLabel()
        Me.lblMergeTo = New MELRAREN.agxLabel()
        CType(Me.cboContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnOk.Location = New System.Drawing.Point(240, 169)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.RightToLeft = System.Windows.Forms.RightToLeft.[Yes]
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "!!&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(321, 169)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.RightToLeft = System.Windows.Forms.RightToLeft.[Yes]
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "!!&Cancel"
        '
        'lblInstructions
        '
        Me.lblInstructions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInstructions.Location = New System.Drawing.Point(8, 12)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(384, 52)
        Me.lblInstructions.TabIndex = 22
        Me.lblInstructions.Text = "!!Merge instructions"
        '
        'cboContact
        '
        Me.cboContact.Location = New System.Drawing.Point(160, 109)
        Me.cboContact.Name = "cboContact"
        Me.cboContact.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboContact.Size = New System.Drawing.Size(233, 20)
        Me.cboContact.TabIndex = 1
        '
        'lblMergeFrom
        '
        Me.lblMergeFrom.agxText = "!!Merge From:"
        Me.lblMergeFrom.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMergeFrom.BackColor = System.Drawing.Color.Transparent
        Me.lblMergeFrom.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMergeFrom.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMergeFrom.Location = New System.Drawing.Point(8, 77)
        Me.lblMergeFrom.Name = "lblMergeFrom"
        Me.lblMergeFrom.Size = New System.Drawing.Size(152, 20)
        Me.lblMergeFrom.TabIndex = 23
        Me.lblMergeFrom.Text = "!!Merge From:"
        Me.lblMergeFrom.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMergeFromName
        '
        Me.lblMergeFromName.agxBackColor = System.Drawing.SystemColors.Control
        Me.lblMergeFromName.agxBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMergeFromName.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMergeFromName.BackColor = System.Drawing.SystemColors.Control
        Me.lblMergeFromName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblMergeFromName.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMergeFromName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMergeFromName.Location = New System.Drawing.Point(160, 77)
        Me.lblMergeFromName.Name = "lblMergeFromName"
        Me.lblMergeFromName.Size = New System.Drawing.Size(232, 20)
        Me.lblMergeFromName.TabIndex = 0
        Me.lblMergeFromName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblMergeTo
        '
        Me.lblMergeTo.agxText = "!!Merge To:"
        Me.lblMergeTo.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblMergeTo.BackColor = System.Drawing.Color.Transparent
        Me.lblMergeTo.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblMergeTo.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblMergeTo.Location = New System.Drawing.Point(8, 109)
        Me.lblMergeTo.Name = "lblMergeTo"
        Me.lblMergeTo.Size = New System.Drawing.Size(152, 20)
        Me.lblMergeTo.TabIndex = 25
        Me.lblMergeTo.Text = "!!Merge To:"
        Me.lblMergeTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmContactMerge
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(406, 200)
        Me.Controls.Add(Me.lblMergeTo)
        Me.Controls.Add(Me.lblMergeFrom)
        Me.Controls.Add(Me.lblMergeFromName)
        Me.Controls.Add(Me.cboContact)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.lblInstructions)
        Me.ForeColor = System.Drawing.SystemColors.ControlText
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmContactMerge"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Merge Contact"
        CType(Me.cboContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblMergeFrom As agxLabel
    Friend WithEvents lblMergeFromName As agxLabel
    Friend WithEvents lblMergeTo As agxLabel
End Class
