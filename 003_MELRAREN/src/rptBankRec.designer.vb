Option Strict Off

Partial Class rptBankRec
    Inherits GrapeCity.ActiveReports.SectionReport
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter4 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private txtBankAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGroupHeaderDesc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Text3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Text4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Text5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Text6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtItemCleared As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDeposits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtWithdrawals As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtColumn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtSumChequeAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSumDepositAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Text9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtBankBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtStatementBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtOutstandingDeposits As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOutstandingWithdrawals As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text12 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Text13 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtRecBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDifference As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private mtxtAuditNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptBankRec))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDeposits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtWithdrawals = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtColumn = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.Text8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBankBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtStatementBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOutstandingDeposits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOutstandingWithdrawals = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text13 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtRecBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDifference = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.txtBankAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtGroupHeaderDesc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Text6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtItemCleared = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter4 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Text7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSumChequeAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSumDepositAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWithdrawals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtColumn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutstandingDeposits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOutstandingWithdrawals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRecBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDifference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBankAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupHeaderDesc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtItemCleared, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSumChequeAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSumDepositAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.txtNumber, Me.txtDescription, Me.txtDeposits, Me.txtWithdrawals, Me.txtColumn, Me.txtAmount})
        Me.Detail.Height = 0.185!
        Me.Detail.Name = "Detail"
        '
        'txtDate
        '
        Me.txtDate.CanGrow = False
        Me.txtDate.Height = 0.187!
        Me.txtDate.Left = 0.0!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = resources.GetString("txtDate.OutputFormat")
        Me.txtDate.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0.0!
        Me.txtDate.Width = 0.75!
        '
        'txtNumber
        '
        Me.txtNumber.CanGrow = False
        Me.txtNumber.Height = 0.187!
        Me.txtNumber.Left = 0.7916667!
        Me.txtNumber.Name = "txtNumber"
        Me.txtNumber.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtNumber.Text = "Number"
        Me.txtNumber.Top = 0.0!
        Me.txtNumber.Width = 0.958!
        '
        'txtDescription
        '
        Me.txtDescription.CanGrow = False
        Me.txtDescription.Height = 0.187!
        Me.txtDescription.Left = 1.875!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 2.875!
        '
        'txtDeposits
        '
        Me.txtDeposits.CanGrow = False
        Me.txtDeposits.Height = 0.187!
        Me.txtDeposits.Left = 4.895833!
        Me.txtDeposits.Name = "txtDeposits"
        Me.txtDeposits.OutputFormat = resources.GetString("txtDeposits.OutputFormat")
        Me.txtDeposits.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtDeposits.Text = "DepositAmount"
        Me.txtDeposits.Top = 0.0!
        Me.txtDeposits.Width = 1.208!
        '
        'txtWithdrawals
        '
        Me.txtWithdrawals.CanGrow = False
        Me.txtWithdrawals.Height = 0.187!
        Me.txtWithdrawals.Left = 6.286806!
        Me.txtWithdrawals.Name = "txtWithdrawals"
        Me.txtWithdrawals.OutputFormat = resources.GetString("txtWithdrawals.OutputFormat")
        Me.txtWithdrawals.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtWithdrawals.Text = "ChequeAmount"
        Me.txtWithdrawals.Top = 0.0!
        Me.txtWithdrawals.Width = 1.208!
        '
        'txtColumn
        '
        Me.txtColumn.Height = 0.1608333!
        Me.txtColumn.Left = 3.15625!
        Me.txtColumn.Name = "txtColumn"
        Me.txtColumn.Text = "Column"
        Me.txtColumn.Top = 9.313229E-09!
        Me.txtColumn.Visible = False
        Me.txtColumn.Width = 0.8125!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.1608333!
        Me.txtAmount.Left = 4.041667!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Text = "Amount"
        Me.txtAmount.Top = 0.0!
        Me.txtAmount.Visible = False
        Me.txtAmount.Width = 0.7604167!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.312!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 7.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text8, Me.Text9, Me.txtBankBal, Me.Text10, Me.txtStatementBal, Me.Text11, Me.txtOutstandingDeposits, Me.txtOutstandingWithdrawals, Me.Text12, Me.Text13, Me.txtRecBal, Me.Text14, Me.txtDifference})
        Me.ReportFooter.Height = 2.0!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'Text8
        '
        Me.Text8.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Text8.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Text8.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Text8.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.Text8.Height = 0.1875!
        Me.Text8.HyperLink = Nothing
        Me.Text8.Left = 0.0!
        Me.Text8.Name = "Text8"
        Me.Text8.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: center; ddo-" &
    "char-set: 0"
        Me.Text8.Text = "Bank Reconciliation Summary"
        Me.Text8.Top = 0.0625!
        Me.Text8.Width = 7.5!
        '
        'Text9
        '
        Me.Text9.Height = 0.2!
        Me.Text9.HyperLink = Nothing
        Me.Text9.Left = 0.0!
        Me.Text9.Name = "Text9"
        Me.Text9.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text9.Text = "Analyst Account Balance"
        Me.Text9.Top = 0.45!
        Me.Text9.Width = 2.8!
        '
        'txtBankBal
        '
        Me.txtBankBal.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtBankBal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.txtBankBal.CanGrow = False
        Me.txtBankBal.Height = 0.2!
        Me.txtBankBal.Left = 6.0!
        Me.txtBankBal.Name = "txtBankBal"
        Me.txtBankBal.OutputFormat = resources.GetString("txtBankBal.OutputFormat")
        Me.txtBankBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtBankBal.Text = "Bank Balance"
        Me.txtBankBal.Top = 0.45!
        Me.txtBankBal.Width = 1.5!
        '
        'Text10
        '
        Me.Text10.Height = 0.15!
        Me.Text10.HyperLink = Nothing
        Me.Text10.Left = 0.0!
        Me.Text10.Name = "Text10"
        Me.Text10.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text10.Text = "Bank Statement Balance"
        Me.Text10.Top = 0.8!
        Me.Text10.Width = 2.8!
        '
        'txtStatementBal
        '
        Me.txtStatementBal.CanGrow = False
        Me.txtStatementBal.Height = 0.2!
        Me.txtStatementBal.Left = 6.0!
        Me.txtStatementBal.Name = "txtStatementBal"
        Me.txtStatementBal.OutputFormat = resources.GetString("txtStatementBal.OutputFormat")
        Me.txtStatementBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtStatementBal.Text = "Statement Balance"
        Me.txtStatementBal.Top = 0.8!
        Me.txtStatementBal.Width = 1.5!
        '
        'Text11
        '
        Me.Text11.Height = 0.2!
        Me.Text11.HyperLink = Nothing
        Me.Text11.Left = 0.2!
        Me.Text11.Name = "Text11"
        Me.Text11.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text11.Text = "Plus Outstanding Deposits"
        Me.Text11.Top = 1.0!
        Me.Text11.Width = 2.6!
        '
        'txtOutstandingDeposits
        '
        Me.txtOutstandingDeposits.CanGrow = False
        Me.txtOutstandingDeposits.Height = 0.2!
        Me.txtOutstandingDeposits.Left = 6.0!
        Me.txtOutstandingDeposits.Name = "txtOutstandingDeposits"
        Me.txtOutstandingDeposits.OutputFormat = resources.GetString("txtOutstandingDeposits.OutputFormat")
        Me.txtOutstandingDeposits.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtOutstandingDeposits.Text = "Outstanding Deposits"
        Me.txtOutstandingDeposits.Top = 1.0!
        Me.txtOutstandingDeposits.Width = 1.5!
        '
        'txtOutstandingWithdrawals
        '
        Me.txtOutstandingWithdrawals.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtOutstandingWithdrawals.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtOutstandingWithdrawals.CanGrow = False
        Me.txtOutstandingWithdrawals.Height = 0.2!
        Me.txtOutstandingWithdrawals.Left = 6.0!
        Me.txtOutstandingWithdrawals.Name = "txtOutstandingWithdrawals"
        Me.txtOutstandingWithdrawals.OutputFormat = resources.GetString("txtOutstandingWithdrawals.OutputFormat")
        Me.txtOutstandingWithdrawals.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtOutstandingWithdrawals.Text = "Outstanding Withdrawals"
        Me.txtOutstandingWithdrawals.Top = 1.2!
        Me.txtOutstandingWithdrawals.Width = 1.5!
        '
        'Text12
        '
        Me.Text12.Height = 0.2!
        Me.Text12.HyperLink = Nothing
        Me.Text12.Left = 0.2!
        Me.Text12.Name = "Text12"
        Me.Text12.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text12.Text = "Less Outstanding Withdrawals"
        Me.Text12.Top = 1.2!
        Me.Text12.Width = 2.6!
        '
        'Text13
        '
        Me.Text13.Height = 0.1999999!
        Me.Text13.HyperLink = Nothing
        Me.Text13.Left = 0.0!
        Me.Text13.Name = "Text13"
        Me.Text13.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text13.Text = "Reconciled Balance"
        Me.Text13.Top = 1.45!
        Me.Text13.Width = 2.8!
        '
        'txtRecBal
        '
        Me.txtRecBal.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtRecBal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.txtRecBal.CanGrow = False
        Me.txtRecBal.Height = 0.1999999!
        Me.txtRecBal.Left = 6.0!
        Me.txtRecBal.Name = "txtRecBal"
        Me.txtRecBal.OutputFormat = resources.GetString("txtRecBal.OutputFormat")
        Me.txtRecBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtRecBal.Text = "Reconciled Balance"
        Me.txtRecBal.Top = 1.45!
        Me.txtRecBal.Width = 1.5!
        '
        'Text14
        '
        Me.Text14.Height = 0.2!
        Me.Text14.HyperLink = Nothing
        Me.Text14.Left = 0.0!
        Me.Text14.Name = "Text14"
        Me.Text14.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text14.Text = "Difference"
        Me.Text14.Top = 1.8!
        Me.Text14.Width = 1.0!
        '
        'txtDifference
        '
        Me.txtDifference.CanGrow = False
        Me.txtDifference.Height = 0.2!
        Me.txtDifference.Left = 6.0!
        Me.txtDifference.Name = "txtDifference"
        Me.txtDifference.OutputFormat = resources.GetString("txtDifference.OutputFormat")
        Me.txtDifference.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtDifference.Text = "Difference"
        Me.txtDifference.Top = 1.8!
        Me.txtDifference.Width = 1.5!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBankAcctNo, Me.subHeader})
        Me.PageHeader.Height = 1.347222!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtBankAcctNo
        '
        Me.txtBankAcctNo.CanGrow = False
        Me.txtBankAcctNo.Height = 0.1263889!
        Me.txtBankAcctNo.Left = 0.0!
        Me.txtBankAcctNo.Name = "txtBankAcctNo"
        Me.txtBankAcctNo.OutputFormat = resources.GetString("txtBankAcctNo.OutputFormat")
        Me.txtBankAcctNo.Style = "font-family: Arial; font-size: 8.25pt; text-align: right; ddo-char-set: 0"
        Me.txtBankAcctNo.Text = "BankAcctNo"
        Me.txtBankAcctNo.Top = 0.0!
        Me.txtBankAcctNo.Visible = False
        Me.txtBankAcctNo.Width = 0.6798611!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.375!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.239!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.0!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.19!
        Me.txtReportDate.Width = 1.0!
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfFooter.Height = 0.1800001!
        Me.rtfFooter.Left = 0.0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroupHeaderDesc, Me.Text2, Me.Text3, Me.Text4, Me.Text5, Me.Text6, Me.txtItemCleared})
        Me.GroupHeader2.Height = 0.59375!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'txtGroupHeaderDesc
        '
        Me.txtGroupHeaderDesc.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtGroupHeaderDesc.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.txtGroupHeaderDesc.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtGroupHeaderDesc.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.[Double]
        Me.txtGroupHeaderDesc.CanGrow = False
        Me.txtGroupHeaderDesc.Height = 0.1875!
        Me.txtGroupHeaderDesc.Left = 0.0!
        Me.txtGroupHeaderDesc.Name = "txtGroupHeaderDesc"
        Me.txtGroupHeaderDesc.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: center; ddo" &
    "-char-set: 0"
        Me.txtGroupHeaderDesc.Text = "Group Header Description"
        Me.txtGroupHeaderDesc.Top = 0.0625!
        Me.txtGroupHeaderDesc.Width = 7.5!
        '
        'Text2
        '
        Me.Text2.Height = 0.2!
        Me.Text2.HyperLink = Nothing
        Me.Text2.Left = 0.0!
        Me.Text2.Name = "Text2"
        Me.Text2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text2.Text = "Date"
        Me.Text2.Top = 0.34!
        Me.Text2.Width = 0.35!
        '
        'Text3
        '
        Me.Text3.Height = 0.2!
        Me.Text3.HyperLink = Nothing
        Me.Text3.Left = 0.8!
        Me.Text3.Name = "Text3"
        Me.Text3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text3.Text = "Reference"
        Me.Text3.Top = 0.34!
        Me.Text3.Width = 0.95!
        '
        'Text4
        '
        Me.Text4.Height = 0.2!
        Me.Text4.HyperLink = Nothing
        Me.Text4.Left = 1.85!
        Me.Text4.Name = "Text4"
        Me.Text4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text4.Text = "Description"
        Me.Text4.Top = 0.34!
        Me.Text4.Width = 0.95!
        '
        'Text5
        '
        Me.Text5.Height = 0.1875!
        Me.Text5.HyperLink = Nothing
        Me.Text5.Left = 6.447917!
        Me.Text5.Name = "Text5"
        Me.Text5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-c" &
    "har-set: 0"
        Me.Text5.Text = "Withdrawals"
        Me.Text5.Top = 0.3525!
        Me.Text5.Width = 1.0!
        '
        'Text6
        '
        Me.Text6.Height = 0.2!
        Me.Text6.HyperLink = Nothing
        Me.Text6.Left = 5.35!
        Me.Text6.Name = "Text6"
        Me.Text6.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-c" &
    "har-set: 0"
        Me.Text6.Text = "Deposits"
        Me.Text6.Top = 0.34!
        Me.Text6.Width = 0.7499998!
        '
        'txtItemCleared
        '
        Me.txtItemCleared.Height = 0.2!
        Me.txtItemCleared.Left = 3.15!
        Me.txtItemCleared.Name = "txtItemCleared"
        Me.txtItemCleared.Text = "ItemCleared"
        Me.txtItemCleared.Top = 0.34!
        Me.txtItemCleared.Visible = False
        Me.txtItemCleared.Width = 0.7499999!
        '
        'GroupFooter4
        '
        Me.GroupFooter4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Text7, Me.txtSumChequeAmount, Me.txtSumDepositAmount})
        Me.GroupFooter4.Height = 0.3229167!
        Me.GroupFooter4.Name = "GroupFooter4"
        Me.GroupFooter4.NewPage = GrapeCity.ActiveReports.SectionReportModel.NewPage.After
        '
        'Text7
        '
        Me.Text7.Height = 0.1875!
        Me.Text7.HyperLink = Nothing
        Me.Text7.Left = 0.0!
        Me.Text7.Name = "Text7"
        Me.Text7.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text7.Text = "Totals"
        Me.Text7.Top = 0.087!
        Me.Text7.Width = 0.8125!
        '
        'txtSumChequeAmount
        '
        Me.txtSumChequeAmount.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSumChequeAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSumChequeAmount.CanGrow = False
        Me.txtSumChequeAmount.Height = 0.2!
        Me.txtSumChequeAmount.Left = 6.25!
        Me.txtSumChequeAmount.Name = "txtSumChequeAmount"
        Me.txtSumChequeAmount.OutputFormat = resources.GetString("txtSumChequeAmount.OutputFormat")
        Me.txtSumChequeAmount.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo" &
    "-char-set: 0"
        Me.txtSumChequeAmount.Text = "Sum Cheque Amount"
        Me.txtSumChequeAmount.Top = 0.0995!
        Me.txtSumChequeAmount.Width = 1.25!
        '
        'txtSumDepositAmount
        '
        Me.txtSumDepositAmount.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtSumDepositAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSumDepositAmount.CanGrow = False
        Me.txtSumDepositAmount.Height = 0.2!
        Me.txtSumDepositAmount.Left = 4.85!
        Me.txtSumDepositAmount.Name = "txtSumDepositAmount"
        Me.txtSumDepositAmount.OutputFormat = resources.GetString("txtSumDepositAmount.OutputFormat")
        Me.txtSumDepositAmount.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo" &
    "-char-set: 0"
        Me.txtSumDepositAmount.Text = "Sum Deposit Amount"
        Me.txtSumDepositAmount.Top = 0.0995!
        Me.txtSumDepositAmount.Width = 1.25!
        '
        'rptBankRec
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter4)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: " &
            "14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWithdrawals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtColumn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutstandingDeposits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOutstandingWithdrawals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRecBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDifference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBankAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupHeaderDesc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtItemCleared, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSumChequeAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSumDepositAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
