<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDrillExport
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnCancel As GARDENIA.AEButton
    Friend WithEvents btnExport As GARDENIA.AEButton
    Friend WithEvents lblSelectFiscalYear As agxLabel
    Friend WithEvents cboFiscalYear As AEDropDownFiscal
    Friend WithEvents lblFileHeader As System.Windows.Forms.Label
    Friend WithEvents lblDivider2 As System.Windows.Forms.Label
    Friend WithEvents lblFileName As System.Windows.Forms.Label
    Friend WithEvents barProgress As System.Windows.Forms.ProgressBar
    Friend WithEvents lblDestFolder As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.btnExport = New GARDENIA.AEButton()
        Me.lblDestFolder = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.barProgress = New System.Windows.Forms.ProgressBar()
        Me.lblFileHeader = New System.Windows.Forms.Label()
        Me.lblDivider2 = New System.Windows.Forms.Label()
        Me.lblSelectFiscalYear = New agxLabel()
        Me.cboFiscalYear = New AEDropDownFiscal()
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCancel.Location = New System.Drawing.Point(412, 167)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "&Cancel"
        '
        'btnExport
        '
        Me.btnExport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnExport.Appearance.Options.UseForeColor = True
        Me.btnExport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExport.Location = New System.Drawing.Point(331, 167)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(75, 23)
        Me.btnExport.TabIndex = 4
        Me.btnExport.Text = "&Export"
        '
        'lblDestFolder
        '
        Me.lblDestFolder.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblDestFolder.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDestFolder.Location = New System.Drawing.Point(8, 50)
        Me.lblDestFolder.Name = "lblDestFolder"
        Me.lblDestFolder.Size = New System.Drawing.Size(480, 38)
        Me.lblDestFolder.TabIndex = 32
        Me.lblDestFolder.Text = "The exported data files will be saved in the folder ________________________________" & _
    "________"
        '
        'lblFileName
        '
        Me.lblFileName.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblFileName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFileName.Location = New System.Drawing.Point(134, 169)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(144, 18)
        Me.lblFileName.TabIndex = 32
        '
        'barProgress
        '
        Me.barProgress.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.barProgress.Location = New System.Drawing.Point(7, 145)
        Me.barProgress.Name = "barProgress"
        Me.barProgress.Size = New System.Drawing.Size(480, 17)
        Me.barProgress.TabIndex = 58
        '
        'lblFileHeader
        '
        Me.lblFileHeader.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.lblFileHeader.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblFileHeader.Location = New System.Drawing.Point(8, 169)
        Me.lblFileHeader.Name = "lblFileHeader"
        Me.lblFileHeader.Size = New System.Drawing.Size(120, 18)
        Me.lblFileHeader.TabIndex = 32
        Me.lblFileHeader.Text = "Exporting:"
        '
        'lblDivider2
        '
        Me.lblDivider2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblDivider2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDivider2.Location = New System.Drawing.Point(8, 128)
        Me.lblDivider2.Name = "lblDivider2"
        Me.lblDivider2.Size = New System.Drawing.Size(476, 2)
        Me.lblDivider2.TabIndex = 59
        '
        'lblSelectFiscalYear
        '
        Me.lblSelectFiscalYear.agxText = "!!Select a fiscal year to export:"
        Me.lblSelectFiscalYear.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblSelectFiscalYear.BackColor = System.Drawing.Color.Transparent
        Me.lblSelectFiscalYear.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblSelectFiscalYear.Location = New System.Drawing.Point(7, 13)
        Me.lblSelectFiscalYear.Name = "lblSelectFiscalYear"
        Me.lblSelectFiscalYear.Size = New System.Drawing.Size(197, 21)
        Me.lblSelectFiscalYear.TabIndex = 60
        Me.lblSelectFiscalYear.Text = "!!Select a fiscal year to export:"
        Me.lblSelectFiscalYear.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFiscalYear
        '
        Me.cboFiscalYear.Location = New System.Drawing.Point(204, 13)
        Me.cboFiscalYear.Name = "cboFiscalYear"
        Me.cboFiscalYear.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboFiscalYear.Size = New System.Drawing.Size(126, 20)
        Me.cboFiscalYear.TabIndex = 61
        '
        'frmDrillExport
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(493, 195)
        Me.Controls.Add(Me.cboFiscalYear)
        Me.Controls.Add(Me.lblSelectFiscalYear)
        Me.Controls.Add(Me.lblDivider2)
        Me.Controls.Add(Me.barProgress)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.lblDestFolder)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.lblFileHeader)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmDrillExport"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Export To Accountant's Drill"
        CType(Me.cboFiscalYear.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
