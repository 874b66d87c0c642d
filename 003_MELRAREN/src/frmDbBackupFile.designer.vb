<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDbBackupFile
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
        Me.grpLastBackup = New System.Windows.Forms.GroupBox()
        Me.lblLastBackupLoc = New MELRAREN.agxLabel()
        Me.lblLastBackupLocLabel = New MELRAREN.agxLabel()
        Me.lblLastBackupDate = New MELRAREN.agxLabel()
        Me.lblLastBackupDateLabel = New MELRAREN.agxLabel()
        Me.grpCurrent = New System.Windows.Forms.GroupBox()
        Me.dirBackupTo = New GARDENIA.AEPickerLabelDirectory()
        Me.lblChooseBackupDestination = New MELRAREN.agxLabel()
        Me.btnBackUp = New GARDENIA.AEButton()
        Me.btnClose = New GARDENIA.AEButton()
        Me.btnBackUpDisc = New GARDENIA.AEButtonWithIconAndText()
        Me.grpLastBackup.SuspendLayout()
        Me.grpCurrent.SuspendLayout()
        CType(Me.dirBackupTo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpLastBackup
        '
        Me.grpLastBackup.Controls.Add(Me.lblLastBackupLoc)
        Me.grpLastBackup.Controls.Add(Me.lblLastBackupLocLabel)
        Me.grpLastBackup.Controls.Add(Me.lblLastBackupDate)
        Me.grpLastBackup.Controls.Add(Me.lblLastBackupDateLabel)
        Me.grpLastBackup.Location = New System.Drawing.Point(12, 13)
        Me.grpLastBackup.Name = "grpLastBackup"
        Me.grpLastBackup.Size = New System.Drawing.Size(620, 85)
        Me.grpLastBackup.TabIndex = 0
        Me.grpLastBackup.TabStop = False
        Me.grpLastBackup.Text = "!!Last Backup"
        '
        'lblLastBackupLoc
        '
        Me.lblLastBackupLoc.agxText = "C:\some\where\data.xxx"
        Me.lblLastBackupLoc.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastBackupLoc.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackupLoc.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLastBackupLoc.Location = New System.Drawing.Point(208, 48)
        Me.lblLastBackupLoc.Name = "lblLastBackupLoc"
        Me.lblLastBackupLoc.Size = New System.Drawing.Size(398, 27)
        Me.lblLastBackupLoc.TabIndex = 0
        Me.lblLastBackupLoc.Text = "C:\some\where\data.xxx"
        Me.lblLastBackupLoc.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastBackupLocLabel
        '
        Me.lblLastBackupLocLabel.agxText = "!!Last backed up to:"
        Me.lblLastBackupLocLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastBackupLocLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackupLocLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLastBackupLocLabel.Location = New System.Drawing.Point(6, 48)
        Me.lblLastBackupLocLabel.Name = "lblLastBackupLocLabel"
        Me.lblLastBackupLocLabel.Size = New System.Drawing.Size(196, 27)
        Me.lblLastBackupLocLabel.TabIndex = 0
        Me.lblLastBackupLocLabel.Text = "!!Last backed up to:"
        Me.lblLastBackupLocLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastBackupDate
        '
        Me.lblLastBackupDate.agxText = "[yyyy-mm-dd]"
        Me.lblLastBackupDate.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastBackupDate.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackupDate.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLastBackupDate.Location = New System.Drawing.Point(208, 20)
        Me.lblLastBackupDate.Name = "lblLastBackupDate"
        Me.lblLastBackupDate.Size = New System.Drawing.Size(398, 27)
        Me.lblLastBackupDate.TabIndex = 0
        Me.lblLastBackupDate.Text = "[yyyy-mm-dd]"
        Me.lblLastBackupDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastBackupDateLabel
        '
        Me.lblLastBackupDateLabel.agxText = "!!Last backed up on:"
        Me.lblLastBackupDateLabel.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblLastBackupDateLabel.BackColor = System.Drawing.Color.Transparent
        Me.lblLastBackupDateLabel.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblLastBackupDateLabel.Location = New System.Drawing.Point(6, 20)
        Me.lblLastBackupDateLabel.Name = "lblLastBackupDateLabel"
        Me.lblLastBackupDateLabel.Size = New System.Drawing.Size(196, 27)
        Me.lblLastBackupDateLabel.TabIndex = 0
        Me.lblLastBackupDateLabel.Text = "!!Last backed up on:"
        Me.lblLastBackupDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'grpCurrent
        '
        Me.grpCurrent.Controls.Add(Me.dirBackupTo)
        Me.grpCurrent.Controls.Add(Me.lblChooseBackupDestination)
        Me.grpCurrent.Location = New System.Drawing.Point(12, 108)
        Me.grpCurrent.Name = "grpCurrent"
        Me.grpCurrent.Size = New System.Drawing.Size(620, 83)
        Me.grpCurrent.TabIndex = 1
        Me.grpCurrent.TabStop = False
        Me.grpCurrent.Text = "!!Current backup"
        '
        'dirBackupTo
        '
        Me.dirBackupTo.AEValue = ""
        Me.dirBackupTo.Location = New System.Drawing.Point(9, 47)
        Me.dirBackupTo.Name = "dirBackupTo"
        Me.dirBackupTo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton()})
        Me.dirBackupTo.Size = New System.Drawing.Size(597, 20)
        Me.dirBackupTo.TabIndex = 2
        '
        'lblChooseBackupDestination
        '
        Me.lblChooseBackupDestination.agxText = "!!Choose where you want to store the backup copy"
        Me.lblChooseBackupDestination.agxTextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblChooseBackupDestination.BackColor = System.Drawing.Color.Transparent
        Me.lblChooseBackupDestination.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.lblChooseBackupDestination.Location = New System.Drawing.Point(6, 22)
        Me.lblChooseBackupDestination.Name = "lblChooseBackupDestination"
        Me.lblChooseBackupDestination.Size = New System.Drawing.Size(600, 23)
        Me.lblChooseBackupDestination.TabIndex = 1
        Me.lblChooseBackupDestination.Text = "!!Choose where you want to store the backup copy"
        Me.lblChooseBackupDestination.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnBackUp
        '
        Me.btnBackUp.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBackUp.Appearance.Options.UseForeColor = True
        Me.btnBackUp.Location = New System.Drawing.Point(425, 210)
        Me.btnBackUp.Name = "btnBackUp"
        Me.btnBackUp.Size = New System.Drawing.Size(120, 23)
        Me.btnBackUp.TabIndex = 3
        Me.btnBackUp.Text = "!!&Back Up"
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(551, 210)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(81, 23)
        Me.btnClose.TabIndex = 4
        Me.btnClose.Text = "!!&Close"
        '
        'btnBackUpDisc
        '
        Me.btnBackUpDisc.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnBackUpDisc.Appearance.Options.UseForeColor = True
        Me.btnBackUpDisc.Image = My.Resources.Resources.imgDisc
        Me.btnBackUpDisc.Location = New System.Drawing.Point(220, 210)
        Me.btnBackUpDisc.Name = "btnBackUpDisc"
        Me.btnBackUpDisc.Size = New System.Drawing.Size(199, 23)
        Me.btnBackUpDisc.TabIndex = 2
        Me.btnBackUpDisc.Text = "!! Back Up to Disc..."
        '
        'frmDbBackupFile
        '
        Me.AEDialog = True
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(643, 242)
        Me.Controls.Add(Me.btnBackUpDisc)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnBackUp)
        Me.Controls.Add(Me.grpCurrent)
        Me.Controls.Add(Me.grpLastBackup)
        Me.Name = "frmDbBackupFile"
        Me.Text = "!!Back Up <CurrentDataFile>"
        Me.grpLastBackup.ResumeLayout(False)
        Me.grpCurrent.ResumeLayout(False)
        CType(Me.dirBackupTo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpLastBackup As System.Windows.Forms.GroupBox
    Friend WithEvents grpCurrent As System.Windows.Forms.GroupBox
    Friend WithEvents btnBackUp As GARDENIA.AEButton
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents lblLastBackupLoc As agxLabel
    Friend WithEvents lblLastBackupLocLabel As agxLabel
    Friend WithEvents lblLastBackupDate As agxLabel
    Friend WithEvents lblLastBackupDateLabel As agxLabel
    Friend WithEvents lblChooseBackupDestination As agxLabel
    Friend WithEvents btnBackUpDisc As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents dirBackupTo As GARDENIA.AEPickerLabelDirectory
End Class
