<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLoanRptDlg
    Inherits agxReportForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents ctlDateRange As agxDateRange
    Friend WithEvents grpAccounts As agxGroupBox
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountSingle As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountRange As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblStartAccount As System.Windows.Forms.Label
    Friend WithEvents lblEndAccount As System.Windows.Forms.Label
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents optDetail As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowZero As GARDENIA.AECheckEdit

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLoanRptDlg))
        Me.chkShowZero = New GARDENIA.AECheckEdit()
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.optDetail = New System.Windows.Forms.RadioButton()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.ctlDateRange = New MELRAREN.agxDateRange()
        Me.grpAccounts = New MELRAREN.agxGroupBox()
        Me.lblEndAccount = New System.Windows.Forms.Label()
        Me.lblStartAccount = New System.Windows.Forms.Label()
        Me.optAccountAll = New System.Windows.Forms.RadioButton()
        Me.optAccountRange = New System.Windows.Forms.RadioButton()
        Me.optAccountSingle = New System.Windows.Forms.RadioButton()
        Me.bizStartAccount = New MELRAREN.AEPickerLabelAccount()
        Me.bizEndAccount = New MELRAREN.AEPickerLabelAccount()
        Me.grpDate.SuspendLayout()
        Me.grpAccounts.SuspendLayout()
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkShowZero
        '
        Me.chkShowZero.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowZero.Location = New System.Drawing.Point(8, 276)
        Me.chkShowZero.Name = "chkShowZero"
        Me.chkShowZero.Size = New System.Drawing.Size(408, 19)
        Me.chkShowZero.TabIndex = 4
        Me.chkShowZero.Text = "Show loans with zero balances"
        '
        'optSummary
        '
        Me.optSummary.Checked = True
        Me.optSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSummary.Location = New System.Drawing.Point(8, 8)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(408, 23)
        Me.optSummary.TabIndex = 0
        Me.optSummary.TabStop = True
        Me.optSummary.Text = "Summary - show totals for each loan"
        '
        'optDetail
        '
        Me.optDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDetail.Location = New System.Drawing.Point(8, 32)
        Me.optDetail.Name = "optDetail"
        Me.optDetail.Size = New System.Drawing.Size(408, 22)
        Me.optDetail.TabIndex = 1
        Me.optDetail.Text = "Detail - show all loan transactions"
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.ctlDateRange)
        Me.grpDate.Location = New System.Drawing.Point(8, 62)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(469, 93)
        Me.grpDate.TabIndex = 2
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
        'grpAccounts
        '
        Me.grpAccounts.agxText = "!!Account"
        Me.grpAccounts.Controls.Add(Me.bizEndAccount)
        Me.grpAccounts.Controls.Add(Me.bizStartAccount)
        Me.grpAccounts.Controls.Add(Me.lblEndAccount)
        Me.grpAccounts.Controls.Add(Me.lblStartAccount)
        Me.grpAccounts.Controls.Add(Me.optAccountAll)
        Me.grpAccounts.Controls.Add(Me.optAccountRange)
        Me.grpAccounts.Controls.Add(Me.optAccountSingle)
        Me.grpAccounts.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.grpAccounts.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpAccounts.Location = New System.Drawing.Point(8, 161)
        Me.grpAccounts.Name = "grpAccounts"
        Me.grpAccounts.Size = New System.Drawing.Size(469, 98)
        Me.grpAccounts.TabIndex = 3
        Me.grpAccounts.TabStop = False
        Me.grpAccounts.Text = "!!Account"
        '
        'lblEndAccount
        '
        Me.lblEndAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEndAccount.Location = New System.Drawing.Point(146, 45)
        Me.lblEndAccount.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblEndAccount.Name = "lblEndAccount"
        Me.lblEndAccount.Size = New System.Drawing.Size(60, 20)
        Me.lblEndAccount.TabIndex = 23
        Me.lblEndAccount.Text = "To:"
        Me.lblEndAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblStartAccount
        '
        Me.lblStartAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblStartAccount.Location = New System.Drawing.Point(146, 18)
        Me.lblStartAccount.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblStartAccount.Name = "lblStartAccount"
        Me.lblStartAccount.Size = New System.Drawing.Size(60, 20)
        Me.lblStartAccount.TabIndex = 22
        Me.lblStartAccount.Text = "From:"
        Me.lblStartAccount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'optAccountAll
        '
        Me.optAccountAll.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccountAll.Location = New System.Drawing.Point(16, 72)
        Me.optAccountAll.Name = "optAccountAll"
        Me.optAccountAll.Size = New System.Drawing.Size(120, 20)
        Me.optAccountAll.TabIndex = 2
        Me.optAccountAll.Text = "All"
        '
        'optAccountRange
        '
        Me.optAccountRange.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccountRange.Location = New System.Drawing.Point(16, 45)
        Me.optAccountRange.Name = "optAccountRange"
        Me.optAccountRange.Size = New System.Drawing.Size(120, 20)
        Me.optAccountRange.TabIndex = 1
        Me.optAccountRange.Text = "Range"
        '
        'optAccountSingle
        '
        Me.optAccountSingle.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optAccountSingle.Location = New System.Drawing.Point(16, 18)
        Me.optAccountSingle.Name = "optAccountSingle"
        Me.optAccountSingle.Size = New System.Drawing.Size(120, 20)
        Me.optAccountSingle.TabIndex = 0
        Me.optAccountSingle.Text = "Single"
        '
        'bizStartAccount
        '
        Me.bizStartAccount.AEValue = ""
        Me.bizStartAccount.Location = New System.Drawing.Point(209, 19)
        Me.bizStartAccount.Name = "bizStartAccount"
        Me.bizStartAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizStartAccount.TabIndex = 24
        '
        'bizEndAccount
        '
        Me.bizEndAccount.AEValue = ""
        Me.bizEndAccount.Location = New System.Drawing.Point(209, 46)
        Me.bizEndAccount.Name = "bizEndAccount"
        Me.bizEndAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizEndAccount.TabIndex = 25
        '
        'frmLoanRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(487, 310)
        Me.Controls.Add(Me.grpAccounts)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.optDetail)
        Me.Controls.Add(Me.optSummary)
        Me.Controls.Add(Me.chkShowZero)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmLoanRptDlg"
        Me.Text = "Loan Report Setup"
        Me.grpDate.ResumeLayout(False)
        Me.grpAccounts.ResumeLayout(False)
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents bizEndAccount As AEPickerLabelAccount
    Friend WithEvents bizStartAccount As AEPickerLabelAccount
End Class
