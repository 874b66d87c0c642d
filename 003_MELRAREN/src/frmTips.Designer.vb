<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTips
#Region "Windows Form Designer generated code "
    Public Sub New()
        MyBase.New()
        'Required by the Windows Form Designer
        InitializeComponent()
    End Sub
    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        If Disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(Disposing)
    End Sub
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Private WithEvents mtimTimer1 As New System.Windows.Forms.Timer
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
	Friend WithEvents rtbTip As System.Windows.Forms.RichTextBox
	Friend WithEvents lblTitle As System.Windows.Forms.Label
	Friend WithEvents Label4 As System.Windows.Forms.Label
	Friend WithEvents chkDontShow As GARDENIA.AECheckEdit
    Friend WithEvents btnOk As GARDENIA.AEButton
    Friend WithEvents btnCancel As GARDENIA.AEButton
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btnOk = New GARDENIA.AEButton()
        Me.chkDontShow = New GARDENIA.AECheckEdit()
        Me.btnCancel = New GARDENIA.AEButton()
        Me.rtbTip = New System.Windows.Forms.RichTextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.chkDontShow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.Location = New System.Drawing.Point(297, 319)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 0
        Me.btnOk.Text = "&OK"
        '
        'chkDontShow
        '
        Me.chkDontShow.AEValue = False
        Me.chkDontShow.EnterMoveNextControl = True
        Me.chkDontShow.Location = New System.Drawing.Point(7, 320)
        Me.chkDontShow.Name = "chkDontShow"
        Me.chkDontShow.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.chkDontShow.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkDontShow.Properties.Appearance.Options.UseFont = True
        Me.chkDontShow.Properties.Appearance.Options.UseForeColor = True
        Me.chkDontShow.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDontShow.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkDontShow.Properties.AutoWidth = True
        Me.chkDontShow.Properties.Caption = "Don't show this again"
        Me.chkDontShow.Properties.FullFocusRect = True
        Me.chkDontShow.Size = New System.Drawing.Size(124, 19)
        Me.chkDontShow.TabIndex = 29
        '
        'btnCancel
        '
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(377, 319)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'rtbTip
        '
        Me.rtbTip.BackColor = System.Drawing.Color.White
        Me.rtbTip.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbTip.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.rtbTip.Location = New System.Drawing.Point(7, 51)
        Me.rtbTip.Name = "rtbTip"
        Me.rtbTip.ReadOnly = True
        Me.rtbTip.Size = New System.Drawing.Size(444, 257)
        Me.rtbTip.TabIndex = 0
        Me.rtbTip.Text = "This is the text for the tip."
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(7, 43)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(444, 3)
        Me.Label4.TabIndex = 58
        '
        'lblTitle
        '
        Me.lblTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer), CType(CType(229, Byte), Integer))
        Me.lblTitle.Font = New System.Drawing.Font("Arial", 16.0!, System.Drawing.FontStyle.Bold)
        Me.lblTitle.ForeColor = System.Drawing.Color.Maroon
        Me.lblTitle.Location = New System.Drawing.Point(1, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(459, 24)
        Me.lblTitle.TabIndex = 60
        Me.lblTitle.Text = "Hints & Tips"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTitle.UseMnemonic = False
        '
        'frmTips
        '
        Me.AcceptButton = Me.btnOk
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer), CType(CType(232, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(459, 348)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.rtbTip)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.chkDontShow)
        Me.Name = "frmTips"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Tips"
        CType(Me.chkDontShow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
#End Region
End Class
