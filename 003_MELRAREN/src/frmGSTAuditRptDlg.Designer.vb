<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGSTAuditRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents ctlDateRange As MELRAREN.agxDateRange
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGSTAuditRptDlg))
        Me.grpDate = New System.Windows.Forms.GroupBox
        Me.ctlDateRange = New MELRAREN.agxDateRange
        Me.grpDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.ctlDateRange)
        Me.grpDate.Location = New System.Drawing.Point(8, 8)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(467, 93)
        Me.grpDate.TabIndex = 0
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "!!Date"
        '
        'ctlDateRange
        '
        Me.ctlDateRange.Location = New System.Drawing.Point(16, 20)
        Me.ctlDateRange.Name = "ctlDateRange"
        Me.ctlDateRange.Size = New System.Drawing.Size(308, 53)
        Me.ctlDateRange.TabIndex = 0
        '
        'frmGSTAuditRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(483, 109)
        Me.Controls.Add(Me.grpDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGSTAuditRptDlg"
        Me.Text = "General Ledger Report Setup"
        Me.grpDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
