<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTextValue
    Inherits MELRAREN.frmBaseDevX

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblHeader = New DevExpress.XtraEditors.LabelControl()
        Me.btnCancel = New GARDENIA.AEButtonSpecial()
        Me.btnOk = New GARDENIA.AEButtonSpecial()
        Me.pnlMain = New DevExpress.XtraEditors.PanelControl()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.valIdator = New DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider(Me.components)
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlMain.SuspendLayout()
        CType(Me.valIdator, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblHeader
        '
        Me.lblHeader.Appearance.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.Location = New System.Drawing.Point(12, 12)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(95, 15)
        Me.lblHeader.TabIndex = 0
        Me.lblHeader.Text = "!!Title Passed In!!"
        '
        'btnCancel
        '
        Me.btnCancel.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.Cancel
        Me.btnCancel.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Appearance.Options.UseForeColor = True
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(295, 194)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(65, 23)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "&Cancel"
        '
        'btnOk
        '
        Me.btnOk.AESpecialType = GARDENIA.AEButtonSpecial.menmSpecialTypes.Save
        Me.btnOk.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnOk.Appearance.Options.UseForeColor = True
        Me.btnOk.Location = New System.Drawing.Point(224, 194)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.Size = New System.Drawing.Size(65, 23)
        Me.btnOk.TabIndex = 15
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
        Me.pnlMain.Controls.Add(Me.txtNotes)
        Me.pnlMain.Controls.Add(Me.lblHeader)
        Me.pnlMain.Controls.Add(Me.btnOk)
        Me.pnlMain.Controls.Add(Me.btnCancel)
        Me.pnlMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlMain.Location = New System.Drawing.Point(0, 0)
        Me.pnlMain.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.Flat
        Me.pnlMain.LookAndFeel.UseDefaultLookAndFeel = False
        Me.pnlMain.Name = "pnlMain"
        Me.pnlMain.Size = New System.Drawing.Size(372, 229)
        Me.pnlMain.TabIndex = 0
        '
        'txtNotes
        '
        Me.txtNotes.Location = New System.Drawing.Point(12, 33)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtNotes.Size = New System.Drawing.Size(348, 151)
        Me.txtNotes.TabIndex = 14
        '
        'frmTextValue
        '
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(372, 229)
        Me.Controls.Add(Me.pnlMain)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmTextValue"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "frmBudgetValues"
        CType(Me.pnlMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlMain.ResumeLayout(False)
        Me.pnlMain.PerformLayout()
        CType(Me.valIdator, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblHeader As DevExpress.XtraEditors.LabelControl
    Friend WithEvents pnlMain As DevExpress.XtraEditors.PanelControl
    Friend WithEvents valIdator As DevExpress.XtraEditors.DXErrorProvider.DXValidationProvider
    Friend WithEvents btnCancel As GARDENIA.AEButtonSpecial
    Friend WithEvents btnOk As GARDENIA.AEButtonSpecial
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
End Class
