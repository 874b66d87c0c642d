<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDownloadUpdate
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
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDownloadUpdate))
		Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
		Me.btnYesDownloadNew = New GARDENIA.AEButton()
		Me.btnNoDownloadNew = New GARDENIA.AEButton()
		Me.lblTotalBytes = New agxLabel()
		Me.prgDownloadProgress = New agxProgressBar()
		Me.lblDownloadDescription1 = New GARDENIA.AELabel()
		Me.lblDownloadDescription2 = New GARDENIA.AELabel()
		Me.lblInstallingText = New GARDENIA.AELabel()
		Me.lblBytesReceived = New GARDENIA.AELabel()
		Me.SuspendLayout()
		'
		'btnYesDownloadNew
		'
		Me.btnYesDownloadNew.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnYesDownloadNew.Appearance.Options.UseForeColor = True
		Me.btnYesDownloadNew.Location = New System.Drawing.Point(133, 156)
		Me.btnYesDownloadNew.Name = "btnYesDownloadNew"
		Me.btnYesDownloadNew.Size = New System.Drawing.Size(112, 23)
		Me.btnYesDownloadNew.TabIndex = 20
		Me.btnYesDownloadNew.Text = "Download Now"
		'
		'btnNoDownloadNew
		'
		Me.btnNoDownloadNew.Appearance.ForeColor = System.Drawing.Color.Black
		Me.btnNoDownloadNew.Appearance.Options.UseForeColor = True
		Me.btnNoDownloadNew.Location = New System.Drawing.Point(251, 156)
		Me.btnNoDownloadNew.Name = "btnNoDownloadNew"
		Me.btnNoDownloadNew.Size = New System.Drawing.Size(134, 23)
		Me.btnNoDownloadNew.TabIndex = 21
		Me.btnNoDownloadNew.Text = "Remind Me Later"
		'
		'lblTotalBytes
		'
		Me.lblTotalBytes.agxForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
		Me.lblTotalBytes.agxText = "/ 100.00 MB"
		Me.lblTotalBytes.agxTextAlign = System.Drawing.ContentAlignment.MiddleRight
		Me.lblTotalBytes.BackColor = System.Drawing.Color.Transparent
		Me.lblTotalBytes.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.lblTotalBytes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer), CType(CType(68, Byte), Integer))
		Me.lblTotalBytes.Location = New System.Drawing.Point(310, 99)
		Me.lblTotalBytes.Name = "lblTotalBytes"
		Me.lblTotalBytes.Size = New System.Drawing.Size(75, 21)
		Me.lblTotalBytes.TabIndex = 18
		Me.lblTotalBytes.Text = "/ 100.00 MB"
		Me.lblTotalBytes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
		'
		'prgDownloadProgress
		'
		Me.prgDownloadProgress.agxStep = 10
		Me.prgDownloadProgress.agxValue = 0
		Me.prgDownloadProgress.Font = New System.Drawing.Font("Tahoma", 8.0!)
		Me.prgDownloadProgress.Location = New System.Drawing.Point(8, 123)
		Me.prgDownloadProgress.Name = "prgDownloadProgress"
		Me.prgDownloadProgress.Size = New System.Drawing.Size(377, 23)
		Me.prgDownloadProgress.TabIndex = 10
		'
		'lblDownloadDescription1
		'
		Me.lblDownloadDescription1.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
		Me.lblDownloadDescription1.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.lblDownloadDescription1.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
		Me.lblDownloadDescription1.Location = New System.Drawing.Point(8, 6)
		Me.lblDownloadDescription1.Name = "lblDownloadDescription1"
		Me.lblDownloadDescription1.Size = New System.Drawing.Size(374, 39)
		Me.lblDownloadDescription1.TabIndex = 22
		Me.lblDownloadDescription1.Text = "A new update is available to download.  The size of the download is [PARAM].  Do " &
    "you want to download and install it now?"
		'
		'lblDownloadDescription2
		'
		Me.lblDownloadDescription2.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
		Me.lblDownloadDescription2.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.lblDownloadDescription2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
		Me.lblDownloadDescription2.Location = New System.Drawing.Point(8, 48)
		Me.lblDownloadDescription2.Name = "lblDownloadDescription2"
		Me.lblDownloadDescription2.Size = New System.Drawing.Size(375, 43)
		Me.lblDownloadDescription2.TabIndex = 23
		Me.lblDownloadDescription2.Text = "Click Download Now to start the download.  When it's complete, AgExpert Analyst w" &
    "ill close and the update will install."
		'
		'lblInstallingText
		'
		Me.lblInstallingText.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
		Me.lblInstallingText.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.lblInstallingText.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
		Me.lblInstallingText.Location = New System.Drawing.Point(5, 99)
		Me.lblInstallingText.Name = "lblInstallingText"
		Me.lblInstallingText.Size = New System.Drawing.Size(172, 21)
		Me.lblInstallingText.TabIndex = 24
		Me.lblInstallingText.Text = "Downloading....."
		'
		'lblBytesReceived
		'
		Me.lblBytesReceived.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Center
		Me.lblBytesReceived.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
		Me.lblBytesReceived.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
		Me.lblBytesReceived.Location = New System.Drawing.Point(226, 99)
		Me.lblBytesReceived.Name = "lblBytesReceived"
		Me.lblBytesReceived.Size = New System.Drawing.Size(78, 21)
		Me.lblBytesReceived.TabIndex = 26
		Me.lblBytesReceived.Text = "100 MB"
		'
		'frmDownloadUpdate
		'
		Me.AEDialog = True
		Me.AEAutoResizeNoGrids = True
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.ClientSize = New System.Drawing.Size(392, 188)
		Me.Controls.Add(Me.lblBytesReceived)
		Me.Controls.Add(Me.lblInstallingText)
		Me.Controls.Add(Me.lblDownloadDescription2)
		Me.Controls.Add(Me.lblDownloadDescription1)
		Me.Controls.Add(Me.btnNoDownloadNew)
		Me.Controls.Add(Me.btnYesDownloadNew)
		Me.Controls.Add(Me.lblTotalBytes)
		Me.Controls.Add(Me.prgDownloadProgress)
		Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
		Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
		Me.MinimumSize = New System.Drawing.Size(408, 226)
		Me.Name = "frmDownloadUpdate"
		Me.Text = "Download Update"
		Me.ResumeLayout(False)

	End Sub

	Friend WithEvents FolderBrowserDialog1 As Windows.Forms.FolderBrowserDialog
    Friend WithEvents prgDownloadProgress As agxProgressBar
    Friend WithEvents lblTotalBytes As agxLabel
	Friend WithEvents btnYesDownloadNew As GARDENIA.AEButton
	Friend WithEvents btnNoDownloadNew As GARDENIA.AEButton
	Friend WithEvents lblDownloadDescription1 As GARDENIA.AELabel
	Friend WithEvents lblDownloadDescription2 As GARDENIA.AELabel
	Friend WithEvents lblInstallingText As GARDENIA.AELabel
	Friend WithEvents lblBytesReceived As GARDENIA.AELabel
End Class
