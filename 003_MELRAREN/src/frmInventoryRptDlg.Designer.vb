<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmInventoryRptDlg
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
    Friend WithEvents grpAccounts As MELRAREN.agxGroupBox
    Friend WithEvents lblAsAtDateLabel As System.Windows.Forms.Label
    Friend WithEvents optAccountSingle As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountRange As System.Windows.Forms.RadioButton
    Friend WithEvents optAccountAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblStartAccount As System.Windows.Forms.Label
    Friend WithEvents lblEndAccount As System.Windows.Forms.Label
    Friend WithEvents ctxtAcctNo1 As C1.Win.C1Input.C1TextBox
    Friend WithEvents grpDateAsAt As System.Windows.Forms.GroupBox
    Friend WithEvents grpDate As System.Windows.Forms.GroupBox
    Friend WithEvents optSummary As System.Windows.Forms.RadioButton
    Friend WithEvents optDetail As System.Windows.Forms.RadioButton
    Friend WithEvents chkShowZero As GARDENIA.AECheckEdit
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmInventoryRptDlg))
        Me.chkShowZero = New GARDENIA.AECheckEdit()
        Me.optDetail = New System.Windows.Forms.RadioButton()
        Me.optSummary = New System.Windows.Forms.RadioButton()
        Me.grpDate = New System.Windows.Forms.GroupBox()
        Me.ctlDateRange = New MELRAREN.agxDateRange()
        Me.grpDateAsAt = New System.Windows.Forms.GroupBox()
        Me.txtAsAtDate = New GARDENIA.AEDateEdit()
        Me.lblAsAtDateLabel = New System.Windows.Forms.Label()
        Me.ctxtAcctNo1 = New C1.Win.C1Input.C1TextBox()
        Me.grpAccounts = New MELRAREN.agxGroupBox()
        Me.bizEndAccount = New MELRAREN.AEPickerLabelAccount()
        Me.bizStartAccount = New MELRAREN.AEPickerLabelAccount()
        Me.lblEndAccount = New System.Windows.Forms.Label()
        Me.lblStartAccount = New System.Windows.Forms.Label()
        Me.optAccountAll = New System.Windows.Forms.RadioButton()
        Me.optAccountRange = New System.Windows.Forms.RadioButton()
        Me.optAccountSingle = New System.Windows.Forms.RadioButton()
        CType(Me.chkShowZero.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpDate.SuspendLayout()
        Me.grpDateAsAt.SuspendLayout()
        CType(Me.txtAsAtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAsAtDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAcctNo1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpAccounts.SuspendLayout()
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'chkShowZero
        '
        Me.chkShowZero.AEValue = False
        Me.chkShowZero.EnterMoveNextControl = True
        Me.chkShowZero.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.chkShowZero.Location = New System.Drawing.Point(8, 271)
        Me.chkShowZero.Name = "chkShowZero"
        Me.chkShowZero.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.chkShowZero.Properties.Appearance.Options.UseForeColor = True
        Me.chkShowZero.Properties.Appearance.Options.UseTextOptions = True
        Me.chkShowZero.Properties.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.chkShowZero.Properties.AutoWidth = True
        Me.chkShowZero.Properties.Caption = "Show accounts with zero balances"
        Me.chkShowZero.Properties.FullFocusRect = True
        Me.chkShowZero.Size = New System.Drawing.Size(186, 19)
        Me.chkShowZero.TabIndex = 4
        '
        'optDetail
        '
        Me.optDetail.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optDetail.Location = New System.Drawing.Point(8, 32)
        Me.optDetail.Name = "optDetail"
        Me.optDetail.Size = New System.Drawing.Size(440, 22)
        Me.optDetail.TabIndex = 1
        Me.optDetail.Text = "Detail - show all account transactions"
        '
        'optSummary
        '
        Me.optSummary.Checked = True
        Me.optSummary.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.optSummary.Location = New System.Drawing.Point(8, 8)
        Me.optSummary.Name = "optSummary"
        Me.optSummary.Size = New System.Drawing.Size(440, 23)
        Me.optSummary.TabIndex = 0
        Me.optSummary.TabStop = True
        Me.optSummary.Text = "Summary - show totals for each account"
        '
        'grpDate
        '
        Me.grpDate.Controls.Add(Me.ctlDateRange)
        Me.grpDate.Location = New System.Drawing.Point(8, 62)
        Me.grpDate.Name = "grpDate"
        Me.grpDate.Size = New System.Drawing.Size(374, 93)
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
        'grpDateAsAt
        '
        Me.grpDateAsAt.Controls.Add(Me.txtAsAtDate)
        Me.grpDateAsAt.Controls.Add(Me.lblAsAtDateLabel)
        Me.grpDateAsAt.Location = New System.Drawing.Point(8, 62)
        Me.grpDateAsAt.Name = "grpDateAsAt"
        Me.grpDateAsAt.Size = New System.Drawing.Size(484, 93)
        Me.grpDateAsAt.TabIndex = 2
        Me.grpDateAsAt.TabStop = False
        Me.grpDateAsAt.Text = "Date"
        '
        'txtAsAtDate
        '
        Me.txtAsAtDate.AEHelpMessage = Nothing
        Me.txtAsAtDate.AEValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtAsAtDate.EditValue = New Date(2015, 2, 4, 0, 0, 0, 0)
        Me.txtAsAtDate.Location = New System.Drawing.Point(240, 22)
        Me.txtAsAtDate.Name = "txtAsAtDate"
        Me.txtAsAtDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAsAtDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAsAtDate.Size = New System.Drawing.Size(100, 20)
        Me.txtAsAtDate.TabIndex = 3
        '
        'lblAsAtDateLabel
        '
        Me.lblAsAtDateLabel.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAsAtDateLabel.Location = New System.Drawing.Point(18, 21)
        Me.lblAsAtDateLabel.Name = "lblAsAtDateLabel"
        Me.lblAsAtDateLabel.Size = New System.Drawing.Size(216, 20)
        Me.lblAsAtDateLabel.TabIndex = 0
        Me.lblAsAtDateLabel.Text = "Show account balances as at the end of:"
        Me.lblAsAtDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtAcctNo1
        '
        Me.ctxtAcctNo1.Location = New System.Drawing.Point(224, 27)
        Me.ctxtAcctNo1.Name = "ctxtAcctNo1"
        Me.ctxtAcctNo1.Size = New System.Drawing.Size(112, 20)
        Me.ctxtAcctNo1.TabIndex = 4
        Me.ctxtAcctNo1.Tag = Nothing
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
        Me.grpAccounts.FlatStyle = System.Windows.Forms.FlatStyle.[Flat]
        Me.grpAccounts.Font = New System.Drawing.Font("Tahoma", 8.0!)
        Me.grpAccounts.Location = New System.Drawing.Point(8, 161)
        Me.grpAccounts.Name = "grpAccounts"
        Me.grpAccounts.Size = New System.Drawing.Size(484, 98)
        Me.grpAccounts.TabIndex = 3
        Me.grpAccounts.TabStop = False
        Me.grpAccounts.Text = "!!Account"
        '
        'bizEndAccount
        '
        Me.bizEndAccount.AEValue = ""
        Me.bizEndAccount.Location = New System.Drawing.Point(228, 46)
        Me.bizEndAccount.Name = "bizEndAccount"
        Me.bizEndAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizEndAccount.TabIndex = 27
        '
        'bizStartAccount
        '
        Me.bizStartAccount.AEValue = ""
        Me.bizStartAccount.Location = New System.Drawing.Point(228, 19)
        Me.bizStartAccount.Name = "bizStartAccount"
        Me.bizStartAccount.Size = New System.Drawing.Size(245, 20)
        Me.bizStartAccount.TabIndex = 26
        '
        'lblEndAccount
        '
        Me.lblEndAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblEndAccount.Location = New System.Drawing.Point(165, 45)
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
        Me.lblStartAccount.Location = New System.Drawing.Point(165, 18)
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
        'frmInventoryRptDlg
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(500, 301)
        Me.Controls.Add(Me.grpAccounts)
        Me.Controls.Add(Me.grpDateAsAt)
        Me.Controls.Add(Me.grpDate)
        Me.Controls.Add(Me.optDetail)
        Me.Controls.Add(Me.optSummary)
        Me.Controls.Add(Me.chkShowZero)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmInventoryRptDlg"
        Me.Text = "Inventory Report Setup"
        CType(Me.chkShowZero.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpDate.ResumeLayout(False)
        Me.grpDateAsAt.ResumeLayout(False)
        CType(Me.txtAsAtDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAsAtDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAcctNo1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpAccounts.ResumeLayout(False)
        CType(Me.bizEndAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizStartAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents bizEndAccount As MELRAREN.AEPickerLabelAccount
    Friend WithEvents bizStartAccount As MELRAREN.AEPickerLabelAccount
    Friend WithEvents txtAsAtDate As GARDENIA.AEDateEdit

End Class
