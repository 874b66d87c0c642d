<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDbRestoreFile
    Inherits frmBase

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
        Me.lstSourceFiles = New System.Windows.Forms.ListBox()
        Me.prgScan = New System.Windows.Forms.ProgressBar()
        Me.objFileSearchWorker = New System.ComponentModel.BackgroundWorker()
        Me.pnlScan = New System.Windows.Forms.Panel()
        Me.btnStop = New GARDENIA.AEButtonWithIconAndText()
        Me.lblScan = New agxLabelPath()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnRestore = New GARDENIA.AEButton()
        Me.lblChooseDestinationFolder = New agxLabel()
        Me.pnlFileDetails = New System.Windows.Forms.Panel()
        Me.lblFileSize = New agxLabel()
        Me.lblFileSizeLabel = New agxLabel()
        Me.lblFileVersion = New agxLabel()
        Me.lblFileCreated = New agxLabel()
        Me.lblFileVersionLabel = New agxLabel()
        Me.lblFileCreatedLabel = New agxLabel()
        Me.lblChooseSourceFile = New agxLabel()
        Me.lblChooseSourceFolder = New agxLabel()
        Me.dirRestoreFrom = New GARDENIA.AEPickerLabelDirectory()
        Me.dirRestoreTo = New GARDENIA.AEPickerLabelDirectory()
        Me.pnlScan.SuspendLayout()
        Me.pnlFileDetails.SuspendLayout()
        CType(Me.dirRestoreFrom.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dirRestoreTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lstSourceFiles
        '
        Me.lstSourceFiles.FormattingEnabled = True
        Me.lstSourceFiles.HorizontalScrollbar = True
        Me.lstSourceFiles.Location = New System.Drawing.Point(12, 115)
        Me.lstSourceFiles.Name = "lstSourceFiles"
        Me.lstSourceFiles.Size = New System.Drawing.Size(593, 134)
        Me.lstSourceFiles.TabIndex = 2
        '
        'prgScan
        '
        Me.prgScan.Enabled = False
        Me.prgScan.Location = New System.Drawing.Point(0, 0)
        Me.prgScan.Name = "prgScan"
        Me.prgScan.Size = New System.Drawing.Size(111, 23)
        Me.prgScan.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.prgScan.TabIndex = 2
        '
        'objFileSearchWorker
        '
        Me.objFileSearchWorker.WorkerReportsProgress = True
        Me.objFileSearchWorker.WorkerSupportsCancellation = True
        '
        'pnlScan
        '
        Me.pnlScan.Controls.Add(Me.btnStop)
        Me.pnlScan.Controls.Add(Me.prgScan)
        Me.pnlScan.Controls.Add(Me.lblScan)
        Me.pnlScan.Location = New System.Drawing.Point(12, 63)
        Me.pnlScan.Name = "pnlScan"
        Me.pnlScan.Size = New System.Drawing.Size(593, 23)
        Me.pnlScan.TabIndex = 13
        '
        'btnStop
        '
        Me.btnStop.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnStop.Appearance.Options.UseForeColor = True
        Me.btnStop.Image = My.Resources.Resources.imgSlash
        Me.btnStop.Location = New System.Drawing.Point(519, 0)
        Me.btnStop.Name = "btnStop"
        Me.btnStop.Size = New System.Drawing.Size(74, 23)
        Me.btnStop.TabIndex = 4
        Me.btnStop.Text = "&Stop"
        '
        'lblScan
        '
        Me.lblScan.agxBorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblScan.agxText = "[progress]"
        Me.lblScan.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblScan.AutoEllipsis = True
        Me.lblScan.BackColor = System.Drawing.Color.Transparent
        Me.lblScan.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblScan.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblScan.Location = New System.Drawing.Point(123, 1)
        Me.lblScan.Name = "lblScan"
        Me.lblScan.Size = New System.Drawing.Size(384, 22)
        Me.lblScan.TabIndex = 3
        Me.lblScan.Text = "[progress]"
        Me.lblScan.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.Location = New System.Drawing.Point(518, 358)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(87, 23)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "!!&Close"
        '
        'btnRestore
        '
        Me.btnRestore.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRestore.Appearance.Options.UseForeColor = True
        Me.btnRestore.Location = New System.Drawing.Point(425, 358)
        Me.btnRestore.Name = "btnRestore"
        Me.btnRestore.Size = New System.Drawing.Size(87, 23)
        Me.btnRestore.TabIndex = 4
        Me.btnRestore.Text = "!!&Restore"
        '
        'lblChooseDestinationFolder
        '
        Me.lblChooseDestinationFolder.agxText = "!!Choose the location where you want to place the restored data file."
        Me.lblChooseDestinationFolder.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChooseDestinationFolder.BackColor = System.Drawing.Color.Transparent
        Me.lblChooseDestinationFolder.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChooseDestinationFolder.Location = New System.Drawing.Point(12, 299)
        Me.lblChooseDestinationFolder.Name = "lblChooseDestinationFolder"
        Me.lblChooseDestinationFolder.Size = New System.Drawing.Size(593, 23)
        Me.lblChooseDestinationFolder.TabIndex = 6
        Me.lblChooseDestinationFolder.Text = "!!Choose the location where you want to place the restored data file."
        Me.lblChooseDestinationFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlFileDetails
        '
        Me.pnlFileDetails.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlFileDetails.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlFileDetails.Controls.Add(Me.lblFileSize)
        Me.pnlFileDetails.Controls.Add(Me.lblFileSizeLabel)
        Me.pnlFileDetails.Controls.Add(Me.lblFileVersion)
        Me.pnlFileDetails.Controls.Add(Me.lblFileCreated)
        Me.pnlFileDetails.Controls.Add(Me.lblFileVersionLabel)
        Me.pnlFileDetails.Controls.Add(Me.lblFileCreatedLabel)
        Me.pnlFileDetails.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.pnlFileDetails.Location = New System.Drawing.Point(12, 255)
        Me.pnlFileDetails.Name = "pnlFileDetails"
        Me.pnlFileDetails.Size = New System.Drawing.Size(593, 41)
        Me.pnlFileDetails.TabIndex = 5
        '
        'lblFileSize
        '
        Me.lblFileSize.agxText = "-"
        Me.lblFileSize.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileSize.BackColor = System.Drawing.Color.Transparent
        Me.lblFileSize.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileSize.Location = New System.Drawing.Point(410, 3)
        Me.lblFileSize.Name = "lblFileSize"
        Me.lblFileSize.Size = New System.Drawing.Size(178, 14)
        Me.lblFileSize.TabIndex = 0
        Me.lblFileSize.Text = "-"
        Me.lblFileSize.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFileSizeLabel
        '
        Me.lblFileSizeLabel.agxText = "Size:"
        Me.lblFileSizeLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileSizeLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFileSizeLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileSizeLabel.Location = New System.Drawing.Point(283, 3)
        Me.lblFileSizeLabel.Name = "lblFileSizeLabel"
        Me.lblFileSizeLabel.Size = New System.Drawing.Size(124, 14)
        Me.lblFileSizeLabel.TabIndex = 0
        Me.lblFileSizeLabel.Text = "Size:"
        Me.lblFileSizeLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFileVersion
        '
        Me.lblFileVersion.agxText = "-"
        Me.lblFileVersion.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblFileVersion.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileVersion.Location = New System.Drawing.Point(79, 22)
        Me.lblFileVersion.Name = "lblFileVersion"
        Me.lblFileVersion.Size = New System.Drawing.Size(199, 14)
        Me.lblFileVersion.TabIndex = 0
        Me.lblFileVersion.Text = "-"
        Me.lblFileVersion.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFileCreated
        '
        Me.lblFileCreated.agxText = "-"
        Me.lblFileCreated.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileCreated.BackColor = System.Drawing.Color.Transparent
        Me.lblFileCreated.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileCreated.Location = New System.Drawing.Point(79, 3)
        Me.lblFileCreated.Name = "lblFileCreated"
        Me.lblFileCreated.Size = New System.Drawing.Size(199, 14)
        Me.lblFileCreated.TabIndex = 0
        Me.lblFileCreated.Text = "-"
        Me.lblFileCreated.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFileVersionLabel
        '
        Me.lblFileVersionLabel.agxText = "Version:"
        Me.lblFileVersionLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileVersionLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFileVersionLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileVersionLabel.Location = New System.Drawing.Point(3, 22)
        Me.lblFileVersionLabel.Name = "lblFileVersionLabel"
        Me.lblFileVersionLabel.Size = New System.Drawing.Size(70, 14)
        Me.lblFileVersionLabel.TabIndex = 0
        Me.lblFileVersionLabel.Text = "Version:"
        Me.lblFileVersionLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFileCreatedLabel
        '
        Me.lblFileCreatedLabel.agxText = "Created:"
        Me.lblFileCreatedLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblFileCreatedLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblFileCreatedLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblFileCreatedLabel.Location = New System.Drawing.Point(3, 3)
        Me.lblFileCreatedLabel.Name = "lblFileCreatedLabel"
        Me.lblFileCreatedLabel.Size = New System.Drawing.Size(70, 14)
        Me.lblFileCreatedLabel.TabIndex = 0
        Me.lblFileCreatedLabel.Text = "Created:"
        Me.lblFileCreatedLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChooseSourceFile
        '
        Me.lblChooseSourceFile.agxText = "!!Choose the data file you would like to restore."
        Me.lblChooseSourceFile.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChooseSourceFile.BackColor = System.Drawing.Color.Transparent
        Me.lblChooseSourceFile.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChooseSourceFile.Location = New System.Drawing.Point(12, 89)
        Me.lblChooseSourceFile.Name = "lblChooseSourceFile"
        Me.lblChooseSourceFile.Size = New System.Drawing.Size(593, 23)
        Me.lblChooseSourceFile.TabIndex = 3
        Me.lblChooseSourceFile.Text = "!!Choose the data file you would like to restore."
        Me.lblChooseSourceFile.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblChooseSourceFolder
        '
        Me.lblChooseSourceFolder.agxText = "!!Choose the location where you keep your backup files."
        Me.lblChooseSourceFolder.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChooseSourceFolder.BackColor = System.Drawing.Color.Transparent
        Me.lblChooseSourceFolder.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChooseSourceFolder.Location = New System.Drawing.Point(12, 9)
        Me.lblChooseSourceFolder.Name = "lblChooseSourceFolder"
        Me.lblChooseSourceFolder.Size = New System.Drawing.Size(593, 23)
        Me.lblChooseSourceFolder.TabIndex = 0
        Me.lblChooseSourceFolder.Text = "!!Choose the location where you keep your backup files."
        Me.lblChooseSourceFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dirRestoreFrom
        '
        Me.dirRestoreFrom.AEValue = ""
        Me.dirRestoreFrom.Location = New System.Drawing.Point(12, 35)
        Me.dirRestoreFrom.Name = "dirRestoreFrom"
        Me.dirRestoreFrom.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dirRestoreFrom.Size = New System.Drawing.Size(593, 20)
        Me.dirRestoreFrom.TabIndex = 0
        '
        'dirRestoreTo
        '
        Me.dirRestoreTo.AEValue = ""
        Me.dirRestoreTo.Location = New System.Drawing.Point(12, 325)
        Me.dirRestoreTo.Name = "dirRestoreTo"
        Me.dirRestoreTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dirRestoreTo.Size = New System.Drawing.Size(593, 20)
        Me.dirRestoreTo.TabIndex = 3
        '
        'frmDbRestoreFile
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(616, 393)
        Me.Controls.Add(Me.dirRestoreTo)
        Me.Controls.Add(Me.dirRestoreFrom)
        Me.Controls.Add(Me.pnlScan)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRestore)
        Me.Controls.Add(Me.lblChooseDestinationFolder)
        Me.Controls.Add(Me.pnlFileDetails)
        Me.Controls.Add(Me.lstSourceFiles)
        Me.Controls.Add(Me.lblChooseSourceFile)
        Me.Controls.Add(Me.lblChooseSourceFolder)
        Me.Name = "frmDbRestoreFile"
        Me.Text = "!!Restore"
        Me.pnlScan.ResumeLayout(False)
        Me.pnlFileDetails.ResumeLayout(False)
        CType(Me.dirRestoreFrom.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dirRestoreTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblChooseSourceFolder As agxLabel
    Friend WithEvents lblChooseSourceFile As agxLabel
    Friend WithEvents lstSourceFiles As System.Windows.Forms.ListBox
    Friend WithEvents pnlFileDetails As System.Windows.Forms.Panel
    Friend WithEvents lblChooseDestinationFolder As agxLabel
    Friend WithEvents btnRestore As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton

    Friend WithEvents lblFileCreatedLabel As agxLabel
    Friend WithEvents lblFileSize As agxLabel
    Friend WithEvents lblFileSizeLabel As agxLabel
    Friend WithEvents lblFileVersion As agxLabel
    Friend WithEvents lblFileCreated As agxLabel
    Friend WithEvents lblFileVersionLabel As agxLabel
    Friend WithEvents prgScan As ProgressBar
    Friend WithEvents objFileSearchWorker As System.ComponentModel.BackgroundWorker
    Friend WithEvents lblScan As agxLabelPath
    Friend WithEvents pnlScan As Panel
    Friend WithEvents dirRestoreFrom As GARDENIA.AEPickerLabelDirectory
    Friend WithEvents dirRestoreTo As GARDENIA.AEPickerLabelDirectory
    Friend WithEvents btnStop As GARDENIA.AEButtonWithIconAndText
End Class
