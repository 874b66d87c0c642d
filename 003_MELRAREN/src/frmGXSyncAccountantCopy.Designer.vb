<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXSyncAccountantCopy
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
        Me.btnImport = New GARDENIA.AEButton()
        Me.lblFileLabel = New agxLabel()
        Me.btnClose = New GARDENIA.AEButton()
        Me.prbMain = New System.Windows.Forms.ProgressBar()
        Me.filAccountantsCopy = New GARDENIA.AEPickerLabelFile()
        CType(Me.filAccountantsCopy.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnImport
        '
        Me.btnImport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnImport.Appearance.Options.UseForeColor = True
        Me.btnImport.Location = New System.Drawing.Point(274, 93)
        Me.btnImport.Name = "btnImport"
        Me.btnImport.Size = New System.Drawing.Size(75, 23)
        Me.btnImport.TabIndex = 6
        Me.btnImport.Text = "!!Import"
        '
        'lblFileLabel
        '
        Me.lblFileLabel.agxText = "!!Accountant's Copy Data File:"
        Me.lblFileLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFileLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileLabel.Location = New System.Drawing.Point(12, 9)
        Me.lblFileLabel.Name = "lblFileLabel"
        Me.lblFileLabel.Size = New System.Drawing.Size(512, 22)
        Me.lblFileLabel.TabIndex = 0
        Me.lblFileLabel.Text = "!!Accountant's Copy Data File:"
        Me.lblFileLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(355, 93)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 7
        Me.btnClose.Text = "!!Close"
        '
        'prbMain
        '
        Me.prbMain.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.prbMain.Location = New System.Drawing.Point(12, 96)
        Me.prbMain.Name = "prbMain"
        Me.prbMain.Size = New System.Drawing.Size(248, 20)
        Me.prbMain.Step = 1
        Me.prbMain.TabIndex = 110
        Me.prbMain.Visible = False
        '
        'filAccountantsCopy
        '
        Me.filAccountantsCopy.AEInError = False
        Me.filAccountantsCopy.AEValue = ""
        Me.filAccountantsCopy.EditValue = ""
        Me.filAccountantsCopy.Location = New System.Drawing.Point(15, 34)
        Me.filAccountantsCopy.Name = "filAccountantsCopy"
        Me.filAccountantsCopy.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.filAccountantsCopy.Size = New System.Drawing.Size(415, 20)
        Me.filAccountantsCopy.TabIndex = 111
        '
        'frmGXSyncAccountantCopy
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(444, 128)
        Me.Controls.Add(Me.filAccountantsCopy)
        Me.Controls.Add(Me.prbMain)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnImport)
        Me.Controls.Add(Me.lblFileLabel)
        Me.Name = "frmGXSyncAccountantCopy"
        Me.Text = "!!Import Accountant's Copy"
        CType(Me.filAccountantsCopy.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnImport As GARDENIA.AEButton
    Friend WithEvents lblFileLabel As MELRAREN.agxLabel
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents prbMain As System.Windows.Forms.ProgressBar
    Friend WithEvents filAccountantsCopy As GARDENIA.AEPickerLabelFile
End Class
