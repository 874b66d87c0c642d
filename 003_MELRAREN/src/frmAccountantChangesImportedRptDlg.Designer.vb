<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountantChangesImportedRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboSynchronizationReportID As GARDENIA.AEDropDownString
    Friend WithEvents lblSynchronizationReportID As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountantChangesImportedRptDlg))
        Me.lblSynchronizationReportID = New System.Windows.Forms.Label()
        Me.cboSynchronizationReportID = New GARDENIA.AEDropDownString()
        CType(Me.cboSynchronizationReportID.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblSynchronizationReportID
        '
        Me.lblSynchronizationReportID.ImageAlign = System.Drawing.ContentAlignment.TopRight
        Me.lblSynchronizationReportID.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblSynchronizationReportID.Location = New System.Drawing.Point(8, 20)
        Me.lblSynchronizationReportID.Name = "lblSynchronizationReportID"
        Me.lblSynchronizationReportID.Size = New System.Drawing.Size(204, 20)
        Me.lblSynchronizationReportID.TabIndex = 29
        Me.lblSynchronizationReportID.Text = "!!Accountant Changes Report:"
        Me.lblSynchronizationReportID.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSynchronizationReportID
        '
        Me.cboSynchronizationReportID.Location = New System.Drawing.Point(214, 21)
        Me.cboSynchronizationReportID.Name = "cboSynchronizationReportID"
        Me.cboSynchronizationReportID.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboSynchronizationReportID.Size = New System.Drawing.Size(162, 20)
        Me.cboSynchronizationReportID.TabIndex = 30
        '
        'frmAccountantChangesImportedRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(553, 154)
        Me.Controls.Add(Me.lblSynchronizationReportID)
        Me.Controls.Add(Me.cboSynchronizationReportID)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccountantChangesImportedRptDlg"
        CType(Me.cboSynchronizationReportID.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
