<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTransactionNotes
    Inherits frmBase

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnOk = New GARDENIA.AEButton()
        Me.txtInternalNotes = New MELRAREN.agxTextBox()
        Me.txtExternalNotes = New MELRAREN.agxTextBox()
        Me.lblInternalNotes = New System.Windows.Forms.Label()
        Me.lblExternalNotes = New System.Windows.Forms.Label()
        CType(Me.txtInternalNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExternalNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(381, 263)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(76, 24)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOk.Location = New System.Drawing.Point(299, 263)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(76, 24)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = "&OK"
        '
        'txtInternalNotes
        '
        Me.txtInternalNotes.agxMaxLength = 32767
        Me.txtInternalNotes.AutoSize = False
        Me.txtInternalNotes.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtInternalNotes.Location = New System.Drawing.Point(8, 22)
        Me.txtInternalNotes.Multiline = True
        Me.txtInternalNotes.Name = "txtInternalNotes"
        Me.txtInternalNotes.Size = New System.Drawing.Size(447, 20)
        Me.txtInternalNotes.TabIndex = 0
        Me.txtInternalNotes.Tag = Nothing
        Me.txtInternalNotes.TextDetached = True
        '
        'txtExternalNotes
        '
        Me.txtExternalNotes.agxMaxLength = 32767
        Me.txtExternalNotes.AutoSize = False
        Me.txtExternalNotes.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.txtExternalNotes.Location = New System.Drawing.Point(9, 153)
        Me.txtExternalNotes.Multiline = True
        Me.txtExternalNotes.Name = "txtExternalNotes"
        Me.txtExternalNotes.Size = New System.Drawing.Size(447, 20)
        Me.txtExternalNotes.TabIndex = 1
        Me.txtExternalNotes.Tag = Nothing
        Me.txtExternalNotes.TextDetached = True
        '
        'lblInternalNotes
        '
        Me.lblInternalNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblInternalNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblInternalNotes.Location = New System.Drawing.Point(8, 3)
        Me.lblInternalNotes.Name = "lblInternalNotes"
        Me.lblInternalNotes.Size = New System.Drawing.Size(446, 18)
        Me.lblInternalNotes.TabIndex = 4
        Me.lblInternalNotes.Text = "!!Internal Notes:"
        Me.lblInternalNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExternalNotes
        '
        Me.lblExternalNotes.BackColor = System.Drawing.Color.Transparent
        Me.lblExternalNotes.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExternalNotes.Location = New System.Drawing.Point(9, 134)
        Me.lblExternalNotes.Name = "lblExternalNotes"
        Me.lblExternalNotes.Size = New System.Drawing.Size(446, 18)
        Me.lblExternalNotes.TabIndex = 5
        Me.lblExternalNotes.Text = "!!External Notes:"
        Me.lblExternalNotes.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmTransactionNotes
        '
        Me.AEAutoResizeNoGrids = True
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(464, 293)
        Me.Controls.Add(Me.lblExternalNotes)
        Me.Controls.Add(Me.lblInternalNotes)
        Me.Controls.Add(Me.txtExternalNotes)
        Me.Controls.Add(Me.txtInternalNotes)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTransactionNotes"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "  Edit Notes"
        CType(Me.txtInternalNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExternalNotes, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents txtInternalNotes As MELRAREN.agxTextBox
    Friend WithEvents txtExternalNotes As MELRAREN.agxTextBox
    Friend WithEvents lblInternalNotes As Label
    Friend WithEvents lblExternalNotes As Label
End Class
