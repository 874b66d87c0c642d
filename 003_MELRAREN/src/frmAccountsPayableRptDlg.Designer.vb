<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAccountsPayableRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents chkAccountsWithZeroBalances As GARDENIA.AECheckEdit
    Friend WithEvents chkOutstandingInvoices As GARDENIA.AECheckEdit
    Friend WithEvents optReconciliation As System.Windows.Forms.RadioButton

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents grpType As System.Windows.Forms.GroupBox
    Friend WithEvents optOneSupplier As System.Windows.Forms.RadioButton
    Friend WithEvents optAllSuppliers As System.Windows.Forms.RadioButton
    Friend WithEvents grpSupplier As System.Windows.Forms.GroupBox
    Friend WithEvents optAged As System.Windows.Forms.RadioButton
    Friend WithEvents optDetailed As System.Windows.Forms.RadioButton
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAccountsPayableRptDlg))
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.optDetailed = New System.Windows.Forms.RadioButton()
        Me.optAged = New System.Windows.Forms.RadioButton()
        Me.grpSupplier = New System.Windows.Forms.GroupBox()
        Me.bizContact = New AEPickerLabelContact()
        Me.optAllSuppliers = New System.Windows.Forms.RadioButton()
        Me.optOneSupplier = New System.Windows.Forms.RadioButton()
        Me.optReconciliation = New System.Windows.Forms.RadioButton()
        Me.chkAccountsWithZeroBalances = New GARDENIA.AECheckEdit()
        Me.grpType = New System.Windows.Forms.GroupBox()
        Me.chkOutstandingInvoices = New GARDENIA.AECheckEdit()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.agxDateRange = New agxDateRange()
        Me.grpSupplier.SuspendLayout()
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAccountsWithZeroBalances.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpType.SuspendLayout()
        CType(Me.chkOutstandingInvoices.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDate.SuspendLayout()
        Me.SuspendLayout()
        '
        'optSummary
        '
        Me.optSummary.BackColor = System.Drawing.Color.Transparent
        Me.optSummary.Checked = True
        Me.optSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSummary.Location = New System.Drawing.Point(16, 20)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(508, 30)
        Me.optSummary.TabIndex = 0
        Me.optSummary.TabStop = True
        Me.optSummary.Text = "Summary - show total charges, payments and credits"
        Me.optSummary.UseVisualStyleBackColor = False
        '
        'optDetailed
        '
        Me.optDetailed.BackColor = System.Drawing.Color.Transparent
        Me.optDetailed.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDetailed.Location = New System.Drawing.Point(16, 52)
        Me.optDetailed.Name = "optDetailed"
        Me.optDetailed.Size = New System.Drawing.Size(508, 30)
        Me.optDetailed.TabIndex = 1
        Me.optDetailed.Text = "Detailed - show detailed charges, payments and credits"
        Me.optDetailed.UseVisualStyleBackColor = False
        '
        'optAged
        '
        Me.optAged.BackColor = System.Drawing.Color.Transparent
        Me.optAged.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAged.Location = New System.Drawing.Point(16, 84)
        Me.optAged.Name = "optAged"
        Me.optAged.Size = New System.Drawing.Size(508, 30)
        Me.optAged.TabIndex = 2
        Me.optAged.Text = "Aged - show outstanding balances"
        Me.optAged.UseVisualStyleBackColor = False
        '
        'grpSupplier
        '
        Me.grpSupplier.Controls.Add(Me.bizContact)
        Me.grpSupplier.Controls.Add(Me.optAllSuppliers)
        Me.grpSupplier.Controls.Add(Me.optOneSupplier)
        Me.grpSupplier.Location = New System.Drawing.Point(8, 271)
        Me.grpSupplier.Name = "grpSupplier"
        Me.grpSupplier.Size = New System.Drawing.Size(535, 89)
        Me.grpSupplier.TabIndex = 2
        Me.grpSupplier.TabStop = False
        Me.grpSupplier.Text = "Supplier"
        '
        'bizContact
        '
        Me.bizContact.AEValue = ""
        Me.bizContact.Location = New System.Drawing.Point(232, 22)
        Me.bizContact.Name = "bizContact"
        Me.bizContact.Size = New System.Drawing.Size(292, 20)
        Me.bizContact.TabIndex = 8
        '
        'optAllSuppliers
        '
        Me.optAllSuppliers.Checked = True
        Me.optAllSuppliers.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAllSuppliers.Location = New System.Drawing.Point(16, 52)
        Me.optAllSuppliers.Name = "optAllSuppliers"
        Me.optAllSuppliers.Size = New System.Drawing.Size(208, 25)
        Me.optAllSuppliers.TabIndex = 9
        Me.optAllSuppliers.TabStop = True
        Me.optAllSuppliers.Text = "All"
        '
        'optOneSupplier
        '
        Me.optOneSupplier.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optOneSupplier.Location = New System.Drawing.Point(16, 22)
        Me.optOneSupplier.Name = "optOneSupplier"
        Me.optOneSupplier.Size = New System.Drawing.Size(148, 25)
        Me.optOneSupplier.TabIndex = 7
        Me.optOneSupplier.Text = "Single"
        '
        'optReconciliation
        '
        Me.optReconciliation.BackColor = System.Drawing.Color.Transparent
        Me.optReconciliation.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optReconciliation.Location = New System.Drawing.Point(16, 116)
        Me.optReconciliation.Name = "optReconciliation"
        Me.optReconciliation.Size = New System.Drawing.Size(508, 36)
        Me.optReconciliation.TabIndex = 3
        Me.optReconciliation.Text = "Charge reconciliation - show charges and corresponding payments [does not include" &
    " outstanding credits]"
        Me.optReconciliation.UseVisualStyleBackColor = False
        '
        'chkAccountsWithZeroBalances
        '
        Me.chkAccountsWithZeroBalances.EnterMoveNextControl = True
        Me.chkAccountsWithZeroBalances.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkAccountsWithZeroBalances.Location = New System.Drawing.Point(10, 369)
        Me.chkAccountsWithZeroBalances.Name = "chkAccountsWithZeroBalances"
        Me.chkAccountsWithZeroBalances.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkAccountsWithZeroBalances.Properties.Appearance.Options.UseForeColor = True
        Me.chkAccountsWithZeroBalances.Properties.Appearance.Options.UseTextOptions = True
        Me.chkAccountsWithZeroBalances.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkAccountsWithZeroBalances.Properties.AutoWidth = True
        Me.chkAccountsWithZeroBalances.Properties.Caption = "Show accounts with zero balances"
        Me.chkAccountsWithZeroBalances.Properties.FullFocusRect = True
        Me.chkAccountsWithZeroBalances.Size = New System.Drawing.Size(186, 19)
        Me.chkAccountsWithZeroBalances.TabIndex = 3
        '
        'grpType
        '
        Me.grpType.Controls.Add(Me.optSummary)
        Me.grpType.Controls.Add(Me.optDetailed)
        Me.grpType.Controls.Add(Me.optAged)
        Me.grpType.Controls.Add(Me.optReconciliation)
        Me.grpType.Location = New System.Drawing.Point(8, 8)
        Me.grpType.Name = "grpType"
        Me.grpType.Size = New System.Drawing.Size(535, 163)
        Me.grpType.TabIndex = 0
        Me.grpType.TabStop = False
        Me.grpType.Text = "Type"
        '
        'chkOutstandingInvoices
        '
        Me.chkOutstandingInvoices.EnterMoveNextControl = True
        Me.chkOutstandingInvoices.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkOutstandingInvoices.Location = New System.Drawing.Point(10, 395)
        Me.chkOutstandingInvoices.Name = "chkOutstandingInvoices"
        Me.chkOutstandingInvoices.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkOutstandingInvoices.Properties.Appearance.Options.UseForeColor = True
        Me.chkOutstandingInvoices.Properties.Appearance.Options.UseTextOptions = True
        Me.chkOutstandingInvoices.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.NoWrap
        Me.chkOutstandingInvoices.Properties.AutoWidth = True
        Me.chkOutstandingInvoices.Properties.Caption = "!!Show only outstanding invoices"
        Me.chkOutstandingInvoices.Properties.FullFocusRect = True
        Me.chkOutstandingInvoices.Size = New System.Drawing.Size(180, 19)
        Me.chkOutstandingInvoices.TabIndex = 3
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.agxDateRange)
        Me.grpDate.Location = New System.Drawing.Point(8, 180)
        Me.grpDate.Margin = New System.Windows.Forms.Padding(0)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(535, 82)
        Me.grpDate.TabIndex = 1
        Me.grpDate.TabStop = False
        Me.grpDate.Text = "Date"
        '
        'agxDateRange
        '
        Me.agxDateRange.Location = New System.Drawing.Point(8, 15)
        Me.agxDateRange.Name = "agxDateRange"
        Me.agxDateRange.Size = New System.Drawing.Size(308, 53)
        Me.agxDateRange.TabIndex = 0
        '
        'frmAccountsPayableRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(558, 421)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.grpType)
        Me.Controls.Add(Me.chkOutstandingInvoices)
        Me.Controls.Add(Me.chkAccountsWithZeroBalances)
        Me.Controls.Add(Me.grpSupplier)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAccountsPayableRptDlg"
        Me.Text = "Accounts Payable Report Setup"
        Me.grpSupplier.ResumeLayout(False)
        CType(Me.bizContact.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAccountsWithZeroBalances.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpType.ResumeLayout(False)
        CType(Me.chkOutstandingInvoices.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDate.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizContact As AEPickerLabelContact
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents agxDateRange As agxDateRange
End Class
