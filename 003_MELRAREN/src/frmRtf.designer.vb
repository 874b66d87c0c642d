<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmRtf
    Inherits MELRAREN.frmBase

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
        Me.ButtonBar1 = New NorvoZo.ButtonBar()
        Me.RulerBar1 = New NorvoZo.RulerBar()
        Me.rtfTextEdit = New NorvoZo.TextControl()
        Me.btnOK = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.SuspendLayout()
        '
        'ButtonBar1
        '
        Me.ButtonBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ButtonBar1.Location = New System.Drawing.Point(0, 0)
        Me.ButtonBar1.Name = "ButtonBar1"
        Me.ButtonBar1.Size = New System.Drawing.Size(584, 28)
        Me.ButtonBar1.TabIndex = 0
        '
        'RulerBar1
        '
        Me.RulerBar1.Dock = System.Windows.Forms.DockStyle.Top
        Me.RulerBar1.Location = New System.Drawing.Point(0, 28)
        Me.RulerBar1.Name = "RulerBar1"
        Me.RulerBar1.Size = New System.Drawing.Size(584, 25)
        Me.RulerBar1.TabIndex = 1
        '
        'rtfTextEdit
        '
        Me.rtfTextEdit.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtfTextEdit.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.rtfTextEdit.Location = New System.Drawing.Point(0, 53)
        Me.rtfTextEdit.Name = "rtfTextEdit"
        Me.rtfTextEdit.Size = New System.Drawing.Size(584, 270)
        Me.rtfTextEdit.TabIndex = 2
        Me.rtfTextEdit.Text = ""
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(416, 331)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "!!&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(499, 331)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "!!&Cancel"
        '
        'frmRtf
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 362)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.rtfTextEdit)
        Me.Controls.Add(Me.RulerBar1)
        Me.Controls.Add(Me.ButtonBar1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRtf"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!Report Footer"
        Me.ResumeLayout(False)

    End Sub


    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnOK As GARDENIA.AEButton
    Friend WithEvents rtfTextEdit As NorvoZo.TextControl
    Friend WithEvents ButtonBar1 As NorvoZo.ButtonBar
    Friend WithEvents RulerBar1 As NorvoZo.RulerBar

End Class
