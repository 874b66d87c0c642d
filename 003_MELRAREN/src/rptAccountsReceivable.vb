Imports MELRAREN.Reports

''' <summary>
''' Accounts receivable report with two layouts chosen by IsSummary: per-customer transaction detail
''' with running balances, or one line per group with special lines and a report total. DateRange
''' must be set before Run, since it is read in several Format and BeforePrint handlers.
''' </summary>
Friend Class rptAccountsReceivable
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

#Region " Report Controls "
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader = Nothing
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter = Nothing
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDocNo As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCharge As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Payment As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private Balance As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCustomerName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lblCardName As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lblOrgDocNo As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCharge As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPayment As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtTransactionNo As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtChargeSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPaymentSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtBalanceSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtCardNo As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtChargeSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtPaymentSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private txtBalanceSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
    Private lneChargeSubTotal As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lneBalanceSubTotal As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lnePaymentSubTotal As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lneSummaryTotalLine1 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private lblSummaryTotalDescription As GrapeCity.ActiveReports.SectionReportModel.Label = Nothing
    Private lneSummaryTotalLine2 As GrapeCity.ActiveReports.SectionReportModel.Line = Nothing
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents lblBalanceAsAt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOpeningBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtFooterCardName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtOpenSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblOpen As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtSummaryTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox = Nothing
#End Region

#Region " Member Variables "
    ''' <summary>
    ''' Account number of the receivable account, filled in ReportStart and used only in the
    ''' adjustment-line links built in GroupFooter2_BeforePrint. It stays Nothing when no such
    ''' account is set up.
    ''' </summary>
    Private mstrARAccountNumber As String
    ''' <summary>
    ''' Written as "True" or "False" into the customer drill-down link in GroupFooter2_BeforePrint.
    ''' It has no other use here.
    ''' </summary>
    Private mblnShowZeroBalances As Boolean
    ''' <summary>
    ''' Like mblnShowZeroBalances, it is only appended to the customer drill-down link and does not
    ''' change which rows print.
    ''' </summary>
    Private mblnShowOutstanding As Boolean
    ''' <summary>
    ''' Read by GroupHeader1_Format, ReportHeader_Format and every drill-down link. None of these
    ''' handlers checks it for Nothing.
    ''' </summary>
    Private mobjDateRange As GARDENIA.AEDateRange
    ''' <summary>
    ''' Layout switch. ReportStart reads it to set section visibility, and Detail_Format reads it
    ''' again so a summary run never makes Detail visible.
    ''' </summary>
    Private mblnSummary As Boolean
    ''' <summary>
    ''' Per-customer balance. GroupHeader1_Format seeds it, Detail_Format advances it for each row,
    ''' and GroupFooter1_Format prints it. This relies on the section order header, details, footer
    ''' within each ReportName group.
    ''' </summary>
    Private mdecRunningBalance As Decimal
    ''' <summary>
    ''' Summary-layout report total. It is reset in ReportHeader2_Format, grows in
    ''' GroupFooter2_Format and is printed by ReportFooter_Format.
    ''' </summary>
    Private mdecSummaryTotal As Decimal
    ''' <summary>
    ''' Created by SetDataFields during ReportStart, so it is Nothing until the report starts. Both
    ''' GroupFooter2 handlers read its Text to classify special lines.
    ''' </summary>
    Private mtxtSpecialLine As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

#Region " Report Layout "
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountsReceivable))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOrgDocNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCharge = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTransactionNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lneSummaryTotalLine1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSummaryTotalDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lneSummaryTotalLine2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtSummaryTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblCustomerName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDocNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCharge = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Payment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Balance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOpen = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblCardName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalanceAsAt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOpeningBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtChargeSubTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPaymentSubTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceSubTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lneChargeSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lneBalanceSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lnePaymentSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtChargeSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPaymentSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCardNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFooterCardName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOpenSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrgDocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSummaryTotalDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSummaryTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Payment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpeningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChargeSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChargeSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCardNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFooterCardName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpenSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.lblOrgDocNo, Me.txtDescription, Me.txtCharge, Me.txtPayment, Me.txtBalance, Me.txtTransactionNo})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtDate
        '
        Me.txtDate.Height = 0.2!
        Me.txtDate.Left = 0!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = resources.GetString("txtDate.OutputFormat")
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0!
        Me.txtDate.Width = 0.822!
        '
        'lblOrgDocNo
        '
        Me.lblOrgDocNo.Height = 0.2!
        Me.lblOrgDocNo.HyperLink = Nothing
        Me.lblOrgDocNo.Left = 0.865!
        Me.lblOrgDocNo.Name = "lblOrgDocNo"
        Me.lblOrgDocNo.Style = ""
        Me.lblOrgDocNo.Text = "Number"
        Me.lblOrgDocNo.Top = 0!
        Me.lblOrgDocNo.Width = 1.365!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 2.271!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 2.302!
        '
        'txtCharge
        '
        Me.txtCharge.Height = 0.2!
        Me.txtCharge.Left = 4.6875!
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.OutputFormat = resources.GetString("txtCharge.OutputFormat")
        Me.txtCharge.Style = "text-align: right"
        Me.txtCharge.Text = "Charge"
        Me.txtCharge.Top = 0!
        Me.txtCharge.Width = 1.0!
        '
        'txtPayment
        '
        Me.txtPayment.Height = 0.2!
        Me.txtPayment.Left = 5.65625!
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.OutputFormat = resources.GetString("txtPayment.OutputFormat")
        Me.txtPayment.Style = "text-align: right"
        Me.txtPayment.Text = "Payment"
        Me.txtPayment.Top = 0!
        Me.txtPayment.Width = 0.97!
        '
        'txtBalance
        '
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 6.6875!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.OutputFormat = resources.GetString("txtBalance.OutputFormat")
        Me.txtBalance.Style = "text-align: right"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0!
        Me.txtBalance.Width = 0.97!
        '
        'txtTransactionNo
        '
        Me.txtTransactionNo.CanGrow = False
        Me.txtTransactionNo.Height = 0.2!
        Me.txtTransactionNo.Left = 4.502953!
        Me.txtTransactionNo.MultiLine = False
        Me.txtTransactionNo.Name = "txtTransactionNo"
        Me.txtTransactionNo.Style = "white-space: nowrap"
        Me.txtTransactionNo.Text = "txtTransactionNo"
        Me.txtTransactionNo.Top = 0!
        Me.txtTransactionNo.Visible = False
        Me.txtTransactionNo.Width = 0.2952755!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.0!
        Me.subHeader.Left = 0.01524997!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.657!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lneSummaryTotalLine1, Me.lblSummaryTotalDescription, Me.lneSummaryTotalLine2, Me.txtSummaryTotal})
        Me.ReportFooter.Height = 0.3222222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lneSummaryTotalLine1
        '
        Me.lneSummaryTotalLine1.Height = 2.980232E-08!
        Me.lneSummaryTotalLine1.Left = 0!
        Me.lneSummaryTotalLine1.LineWeight = 1.0!
        Me.lneSummaryTotalLine1.Name = "lneSummaryTotalLine1"
        Me.lneSummaryTotalLine1.Top = 0!
        Me.lneSummaryTotalLine1.Width = 7.6875!
        Me.lneSummaryTotalLine1.X1 = 0!
        Me.lneSummaryTotalLine1.X2 = 7.6875!
        Me.lneSummaryTotalLine1.Y1 = 2.980232E-08!
        Me.lneSummaryTotalLine1.Y2 = 0!
        '
        'lblSummaryTotalDescription
        '
        Me.lblSummaryTotalDescription.Height = 0.2!
        Me.lblSummaryTotalDescription.HyperLink = Nothing
        Me.lblSummaryTotalDescription.Left = 0!
        Me.lblSummaryTotalDescription.Name = "lblSummaryTotalDescription"
        Me.lblSummaryTotalDescription.Style = "font-weight: bold"
        Me.lblSummaryTotalDescription.Text = "Report Total"
        Me.lblSummaryTotalDescription.Top = 0.04545454!
        Me.lblSummaryTotalDescription.Width = 2.875!
        '
        'lneSummaryTotalLine2
        '
        Me.lneSummaryTotalLine2.Height = 0!
        Me.lneSummaryTotalLine2.Left = 0!
        Me.lneSummaryTotalLine2.LineWeight = 1.0!
        Me.lneSummaryTotalLine2.Name = "lneSummaryTotalLine2"
        Me.lneSummaryTotalLine2.Top = 0.2727273!
        Me.lneSummaryTotalLine2.Width = 7.6875!
        Me.lneSummaryTotalLine2.X1 = 0!
        Me.lneSummaryTotalLine2.X2 = 7.6875!
        Me.lneSummaryTotalLine2.Y1 = 0.2727273!
        Me.lneSummaryTotalLine2.Y2 = 0.2727273!
        '
        'txtSummaryTotal
        '
        Me.txtSummaryTotal.Height = 0.2007874!
        Me.txtSummaryTotal.Left = 6.6875!
        Me.txtSummaryTotal.Name = "txtSummaryTotal"
        Me.txtSummaryTotal.Style = "font-weight: bold; text-align: right"
        Me.txtSummaryTotal.SummaryGroup = "GroupHeader1"
        Me.txtSummaryTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtSummaryTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSummaryTotal.Text = "txtSummaryTotal"
        Me.txtSummaryTotal.Top = 0.04545454!
        Me.txtSummaryTotal.Width = 0.9685042!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCustomerName, Me.Line1, Me.lblDate, Me.lblDocNo, Me.lblDescription, Me.lblCharge, Me.Payment, Me.Balance, Me.lblOpen})
        Me.PageHeader.Height = 0.49!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblCustomerName
        '
        Me.lblCustomerName.Height = 0.2!
        Me.lblCustomerName.HyperLink = Nothing
        Me.lblCustomerName.Left = 0!
        Me.lblCustomerName.Name = "lblCustomerName"
        Me.lblCustomerName.Style = "font-weight: bold; vertical-align: bottom"
        Me.lblCustomerName.Text = "Customer"
        Me.lblCustomerName.Top = 0.22!
        Me.lblCustomerName.Width = 3.093!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.4435146!
        Me.Line1.Width = 7.6875!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.6875!
        Me.Line1.Y1 = 0.4435146!
        Me.Line1.Y2 = 0.4435146!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-weight: bold; vertical-align: bottom"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.216242!
        Me.lblDate.Width = 0.442!
        '
        'lblDocNo
        '
        Me.lblDocNo.Height = 0.2!
        Me.lblDocNo.HyperLink = Nothing
        Me.lblDocNo.Left = 0.8500001!
        Me.lblDocNo.Name = "lblDocNo"
        Me.lblDocNo.Style = "font-weight: bold; vertical-align: bottom"
        Me.lblDocNo.Text = "Reference"
        Me.lblDocNo.Top = 0.2207874!
        Me.lblDocNo.Width = 1.15!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 2.271!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-weight: bold; vertical-align: bottom"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.216242!
        Me.lblDescription.Width = 0.822!
        '
        'lblCharge
        '
        Me.lblCharge.Height = 0.2!
        Me.lblCharge.HyperLink = Nothing
        Me.lblCharge.Left = 5.046!
        Me.lblCharge.Name = "lblCharge"
        Me.lblCharge.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblCharge.Text = "Charge"
        Me.lblCharge.Top = 0.216242!
        Me.lblCharge.Width = 0.571!
        '
        'Payment
        '
        Me.Payment.Height = 0.1875!
        Me.Payment.HyperLink = Nothing
        Me.Payment.Left = 5.6875!
        Me.Payment.Name = "Payment"
        Me.Payment.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.Payment.Text = "Payment"
        Me.Payment.Top = 0.2228707!
        Me.Payment.Width = 0.9375!
        '
        'Balance
        '
        Me.Balance.Height = 0.2!
        Me.Balance.HyperLink = Nothing
        Me.Balance.Left = 7.0!
        Me.Balance.Name = "Balance"
        Me.Balance.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.Balance.Text = "Balance"
        Me.Balance.Top = 0.216242!
        Me.Balance.Width = 0.632!
        '
        'lblOpen
        '
        Me.lblOpen.Height = 0.4157874!
        Me.lblOpen.HyperLink = Nothing
        Me.lblOpen.Left = 3.189!
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblOpen.Text = "Opening" & vbCrLf & "Balance"
        Me.lblOpen.Top = 0!
        Me.lblOpen.Width = 1.446!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.254!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.0150001!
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
        Me.rtfFooter.Left = 0.0150001!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.CanShrink = True
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCardName, Me.lblBalanceAsAt, Me.txtOpeningBalance})
        Me.GroupHeader1.Height = 0.493!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblCardName
        '
        Me.lblCardName.Height = 0.2!
        Me.lblCardName.HyperLink = Nothing
        Me.lblCardName.Left = 0!
        Me.lblCardName.Name = "lblCardName"
        Me.lblCardName.Style = "font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.lblCardName.Text = "lblCardName"
        Me.lblCardName.Top = 0.04!
        Me.lblCardName.Width = 4.5625!
        '
        'lblBalanceAsAt
        '
        Me.lblBalanceAsAt.Height = 0.2!
        Me.lblBalanceAsAt.HyperLink = Nothing
        Me.lblBalanceAsAt.Left = 2.0!
        Me.lblBalanceAsAt.Name = "lblBalanceAsAt"
        Me.lblBalanceAsAt.Style = "font-size: 10pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.lblBalanceAsAt.Text = "Balance as at"
        Me.lblBalanceAsAt.Top = 0.25!
        Me.lblBalanceAsAt.Width = 3.385!
        '
        'txtOpeningBalance
        '
        Me.txtOpeningBalance.Height = 0.2!
        Me.txtOpeningBalance.Left = 6.687!
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtOpeningBalance.Text = "txtBalance"
        Me.txtOpeningBalance.Top = 0.245!
        Me.txtOpeningBalance.Width = 0.97!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChargeSubTotal, Me.txtPaymentSubTotal, Me.txtBalanceSubTotal, Me.lneChargeSubTotal, Me.lneBalanceSubTotal, Me.lnePaymentSubTotal})
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtChargeSubTotal
        '
        Me.txtChargeSubTotal.Height = 0.2!
        Me.txtChargeSubTotal.Left = 4.6875!
        Me.txtChargeSubTotal.Name = "txtChargeSubTotal"
        Me.txtChargeSubTotal.OutputFormat = resources.GetString("txtChargeSubTotal.OutputFormat")
        Me.txtChargeSubTotal.Style = "font-weight: bold; text-align: right"
        Me.txtChargeSubTotal.SummaryGroup = "GroupHeader1"
        Me.txtChargeSubTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtChargeSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtChargeSubTotal.Text = "txtChargeSubTotal"
        Me.txtChargeSubTotal.Top = 0.01968504!
        Me.txtChargeSubTotal.Width = 1.0!
        '
        'txtPaymentSubTotal
        '
        Me.txtPaymentSubTotal.Height = 0.2!
        Me.txtPaymentSubTotal.Left = 5.6875!
        Me.txtPaymentSubTotal.Name = "txtPaymentSubTotal"
        Me.txtPaymentSubTotal.OutputFormat = resources.GetString("txtPaymentSubTotal.OutputFormat")
        Me.txtPaymentSubTotal.Style = "font-weight: bold; text-align: right"
        Me.txtPaymentSubTotal.SummaryGroup = "GroupHeader1"
        Me.txtPaymentSubTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPaymentSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPaymentSubTotal.Text = "txtPaymentSubTotal"
        Me.txtPaymentSubTotal.Top = 0.01968504!
        Me.txtPaymentSubTotal.Width = 0.9375!
        '
        'txtBalanceSubTotal
        '
        Me.txtBalanceSubTotal.Height = 0.2!
        Me.txtBalanceSubTotal.Left = 6.6875!
        Me.txtBalanceSubTotal.Name = "txtBalanceSubTotal"
        Me.txtBalanceSubTotal.OutputFormat = resources.GetString("txtBalanceSubTotal.OutputFormat")
        Me.txtBalanceSubTotal.Style = "font-weight: bold; text-align: right"
        Me.txtBalanceSubTotal.Text = "txtBalanceSubTotal"
        Me.txtBalanceSubTotal.Top = 0.01968504!
        Me.txtBalanceSubTotal.Width = 0.97!
        '
        'lneChargeSubTotal
        '
        Me.lneChargeSubTotal.Height = 0!
        Me.lneChargeSubTotal.Left = 4.6875!
        Me.lneChargeSubTotal.LineWeight = 1.0!
        Me.lneChargeSubTotal.Name = "lneChargeSubTotal"
        Me.lneChargeSubTotal.Top = 0.007874014!
        Me.lneChargeSubTotal.Width = 1.0!
        Me.lneChargeSubTotal.X1 = 4.6875!
        Me.lneChargeSubTotal.X2 = 5.6875!
        Me.lneChargeSubTotal.Y1 = 0.007874014!
        Me.lneChargeSubTotal.Y2 = 0.007874014!
        '
        'lneBalanceSubTotal
        '
        Me.lneBalanceSubTotal.Height = 0!
        Me.lneBalanceSubTotal.Left = 6.6875!
        Me.lneBalanceSubTotal.LineWeight = 1.0!
        Me.lneBalanceSubTotal.Name = "lneBalanceSubTotal"
        Me.lneBalanceSubTotal.Top = 0.007874014!
        Me.lneBalanceSubTotal.Width = 1.0!
        Me.lneBalanceSubTotal.X1 = 6.6875!
        Me.lneBalanceSubTotal.X2 = 7.6875!
        Me.lneBalanceSubTotal.Y1 = 0.007874014!
        Me.lneBalanceSubTotal.Y2 = 0.007874014!
        '
        'lnePaymentSubTotal
        '
        Me.lnePaymentSubTotal.Height = 0!
        Me.lnePaymentSubTotal.Left = 5.75!
        Me.lnePaymentSubTotal.LineWeight = 1.0!
        Me.lnePaymentSubTotal.Name = "lnePaymentSubTotal"
        Me.lnePaymentSubTotal.Top = 0.007874014!
        Me.lnePaymentSubTotal.Width = 0.875!
        Me.lnePaymentSubTotal.X1 = 5.75!
        Me.lnePaymentSubTotal.X2 = 6.625!
        Me.lnePaymentSubTotal.Y1 = 0.007874014!
        Me.lnePaymentSubTotal.Y2 = 0.007874014!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Height = 0!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChargeSummary, Me.txtPaymentSummary, Me.txtBalanceSummary, Me.txtCardNo, Me.txtFooterCardName, Me.txtOpenSummary})
        Me.GroupFooter2.Height = 0.2291667!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'txtChargeSummary
        '
        Me.txtChargeSummary.Height = 0.2!
        Me.txtChargeSummary.Left = 4.6875!
        Me.txtChargeSummary.Name = "txtChargeSummary"
        Me.txtChargeSummary.OutputFormat = resources.GetString("txtChargeSummary.OutputFormat")
        Me.txtChargeSummary.Style = "font-weight: normal; text-align: right"
        Me.txtChargeSummary.SummaryGroup = "GroupHeader1"
        Me.txtChargeSummary.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtChargeSummary.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtChargeSummary.Text = "txtChargeSummary"
        Me.txtChargeSummary.Top = 0!
        Me.txtChargeSummary.Width = 1.0!
        '
        'txtPaymentSummary
        '
        Me.txtPaymentSummary.Height = 0.2!
        Me.txtPaymentSummary.Left = 5.6875!
        Me.txtPaymentSummary.Name = "txtPaymentSummary"
        Me.txtPaymentSummary.OutputFormat = resources.GetString("txtPaymentSummary.OutputFormat")
        Me.txtPaymentSummary.Style = "font-weight: normal; text-align: right"
        Me.txtPaymentSummary.SummaryGroup = "GroupHeader1"
        Me.txtPaymentSummary.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPaymentSummary.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPaymentSummary.Text = "txtPaymentSummary"
        Me.txtPaymentSummary.Top = 0!
        Me.txtPaymentSummary.Width = 0.9375!
        '
        'txtBalanceSummary
        '
        Me.txtBalanceSummary.Height = 0.2!
        Me.txtBalanceSummary.Left = 6.688001!
        Me.txtBalanceSummary.Name = "txtBalanceSummary"
        Me.txtBalanceSummary.OutputFormat = resources.GetString("txtBalanceSummary.OutputFormat")
        Me.txtBalanceSummary.Style = "font-weight: normal; text-align: right"
        Me.txtBalanceSummary.Text = "txtBalanceSummary"
        Me.txtBalanceSummary.Top = 0!
        Me.txtBalanceSummary.Width = 0.97!
        '
        'txtCardNo
        '
        Me.txtCardNo.CanGrow = False
        Me.txtCardNo.Height = 0.2!
        Me.txtCardNo.Left = 3.093!
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Style = "white-space: nowrap"
        Me.txtCardNo.Text = "txtCardNo"
        Me.txtCardNo.Top = 0!
        Me.txtCardNo.Visible = False
        Me.txtCardNo.Width = 0.2706695!
        '
        'txtFooterCardName
        '
        Me.txtFooterCardName.Height = 0.2!
        Me.txtFooterCardName.Left = 0.0150001!
        Me.txtFooterCardName.Name = "txtFooterCardName"
        Me.txtFooterCardName.OutputFormat = resources.GetString("txtFooterCardName.OutputFormat")
        Me.txtFooterCardName.Style = "font-weight: normal; text-align: left"
        Me.txtFooterCardName.SummaryGroup = "GroupHeader2"
        Me.txtFooterCardName.Text = "txtFooterCardName"
        Me.txtFooterCardName.Top = 0!
        Me.txtFooterCardName.Width = 3.563!
        '
        'txtOpenSummary
        '
        Me.txtOpenSummary.Height = 0.2!
        Me.txtOpenSummary.Left = 3.635!
        Me.txtOpenSummary.Name = "txtOpenSummary"
        Me.txtOpenSummary.OutputFormat = resources.GetString("txtOpenSummary.OutputFormat")
        Me.txtOpenSummary.Style = "font-weight: normal; text-align: right"
        Me.txtOpenSummary.SummaryGroup = "GroupHeader2"
        Me.txtOpenSummary.Text = "txtOpenSummary"
        Me.txtOpenSummary.Top = 0!
        Me.txtOpenSummary.Width = 1.0!
        '
        'rptAccountsReceivable
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.1729167!
        Me.PageSettings.Margins.Left = 0.3701389!
        Me.PageSettings.Margins.Right = 0.3701389!
        Me.PageSettings.Margins.Top = 0.4881944!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.6875!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrgDocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSummaryTotalDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSummaryTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Payment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpeningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChargeSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChargeSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCardNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFooterCardName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpenSummary, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Builds only the layout. Data bindings, localized labels and section visibility are applied
    ''' later, in ReportStart, once IsSummary and DateRange are known.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the ARD.
        InitializeComponent()

    End Sub
