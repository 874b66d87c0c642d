<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBankRecRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents cboBankRecHistoryNo As GARDENIA.AEDropDownString
    Friend WithEvents lblReconciliationDate As System.Windows.Forms.Label
    Friend WithEvents lblBankAccount As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmBankRecRptDlg))
        Me.lblBankAccount = New System.Windows.Forms.Label()
        Me.cboBankRecHistoryNo = New GARDENIA.AEDropDownString()
        Me.lblReconciliationDate = New System.Windows.Forms.Label()
        Me.bizBankAccount = New MELRAREN.AEPickerLookupAccount()
        CType(Me.cboBankRecHistoryNo.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblBankAccount
        '
        Me.lblBankAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBankAccount.Location = New System.Drawing.Point(8, 14)
        Me.lblBankAccount.Name = "lblBankAccount"
        Me.lblBankAccount.Size = New System.Drawing.Size(197, 21)
        Me.lblBankAccount.TabIndex = 11
        Me.lblBankAccount.Text = "Account:"
        Me.lblBankAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboBankRecHistoryNo
        '
        Me.cboBankRecHistoryNo.Location = New System.Drawing.Point(211, 41)
        Me.cboBankRecHistoryNo.Name = "cboBankRecHistoryNo"
        Me.cboBankRecHistoryNo.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cboBankRecHistoryNo.Size = New System.Drawing.Size(292, 20)
        Me.cboBankRecHistoryNo.TabIndex = 19
        '
        'lblReconciliationDate
        '
        Me.lblReconciliationDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReconciliationDate.Location = New System.Drawing.Point(8, 41)
        Me.lblReconciliationDate.Name = "lblReconciliationDate"
        Me.lblReconciliationDate.Size = New System.Drawing.Size(197, 21)
        Me.lblReconciliationDate.TabIndex = 18
        Me.lblReconciliationDate.Text = "Reconciliation date:"
        Me.lblReconciliationDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'bizBankAccount
        '
        Me.bizBankAccount.AEValue = ""
        Me.bizBankAccount.Location = New System.Drawing.Point(211, 15)
        Me.bizBankAccount.Name = "bizBankAccount"
        Me.bizBankAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizBankAccount.Size = New System.Drawing.Size(292, 20)
        Me.bizBankAccount.TabIndex = 1
        '
        'frmBankRecRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(521, 77)
        Me.Controls.Add(Me.bizBankAccount)
        Me.Controls.Add(Me.cboBankRecHistoryNo)
        Me.Controls.Add(Me.lblReconciliationDate)
        Me.Controls.Add(Me.lblBankAccount)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmBankRecRptDlg"
        Me.Text = "Bank Rec History Report Setup"
        CType(Me.cboBankRecHistoryNo.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents bizBankAccount As AEPickerLookupAccount

End Class
