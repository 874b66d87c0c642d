<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCAISExport
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents optAccrual As System.Windows.Forms.RadioButton
    Friend WithEvents optCash As System.Windows.Forms.RadioButton
    Friend WithEvents grpAccountingMethod As System.Windows.Forms.GroupBox
    Friend WithEvents lblExportFileNameLabel As System.Windows.Forms.Label
    Friend WithEvents btnExport As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblExportFileNameLabel = New System.Windows.Forms.Label()
        Me.grpAccountingMethod = New System.Windows.Forms.GroupBox()
        Me.optCash = New System.Windows.Forms.RadioButton()
        Me.optAccrual = New System.Windows.Forms.RadioButton()
        Me.btnExport = New GARDENIA.AEButton()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.filExport = New GARDENIA.AEPickerLabelSaveAs()
        Me.grpAccountingMethod.SuspendLayout()
        CType(Me.filExport.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblExportFileNameLabel
        '
        Me.lblExportFileNameLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblExportFileNameLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblExportFileNameLabel.Location = New System.Drawing.Point(10, 10)
        Me.lblExportFileNameLabel.Name = "lblExportFileNameLabel"
        Me.lblExportFileNameLabel.Size = New System.Drawing.Size(200, 22)
        Me.lblExportFileNameLabel.TabIndex = 50
        Me.lblExportFileNameLabel.Text = "Export file name:"
        Me.lblExportFileNameLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpAccountingMethod
        '
        Me.grpAccountingMethod.Controls.Add(Me.optCash)
        Me.grpAccountingMethod.Controls.Add(Me.optAccrual)
        Me.grpAccountingMethod.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.grpAccountingMethod.Location = New System.Drawing.Point(10, 67)
        Me.grpAccountingMethod.Name = "grpAccountingMethod"
        Me.grpAccountingMethod.Size = New System.Drawing.Size(200, 80)
        Me.grpAccountingMethod.TabIndex = 52
        Me.grpAccountingMethod.TabStop = False
        Me.grpAccountingMethod.Text = "Method"
        '
        'optCash
        '
        Me.optCash.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optCash.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optCash.Location = New System.Drawing.Point(16, 48)
        Me.optCash.Name = "optCash"
        Me.optCash.Size = New System.Drawing.Size(168, 17)
        Me.optCash.TabIndex = 3
        Me.optCash.Text = "Cash"
        '
        'optAccrual
        '
        Me.optAccrual.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.optAccrual.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccrual.Location = New System.Drawing.Point(16, 26)
        Me.optAccrual.Name = "optAccrual"
        Me.optAccrual.Size = New System.Drawing.Size(168, 17)
        Me.optAccrual.TabIndex = 2
        Me.optAccrual.Text = "Accrual"
        '
        'btnExport
        '
        Me.btnExport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnExport.Appearance.Options.UseForeColor = True
        Me.btnExport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExport.Location = New System.Drawing.Point(415, 173)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 56
        Me.btnExport.Text = "&Export"
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(496, 173)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 55
        Me.btnCancel.Text = "&Cancel"
        '
        'filExport
        '
        Me.filExport.AEValue = ""
        Me.filExport.Location = New System.Drawing.Point(13, 35)
        Me.filExport.Name = "filExport"
        Me.filExport.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filExport.Size = New System.Drawing.Size(561, 20)
        Me.filExport.TabIndex = 0
        '
        'frmCAISExport
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(583, 208)
        Me.Controls.Add(Me.filExport)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.grpAccountingMethod)
        Me.Controls.Add(Me.lblExportFileNameLabel)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmCAISExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!Export AgriStability To Excel"
        Me.grpAccountingMethod.ResumeLayout(False)
        CType(Me.filExport.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents filExport As GARDENIA.AEPickerLabelSaveAs
End Class