#End Region

#Region " Supporting Properties "
    ''' <summary>
    ''' Only passed along in the customer drill-down link; it does not filter rows here.
    ''' </summary>
    WriteOnly Property ShowZeroBalances() As Boolean
        Set(ByVal Value As Boolean)
            mblnShowZeroBalances = Value
        End Set
    End Property

    ''' <summary>
    ''' Like ShowZeroBalances, this value is only appended to the customer drill-down link.
    ''' </summary>
    WriteOnly Property ShowOutstanding() As Boolean
        Set(ByVal Value As Boolean)
            mblnShowOutstanding = Value
        End Set
    End Property

    WriteOnly Property DateRange() As GARDENIA.AEDateRange
        Set(ByVal Value As GARDENIA.AEDateRange)
            mobjDateRange = Value
        End Set
    End Property

    ''' <summary>
    ''' Must be set before Run, because ReportStart reads it to choose which sections are visible.
    ''' </summary>
    WriteOnly Property IsSummary() As Boolean
        Set(ByVal Value As Boolean)
            ' Both ReportStart and Detail_Format read this value.
            mblnSummary = Value
        End Set
    End Property

#End Region

#Region " Event Handlers "

#Region " Methods "

    ''' <summary>
    ''' English runs keep the designer texts, and other languages get fixed French captions. lblOpen
    ''' comes from the message table in both cases.
    ''' </summary>
    Private Sub SetGuiStrings()
        ' Set before the language test, so the opening balance caption is localized the same way
        ' for every language.
        lblOpen.Text = utlMsg.GetString(997882706, "", "", "") ' Opening Balance

        If Not prxLanguage.IsEnglish Then
            lblCharge.Text = "Charge"
            lblSummaryTotalDescription.Text = "Total du rapport"
            lblOrgDocNo.Text = "Numéro"
            lblCustomerName.Text = "Nom du client"
            Payment.Text = "Paiement"
            lblDescription.Text = "Description"
            lblDocNo.Text = "Référence"
            lblDate.Text = "Date "
            Balance.Text = "Solde"
        End If
    End Sub

    ''' <summary>
    ''' Binds both layouts' controls to columns of the accounts payable/receivable row class,
    ''' whichever layout is visible. Group breaks for both group headers are set here too, so this
    ''' must run before any data is read.
    ''' </summary>
    Private Sub SetDataFields()

        ' Grouping on ReportName means each change of customer name starts a new group.
        ' GroupHeader1_Format then reseeds the running balance from that group's opening balance.
        utlReport.SetGroupHeader(GroupHeader1, clsLinqAccountsPayableReceivable.enmCols.ReportName)
        utlReport.SetField(lblCardName, clsLinqAccountsPayableReceivable.enmCols.ReportName, "")
        utlReport.SetFieldCurrency(txtOpeningBalance, clsLinqAccountsPayableReceivable.enmCols.OpeningBalance, True, False)

        utlReport.SetFieldDate(txtDate, clsLinqAccountsPayableReceivable.enmCols.TransactionDate)
        utlReport.SetField(lblOrgDocNo, clsLinqAccountsPayableReceivable.enmCols.Reference, "")
        utlReport.SetField(txtDescription, clsLinqAccountsPayableReceivable.enmCols.Description, "")
        utlReport.SetFieldAuditNumber(txtTransactionNo, clsLinqAccountsPayableReceivable.enmCols.AuditNumber)
        utlReport.SetFieldCurrency(txtCharge, clsLinqAccountsPayableReceivable.enmCols.Charge, True, True)
        utlReport.SetFieldCurrency(txtPayment, clsLinqAccountsPayableReceivable.enmCols.Payment, True, True)
        ' The bound ClosingBalance is only a placeholder here, because Detail_Format overwrites
        ' the value with the running balance on every row.
        utlReport.SetFieldCurrency(txtBalance, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)

        ' The designer makes charge and payment subtotals sum over GroupHeader1. The balance
        ' subtotal has no summary type and is overwritten in GroupFooter1_Format.
        utlReport.SetFieldCurrency(txtChargeSubTotal, clsLinqAccountsPayableReceivable.enmCols.Charge, True, False)
        utlReport.SetFieldCurrency(txtPaymentSubTotal, clsLinqAccountsPayableReceivable.enmCols.Payment, True, False)
        utlReport.SetFieldCurrency(txtBalanceSubTotal, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)

        ' GroupHeader2 has zero height; it only provides one GroupFooter2 per ReportName.
        utlReport.SetGroupHeader(GroupHeader2, clsLinqAccountsPayableReceivable.enmCols.ReportName)
        utlReport.SetField(txtFooterCardName, clsLinqAccountsPayableReceivable.enmCols.ReportName, "")
        ' ContactID goes into a hidden box. Its emptiness decides whether a summary row is treated
        ' as a customer or as a special line, both when formatting and when building links.
        utlReport.SetField(txtCardNo, clsLinqAccountsPayableReceivable.enmCols.ContactID, "")
        utlReport.SetFieldCurrency(txtOpenSummary, clsLinqAccountsPayableReceivable.enmCols.OpeningBalance, True, False)
        ' Charge and payment totals here are designer subtotals over GroupHeader1. Opening and
        ' closing balances are plain field values.
        utlReport.SetFieldCurrency(txtChargeSummary, clsLinqAccountsPayableReceivable.enmCols.Charge, True, False)
        utlReport.SetFieldCurrency(txtPaymentSummary, clsLinqAccountsPayableReceivable.enmCols.Payment, True, False)
        ' This value is what GroupFooter2_Format adds to mdecSummaryTotal for every summary row,
        ' special lines included.
        utlReport.SetFieldCurrency(txtBalanceSummary, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)
        ' Hidden field holding each summary row's SpecialLine value, compared below against the
        ' enmSpecialLines member names.
        mtxtSpecialLine = utlReport.CreateHiddenField(GroupFooter2, clsLinqAccountsPayableReceivable.enmCols.SpecialLine, "")

        ' This binding is overwritten in ReportFooter_Format by the total accumulated in
        ' GroupFooter2_Format.
        utlReport.SetFieldCurrency(Me.txtSummaryTotal, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)

    End Sub

    ''' <summary>
    ''' Shows either the detail sections or the summary sections, never both. With no receivable
    ''' account configured, mstrARAccountNumber stays Nothing and adjustment links carry an empty
    ''' account number.
    ''' </summary>
    Private Sub AccountsReceivableReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' The settings lookup may return Nothing, and the Nothing test on the next line handles
        ' that case.
        Dim lobjGXAccounts As clsGXAccounts = mgrGXMandatoryAccountSettings.Settings.GetAccountsReceivableAccount
        If Not lobjGXAccounts Is Nothing Then mstrARAccountNumber = lobjGXAccounts.AccountNumber.ToString

        ' The detail layout uses GroupHeader1, Detail and GroupFooter1; the summary layout uses
        ' GroupHeader2, GroupFooter2 and ReportFooter.
        Me.GroupHeader1.Visible = Not mblnSummary  ' A pass through of the section visibility
        Me.Detail.Visible = Not mblnSummary  ' A pass through of the section visibility
        Me.GroupFooter1.Visible = Not mblnSummary  ' A pass through of the section visibility
        Me.lblDate.Visible = Not mblnSummary             ' report by date fields

        Me.lblDocNo.Visible = Not mblnSummary            ' report by date fields
        Me.lblDescription.Visible = Not mblnSummary     ' report by date fields
        ' The opening balance column heading appears only in the summary layout, where
        ' txtOpenSummary fills that column.
        Me.lblOpen.Visible = mblnSummary

        Me.GroupHeader2.Visible = mblnSummary   ' A pass through of the section visibility
        Me.GroupFooter2.Visible = mblnSummary   ' A pass through of the section visibility
        Me.ReportFooter.Visible = mblnSummary
        ' The customer name heading is shown only for the summary layout. In the detail layout the
        ' name prints in each group header instead.
        Me.lblCustomerName.Visible = mblnSummary

        ' Captions are set and fields bound only after visibility is decided. SetDataFields also
        ' creates mtxtSpecialLine, which the GroupFooter2 handlers need.
        SetGuiStrings()
        SetDataFields()
    End Sub

    ''' <summary>
    ''' Resets the report total once per run; ReportHeader_Format also handles this event.
    ''' </summary>
    Private Sub ReportHeader2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' This works because the report header formats before any GroupFooter2, so each run of
        ' this instance starts its total at 0.
        mdecSummaryTotal = 0
    End Sub

    ''' <summary>
    ''' Each customer group restarts the running balance from its opening balance; an empty opening
    ''' balance counts as 0.
    ''' </summary>
    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' For example, an opening balance of 250.00 starts the customer at 250.00, whatever the
        ' previous customer ended with.
        mdecRunningBalance = Me.txtOpeningBalance.AsDecimal(0D)
        ' The heading date is the range start in the current culture's short date format, so the
        ' opening balance is labelled as at that date.
        Me.lblBalanceAsAt.Text = utlMsg.GetString(915488197, mobjDateRange.StartDate.ToShortDateString, "", "")  'Balance as at
    End Sub

    ''' <summary>
    ''' Updates the running balance for every data row and, in the detail layout, hides rows without
    ''' an audit number.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Cater for old posts with a zero Audit Number
        If Not mblnSummary Then
            ' The section is reused for every record, so visibility is set again each time. Hidden
            ' rows still pass through the running balance line below, so their amounts are
            ' included in later balances and in the group footer.
            If Me.txtTransactionNo.AsInteger(0) = 0 Then
                ' Hidden rows still add to the running balance, so a customer's closing balance
                ' does not depend on which rows are visible.
                Me.Detail.Visible = False
            Else
                Me.Detail.Visible = True
            End If
        End If

        ' Replaces the bound ClosingBalance with a computed balance, e.g. opening 100.00, charge
        ' 50.00, payment 20.00 gives 130.00. Empty amounts count as 0.
        mdecRunningBalance += Me.txtCharge.AsDecimal(0D) - Me.txtPayment.AsDecimal(0D)
        ' The text box's OutputFormat handles the display; a Decimal is assigned so that format
        ' applies.
        Me.txtBalance.Value = mdecRunningBalance
    End Sub

    ''' <summary>
    ''' For example, opening 100.00 with rows (charge 50.00, payment 20.00) and (charge 0, payment
    ''' 30.00) runs 130.00 then 100.00, so this footer shows 100.00.
    ''' </summary>
    Private Sub GroupFooter1_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' Shows the last running balance, not the bound ClosingBalance of the final row.
        Me.txtBalanceSubTotal.Value = mdecRunningBalance
    End Sub

    ''' <summary>
    ''' Runs once per ReportName group in the summary layout. Customer rows keep all amounts, and
    ''' special rows blank some cells according to mtxtSpecialLine.
    ''' </summary>
    Private Sub GroupFooter2_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter2.Format
        ' Added before any text is blanked below, so a Space or Title line's ClosingBalance is
        ' still counted in the report total.
        mdecSummaryTotal += Me.txtBalanceSummary.AsDecimal(0D)
        ' Reset on every row, because a Title row earlier in the report may have left the shared
        ' control bold.
        Me.txtFooterCardName.Font = Me.txtFooterCardName.Font.GetRegular
        ' An empty ContactID marks a special line (space, title or adjustment) rather than a
        ' customer.
        If Me.txtCardNo.Text.Trim.Length = 0 Then

            ' Special lines never show opening, charge or payment amounts. Only Space and Title
            ' lines also blank the balance, so an adjustment row shows just its name and balance.
            Me.txtOpenSummary.Text = String.Empty
            Me.txtChargeSummary.Text = String.Empty
            Me.txtPaymentSummary.Text = String.Empty

            ' Comparison is against the enum member's name, so the SpecialLine column must contain
            ' that exact name text for a match.
            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.Space.ToString Then
                Me.txtBalanceSummary.Text = String.Empty
            End If

            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.Title.ToString Then
                ' The same control is reused for every summary row; the font set here is reset
                ' to regular at the start of the next row.
                Me.txtFooterCardName.Font = Me.txtFooterCardName.Font.GetBold
                Me.txtBalanceSummary.Text = String.Empty
            End If

            ' An adjustment row keeps the regular font already set above, and its balance stays
            ' visible and linked.
            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsCurrent.ToString Or _
               mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsPast.ToString Then
                Me.txtFooterCardName.Font = Me.txtFooterCardName.Font.GetRegular
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only ReportFooter, which is visible in the summary layout, shows this total. The detail
    ''' layout never prints it.
    ''' </summary>
    Private Sub ReportFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportFooter.Format
        ' Replaces the GrandTotal summary with the total accumulated in GroupFooter2_Format.
        Me.txtSummaryTotal.Value = mdecSummaryTotal
    End Sub

    ''' <summary>
    ''' Gives each visible detail row a transaction drill-down built from its audit number, or
    ''' clears the links.
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        ' Every row sets or clears its links; otherwise the previous row's links would remain. A
        ' non-numeric audit number yields 0 in the link.
        If Me.txtTransactionNo.Text.Trim.Length > 0 And utlReport.ShowDrillDowns Then
            ' All six cells of the row carry the same link, so clicking anywhere on the row opens
            ' the same transaction.
            Me.txtDate.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.lblOrgDocNo.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtDescription.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtCharge.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtPayment.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
            Me.txtBalance.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & txtTransactionNo.AsInteger(0)
        Else
            ' Reached when the audit number text is blank or drill-downs are turned off.
            Me.txtDate.HyperLink = String.Empty
            Me.lblOrgDocNo.HyperLink = String.Empty
            Me.txtDescription.HyperLink = String.Empty
            Me.txtCharge.HyperLink = String.Empty
            Me.txtPayment.HyperLink = String.Empty
            Me.txtBalance.HyperLink = String.Empty
        End If
    End Sub

    ''' <summary>
    ''' Customer rows get a customer detail link, adjustment rows get account links whose first
    ''' field is 3 or 2, and any other special line gets none. Every branch sets all four cells so
    ''' no link carries over from the previous row.
    ''' </summary>
    Private Sub GroupFooter2_BeforePrint(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupFooter2.BeforePrint
        ' Customer link fields are joined with ";": the date range XML, the ContactID and the two
        ' flags, which appear as "True" or "False".
        If Not txtCardNo.Text Is Nothing AndAlso (txtCardNo.Text.Trim.Length > 0 And utlReport.ShowDrillDowns) Then
            ' The four customer cells receive identical links, and GetXML is called once per cell.
            Me.txtFooterCardName.HyperLink = glbConstants.genmDrilldownReportType.ARDetail & ";" & _
                                             mobjDateRange.GetXML() & ";" & _
                                             Me.txtCardNo.Text & ";" & _
                                             mblnShowZeroBalances & ";" & _
                                             mblnShowOutstanding
            Me.txtChargeSummary.HyperLink = glbConstants.genmDrilldownReportType.ARDetail & ";" & _
                                            mobjDateRange.GetXML() & ";" & _
                                            Me.txtCardNo.Text & ";" & _
                                            mblnShowZeroBalances & ";" & _
                                            mblnShowOutstanding

            Me.txtPaymentSummary.HyperLink = glbConstants.genmDrilldownReportType.ARDetail & ";" & _
                                             mobjDateRange.GetXML() & ";" & _
                                             Me.txtCardNo.Text & ";" & _
                                             mblnShowZeroBalances & ";" & _
                                             mblnShowOutstanding

            Me.txtBalanceSummary.HyperLink = glbConstants.genmDrilldownReportType.ARDetail & ";" & _
                                             mobjDateRange.GetXML() & ";" & _
                                             Me.txtCardNo.Text & ";" & _
                                             mblnShowZeroBalances & ";" & _
                                             mblnShowOutstanding

        Else
            ' Adjustment lines link to the receivable account for the report's start and end
            ' dates. Their charge and payment cells get no link.
            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsCurrent.ToString Then
                ' Fields are the literal 3, the account number, and the range start and end dates.
                ' A Nothing account number contributes an empty field between the separators.
                Me.txtFooterCardName.HyperLink = 3 & ";" & _
                                                 mstrARAccountNumber & ";" & _
                                                 mobjDateRange.StartDate.ToString & ";" & _
                                                 mobjDateRange.EndDate.ToString
                Me.txtChargeSummary.HyperLink = String.Empty

                Me.txtPaymentSummary.HyperLink = String.Empty

                Me.txtBalanceSummary.HyperLink = 3 & ";" & _
                                                 mstrARAccountNumber & ";" & _
                                                 mobjDateRange.StartDate.ToString & ";" & _
                                                 mobjDateRange.EndDate.ToString
            ElseIf mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsPast.ToString Then
                ' Past adjustments link up to the date returned for the range end by
                ' GetDayBeforeFiscalYearBegin. Dates use the current culture's default format.
                Dim ldatEndDate As Date = mgrGXFiscalYears.GetDayBeforeFiscalYearBegin(mobjDateRange.EndDate)
                ' Fields are the literal 2, the account number and the computed end date, with no
                ' start date.
                Me.txtFooterCardName.HyperLink = 2 & ";" & _
                                                 mstrARAccountNumber & ";" & _
                                                 ldatEndDate.ToString
                Me.txtChargeSummary.HyperLink = String.Empty

                Me.txtPaymentSummary.HyperLink = String.Empty

                Me.txtBalanceSummary.HyperLink = 2 & ";" & _
                                                 mstrARAccountNumber & ";" & _
                                                 ldatEndDate.ToString
            Else
                ' Space and Title lines, and any SpecialLine value not matched above, get no
                ' links.
                Me.txtFooterCardName.HyperLink = String.Empty
                Me.txtChargeSummary.HyperLink = String.Empty
                Me.txtPaymentSummary.HyperLink = String.Empty
                Me.txtBalanceSummary.HyperLink = String.Empty
            End If
        End If
    End Sub

#End Region

#Region " IAEActiveReport Implementation "

    ''' <summary>
    ''' MemberwiseClone is a shallow copy, so the clone shares its sections, controls and date range
    ''' object with this report.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' Value fields such as the flags, totals and running balance are copied as they stand at
        ' cloning time.
        Return CType(Me.MemberwiseClone, rptAccountsReceivable)
    End Function

    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            ' Holds the generated pages once the report has run.
            Return Me.Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Run raises both ReportStart handlers, so IsSummary and DateRange must be set before this
        ' call.
        Me.Run()
    End Sub

    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property

    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            ' Rows are expected to carry the enmCols columns bound in SetDataFields.
            Return MyBase.DataSource
        End Get

        Set(ByVal Value As Object)

            Me.DataSource = Value

        End Set
    End Property

