<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTaxRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboReturnNo As GARDENIA.AEDropDownString
    Friend WithEvents lblReturnNumber As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTaxRptDlg))
        Me.lblReturnNumber = New System.Windows.Forms.Label()
        Me.cboReturnNo = New GARDENIA.AEDropDownString()
        CType(Me.cboReturnNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblReturnNumber
        '
        Me.lblReturnNumber.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblReturnNumber.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReturnNumber.Location = New System.Drawing.Point(8, 20)
        Me.lblReturnNumber.Name = "lblReturnNumber"
        Me.lblReturnNumber.Size = New System.Drawing.Size(204, 20)
        Me.lblReturnNumber.TabIndex = 29
        Me.lblReturnNumber.Text = "Remittance number:"
        Me.lblReturnNumber.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboReturnNo
        '
        Me.cboReturnNo.Location = New System.Drawing.Point(216, 20)
        Me.cboReturnNo.Name = "cboReturnNo"
        Me.cboReturnNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboReturnNo.Size = New System.Drawing.Size(289, 20)
        Me.cboReturnNo.TabIndex = 30
        '
        'frmTaxRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(553, 154)
        Me.Controls.Add(Me.lblReturnNumber)
        Me.Controls.Add(Me.cboReturnNo)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "frmTaxRptDlg"
        Me.Text = "<TAX> Report Setup"
        CType(Me.cboReturnNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
