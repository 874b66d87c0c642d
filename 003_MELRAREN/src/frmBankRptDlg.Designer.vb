<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankRptDlg
    Inherits MELRAREN.agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents agxDateRange As MELRAREN.agxDateRange
    Friend WithEvents grpAccounts As System.Windows.Forms.GroupBox
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBankRptDlg))
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.agxDateRange = New MELRAREN.agxDateRange()
        Me.grpAccounts = New System.Windows.Forms.GroupBox()
        Me.bizBankAccount = New MELRAREN.AEPickerLookupAccount()
        Me.grpDate.SuspendLayout()
        Me.grpAccounts.SuspendLayout()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.agxDateRange)
        Me.grpDate.Location = New System.Drawing.Point(8, 72)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(330, 85)
        Me.grpDate.TabIndex = 0
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "!!Date"
        '
        'agxDateRange
        '
        Me.agxDateRange.Location = New System.Drawing.Point(8, 19)
        Me.agxDateRange.Name = "agxDateRange"
        Me.agxDateRange.Size = New System.Drawing.Size(308, 54)
        Me.agxDateRange.TabIndex = 18
        '
        'grpAccounts
        '
        Me.grpAccounts.Controls.Add(Me.bizBankAccount)
        Me.grpAccounts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpAccounts.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpAccounts.Location = New System.Drawing.Point(8, 10)
        Me.grpAccounts.Name = "grpAccounts"
        Me.grpAccounts.Size = New System.Drawing.Size(330, 54)
        Me.grpAccounts.TabIndex = 1
        Me.grpAccounts.TabStop = False
        Me.grpAccounts.Text = "!!Account"
        '
        'bizBankAccount
        '
        Me.bizBankAccount.AEValue = ""
        Me.bizBankAccount.Location = New System.Drawing.Point(8, 22)
        Me.bizBankAccount.Name = "bizBankAccount"
        Me.bizBankAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizBankAccount.Size = New System.Drawing.Size(308, 20)
        Me.bizBankAccount.TabIndex = 2
        '
        'frmBankRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(350, 182)
        Me.Controls.Add(Me.grpAccounts)
        Me.Controls.Add(Me.grpDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBankRptDlg"
        Me.Text = "Bank Report Setup"
        Me.grpDate.ResumeLayout(False)
        Me.grpAccounts.ResumeLayout(False)
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizBankAccount As MELRAREN.AEPickerLookupAccount
End Class
