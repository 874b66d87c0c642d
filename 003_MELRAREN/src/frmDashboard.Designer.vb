<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDashboard
    Inherits frmBase

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Private WithEvents mtimTimer1 As New System.Windows.Forms.Timer
    Friend WithEvents lblLastGSTDateLabel As System.Windows.Forms.Label
    Friend WithEvents lblFiscalYearEnd As System.Windows.Forms.Label
    Friend WithEvents lblFiscalYearEndLabel As System.Windows.Forms.Label
    Friend WithEvents lblLastPSTDateLabel As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents lnkBankRec As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkBankRecHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTotalBank As System.Windows.Forms.Label
    Friend WithEvents lnkGSTHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPSTHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkPST As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkGST As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkInventoryHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkIncExpReportHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkNetworthReportHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTransactionHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkNetworthReport As System.Windows.Forms.LinkLabel
    Friend WithEvents lblTotalInventory As System.Windows.Forms.Label
    Friend WithEvents lblTotalAR As System.Windows.Forms.Label
    Friend WithEvents lblTotalAP As System.Windows.Forms.Label
    Friend WithEvents lnkTransactions As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkInventory As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkIncExpReport As System.Windows.Forms.LinkLabel
    Friend WithEvents lnkTransaction As System.Windows.Forms.LinkLabel
    Friend WithEvents lblLastGSTDate As System.Windows.Forms.Label
    Friend WithEvents lblLastPSTDate As System.Windows.Forms.Label
    Friend WithEvents lblLastPayrollDate As System.Windows.Forms.Label
    Friend WithEvents lnkAccounts As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cflxBankAccounts As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDashboard))
        Me.lnkAccounts = New System.Windows.Forms.LinkLabel()
        Me.cflxBankAccounts = New C1.Win.C1FlexGrid.C1FlexGrid()
        Me.lblLastPayrollDate = New System.Windows.Forms.Label()
        Me.lblLastPSTDate = New System.Windows.Forms.Label()
        Me.lblLastGSTDate = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblLastPSTDateLabel = New System.Windows.Forms.Label()
        Me.lblLastGSTDateLabel = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lnkTransaction = New System.Windows.Forms.LinkLabel()
        Me.lnkIncExpReport = New System.Windows.Forms.LinkLabel()
        Me.lblCompanyName = New System.Windows.Forms.Label()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.lnkInventory = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lnkTransactions = New System.Windows.Forms.LinkLabel()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblTotalAP = New System.Windows.Forms.Label()
        Me.lblTotalAR = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblTotalInventory = New System.Windows.Forms.Label()
        Me.lnkNetworthReport = New System.Windows.Forms.LinkLabel()
        Me.lnkTransactionHelp = New System.Windows.Forms.LinkLabel()
        Me.lnkNetworthReportHelp = New System.Windows.Forms.LinkLabel()
        Me.lnkIncExpReportHelp = New System.Windows.Forms.LinkLabel()
        Me.lnkInventoryHelp = New System.Windows.Forms.LinkLabel()
        Me.lnkGST = New System.Windows.Forms.LinkLabel()
        Me.lnkPST = New System.Windows.Forms.LinkLabel()
        Me.lnkPSTHelp = New System.Windows.Forms.LinkLabel()
        Me.lnkGSTHelp = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTotalBank = New System.Windows.Forms.Label()
        Me.lnkBankRecHelp = New System.Windows.Forms.LinkLabel()
        Me.lnkBankRec = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFiscalYearEndLabel = New System.Windows.Forms.Label()
        Me.lblFiscalYearEnd = New System.Windows.Forms.Label()
        Me.cflxTransactions = New C1.Win.C1FlexGrid.C1FlexGrid()
        CType(Me.cflxBankAccounts, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cflxTransactions, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lnkAccounts
        '
        Me.lnkAccounts.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkAccounts.Location = New System.Drawing.Point(6, 253)
        Me.lnkAccounts.Name = "lnkAccounts"
        Me.lnkAccounts.Size = New System.Drawing.Size(218, 16)
        Me.lnkAccounts.TabIndex = 1
        Me.lnkAccounts.TabStop = True
        Me.lnkAccounts.Text = "View chart of accounts"
        Me.lnkAccounts.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cflxBankAccounts
        '
        Me.cflxBankAccounts.AllowEditing = False
        Me.cflxBankAccounts.AllowMerging = C1.Win.C1FlexGrid.AllowMergingEnum.FixedOnly
        Me.cflxBankAccounts.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.cflxBankAccounts.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.cflxBankAccounts.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cflxBankAccounts.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.cflxBankAccounts.ColumnInfo = resources.GetString("cflxBankAccounts.ColumnInfo")
        Me.cflxBankAccounts.ExtendLastCol = True
        Me.cflxBankAccounts.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.cflxBankAccounts.ForeColor = System.Drawing.Color.Black
        Me.cflxBankAccounts.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.cflxBankAccounts.Location = New System.Drawing.Point(6, 45)
        Me.cflxBankAccounts.Name = "cflxBankAccounts"
        Me.cflxBankAccounts.Rows.DefaultSize = 19
        Me.cflxBankAccounts.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.cflxBankAccounts.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.cflxBankAccounts.Size = New System.Drawing.Size(480, 195)
        Me.cflxBankAccounts.StyleInfo = resources.GetString("cflxBankAccounts.StyleInfo")
        Me.cflxBankAccounts.TabIndex = 0
        '
        'lblLastPayrollDate
        '
        Me.lblLastPayrollDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLastPayrollDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastPayrollDate.Location = New System.Drawing.Point(757, 152)
        Me.lblLastPayrollDate.Name = "lblLastPayrollDate"
        Me.lblLastPayrollDate.Size = New System.Drawing.Size(90, 23)
        Me.lblLastPayrollDate.TabIndex = 36
        Me.lblLastPayrollDate.Text = "2006/12/10"
        Me.lblLastPayrollDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastPSTDate
        '
        Me.lblLastPSTDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLastPSTDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastPSTDate.Location = New System.Drawing.Point(756, 204)
        Me.lblLastPSTDate.Name = "lblLastPSTDate"
        Me.lblLastPSTDate.Size = New System.Drawing.Size(90, 23)
        Me.lblLastPSTDate.TabIndex = 35
        Me.lblLastPSTDate.Text = "2006/12/10"
        Me.lblLastPSTDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblLastGSTDate
        '
        Me.lblLastGSTDate.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLastGSTDate.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastGSTDate.Location = New System.Drawing.Point(757, 178)
        Me.lblLastGSTDate.Name = "lblLastGSTDate"
        Me.lblLastGSTDate.Size = New System.Drawing.Size(90, 23)
        Me.lblLastGSTDate.TabIndex = 34
        Me.lblLastGSTDate.Text = "2006/12/10"
        Me.lblLastGSTDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label3.Location = New System.Drawing.Point(505, 152)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(241, 23)
        Me.Label3.TabIndex = 29
        Me.Label3.Text = "Last payroll remittance:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastPSTDateLabel
        '
        Me.lblLastPSTDateLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLastPSTDateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastPSTDateLabel.Location = New System.Drawing.Point(505, 204)
        Me.lblLastPSTDateLabel.Name = "lblLastPSTDateLabel"
        Me.lblLastPSTDateLabel.Size = New System.Drawing.Size(241, 23)
        Me.lblLastPSTDateLabel.TabIndex = 28
        Me.lblLastPSTDateLabel.Text = "!!Last PST return:!!"
        Me.lblLastPSTDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblLastGSTDateLabel
        '
        Me.lblLastGSTDateLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblLastGSTDateLabel.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblLastGSTDateLabel.Location = New System.Drawing.Point(505, 178)
        Me.lblLastGSTDateLabel.Name = "lblLastGSTDateLabel"
        Me.lblLastGSTDateLabel.Size = New System.Drawing.Size(241, 23)
        Me.lblLastGSTDateLabel.TabIndex = 27
        Me.lblLastGSTDateLabel.Text = "!!Last GST return:!!"
        Me.lblLastGSTDateLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label5.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label5.Location = New System.Drawing.Point(505, 253)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(234, 20)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "I want to..."
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkTransaction
        '
        Me.lnkTransaction.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkTransaction.Location = New System.Drawing.Point(505, 277)
        Me.lnkTransaction.Name = "lnkTransaction"
        Me.lnkTransaction.Size = New System.Drawing.Size(290, 23)
        Me.lnkTransaction.TabIndex = 4
        Me.lnkTransaction.TabStop = True
        Me.lnkTransaction.Text = "Enter a new transaction..."
        Me.lnkTransaction.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkIncExpReport
        '
        Me.lnkIncExpReport.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkIncExpReport.Location = New System.Drawing.Point(505, 349)
        Me.lnkIncExpReport.Name = "lnkIncExpReport"
        Me.lnkIncExpReport.Size = New System.Drawing.Size(290, 23)
        Me.lnkIncExpReport.TabIndex = 10
        Me.lnkIncExpReport.TabStop = True
        Me.lnkIncExpReport.Text = "View my income and expense report"
        Me.lnkIncExpReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblCompanyName.ForeColor = System.Drawing.Color.Maroon
        Me.lblCompanyName.Location = New System.Drawing.Point(4, 8)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(580, 24)
        Me.lblCompanyName.TabIndex = 26
        Me.lblCompanyName.Text = "The ABC Company"
        Me.lblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.lblCompanyName.UseMnemonic = False
        '
        'lblDate
        '
        Me.lblDate.Font = New System.Drawing.Font("Arial", 11.0!, System.Drawing.FontStyle.Bold)
        Me.lblDate.ForeColor = System.Drawing.Color.Maroon
        Me.lblDate.Location = New System.Drawing.Point(562, 9)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(278, 24)
        Me.lblDate.TabIndex = 27
        Me.lblDate.Text = "Tuesday, January 12, 2006"
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkInventory
        '
        Me.lnkInventory.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkInventory.Location = New System.Drawing.Point(505, 301)
        Me.lnkInventory.Name = "lnkInventory"
        Me.lnkInventory.Size = New System.Drawing.Size(290, 23)
        Me.lnkInventory.TabIndex = 6
        Me.lnkInventory.TabStop = True
        Me.lnkInventory.Text = "Make an inventory adjustment..."
        Me.lnkInventory.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Location = New System.Drawing.Point(5, 34)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(835, 1)
        Me.Label4.TabIndex = 57
        '
        'lnkTransactions
        '
        Me.lnkTransactions.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkTransactions.Location = New System.Drawing.Point(6, 424)
        Me.lnkTransactions.Name = "lnkTransactions"
        Me.lnkTransactions.Size = New System.Drawing.Size(282, 16)
        Me.lnkTransactions.TabIndex = 3
        Me.lnkTransactions.TabStop = True
        Me.lnkTransactions.Text = "Edit or reverse transaction"
        Me.lnkTransactions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label9.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label9.Location = New System.Drawing.Point(505, 93)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(219, 20)
        Me.Label9.TabIndex = 61
        Me.Label9.Text = "Total A/P:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label11.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label11.Location = New System.Drawing.Point(505, 70)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(219, 20)
        Me.Label11.TabIndex = 60
        Me.Label11.Text = "Total A/R:"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalAP
        '
        Me.lblTotalAP.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalAP.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalAP.Location = New System.Drawing.Point(727, 93)
        Me.lblTotalAP.Name = "lblTotalAP"
        Me.lblTotalAP.Size = New System.Drawing.Size(120, 20)
        Me.lblTotalAP.TabIndex = 63
        Me.lblTotalAP.Text = "$10000.00"
        Me.lblTotalAP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblTotalAR
        '
        Me.lblTotalAR.BackColor = System.Drawing.Color.WhiteSmoke
        Me.lblTotalAR.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalAR.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalAR.Location = New System.Drawing.Point(727, 70)
        Me.lblTotalAR.Name = "lblTotalAR"
        Me.lblTotalAR.Size = New System.Drawing.Size(120, 20)
        Me.lblTotalAR.TabIndex = 62
        Me.lblTotalAR.Text = "$10000.00"
        Me.lblTotalAR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label14
        '
        Me.Label14.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label14.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label14.Location = New System.Drawing.Point(505, 116)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(219, 20)
        Me.Label14.TabIndex = 64
        Me.Label14.Text = "Total inventory:"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalInventory
        '
        Me.lblTotalInventory.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalInventory.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalInventory.Location = New System.Drawing.Point(727, 116)
        Me.lblTotalInventory.Name = "lblTotalInventory"
        Me.lblTotalInventory.Size = New System.Drawing.Size(120, 20)
        Me.lblTotalInventory.TabIndex = 65
        Me.lblTotalInventory.Text = "$10000.00"
        Me.lblTotalInventory.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkNetworthReport
        '
        Me.lnkNetworthReport.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkNetworthReport.Location = New System.Drawing.Point(505, 373)
        Me.lnkNetworthReport.Name = "lnkNetworthReport"
        Me.lnkNetworthReport.Size = New System.Drawing.Size(290, 23)
        Me.lnkNetworthReport.TabIndex = 12
        Me.lnkNetworthReport.TabStop = True
        Me.lnkNetworthReport.Text = "View my net worth report"
        Me.lnkNetworthReport.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkTransactionHelp
        '
        Me.lnkTransactionHelp.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkTransactionHelp.Location = New System.Drawing.Point(798, 277)
        Me.lnkTransactionHelp.Name = "lnkTransactionHelp"
        Me.lnkTransactionHelp.Size = New System.Drawing.Size(40, 23)
        Me.lnkTransactionHelp.TabIndex = 5
        Me.lnkTransactionHelp.TabStop = True
        Me.lnkTransactionHelp.Text = "Help"
        Me.lnkTransactionHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkNetworthReportHelp
        '
        Me.lnkNetworthReportHelp.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkNetworthReportHelp.Location = New System.Drawing.Point(798, 373)
        Me.lnkNetworthReportHelp.Name = "lnkNetworthReportHelp"
        Me.lnkNetworthReportHelp.Size = New System.Drawing.Size(40, 23)
        Me.lnkNetworthReportHelp.TabIndex = 13
        Me.lnkNetworthReportHelp.TabStop = True
        Me.lnkNetworthReportHelp.Text = "Help"
        Me.lnkNetworthReportHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkIncExpReportHelp
        '
        Me.lnkIncExpReportHelp.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkIncExpReportHelp.Location = New System.Drawing.Point(798, 349)
        Me.lnkIncExpReportHelp.Name = "lnkIncExpReportHelp"
        Me.lnkIncExpReportHelp.Size = New System.Drawing.Size(40, 23)
        Me.lnkIncExpReportHelp.TabIndex = 11
        Me.lnkIncExpReportHelp.TabStop = True
        Me.lnkIncExpReportHelp.Text = "Help"
        Me.lnkIncExpReportHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkInventoryHelp
        '
        Me.lnkInventoryHelp.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkInventoryHelp.Location = New System.Drawing.Point(798, 301)
        Me.lnkInventoryHelp.Name = "lnkInventoryHelp"
        Me.lnkInventoryHelp.Size = New System.Drawing.Size(40, 23)
        Me.lnkInventoryHelp.TabIndex = 7
        Me.lnkInventoryHelp.TabStop = True
        Me.lnkInventoryHelp.Text = "Help"
        Me.lnkInventoryHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkGST
        '
        Me.lnkGST.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkGST.Location = New System.Drawing.Point(505, 397)
        Me.lnkGST.Name = "lnkGST"
        Me.lnkGST.Size = New System.Drawing.Size(290, 23)
        Me.lnkGST.TabIndex = 14
        Me.lnkGST.TabStop = True
        Me.lnkGST.Text = "!!Process GST return...!!"
        Me.lnkGST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkPST
        '
        Me.lnkPST.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkPST.Location = New System.Drawing.Point(505, 421)
        Me.lnkPST.Name = "lnkPST"
        Me.lnkPST.Size = New System.Drawing.Size(290, 23)
        Me.lnkPST.TabIndex = 16
        Me.lnkPST.TabStop = True
        Me.lnkPST.Text = "!!Process PST return...!!"
        Me.lnkPST.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lnkPSTHelp
        '
        Me.lnkPSTHelp.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkPSTHelp.Location = New System.Drawing.Point(798, 421)
        Me.lnkPSTHelp.Name = "lnkPSTHelp"
        Me.lnkPSTHelp.Size = New System.Drawing.Size(40, 23)
        Me.lnkPSTHelp.TabIndex = 17
        Me.lnkPSTHelp.TabStop = True
        Me.lnkPSTHelp.Text = "Help"
        Me.lnkPSTHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkGSTHelp
        '
        Me.lnkGSTHelp.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkGSTHelp.Location = New System.Drawing.Point(798, 397)
        Me.lnkGSTHelp.Name = "lnkGSTHelp"
        Me.lnkGSTHelp.Size = New System.Drawing.Size(40, 23)
        Me.lnkGSTHelp.TabIndex = 15
        Me.lnkGSTHelp.TabStop = True
        Me.lnkGSTHelp.Text = "Help"
        Me.lnkGSTHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.Label10.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label10.Location = New System.Drawing.Point(280, 251)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(111, 23)
        Me.Label10.TabIndex = 75
        Me.Label10.Text = "Total bank:"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTotalBank
        '
        Me.lblTotalBank.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblTotalBank.ForeColor = System.Drawing.SystemColors.ControlText
        Me.lblTotalBank.Location = New System.Drawing.Point(374, 252)
        Me.lblTotalBank.Name = "lblTotalBank"
        Me.lblTotalBank.Size = New System.Drawing.Size(112, 23)
        Me.lblTotalBank.TabIndex = 76
        Me.lblTotalBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkBankRecHelp
        '
        Me.lnkBankRecHelp.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkBankRecHelp.Location = New System.Drawing.Point(798, 325)
        Me.lnkBankRecHelp.Name = "lnkBankRecHelp"
        Me.lnkBankRecHelp.Size = New System.Drawing.Size(40, 23)
        Me.lnkBankRecHelp.TabIndex = 9
        Me.lnkBankRecHelp.TabStop = True
        Me.lnkBankRecHelp.Text = "Help"
        Me.lnkBankRecHelp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lnkBankRec
        '
        Me.lnkBankRec.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.lnkBankRec.Location = New System.Drawing.Point(505, 325)
        Me.lnkBankRec.Name = "lnkBankRec"
        Me.lnkBankRec.Size = New System.Drawing.Size(290, 23)
        Me.lnkBankRec.TabIndex = 8
        Me.lnkBankRec.TabStop = True
        Me.lnkBankRec.Text = "Reconcile my bank accounts..."
        Me.lnkBankRec.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Location = New System.Drawing.Point(510, 144)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(332, 2)
        Me.Label6.TabIndex = 79
        '
        'lblFiscalYearEndLabel
        '
        Me.lblFiscalYearEndLabel.BackColor = System.Drawing.Color.SlateGray
        Me.lblFiscalYearEndLabel.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFiscalYearEndLabel.ForeColor = System.Drawing.Color.White
        Me.lblFiscalYearEndLabel.Location = New System.Drawing.Point(505, 45)
        Me.lblFiscalYearEndLabel.Name = "lblFiscalYearEndLabel"
        Me.lblFiscalYearEndLabel.Size = New System.Drawing.Size(237, 19)
        Me.lblFiscalYearEndLabel.TabIndex = 82
        Me.lblFiscalYearEndLabel.Text = "!!Fiscal Year-End:"
        Me.lblFiscalYearEndLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblFiscalYearEnd
        '
        Me.lblFiscalYearEnd.BackColor = System.Drawing.Color.SlateGray
        Me.lblFiscalYearEnd.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblFiscalYearEnd.ForeColor = System.Drawing.Color.White
        Me.lblFiscalYearEnd.Location = New System.Drawing.Point(636, 45)
        Me.lblFiscalYearEnd.Name = "lblFiscalYearEnd"
        Me.lblFiscalYearEnd.Size = New System.Drawing.Size(212, 19)
        Me.lblFiscalYearEnd.TabIndex = 83
        Me.lblFiscalYearEnd.Text = "2010/01/01"
        Me.lblFiscalYearEnd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cflxTransactions
        '
        Me.cflxTransactions.AllowEditing = False
        Me.cflxTransactions.AllowResizing = C1.Win.C1FlexGrid.AllowResizingEnum.None
        Me.cflxTransactions.AllowSorting = C1.Win.C1FlexGrid.AllowSortingEnum.None
        Me.cflxTransactions.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.cflxTransactions.BorderStyle = C1.Win.C1FlexGrid.Util.BaseControls.BorderStyleEnum.None
        Me.cflxTransactions.ColumnInfo = resources.GetString("cflxTransactions.ColumnInfo")
        Me.cflxTransactions.ExtendLastCol = True
        Me.cflxTransactions.FocusRect = C1.Win.C1FlexGrid.FocusRectEnum.None
        Me.cflxTransactions.ForeColor = System.Drawing.Color.Black
        Me.cflxTransactions.HighLight = C1.Win.C1FlexGrid.HighLightEnum.Never
        Me.cflxTransactions.Location = New System.Drawing.Point(6, 294)
        Me.cflxTransactions.Name = "cflxTransactions"
        Me.cflxTransactions.Rows.DefaultSize = 19
        Me.cflxTransactions.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.cflxTransactions.ShowSortPosition = C1.Win.C1FlexGrid.ShowSortPositionEnum.None
        Me.cflxTransactions.Size = New System.Drawing.Size(480, 115)
        Me.cflxTransactions.StyleInfo = resources.GetString("cflxTransactions.StyleInfo")
        Me.cflxTransactions.TabIndex = 2
        '
        'frmDashboard
        '
        Me.AEAutoResizeNoGrids = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.ClientSize = New System.Drawing.Size(856, 451)
        Me.Controls.Add(Me.lblFiscalYearEnd)
        Me.Controls.Add(Me.lblFiscalYearEndLabel)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lblLastPayrollDate)
        Me.Controls.Add(Me.lblLastGSTDate)
        Me.Controls.Add(Me.lblLastPSTDate)
        Me.Controls.Add(Me.lblTotalBank)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblLastGSTDateLabel)
        Me.Controls.Add(Me.lblLastPSTDateLabel)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lnkBankRecHelp)
        Me.Controls.Add(Me.lnkBankRec)
        Me.Controls.Add(Me.lnkGSTHelp)
        Me.Controls.Add(Me.lnkPSTHelp)
        Me.Controls.Add(Me.lnkPST)
        Me.Controls.Add(Me.lnkGST)
        Me.Controls.Add(Me.lnkInventoryHelp)
        Me.Controls.Add(Me.lnkIncExpReportHelp)
        Me.Controls.Add(Me.lnkNetworthReportHelp)
        Me.Controls.Add(Me.lnkTransactionHelp)
        Me.Controls.Add(Me.lnkNetworthReport)
        Me.Controls.Add(Me.lblTotalInventory)
        Me.Controls.Add(Me.lblTotalAP)
        Me.Controls.Add(Me.lblTotalAR)
        Me.Controls.Add(Me.lnkTransactions)
        Me.Controls.Add(Me.cflxTransactions)
        Me.Controls.Add(Me.cflxBankAccounts)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblDate)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Controls.Add(Me.lnkInventory)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lnkTransaction)
        Me.Controls.Add(Me.lnkIncExpReport)
        Me.Controls.Add(Me.lnkAccounts)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label11)
        Me.Font = New System.Drawing.Font("Arial", 8.25!)
        Me.Name = "frmDashboard"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Dashboard"
        CType(Me.cflxBankAccounts, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cflxTransactions, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents cflxTransactions As C1.Win.C1FlexGrid.C1FlexGrid
End Class
