<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmGXBankReconcilliation
    Inherits MELRAREN.frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents btnTransaction As GARDENIA.AEButton
    Friend WithEvents btnPrintReport As GARDENIA.AEButton
    Friend WithEvents btnCloseForNow As GARDENIA.AEButton
    Friend WithEvents btnGeneralJournal As GARDENIA.AEButton
    Friend WithEvents btnDone As GARDENIA.AEButton
    Friend WithEvents btnSelectAll As GARDENIA.AEButtonWithIconAndText
    Friend WithEvents btnImportStatement As GARDENIA.AEButton
    Friend WithEvents flxMain As agxFlexGrid
    Friend WithEvents pnlDivider As System.Windows.Forms.Panel
    Friend WithEvents lblReconciledBalance2 As System.Windows.Forms.Label
    Friend WithEvents ctxtRecBal2 As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblTransactionsHdr As System.Windows.Forms.Label
    Friend WithEvents ctxtDifference As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtRecBal As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtWithdrawals As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtDeposits As C1.Win.C1Input.C1TextBox
    Friend WithEvents ctxtAcctBal As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblDifference As System.Windows.Forms.Label
    Friend WithEvents lblReconciledBalance As System.Windows.Forms.Label
    Friend WithEvents lblOutstandingWithdrawals As System.Windows.Forms.Label
    Friend WithEvents lblOutstandingDeposits As System.Windows.Forms.Label
    Friend WithEvents lblAnalystAccountBalance As System.Windows.Forms.Label
    Friend WithEvents ctxtBankBalance As C1.Win.C1Input.C1TextBox
    Friend WithEvents lblBankStatementBalance As System.Windows.Forms.Label
    Friend WithEvents lblBankStatementDate As System.Windows.Forms.Label
    Friend WithEvents lblAccount As System.Windows.Forms.Label

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmGXBankReconcilliation))
        Me.lblAccount = New System.Windows.Forms.Label()
        Me.ctxtBankBalance = New C1.Win.C1Input.C1TextBox()
        Me.lblBankStatementDate = New System.Windows.Forms.Label()
        Me.lblBankStatementBalance = New System.Windows.Forms.Label()
        Me.btnTransaction = New GARDENIA.AEButton()
        Me.btnGeneralJournal = New GARDENIA.AEButton()
        Me.lblAnalystAccountBalance = New System.Windows.Forms.Label()
        Me.lblOutstandingDeposits = New System.Windows.Forms.Label()
        Me.lblOutstandingWithdrawals = New System.Windows.Forms.Label()
        Me.lblReconciledBalance = New System.Windows.Forms.Label()
        Me.lblDifference = New System.Windows.Forms.Label()
        Me.ctxtAcctBal = New C1.Win.C1Input.C1TextBox()
        Me.ctxtDeposits = New C1.Win.C1Input.C1TextBox()
        Me.ctxtWithdrawals = New C1.Win.C1Input.C1TextBox()
        Me.ctxtRecBal = New C1.Win.C1Input.C1TextBox()
        Me.ctxtDifference = New C1.Win.C1Input.C1TextBox()
        Me.btnPrintReport = New GARDENIA.AEButton()
        Me.btnCloseForNow = New GARDENIA.AEButton()
        Me.btnDone = New GARDENIA.AEButton()
        Me.lblTransactionsHdr = New System.Windows.Forms.Label()
        Me.btnSelectAll = New GARDENIA.AEButtonWithIconAndText()
        Me.ctxtRecBal2 = New C1.Win.C1Input.C1TextBox()
        Me.lblReconciledBalance2 = New System.Windows.Forms.Label()
        Me.pnlDivider = New System.Windows.Forms.Panel()
        Me.btnImportStatement = New GARDENIA.AEButton()
        Me.flxMain = New MELRAREN.agxFlexGrid()
        Me.txtBankDate = New GARDENIA.AEDateEdit()
        Me.bizBankAccount = New AEPickerLookupAccount()
        CType(Me.ctxtBankBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtAcctBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtWithdrawals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRecBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtDifference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ctxtRecBal2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblAccount
        '
        Me.lblAccount.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAccount.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAccount.Location = New System.Drawing.Point(8, 11)
        Me.lblAccount.Name = "lblAccount"
        Me.lblAccount.Size = New System.Drawing.Size(96, 20)
        Me.lblAccount.TabIndex = 33
        Me.lblAccount.Text = "Account:"
        Me.lblAccount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtBankBalance
        '
        Me.ctxtBankBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtBankBalance.Location = New System.Drawing.Point(668, 114)
        Me.ctxtBankBalance.Name = "ctxtBankBalance"
        Me.ctxtBankBalance.Size = New System.Drawing.Size(148, 21)
        Me.ctxtBankBalance.TabIndex = 4
        Me.ctxtBankBalance.Tag = Nothing
        '
        'lblBankStatementDate
        '
        Me.lblBankStatementDate.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblBankStatementDate.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBankStatementDate.Location = New System.Drawing.Point(668, 34)
        Me.lblBankStatementDate.Name = "lblBankStatementDate"
        Me.lblBankStatementDate.Size = New System.Drawing.Size(144, 25)
        Me.lblBankStatementDate.TabIndex = 37
        Me.lblBankStatementDate.Text = "Bank statement date:"
        Me.lblBankStatementDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblBankStatementBalance
        '
        Me.lblBankStatementBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblBankStatementBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBankStatementBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblBankStatementBalance.Location = New System.Drawing.Point(668, 86)
        Me.lblBankStatementBalance.Name = "lblBankStatementBalance"
        Me.lblBankStatementBalance.Size = New System.Drawing.Size(148, 25)
        Me.lblBankStatementBalance.TabIndex = 38
        Me.lblBankStatementBalance.Text = "Bank statement balance"
        Me.lblBankStatementBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnTransaction
        '
        Me.btnTransaction.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnTransaction.Appearance.Options.UseForeColor = True
        Me.btnTransaction.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnTransaction.Location = New System.Drawing.Point(8, 494)
        Me.btnTransaction.Name = "btnTransaction"
        Me.btnTransaction.Size = New System.Drawing.Size(128, 23)
        Me.btnTransaction.TabIndex = 8
        Me.btnTransaction.Text = "&Enter Transaction"
        '
        'btnGeneralJournal
        '
        Me.btnGeneralJournal.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnGeneralJournal.Appearance.Options.UseForeColor = True
        Me.btnGeneralJournal.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnGeneralJournal.Location = New System.Drawing.Point(142, 494)
        Me.btnGeneralJournal.Name = "btnGeneralJournal"
        Me.btnGeneralJournal.Size = New System.Drawing.Size(128, 23)
        Me.btnGeneralJournal.TabIndex = 9
        Me.btnGeneralJournal.Text = "&General Journal"
        '
        'lblAnalystAccountBalance
        '
        Me.lblAnalystAccountBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblAnalystAccountBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalystAccountBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblAnalystAccountBalance.Location = New System.Drawing.Point(668, 318)
        Me.lblAnalystAccountBalance.Name = "lblAnalystAccountBalance"
        Me.lblAnalystAccountBalance.Size = New System.Drawing.Size(148, 27)
        Me.lblAnalystAccountBalance.TabIndex = 45
        Me.lblAnalystAccountBalance.Text = "TorvaVex Analyst account balance"
        Me.lblAnalystAccountBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOutstandingDeposits
        '
        Me.lblOutstandingDeposits.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblOutstandingDeposits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutstandingDeposits.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOutstandingDeposits.Location = New System.Drawing.Point(668, 139)
        Me.lblOutstandingDeposits.Name = "lblOutstandingDeposits"
        Me.lblOutstandingDeposits.Size = New System.Drawing.Size(148, 25)
        Me.lblOutstandingDeposits.TabIndex = 47
        Me.lblOutstandingDeposits.Text = "+ Outstanding deposits"
        Me.lblOutstandingDeposits.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblOutstandingWithdrawals
        '
        Me.lblOutstandingWithdrawals.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblOutstandingWithdrawals.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOutstandingWithdrawals.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblOutstandingWithdrawals.Location = New System.Drawing.Point(668, 193)
        Me.lblOutstandingWithdrawals.Name = "lblOutstandingWithdrawals"
        Me.lblOutstandingWithdrawals.Size = New System.Drawing.Size(148, 25)
        Me.lblOutstandingWithdrawals.TabIndex = 48
        Me.lblOutstandingWithdrawals.Text = "- Outstanding withdrawals"
        Me.lblOutstandingWithdrawals.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblReconciledBalance
        '
        Me.lblReconciledBalance.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblReconciledBalance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReconciledBalance.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReconciledBalance.Location = New System.Drawing.Point(668, 246)
        Me.lblReconciledBalance.Name = "lblReconciledBalance"
        Me.lblReconciledBalance.Size = New System.Drawing.Size(148, 25)
        Me.lblReconciledBalance.TabIndex = 49
        Me.lblReconciledBalance.Text = "= Reconciled balance"
        Me.lblReconciledBalance.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDifference
        '
        Me.lblDifference.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblDifference.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDifference.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblDifference.Location = New System.Drawing.Point(668, 425)
        Me.lblDifference.Name = "lblDifference"
        Me.lblDifference.Size = New System.Drawing.Size(148, 24)
        Me.lblDifference.TabIndex = 50
        Me.lblDifference.Text = "= Difference"
        Me.lblDifference.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ctxtAcctBal
        '
        Me.ctxtAcctBal.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ctxtAcctBal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtAcctBal.Location = New System.Drawing.Point(668, 345)
        Me.ctxtAcctBal.Name = "ctxtAcctBal"
        Me.ctxtAcctBal.ReadOnly = True
        Me.ctxtAcctBal.Size = New System.Drawing.Size(148, 21)
        Me.ctxtAcctBal.TabIndex = 53
        Me.ctxtAcctBal.TabStop = False
        Me.ctxtAcctBal.Tag = Nothing
        Me.ctxtAcctBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ctxtDeposits
        '
        Me.ctxtDeposits.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ctxtDeposits.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtDeposits.Location = New System.Drawing.Point(668, 167)
        Me.ctxtDeposits.Name = "ctxtDeposits"
        Me.ctxtDeposits.ReadOnly = True
        Me.ctxtDeposits.Size = New System.Drawing.Size(148, 21)
        Me.ctxtDeposits.TabIndex = 55
        Me.ctxtDeposits.TabStop = False
        Me.ctxtDeposits.Tag = Nothing
        Me.ctxtDeposits.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ctxtWithdrawals
        '
        Me.ctxtWithdrawals.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ctxtWithdrawals.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtWithdrawals.Location = New System.Drawing.Point(668, 221)
        Me.ctxtWithdrawals.Name = "ctxtWithdrawals"
        Me.ctxtWithdrawals.ReadOnly = True
        Me.ctxtWithdrawals.Size = New System.Drawing.Size(148, 21)
        Me.ctxtWithdrawals.TabIndex = 56
        Me.ctxtWithdrawals.TabStop = False
        Me.ctxtWithdrawals.Tag = Nothing
        Me.ctxtWithdrawals.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ctxtRecBal
        '
        Me.ctxtRecBal.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ctxtRecBal.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtRecBal.Location = New System.Drawing.Point(668, 274)
        Me.ctxtRecBal.Name = "ctxtRecBal"
        Me.ctxtRecBal.ReadOnly = True
        Me.ctxtRecBal.Size = New System.Drawing.Size(148, 21)
        Me.ctxtRecBal.TabIndex = 57
        Me.ctxtRecBal.TabStop = False
        Me.ctxtRecBal.Tag = Nothing
        Me.ctxtRecBal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ctxtDifference
        '
        Me.ctxtDifference.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ctxtDifference.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtDifference.Location = New System.Drawing.Point(668, 453)
        Me.ctxtDifference.Name = "ctxtDifference"
        Me.ctxtDifference.ReadOnly = True
        Me.ctxtDifference.Size = New System.Drawing.Size(148, 21)
        Me.ctxtDifference.TabIndex = 58
        Me.ctxtDifference.TabStop = False
        Me.ctxtDifference.Tag = Nothing
        Me.ctxtDifference.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'btnPrintReport
        '
        Me.btnPrintReport.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnPrintReport.Appearance.Options.UseForeColor = True
        Me.btnPrintReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnPrintReport.Location = New System.Drawing.Point(276, 494)
        Me.btnPrintReport.Name = "btnPrintReport"
        Me.btnPrintReport.Size = New System.Drawing.Size(128, 23)
        Me.btnPrintReport.TabIndex = 11
        Me.btnPrintReport.Text = "&Print Preview"
        '
        'btnCloseForNow
        '
        Me.btnCloseForNow.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnCloseForNow.Appearance.Options.UseForeColor = True
        Me.btnCloseForNow.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnCloseForNow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnCloseForNow.Location = New System.Drawing.Point(549, 494)
        Me.btnCloseForNow.Name = "btnCloseForNow"
        Me.btnCloseForNow.Size = New System.Drawing.Size(186, 23)
        Me.btnCloseForNow.TabIndex = 12
        Me.btnCloseForNow.Text = "&Save and Resume Later"
        '
        'btnDone
        '
        Me.btnDone.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnDone.Appearance.Options.UseForeColor = True
        Me.btnDone.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnDone.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnDone.Location = New System.Drawing.Point(741, 494)
        Me.btnDone.Name = "btnDone"
        Me.btnDone.Size = New System.Drawing.Size(75, 23)
        Me.btnDone.TabIndex = 13
        Me.btnDone.Text = "&Record"
        '
        'lblTransactionsHdr
        '
        Me.lblTransactionsHdr.BackColor = System.Drawing.Color.LightSteelBlue
        Me.lblTransactionsHdr.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTransactionsHdr.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblTransactionsHdr.Location = New System.Drawing.Point(8, 42)
        Me.lblTransactionsHdr.Name = "lblTransactionsHdr"
        Me.lblTransactionsHdr.Size = New System.Drawing.Size(648, 25)
        Me.lblTransactionsHdr.TabIndex = 87
        Me.lblTransactionsHdr.Text = "Transactions"
        Me.lblTransactionsHdr.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnSelectAll.Appearance.Options.UseForeColor = True
        Me.btnSelectAll.Image = My.Resources.Resources.imgCheck
        Me.btnSelectAll.Location = New System.Drawing.Point(11, 44)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(53, 21)
        Me.btnSelectAll.TabIndex = 89
        Me.btnSelectAll.TabStop = False
        Me.btnSelectAll.Text = "&All   "
        '
        'ctxtRecBal2
        '
        Me.ctxtRecBal2.BackColor = System.Drawing.SystemColors.ControlLight
        Me.ctxtRecBal2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ctxtRecBal2.Location = New System.Drawing.Point(668, 401)
        Me.ctxtRecBal2.Name = "ctxtRecBal2"
        Me.ctxtRecBal2.ReadOnly = True
        Me.ctxtRecBal2.Size = New System.Drawing.Size(148, 21)
        Me.ctxtRecBal2.TabIndex = 95
        Me.ctxtRecBal2.TabStop = False
        Me.ctxtRecBal2.Tag = Nothing
        Me.ctxtRecBal2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblReconciledBalance2
        '
        Me.lblReconciledBalance2.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblReconciledBalance2.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblReconciledBalance2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.lblReconciledBalance2.Location = New System.Drawing.Point(668, 373)
        Me.lblReconciledBalance2.Name = "lblReconciledBalance2"
        Me.lblReconciledBalance2.Size = New System.Drawing.Size(148, 24)
        Me.lblReconciledBalance2.TabIndex = 94
        Me.lblReconciledBalance2.Text = "- Reconciled balance"
        Me.lblReconciledBalance2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlDivider
        '
        Me.pnlDivider.BackColor = System.Drawing.Color.Gray
        Me.pnlDivider.Location = New System.Drawing.Point(668, 306)
        Me.pnlDivider.Name = "pnlDivider"
        Me.pnlDivider.Size = New System.Drawing.Size(148, 3)
        Me.pnlDivider.TabIndex = 96
        '
        'btnImportStatement
        '
        Me.btnImportStatement.Appearance.ForeColor = System.Drawing.Color.Black
        Me.btnImportStatement.Appearance.Options.UseForeColor = True
        Me.btnImportStatement.Location = New System.Drawing.Point(402, 10)
        Me.btnImportStatement.Name = "btnImportStatement"
        Me.btnImportStatement.Size = New System.Drawing.Size(165, 23)
        Me.btnImportStatement.TabIndex = 2
        Me.btnImportStatement.Text = "Import Bank Statement..."
        '
        'flxMain
        '
        Me.flxMain.agxAllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.SingleColumn
        Me.flxMain.agxSelectionMode = C1.Win.C1FlexGrid.SelectionModeEnum.Default
        Me.flxMain.ColumnInfo = "10,1,0,0,0,100,Columns:"
        Me.flxMain.Location = New System.Drawing.Point(8, 67)
        Me.flxMain.Name = "flxMain"
        Me.flxMain.Rows.DefaultSize = 20
        Me.flxMain.Size = New System.Drawing.Size(648, 415)
        Me.flxMain.StyleInfo = resources.GetString("flxMain.StyleInfo")
        Me.flxMain.TabIndex = 97
        '
        'txtBankDate
        '
        Me.txtBankDate.AEHelpMessage = Nothing
        Me.txtBankDate.AEValue = New Date(CType(0, Long))
        Me.txtBankDate.EditValue = Nothing
        Me.txtBankDate.Location = New System.Drawing.Point(668, 62)
        Me.txtBankDate.Name = "txtBankDate"
        Me.txtBankDate.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtBankDate.Properties.CalendarTimeProperties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtBankDate.Size = New System.Drawing.Size(148, 20)
        Me.txtBankDate.TabIndex = 3
        '
        'bizBankAccount
        '
        Me.bizBankAccount.AEValue = ""
        Me.bizBankAccount.Location = New System.Drawing.Point(110, 12)
        Me.bizBankAccount.Name = "bizBankAccount"
        Me.bizBankAccount.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.bizBankAccount.Size = New System.Drawing.Size(284, 20)
        Me.bizBankAccount.TabIndex = 1
        '
        'frmGXBankReconcilliation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(824, 524)
        Me.Controls.Add(Me.bizBankAccount)
        Me.Controls.Add(Me.txtBankDate)
        Me.Controls.Add(Me.flxMain)
        Me.Controls.Add(Me.btnImportStatement)
        Me.Controls.Add(Me.pnlDivider)
        Me.Controls.Add(Me.ctxtRecBal2)
        Me.Controls.Add(Me.lblReconciledBalance2)
        Me.Controls.Add(Me.btnSelectAll)
        Me.Controls.Add(Me.lblTransactionsHdr)
        Me.Controls.Add(Me.btnDone)
        Me.Controls.Add(Me.btnCloseForNow)
        Me.Controls.Add(Me.btnPrintReport)
        Me.Controls.Add(Me.ctxtDifference)
        Me.Controls.Add(Me.ctxtRecBal)
        Me.Controls.Add(Me.ctxtWithdrawals)
        Me.Controls.Add(Me.ctxtDeposits)
        Me.Controls.Add(Me.ctxtAcctBal)
        Me.Controls.Add(Me.lblReconciledBalance)
        Me.Controls.Add(Me.lblOutstandingWithdrawals)
        Me.Controls.Add(Me.lblOutstandingDeposits)
        Me.Controls.Add(Me.lblAnalystAccountBalance)
        Me.Controls.Add(Me.btnGeneralJournal)
        Me.Controls.Add(Me.btnTransaction)
        Me.Controls.Add(Me.lblBankStatementBalance)
        Me.Controls.Add(Me.lblBankStatementDate)
        Me.Controls.Add(Me.ctxtBankBalance)
        Me.Controls.Add(Me.lblAccount)
        Me.Controls.Add(Me.lblDifference)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Name = "frmGXBankReconcilliation"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Bank Reconciliation"
        CType(Me.ctxtBankBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtAcctBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtWithdrawals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRecBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtDifference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ctxtRecBal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.flxMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankDate.Properties.CalendarTimeProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bizBankAccount.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents txtBankDate As GARDENIA.AEDateEdit
    Friend WithEvents bizBankAccount As MELRAREN.AEPickerLookupAccount


End Class
