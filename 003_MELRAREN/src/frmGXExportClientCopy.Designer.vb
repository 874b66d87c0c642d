<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXExportClientCopy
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
        Me.btnExport = New GARDENIA.AEButton()
        Me.lblFileLabel = New MELRAREN.agxLabel()
        Me.btnClose = New GARDENIA.AEButton()
        Me.lblExportToLabel = New MELRAREN.agxLabel()
        Me.filClientCopy = New GARDENIA.AEPickerLabelFile()
        Me.dirExportTo = New GARDENIA.AEPickerLabelDirectory()
        CType(Me.filClientCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dirExportTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExport
        '
        Me.btnExport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnExport.Appearance.Options.UseForeColor = True
        Me.btnExport.Location = New System.Drawing.Point(271, 135)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 2
        Me.btnExport.Text = "!!Export"
        '
        'lblFileLabel
        '
        Me.lblFileLabel.agxText = "!!Client's Copy Data File:"
        Me.lblFileLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFileLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileLabel.Location = New System.Drawing.Point(12, 9)
        Me.lblFileLabel.Name = "lblFileLabel"
        Me.lblFileLabel.Size = New System.Drawing.Size(417, 22)
        Me.lblFileLabel.TabIndex = 0
        Me.lblFileLabel.Text = "!!Client's Copy Data File:"
        Me.lblFileLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'lblExportToLabel
        '
        Me.lblExportToLabel.agxText = "!!Export To:"
        Me.lblExportToLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblExportToLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblExportToLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblExportToLabel.Location = New System.Drawing.Point(12, 61)
        Me.lblExportToLabel.Name = "lblExportToLabel"
        Me.lblExportToLabel.Size = New System.Drawing.Size(417, 22)
        Me.lblExportToLabel.TabIndex = 111
        Me.lblExportToLabel.Text = "!!Export To:"
        Me.lblExportToLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        'dirExportTo
        '
        Me.dirExportTo.AEValue = ""
        Me.dirExportTo.Location = New System.Drawing.Point(12, 86)
        Me.dirExportTo.Name = "dirExportTo"
        Me.dirExportTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dirExportTo.Size = New System.Drawing.Size(415, 20)
        Me.dirExportTo.TabIndex = 1
        '
        'frmGXExportClientCopy
        '
        Me.AEAutoResizeNoGrids = True
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(439, 170)
        Me.Controls.Add(Me.dirExportTo)
        Me.Controls.Add(Me.filClientCopy)
        Me.Controls.Add(Me.lblExportToLabel)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.lblFileLabel)
        Me.Name = "frmGXExportClientCopy"
        Me.Text = "!!Export Client's Copy"
        CType(Me.filClientCopy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dirExportTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnExport As GARDENIA.AEButton
    Friend WithEvents lblFileLabel As MELRAREN.agxLabel
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents lblExportToLabel As MELRAREN.agxLabel
    Friend WithEvents filClientCopy As GARDENIA.AEPickerLabelFile
    Friend WithEvents dirExportTo As GARDENIA.AEPickerLabelDirectory
End Class
