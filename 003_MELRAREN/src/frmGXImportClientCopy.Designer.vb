<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXImportClientCopy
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
        Me.lblExtractToLabel = New MELRAREN.agxLabel()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnImport = New GARDENIA.AEButton()
        Me.lblFileLabel = New MELRAREN.agxLabel()
        Me.dirExtractTo = New GARDENIA.AEPickerLabelDirectory()
        Me.filClientCopy = New GARDENIA.AEPickerLabelFile()
        CType(Me.dirExtractTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.filClientCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblExtractToLabel
        '
        Me.lblExtractToLabel.agxText = "!!Extract To:"
        Me.lblExtractToLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExtractToLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblExtractToLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblExtractToLabel.Location = New System.Drawing.Point(12, 61)
        Me.lblExtractToLabel.Name = "lblExtractToLabel"
        Me.lblExtractToLabel.Size = New System.Drawing.Size(415, 22)
        Me.lblExtractToLabel.TabIndex = 111
        Me.lblExtractToLabel.Text = "!!Extract To:"
        Me.lblExtractToLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(352, 135)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "!!Close"
        '
        'btnImport
        '
        Me.btnImport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnImport.Appearance.Options.UseForeColor = True
        Me.btnImport.Location = New System.Drawing.Point(271, 135)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 2
        Me.btnImport.Text = "!!Import"
        '
        'lblFileLabel
        '
        Me.lblFileLabel.agxText = "!!Client's Copy Data File:"
        Me.lblFileLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFileLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileLabel.Location = New System.Drawing.Point(12, 9)
        Me.lblFileLabel.Name = "lblFileLabel"
        Me.lblFileLabel.Size = New System.Drawing.Size(415, 22)
        Me.lblFileLabel.TabIndex = 0
        Me.lblFileLabel.Text = "!!Client's Copy Data File:"
        Me.lblFileLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dirExtractTo
        '
        Me.dirExtractTo.AEValue = ""
        Me.dirExtractTo.Location = New System.Drawing.Point(12, 86)
        Me.dirExtractTo.Name = "dirExtractTo"
        Me.dirExtractTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dirExtractTo.Size = New System.Drawing.Size(415, 20)
        Me.dirExtractTo.TabIndex = 1
        '
        'filClientCopy
        '
        Me.filClientCopy.AEInError = False
        Me.filClientCopy.AEValue = ""
        Me.filClientCopy.EditValue = ""
        Me.filClientCopy.Location = New System.Drawing.Point(12, 34)
        Me.filClientCopy.Name = "filClientCopy"
        Me.filClientCopy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filClientCopy.Size = New System.Drawing.Size(415, 20)
        Me.filClientCopy.TabIndex = 0
        '
        'frmGXImportClientCopy
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(439, 170)
        Me.Controls.Add(Me.dirExtractTo)
        Me.Controls.Add(Me.filClientCopy)
        Me.Controls.Add(Me.lblExtractToLabel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.lblFileLabel)
        Me.Name = "frmGXImportClientCopy"
        Me.Text = "!!Import Client's Copy"
        CType(Me.dirExtractTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.filClientCopy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnImport As GARDENIA.AEButton
    Friend WithEvents lblFileLabel As MELRAREN.agxLabel
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents lblExtractToLabel As MELRAREN.agxLabel
    Friend WithEvents dirExtractTo As GARDENIA.AEPickerLabelDirectory
    Friend WithEvents filClientCopy As GARDENIA.AEPickerLabelFile
End Class
