<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInvoicePicker
    Inherits MELRAREN.frmBaseDevX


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
        Me.btnCancel = New GARDENIA.AEButtonSpecial()
        Me.btnOk = New GARDENIA.AEButtonSpecial()
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.ckbInvoice6 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbInvoice5 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbInvoice1 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbInvoice4 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbInvoice2 = New DevExpress.XtraEditors.CheckButton()
        Me.ckbInvoice3 = New DevExpress.XtraEditors.CheckButton()
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.CancelButton
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(447, 440)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.OKButton
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.Location = New System.Drawing.Point(376, 440)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(65, 23)
        Me.btnOk.TabIndex = 1
        Me.btnOk.Text = "&OK"
        '
        'pnlMain
        '
        Me.pnlMain.Appearance.BackColor = System.Drawing.Color.White
        Me.pnlMain.Appearance.BorderColor = System.Drawing.Color.DimGray
        Me.pnlMain.Appearance.Options.UseBackColor = True
        Me.pnlMain.Appearance.Options.UseBorderColor = True
        Me.pnlMain.Appearance.Options.UseFont = True
        Me.pnlMain.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.Simple
        Me.pnlMain.Controls.Add(Me.ckbInvoice6)
        Me.pnlMain.Controls.Add(Me.ckbInvoice5)
        Me.pnlMain.Controls.Add(Me.ckbInvoice1)
        Me.pnlMain.Controls.Add(Me.ckbInvoice4)
        Me.pnlMain.Controls.Add(Me.ckbInvoice2)
        Me.pnlMain.Controls.Add(Me.ckbInvoice3)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnlMain.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(524, 473)
        Me.pnlMain.TabIndex = 0
        '
        'ckbInvoice6
        '
        Me.ckbInvoice6.AllowFocus = False
        Me.ckbInvoice6.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbInvoice6.Appearance.Options.UseFont = True
        Me.ckbInvoice6.GroupIndex = 1
        Me.ckbInvoice6.Image = My.Resources.Resources.imgInvoice6
        Me.ckbInvoice6.Location = New System.Drawing.Point(354, 225)
        Me.ckbInvoice6.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbInvoice6.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ckbInvoice6.Margin = New System.Windows.Forms.Padding(0)
        Me.ckbInvoice6.Name = "ckbInvoice6"
        Me.ckbInvoice6.Size = New System.Drawing.Size(158, 202)
        Me.ckbInvoice6.TabIndex = 8
        Me.ckbInvoice6.TabStop = False
        '
        'ckbInvoice5
        '
        Me.ckbInvoice5.AllowFocus = False
        Me.ckbInvoice5.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbInvoice5.Appearance.Options.UseFont = True
        Me.ckbInvoice5.GroupIndex = 1
        Me.ckbInvoice5.Image = My.Resources.Resources.imgInvoice5
        Me.ckbInvoice5.Location = New System.Drawing.Point(183, 225)
        Me.ckbInvoice5.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbInvoice5.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ckbInvoice5.Margin = New System.Windows.Forms.Padding(0)
        Me.ckbInvoice5.Name = "ckbInvoice5"
        Me.ckbInvoice5.Size = New System.Drawing.Size(158, 202)
        Me.ckbInvoice5.TabIndex = 7
        Me.ckbInvoice5.TabStop = False
        '
        'ckbInvoice1
        '
        Me.ckbInvoice1.AllowFocus = False
        Me.ckbInvoice1.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbInvoice1.Appearance.Options.UseFont = True
        Me.ckbInvoice1.GroupIndex = 1
        Me.ckbInvoice1.Image = My.Resources.Resources.imgInvoice1
        Me.ckbInvoice1.Location = New System.Drawing.Point(12, 13)
        Me.ckbInvoice1.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbInvoice1.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ckbInvoice1.Margin = New System.Windows.Forms.Padding(0)
        Me.ckbInvoice1.Name = "ckbInvoice1"
        Me.ckbInvoice1.Size = New System.Drawing.Size(158, 202)
        Me.ckbInvoice1.TabIndex = 3
        Me.ckbInvoice1.TabStop = False
        '
        'ckbInvoice4
        '
        Me.ckbInvoice4.AllowFocus = False
        Me.ckbInvoice4.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbInvoice4.Appearance.Options.UseFont = True
        Me.ckbInvoice4.GroupIndex = 1
        Me.ckbInvoice4.Image = My.Resources.Resources.imgInvoice4
        Me.ckbInvoice4.Location = New System.Drawing.Point(12, 225)
        Me.ckbInvoice4.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbInvoice4.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ckbInvoice4.Margin = New System.Windows.Forms.Padding(0)
        Me.ckbInvoice4.Name = "ckbInvoice4"
        Me.ckbInvoice4.Size = New System.Drawing.Size(158, 202)
        Me.ckbInvoice4.TabIndex = 6
        Me.ckbInvoice4.TabStop = False
        '
        'ckbInvoice2
        '
        Me.ckbInvoice2.AllowFocus = False
        Me.ckbInvoice2.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbInvoice2.Appearance.Options.UseFont = True
        Me.ckbInvoice2.GroupIndex = 1
        Me.ckbInvoice2.Image = My.Resources.Resources.imgInvoice2
        Me.ckbInvoice2.Location = New System.Drawing.Point(183, 13)
        Me.ckbInvoice2.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbInvoice2.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ckbInvoice2.Margin = New System.Windows.Forms.Padding(0)
        Me.ckbInvoice2.Name = "ckbInvoice2"
        Me.ckbInvoice2.Size = New System.Drawing.Size(158, 202)
        Me.ckbInvoice2.TabIndex = 4
        Me.ckbInvoice2.TabStop = False
        '
        'ckbInvoice3
        '
        Me.ckbInvoice3.AllowFocus = False
        Me.ckbInvoice3.Appearance.Font = New System.Drawing.Font("Arial", 8.0!)
        Me.ckbInvoice3.Appearance.Options.UseFont = True
        Me.ckbInvoice3.GroupIndex = 1
        Me.ckbInvoice3.Image = My.Resources.Resources.imgInvoice3
        Me.ckbInvoice3.Location = New System.Drawing.Point(354, 13)
        Me.ckbInvoice3.LookAndFeel.SkinName = "Office 2010 Blue"
        Me.ckbInvoice3.LookAndFeel.UseDefaultLookAndFeel = False
        Me.ckbInvoice3.Margin = New System.Windows.Forms.Padding(0)
        Me.ckbInvoice3.Name = "ckbInvoice3"
        Me.ckbInvoice3.Size = New System.Drawing.Size(158, 202)
        Me.ckbInvoice3.TabIndex = 5
        Me.ckbInvoice3.TabStop = False
        '
        'frmInvoicePicker
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(524, 473)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmInvoicePicker"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Invoice Templates"
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents btnCancel As GARDENIA.AEButtonSpecial
    Friend WithEvents btnOk As GARDENIA.AEButtonSpecial
    Friend WithEvents ckbInvoice5 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ckbInvoice1 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ckbInvoice4 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ckbInvoice2 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ckbInvoice3 As DevExpress.XtraEditors.CheckButton
    Friend WithEvents ckbInvoice6 As DevExpress.XtraEditors.CheckButton
End Class
