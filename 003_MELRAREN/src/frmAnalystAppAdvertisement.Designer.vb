<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAnalystAppAdvertisement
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
        Me.picMain = New agxPictureBox()
        Me.btnClose = New GARDENIA.AEButton()
        Me.chkShow = New GARDENIA.AECheckEdit()
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'picMain
        '
        Me.picMain.agxImage = My.Resources.Resources.imgAgExpertMobileEnglish
        Me.picMain.BackColor = System.Drawing.Color.Transparent
        Me.picMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picMain.Image = My.Resources.Resources.imgAgExpertMobileEnglish
        Me.picMain.Location = New System.Drawing.Point(0, 0)
        Me.picMain.Name = "picMain"
        Me.picMain.Size = New System.Drawing.Size(649, 415)
        Me.picMain.TabIndex = 0
        Me.picMain.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnClose.Appearance.Options.UseForeColor = True
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(563, 382)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "!!Close"
        '
        'chkShow
        '
        Me.chkShow.Location = New System.Drawing.Point(13, 386)
        Me.chkShow.Name = "chkShow"
        Me.chkShow.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkShow.Properties.Appearance.Options.UseFont = True
        Me.chkShow.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShow.Properties.AutoWidth = True
        Me.chkShow.Properties.Caption = "Don't show this again"
        Me.chkShow.Properties.FullFocusRect = True
        Me.chkShow.Size = New System.Drawing.Size(124, 19)
        Me.chkShow.TabIndex = 0
        '
        'frmAnalystAppAdvertisement
        '
        Me.AEDialog = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(649, 415)
        Me.Controls.Add(Me.chkShow)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.picMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.Name = "frmAnalystAppAdvertisement"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "!!AgExport Mobile"
        CType(Me.picMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents picMain As agxPictureBox
    Friend WithEvents btnClose As GARDENIA.AEButton
    Friend WithEvents chkShow As GARDENIA.AECheckEdit
End Class
