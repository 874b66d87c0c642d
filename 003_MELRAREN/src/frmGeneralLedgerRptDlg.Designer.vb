<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGeneralLedgerRptDlg
    Inherits MELRAREN.agxReportForm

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
    Friend WithEvents chkDateSort As GARDENIA.AECheckEdit
    Friend WithEvents chkCash As GARDENIA.AECheckEdit
    Friend WithEvents chkIncOpenBalance As GARDENIA.AECheckEdit
    Friend WithEvents lblStartAccount As System.Windows.Forms.Label
    Friend WithEvents lblEndAccount As System.Windows.Forms.Label
    Friend WithEvents optAccountSingle As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountRange As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountAll As System.Windows.Forms.RadioButton
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGeneralLedgerRptDlg))
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.ctlDateRange = New MELRAREN.agxDateRange()
        Me.grpAccounts = New MELRAREN.agxGroupBox()
        Me.bizEndAccount = New MELRAREN.AEPickerLabelAccount()
        Me.bizStartAccount = New MELRAREN.AEPickerLabelAccount()
        Me.lblEndAccount = New System.Windows.Forms.Label()
        Me.lblStartAccount = New System.Windows.Forms.Label()
        Me.optAccountAll = New System.Windows.Forms.RadioButton()
        Me.optAccountRange = New System.Windows.Forms.RadioButton()
        Me.optAccountSingle = New System.Windows.Forms.RadioButton()
        Me.chkDateSort = New GARDENIA.AECheckEdit()
        Me.chkCash = New GARDENIA.AECheckEdit()
        Me.chkIncOpenBalance = New GARDENIA.AECheckEdit()
        Me.grpDate.SuspendLayout()
        Me.grpAccounts.SuspendLayout()
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkDateSort.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkCash.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkIncOpenBalance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.grpAccounts.Location = New System.Drawing.Point(8, 107)
        Me.grpAccounts.Name = "grpAccounts"
        Me.grpAccounts.Size = New System.Drawing.Size(467, 98)
        Me.grpAccounts.TabIndex = 1
        Me.grpAccounts.TabStop = False
        Me.grpAccounts.Text = "!!Account"
        '
        'bizEndAccount
        '
        Me.bizEndAccount.AEValue = ""
        Me.bizEndAccount.Location = New System.Drawing.Point(209, 46)
        Me.bizEndAccount.Name = "bizEndAccount"
        Me.bizEndAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizEndAccount.TabIndex = 27
        '
        'bizStartAccount
        '
        Me.bizStartAccount.AEValue = ""
        Me.bizStartAccount.Location = New System.Drawing.Point(209, 19)
        Me.bizStartAccount.Name = "bizStartAccount"
        Me.bizStartAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizStartAccount.TabIndex = 26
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
        'chkDateSort
        '
        Me.chkDateSort.AEValue = False
        Me.chkDateSort.EnterMoveNextControl = True
        Me.chkDateSort.Location = New System.Drawing.Point(10, 216)
        Me.chkDateSort.Name = "chkDateSort"
        Me.chkDateSort.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkDateSort.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkDateSort.Properties.Appearance.Options.UseFont = True
        Me.chkDateSort.Properties.Appearance.Options.UseForeColor = True
        Me.chkDateSort.Properties.Appearance.Options.UseTextOptions = True
        Me.chkDateSort.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkDateSort.Properties.AutoWidth = True
        Me.chkDateSort.Properties.Caption = "!!Sort By Date"
        Me.chkDateSort.Properties.FullFocusRect = True
        Me.chkDateSort.Size = New System.Drawing.Size(91, 19)
        Me.chkDateSort.TabIndex = 2
        '
        'chkCash
        '
        Me.chkCash.AEValue = False
        Me.chkCash.EnterMoveNextControl = True
        Me.chkCash.Location = New System.Drawing.Point(10, 242)
        Me.chkCash.Name = "chkCash"
        Me.chkCash.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkCash.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkCash.Properties.Appearance.Options.UseFont = True
        Me.chkCash.Properties.Appearance.Options.UseForeColor = True
        Me.chkCash.Properties.Appearance.Options.UseTextOptions = True
        Me.chkCash.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkCash.Properties.AutoWidth = True
        Me.chkCash.Properties.Caption = "!!Cash"
        Me.chkCash.Properties.FullFocusRect = True
        Me.chkCash.Size = New System.Drawing.Size(54, 19)
        Me.chkCash.TabIndex = 3
        '
        'chkIncOpenBalance
        '
        Me.chkIncOpenBalance.AEValue = False
        Me.chkIncOpenBalance.EnterMoveNextControl = True
        Me.chkIncOpenBalance.Location = New System.Drawing.Point(10, 268)
        Me.chkIncOpenBalance.Name = "chkIncOpenBalance"
        Me.chkIncOpenBalance.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.chkIncOpenBalance.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkIncOpenBalance.Properties.Appearance.Options.UseFont = True
        Me.chkIncOpenBalance.Properties.Appearance.Options.UseForeColor = True
        Me.chkIncOpenBalance.Properties.Appearance.Options.UseTextOptions = True
        Me.chkIncOpenBalance.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkIncOpenBalance.Properties.AutoWidth = True
        Me.chkIncOpenBalance.Properties.Caption = "!!Only include opening balances"
        Me.chkIncOpenBalance.Properties.FullFocusRect = True
        Me.chkIncOpenBalance.Size = New System.Drawing.Size(174, 19)
        Me.chkIncOpenBalance.TabIndex = 4
        '
        'frmGeneralLedgerRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(478, 298)
        Me.Controls.Add(Me.chkIncOpenBalance)
        Me.Controls.Add(Me.chkCash)
        Me.Controls.Add(Me.chkDateSort)
        Me.Controls.Add(Me.grpAccounts)
        Me.Controls.Add(Me.grpDate)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmGeneralLedgerRptDlg"
        Me.Text = "General Ledger Report Setup"
        Me.grpDate.ResumeLayout(False)
        Me.grpAccounts.ResumeLayout(False)
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkDateSort.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCash.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkIncOpenBalance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bizEndAccount As MELRAREN.AEPickerLabelAccount
    Friend WithEvents bizStartAccount As MELRAREN.AEPickerLabelAccount
End Class
