<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalystAdvertisement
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAnalystAdvertisement))
        Me.btnClose = New GARDENIA.AEButton()
        Me.lblMessage1 = New GARDENIA.AELabel()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.picAnalyst = New DevExpress.XtraEditors.PictureEdit()
        Me.lblMessage2 = New GARDENIA.AELabel()
        Me.btnRenewNow = New GARDENIA.AEButton()
        Me.btnWhatsNew = New GARDENIA.AEButton()
        Me.chkSkipThisVersion = New GARDENIA.AECheckEdit()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picAnalyst.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkSkipThisVersion.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(562, 299)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        '
        'lblMessage1
        '
        Me.lblMessage1.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 12.0!, System.Drawing.FontStyle.Bold)
        Me.lblMessage1.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblMessage1.Location = New System.Drawing.Point(171, 60)
        Me.lblMessage1.Name = "lblMessage1"
        Me.lblMessage1.Size = New System.Drawing.Size(338, 21)
        Me.lblMessage1.TabIndex = 23
        Me.lblMessage1.Text = "A new update to the software is now available."
        '
        'PictureEdit1
        '
        Me.PictureEdit1.EditValue = My.Resources.Resources.imgAnalystPackage
        Me.PictureEdit1.Location = New System.Drawing.Point(12, 12)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Size = New System.Drawing.Size(138, 195)
        Me.PictureEdit1.TabIndex = 24
        '
        'picAnalyst
        '
        Me.picAnalyst.EditValue = My.Resources.Resources.imgWebLogoEnglish
        Me.picAnalyst.Location = New System.Drawing.Point(167, 12)
        Me.picAnalyst.Name = "picAnalyst"
        Me.picAnalyst.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.picAnalyst.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.picAnalyst.Size = New System.Drawing.Size(210, 40)
        Me.picAnalyst.TabIndex = 25
        '
        'lblMessage2
        '
        Me.lblMessage2.Appearance.Font = New System.Drawing.Font("Segoe UI Semibold", 9.0!)
        Me.lblMessage2.Appearance.ForeColor = System.Drawing.Color.Black
        Me.lblMessage2.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblMessage2.Location = New System.Drawing.Point(171, 98)
        Me.lblMessage2.Name = "lblMessage2"
        Me.lblMessage2.Size = New System.Drawing.Size(466, 120)
        Me.lblMessage2.TabIndex = 27
        Me.lblMessage2.Text = resources.GetString("lblMessage2.Text")
        '
        'btnRenewNow
        '
        Me.btnRenewNow.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnRenewNow.Appearance.Options.UseForeColor = True
        Me.btnRenewNow.Location = New System.Drawing.Point(426, 299)
        Me.btnRenewNow.Name = "btnRenewNow"
        Me.btnRenewNow.Size = New System.Drawing.Size(130, 23)
        Me.btnRenewNow.TabIndex = 28
        Me.btnRenewNow.Text = "Renew Now"
        '
        'btnWhatsNew
        '
        Me.btnWhatsNew.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnWhatsNew.Appearance.Options.UseForeColor = True
        Me.btnWhatsNew.Location = New System.Drawing.Point(290, 299)
        Me.btnWhatsNew.Name = "btnWhatsNew"
        Me.btnWhatsNew.Size = New System.Drawing.Size(130, 23)
        Me.btnWhatsNew.TabIndex = 29
        Me.btnWhatsNew.Text = "What's New"
        '
        'chkSkipThisVersion
        '
        Me.chkSkipThisVersion.Location = New System.Drawing.Point(10, 303)
        Me.chkSkipThisVersion.Name = "chkSkipThisVersion"
        Me.chkSkipThisVersion.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkSkipThisVersion.Properties.Appearance.Options.UseFont = True
        Me.chkSkipThisVersion.Properties.Appearance.Options.UseTextOptions = True
        Me.chkSkipThisVersion.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkSkipThisVersion.Properties.AutoWidth = True
        Me.chkSkipThisVersion.Properties.Caption = "Skip this version"
        Me.chkSkipThisVersion.Properties.FullFocusRect = True
        Me.chkSkipThisVersion.Size = New System.Drawing.Size(99, 19)
        Me.chkSkipThisVersion.TabIndex = 30
        '
        'frmAnalystAdvertisement
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(649, 334)
        Me.Controls.Add(Me.chkSkipThisVersion)
        Me.Controls.Add(Me.btnWhatsNew)
        Me.Controls.Add(Me.btnRenewNow)
        Me.Controls.Add(Me.lblMessage2)
        Me.Controls.Add(Me.picAnalyst)
        Me.Controls.Add(Me.PictureEdit1)
        Me.Controls.Add(Me.lblMessage1)
        Me.Controls.Add(Me.btnClose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAnalystAdvertisement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Software Update"
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picAnalyst.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkSkipThisVersion.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents lblMessage1 As GARDENIA.AELabel
    Friend WithEvents PictureEdit1 As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents picAnalyst As DevExpress.XtraEditors.PictureEdit
    Friend WithEvents lblMessage2 As GARDENIA.AELabel
    Friend WithEvents btnRenewNow As GARDENIA.AEButton
    Friend WithEvents btnWhatsNew As GARDENIA.AEButton
    Friend WithEvents chkSkipThisVersion As GARDENIA.AECheckEdit
End Class