#End Region

#End Region

#Region " Sub-Report Formatting "

    ''' <summary>
    ''' A new header subreport is created on every header format. Its data source is a single-item
    ''' list holding the formatted date range.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' Because a new instance is built on each format, every render of the header gets its own
        ' subreport with the current date range.
        Dim lfrmReportHead As New rptCommonHeaderSubReport

        lfrmReportHead.ReportName = utlMsg.GetString(255533394, "", "", "") ' Accounts Receivable
        ' Matching PrintWidth makes the header span the same width as the body columns.
        lfrmReportHead.PrintWidth = Me.PrintWidth
        ' The data source is one row whose text is the date range formatted by utlReport, so the
        ' subreport prints that range once.
        lfrmReportHead.agxDataSource = New clsLinqStringList() {New clsLinqStringList(utlReport.DateRange(mobjDateRange))}
        ' Assigning Report here, during ReportHeader.Format, is what makes the subreport content
        ' appear in the report header.
        Me.subHeader.Report = CType(lfrmReportHead, GrapeCity.ActiveReports.SectionReport)
    End Sub
#End Region

#Region " Footer Set-up "
    ''' <summary>
    ''' This is a second ReportStart handler; the footer setup does not depend on the summary flag.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        ' Passes the report's print width so the shared footer controls are laid out across the
        ' same width as the body.
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)
    End Sub

#End Region

End Class
