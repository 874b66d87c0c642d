Imports MELRAREN.Reports

''' <summary>
''' Accounts payable report with a detail mode and a summary mode. Set IsSummary, DateRange and the
''' two Show flags before running it.
''' </summary>
Friend Class rptAccountsPayable
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' Only passed on in supplier drill-down links. It does not filter rows here.
    ''' </summary>
    Public WriteOnly Property ShowZeroBalances() As Boolean
        Set(value As Boolean)
            ' The flag is stored for the whole run and only read in GroupFooter2_BeforePrint. Set
            ' it before Run if it should reach the supplier drill-down links.
            mblnShowZeroBalances = value
        End Set
    End Property

    ''' <summary>
    ''' Only passed on in supplier drill-down links. It does not filter rows here.
    ''' </summary>
    Public WriteOnly Property ShowOutstanding() As Boolean
        Set(value As Boolean)
            mblnShowOutstanding = value
        End Set
    End Property

    ''' <summary>
    ''' Needed by the group header caption and by every drill-down link.
    ''' </summary>
    Public WriteOnly Property DateRange() As GARDENIA.AEDateRange
        Set(value As GARDENIA.AEDateRange)
            ' The same object is read in three places: GroupHeader1_Format for the caption,
            ' GroupFooter2_BeforePrint for every link, and ReportHeader_Format2 for the header
            ' subreport. All of those reads happen during Run.
            mobjDateRange = value
        End Set
    End Property

    ''' <summary>
    ''' Defaults to False, so the report runs in detail mode unless this is set. ReportStart reads
    ''' it once to choose which sections show, and Detail_Format reads it on every row.
    ''' </summary>
    Public WriteOnly Property IsSummary() As Boolean
        Set(value As Boolean)
            mblnSummary = value
        End Set
    End Property

    ''' <summary>
    ''' Filled in ReportStart and used only as the account part of the adjustment-line links in
    ''' GroupFooter2_BeforePrint.
    ''' </summary>
    Private mstrAPAccountNumber As String
    Private mblnShowZeroBalances As Boolean
    Private mblnShowOutstanding As Boolean
    Private mobjDateRange As GARDENIA.AEDateRange
    Private mblnSummary As Boolean
    ''' <summary>
    ''' Per-supplier balance state. GroupHeader1_Format seeds it from the opening balance,
    ''' Detail_Format changes it on each row, and GroupFooter1_Format prints its final value. It
    ''' depends on the group header formatting before that group's rows.
    ''' </summary>
    Private mdecRunningBalance As Decimal
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents lblBalanceAsAt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOpeningBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtFooterCardName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblOpen As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOpenSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCreditNotesSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTransactionNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCardNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblCreditNotes As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCreditNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCreditNotesSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtReference As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Not created in InitializeComponent. SetDataFields builds it at run time, so it is Nothing
    ''' until ReportStart has run, and both GroupFooter2 handlers read its Text.
    ''' </summary>
    Private mtxtSpecialLine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter


    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDocNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCharge As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Balance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSupplierName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCardName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCharge As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtChargeSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPaymentSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalanceSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtChargeSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPaymentSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalanceSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lneBalanceSubTotal As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lneSummaryTotalLine1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblSummaryTotalDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtSummaryTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lneSummaryTotalLine2 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' Only builds the sections and controls. Data bindings, captions and section visibility are
    ''' applied later, in ReportStart, after the caller has set the properties.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountsPayable))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtTransactionNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCharge = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCreditNotes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtReference = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lneSummaryTotalLine1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSummaryTotalDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSummaryTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lneSummaryTotalLine2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblSupplierName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDocNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCharge = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Balance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblOpen = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditNotes = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        Me.lneBalanceSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtCreditNotesSubTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtChargeSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPaymentSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCardNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtFooterCardName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOpenSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCreditNotesSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtTransactionNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSummaryTotalDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSummaryTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSupplierName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOpen, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpeningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChargeSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditNotesSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChargeSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCardNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFooterCardName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpenSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCreditNotesSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTransactionNo, Me.txtDate, Me.txtDescription, Me.txtCharge, Me.txtPayment, Me.txtBalance, Me.txtCreditNotes, Me.txtReference})
        Me.Detail.Height = 0.23125!
        Me.Detail.Name = "Detail"
        '
        'txtTransactionNo
        '
        Me.txtTransactionNo.CanGrow = False
        Me.txtTransactionNo.Height = 0.2!
        Me.txtTransactionNo.Left = 0!
        Me.txtTransactionNo.MultiLine = False
        Me.txtTransactionNo.Name = "txtTransactionNo"
        Me.txtTransactionNo.Style = "font-size: 9pt; white-space: nowrap; ddo-char-set: 1"
        Me.txtTransactionNo.Text = "txtTransactionNo"
        Me.txtTransactionNo.Top = 0!
        Me.txtTransactionNo.Visible = False
        Me.txtTransactionNo.Width = 0.06300002!
        '
        'txtDate
        '
        Me.txtDate.Height = 0.2!
        Me.txtDate.Left = 0!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.txtDate.Text = "txtDate"
        Me.txtDate.Top = 0!
        Me.txtDate.Width = 0.7500001!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 1.447!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.ShrinkToFit = True
        Me.txtDescription.Style = "font-size: 9pt; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtDescription.Text = "txtDescription"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 1.973!
        '
        'txtCharge
        '
        Me.txtCharge.Height = 0.2!
        Me.txtCharge.Left = 3.437!
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtCharge.Text = "txtCharge"
        Me.txtCharge.Top = 0!
        Me.txtCharge.Width = 1.0!
        '
        'txtPayment
        '
        Me.txtPayment.Height = 0.2!
        Me.txtPayment.Left = 4.461!
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtPayment.Text = "txtPayment"
        Me.txtPayment.Top = 0!
        Me.txtPayment.Width = 1.0!
        '
        'txtBalance
        '
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 6.5!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtBalance.Text = "txtBalance"
        Me.txtBalance.Top = 0!
        Me.txtBalance.Width = 1.0!
        '
        'txtCreditNotes
        '
        Me.txtCreditNotes.Height = 0.2!
        Me.txtCreditNotes.Left = 5.478!
        Me.txtCreditNotes.Name = "txtCreditNotes"
        Me.txtCreditNotes.Style = "font-size: 9pt; text-align: right; ddo-char-set: 1"
        Me.txtCreditNotes.Text = "txtCredits"
        Me.txtCreditNotes.Top = 0!
        Me.txtCreditNotes.Width = 1.0!
        '
        'txtReference
        '
        Me.txtReference.Height = 0.2!
        Me.txtReference.Left = 0.77!
        Me.txtReference.Name = "txtReference"
        Me.txtReference.ShrinkToFit = True
        Me.txtReference.Style = "font-size: 9pt; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtReference.Text = "txtReverence"
        Me.txtReference.Top = 0!
        Me.txtReference.Width = 0.6450001!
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
        Me.subHeader.Left = 0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.657001!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lneSummaryTotalLine1, Me.lblSummaryTotalDescription, Me.txtSummaryTotal, Me.lneSummaryTotalLine2})
        Me.ReportFooter.Height = 0.3125!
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
        Me.lblSummaryTotalDescription.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 0"
        Me.lblSummaryTotalDescription.Text = "Report Total"
        Me.lblSummaryTotalDescription.Top = 0.045!
        Me.lblSummaryTotalDescription.Width = 2.875!
        '
        'txtSummaryTotal
        '
        Me.txtSummaryTotal.Height = 0.2!
        Me.txtSummaryTotal.Left = 6.5!
        Me.txtSummaryTotal.Name = "txtSummaryTotal"
        Me.txtSummaryTotal.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtSummaryTotal.SummaryGroup = "GroupHeader1"
        Me.txtSummaryTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtSummaryTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSummaryTotal.Text = "txtSummaryTotal"
        Me.txtSummaryTotal.Top = 0.045!
        Me.txtSummaryTotal.Width = 1.0!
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
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSupplierName, Me.Line1, Me.lblDate, Me.lblDocNo, Me.lblDescription, Me.lblCharge, Me.lblPayment, Me.Balance, Me.lblOpen, Me.lblCreditNotes})
        Me.PageHeader.Height = 0.5104167!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblSupplierName
        '
        Me.lblSupplierName.Height = 0.2!
        Me.lblSupplierName.HyperLink = Nothing
        Me.lblSupplierName.Left = 0!
        Me.lblSupplierName.Name = "lblSupplierName"
        Me.lblSupplierName.ShrinkToFit = True
        Me.lblSupplierName.Style = "font-size: 9pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 0; ddo-s" &
    "hrink-to-fit: true"
        Me.lblSupplierName.Text = "Supplier"
        Me.lblSupplierName.Top = 0.231!
        Me.lblSupplierName.Width = 2.75!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.47!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 0.47!
        Me.Line1.Y2 = 0.47!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 9pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 0"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.231!
        Me.lblDate.Width = 0.442!
        '
        'lblDocNo
        '
        Me.lblDocNo.Height = 0.2!
        Me.lblDocNo.HyperLink = Nothing
        Me.lblDocNo.Left = 0.633!
        Me.lblDocNo.Name = "lblDocNo"
        Me.lblDocNo.Style = "font-size: 9pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 0"
        Me.lblDocNo.Text = "Reference"
        Me.lblDocNo.Top = 0.231!
        Me.lblDocNo.Width = 0.782!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 1.447!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-size: 9pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 0"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.231!
        Me.lblDescription.Width = 0.973!
        '
        'lblCharge
        '
        Me.lblCharge.Height = 0.2!
        Me.lblCharge.HyperLink = Nothing
        Me.lblCharge.Left = 3.437!
        Me.lblCharge.Name = "lblCharge"
        Me.lblCharge.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo" &
    "-char-set: 0"
        Me.lblCharge.Text = "Charge"
        Me.lblCharge.Top = 0.231!
        Me.lblCharge.Width = 1.0!
        '
        'lblPayment
        '
        Me.lblPayment.Height = 0.2!
        Me.lblPayment.HyperLink = Nothing
        Me.lblPayment.Left = 4.461!
        Me.lblPayment.Name = "lblPayment"
        Me.lblPayment.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo" &
    "-char-set: 0"
        Me.lblPayment.Text = "Payment"
        Me.lblPayment.Top = 0.231!
        Me.lblPayment.Width = 1.0!
        '
        'Balance
        '
        Me.Balance.Height = 0.2!
        Me.Balance.HyperLink = Nothing
        Me.Balance.Left = 6.5!
        Me.Balance.Name = "Balance"
        Me.Balance.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo-" &
    "char-set: 0"
        Me.Balance.Text = "Balance"
        Me.Balance.Top = 0.231!
        Me.Balance.Width = 1.0!
        '
        'lblOpen
        '
        Me.lblOpen.Height = 0.3577874!
        Me.lblOpen.HyperLink = Nothing
        Me.lblOpen.Left = 2.519!
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo-" &
    "char-set: 0"
        Me.lblOpen.Text = "Opening" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Balance"
        Me.lblOpen.Top = 0.07300001!
        Me.lblOpen.Width = 0.901!
        '
        'lblCreditNotes
        '
        Me.lblCreditNotes.Height = 0.2!
        Me.lblCreditNotes.HyperLink = Nothing
        Me.lblCreditNotes.Left = 5.478!
        Me.lblCreditNotes.Name = "lblCreditNotes"
        Me.lblCreditNotes.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo" &
    "-char-set: 0"
        Me.lblCreditNotes.Text = "Credit Notes"
        Me.lblCreditNotes.Top = 0.231!
        Me.lblCreditNotes.Width = 1.0!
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
        Me.ReportInfo1.Left = 1.239!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0!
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
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCardName, Me.lblBalanceAsAt, Me.txtOpeningBalance})
        Me.GroupHeader1.Height = 0.3261666!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblCardName
        '
        Me.lblCardName.Height = 0.2!
        Me.lblCardName.HyperLink = Nothing
        Me.lblCardName.Left = 0!
        Me.lblCardName.Name = "lblCardName"
        Me.lblCardName.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 0"
        Me.lblCardName.Text = "lblCardName"
        Me.lblCardName.Top = 0.05!
        Me.lblCardName.Width = 3.42!
        '
        'lblBalanceAsAt
        '
        Me.lblBalanceAsAt.Height = 0.2!
        Me.lblBalanceAsAt.HyperLink = Nothing
        Me.lblBalanceAsAt.Left = 3.437!
        Me.lblBalanceAsAt.Name = "lblBalanceAsAt"
        Me.lblBalanceAsAt.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: middle; dd" &
    "o-char-set: 0"
        Me.lblBalanceAsAt.Text = "Balance as at"
        Me.lblBalanceAsAt.Top = 0.05!
        Me.lblBalanceAsAt.Width = 2.711999!
        '
        'txtOpeningBalance
        '
        Me.txtOpeningBalance.CanShrink = True
        Me.txtOpeningBalance.Height = 0.2!
        Me.txtOpeningBalance.Left = 6.5!
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.Style = "font-size: 9pt; font-weight: bold; text-align: right; vertical-align: middle; dd" &
    "o-char-set: 0"
        Me.txtOpeningBalance.Text = "txtBalance"
        Me.txtOpeningBalance.Top = 0.055!
        Me.txtOpeningBalance.Width = 1.0!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChargeSubTotal, Me.txtPaymentSubTotal, Me.txtBalanceSubTotal, Me.lneBalanceSubTotal, Me.txtCreditNotesSubTotal})
        Me.GroupFooter1.Height = 0.3229168!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtChargeSubTotal
        '
        Me.txtChargeSubTotal.Height = 0.2!
        Me.txtChargeSubTotal.Left = 3.437!
        Me.txtChargeSubTotal.Name = "txtChargeSubTotal"
        Me.txtChargeSubTotal.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtChargeSubTotal.SummaryGroup = "GroupHeader1"
        Me.txtChargeSubTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtChargeSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtChargeSubTotal.Text = "txtChargeSubTotal"
        Me.txtChargeSubTotal.Top = 0.03!
        Me.txtChargeSubTotal.Width = 1.0!
        '
        'txtPaymentSubTotal
        '
        Me.txtPaymentSubTotal.Height = 0.2!
        Me.txtPaymentSubTotal.Left = 4.461!
        Me.txtPaymentSubTotal.Name = "txtPaymentSubTotal"
        Me.txtPaymentSubTotal.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtPaymentSubTotal.SummaryGroup = "GroupHeader1"
        Me.txtPaymentSubTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPaymentSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPaymentSubTotal.Text = "txtPaymentSubTotal"
        Me.txtPaymentSubTotal.Top = 0.03!
        Me.txtPaymentSubTotal.Width = 1.0!
        '
        'txtBalanceSubTotal
        '
        Me.txtBalanceSubTotal.Height = 0.2!
        Me.txtBalanceSubTotal.Left = 6.5!
        Me.txtBalanceSubTotal.Name = "txtBalanceSubTotal"
        Me.txtBalanceSubTotal.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtBalanceSubTotal.Text = "txtBalanceSubTotal"
        Me.txtBalanceSubTotal.Top = 0.03!
        Me.txtBalanceSubTotal.Width = 1.0!
        '
        'lneBalanceSubTotal
        '
        Me.lneBalanceSubTotal.Height = 0!
        Me.lneBalanceSubTotal.Left = 3.437!
        Me.lneBalanceSubTotal.LineWeight = 2.0!
        Me.lneBalanceSubTotal.Name = "lneBalanceSubTotal"
        Me.lneBalanceSubTotal.Top = 0.01!
        Me.lneBalanceSubTotal.Width = 4.082194!
        Me.lneBalanceSubTotal.X1 = 3.437!
        Me.lneBalanceSubTotal.X2 = 7.519194!
        Me.lneBalanceSubTotal.Y1 = 0.01!
        Me.lneBalanceSubTotal.Y2 = 0.01!
        '
        'txtCreditNotesSubTotal
        '
        Me.txtCreditNotesSubTotal.Height = 0.2!
        Me.txtCreditNotesSubTotal.Left = 5.478001!
        Me.txtCreditNotesSubTotal.Name = "txtCreditNotesSubTotal"
        Me.txtCreditNotesSubTotal.Style = "font-size: 9pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtCreditNotesSubTotal.SummaryGroup = "GroupHeader1"
        Me.txtCreditNotesSubTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtCreditNotesSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtCreditNotesSubTotal.Text = "txtCreditsSubTotal"
        Me.txtCreditNotesSubTotal.Top = 0.03!
        Me.txtCreditNotesSubTotal.Width = 1.0!
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Height = 0.0!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChargeSummary, Me.txtPaymentSummary, Me.txtBalanceSummary, Me.txtCardNo, Me.txtFooterCardName, Me.txtOpenSummary, Me.txtCreditNotesSummary})
        Me.GroupFooter2.Height = 0.2185833!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'txtChargeSummary
        '
        Me.txtChargeSummary.Height = 0.2!
        Me.txtChargeSummary.Left = 3.437!
        Me.txtChargeSummary.Name = "txtChargeSummary"
        Me.txtChargeSummary.Style = "font-size: 9pt; font-weight: normal; text-align: right; ddo-char-set: 1"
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
        Me.txtPaymentSummary.Left = 4.461!
        Me.txtPaymentSummary.Name = "txtPaymentSummary"
        Me.txtPaymentSummary.Style = "font-size: 9pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.txtPaymentSummary.SummaryGroup = "GroupHeader1"
        Me.txtPaymentSummary.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPaymentSummary.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPaymentSummary.Text = "txtPaymentSummary"
        Me.txtPaymentSummary.Top = 0!
        Me.txtPaymentSummary.Width = 1.0!
        '
        'txtBalanceSummary
        '
        Me.txtBalanceSummary.Height = 0.2!
        Me.txtBalanceSummary.Left = 6.5!
        Me.txtBalanceSummary.Name = "txtBalanceSummary"
        Me.txtBalanceSummary.Style = "font-size: 9pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.txtBalanceSummary.Text = "txtBalanceSummary"
        Me.txtBalanceSummary.Top = 0!
        Me.txtBalanceSummary.Width = 1.0!
        '
        'txtCardNo
        '
        Me.txtCardNo.CanGrow = False
        Me.txtCardNo.Height = 0.2!
        Me.txtCardNo.Left = 0!
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Style = "font-size: 9pt; white-space: nowrap; ddo-char-set: 1"
        Me.txtCardNo.Text = "txtCardNo"
        Me.txtCardNo.Top = 0!
        Me.txtCardNo.Visible = False
        Me.txtCardNo.Width = 0.2706695!
        '
        'txtFooterCardName
        '
        Me.txtFooterCardName.Height = 0.2!
        Me.txtFooterCardName.Left = 0!
        Me.txtFooterCardName.Name = "txtFooterCardName"
        Me.txtFooterCardName.OutputFormat = resources.GetString("txtFooterCardName.OutputFormat")
        Me.txtFooterCardName.ShrinkToFit = True
        Me.txtFooterCardName.Style = "font-size: 9pt; font-weight: normal; text-align: left; ddo-char-set: 1; ddo-shri" &
    "nk-to-fit: true"
        Me.txtFooterCardName.SummaryGroup = "GroupHeader2"
        Me.txtFooterCardName.Text = "txtFooterCardName"
        Me.txtFooterCardName.Top = 0!
        Me.txtFooterCardName.Width = 2.42!
        '
        'txtOpenSummary
        '
        Me.txtOpenSummary.Height = 0.2!
        Me.txtOpenSummary.Left = 2.42!
        Me.txtOpenSummary.Name = "txtOpenSummary"
        Me.txtOpenSummary.OutputFormat = resources.GetString("txtOpenSummary.OutputFormat")
        Me.txtOpenSummary.Style = "font-size: 9pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.txtOpenSummary.SummaryGroup = "GroupHeader2"
        Me.txtOpenSummary.Text = "txtOpenSummary"
        Me.txtOpenSummary.Top = 0!
        Me.txtOpenSummary.Width = 1.0!
        '
        'txtCreditNotesSummary
        '
        Me.txtCreditNotesSummary.Height = 0.2!
        Me.txtCreditNotesSummary.Left = 5.478!
        Me.txtCreditNotesSummary.Name = "txtCreditNotesSummary"
        Me.txtCreditNotesSummary.Style = "font-size: 9pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.txtCreditNotesSummary.SummaryGroup = "GroupHeader1"
        Me.txtCreditNotesSummary.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtCreditNotesSummary.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtCreditNotesSummary.Text = "txtCreditsSummary"
        Me.txtCreditNotesSummary.Top = 0!
        Me.txtCreditNotesSummary.Width = 1.0!
        '
        'rptAccountsPayable
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = CType(0.5!, Single)
        Me.PageSettings.Margins.Left = CType(0.5!, Single)
        Me.PageSettings.Margins.Right = CType(0.5!, Single)
        Me.PageSettings.Margins.Top = CType(0.5!, Single)
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size" &
            ": 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
            "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtTransactionNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSummaryTotalDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSummaryTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSupplierName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOpen, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpeningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChargeSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditNotesSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChargeSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCardNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFooterCardName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpenSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCreditNotesSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

    Private Sub SetGuiStrings()
        ' These two captions always come from the message lookup, whatever the language, so they
        ' are not part of the English or French branch below.
        Me.lblOpen.Text = utlMsg.GetString(utlMsgBase.rptAccountsPayable.lblOpen, "", "", "")
        Me.lblCreditNotes.Text = utlMsg.GetString(utlMsgBase.rptAccountsPayable.lblCreditNotes, "", "", "")

        ' English keeps the designer captions. Any other language gets the hard-coded French
        ' captions.
        If prxLanguage.IsEnglish() = False Then
            Me.lblPayment.Text = "Paiement"
            Me.lblSummaryTotalDescription.Text = "Total du rapport"
            Me.Balance.Text = "Solde"
            Me.lblCharge.Text = "Charge"
            Me.lblDescription.Text = "Description"
            Me.lblDocNo.Text = "Référence"
            Me.lblDate.Text = "Date"
            Me.lblSupplierName.Text = "Nom du fournisseur"
        End If
    End Sub

    ''' <summary>
    ''' Binds each control to a column of the row type through enmCols. Summary behaviour on the
    ''' subtotal and summary boxes comes from the designer settings. For example, SubTotal over
    ''' GroupHeader1 sums the bound column per supplier group.
    ''' </summary>
    Private Sub SetDataFields()
        ' Supplier groups are keyed on ReportName. GroupHeader2 uses the same key, so summary mode
        ' gets one footer line per name.
        utlReport.SetGroupHeader(GroupHeader1, clsLinqAccountsPayableReceivable.enmCols.ReportName)
        utlReport.SetField(lblCardName, clsLinqAccountsPayableReceivable.enmCols.ReportName, "")
        ' The group header's opening balance is the value that GroupHeader1_Format reads back as
        ' the starting point of the running balance.
        utlReport.SetFieldCurrency(txtOpeningBalance, clsLinqAccountsPayableReceivable.enmCols.OpeningBalance, True, False)
        utlReport.SetFieldDate(txtDate, clsLinqAccountsPayableReceivable.enmCols.TransactionDate)
        utlReport.SetField(txtReference, clsLinqAccountsPayableReceivable.enmCols.Reference, "")
        utlReport.SetField(txtDescription, clsLinqAccountsPayableReceivable.enmCols.Description, "")
        ' Bound to the hidden txtTransactionNo. Detail_Format hides rows where it reads as 0, and
        ' Detail_BeforePrint builds the transaction drill-down link from it.
        utlReport.SetFieldAuditNumber(txtTransactionNo, clsLinqAccountsPayableReceivable.enmCols.AuditNumber)
        utlReport.SetFieldCurrency(txtCharge, clsLinqAccountsPayableReceivable.enmCols.Charge, True, True)
        utlReport.SetFieldCurrency(txtPayment, clsLinqAccountsPayableReceivable.enmCols.Payment, True, True)
        utlReport.SetFieldCurrency(txtCreditNotes, clsLinqAccountsPayableReceivable.enmCols.CreditNote, True, True)
        ' Bound to ClosingBalance, but Detail_Format overwrites the value on every row with the
        ' running balance. The bound value is therefore never what is printed.
        utlReport.SetFieldCurrency(txtBalance, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)
        utlReport.SetFieldCurrency(txtChargeSubTotal, clsLinqAccountsPayableReceivable.enmCols.Charge, True, False)
        utlReport.SetFieldCurrency(txtPaymentSubTotal, clsLinqAccountsPayableReceivable.enmCols.Payment, True, False)
        utlReport.SetFieldCurrency(txtCreditNotesSubTotal, clsLinqAccountsPayableReceivable.enmCols.CreditNote, True, False)
        ' As with txtBalance, the bound value is replaced in GroupFooter1_Format by the running
        ' balance after the group's last row.
        utlReport.SetFieldCurrency(txtBalanceSubTotal, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)
        utlReport.SetGroupHeader(GroupHeader2, clsLinqAccountsPayableReceivable.enmCols.ReportName)
        utlReport.SetField(txtFooterCardName, clsLinqAccountsPayableReceivable.enmCols.ReportName, "")
        ' Hidden and bound to ContactID. An empty value marks a special line in both GroupFooter2
        ' handlers and turns supplier drill-downs off for that line.
        utlReport.SetField(txtCardNo, clsLinqAccountsPayableReceivable.enmCols.ContactID, "")
        ' The opening and balance summary boxes have no summary type in the designer, so each
        ' shows its bound column value rather than a sum. The charge, payment and credit-note
        ' summary boxes sum per group.
        utlReport.SetFieldCurrency(txtOpenSummary, clsLinqAccountsPayableReceivable.enmCols.OpeningBalance, True, False)
        utlReport.SetFieldCurrency(txtChargeSummary, clsLinqAccountsPayableReceivable.enmCols.Charge, True, False)
        utlReport.SetFieldCurrency(txtPaymentSummary, clsLinqAccountsPayableReceivable.enmCols.Payment, True, False)
        utlReport.SetFieldCurrency(txtBalanceSummary, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)
        utlReport.SetFieldCurrency(txtCreditNotesSummary, clsLinqAccountsPayableReceivable.enmCols.CreditNote, True, False)
        ' A hidden field bound to SpecialLine, so the footer handlers can read the line type of
        ' the current row.
        mtxtSpecialLine = utlReport.CreateHiddenField(GroupFooter2, clsLinqAccountsPayableReceivable.enmCols.SpecialLine, "")
        ' The designer configures a GrandTotal here, but ReportFooter_Format replaces the value
        ' with the total accumulated in GroupFooter2_Format.
        utlReport.SetFieldCurrency(txtSummaryTotal, clsLinqAccountsPayableReceivable.enmCols.ClosingBalance, True, False)
    End Sub


    Private Sub AccountsPayableReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' mstrAPAccountNumber stays Nothing when no payables account is returned.
        Dim mactAccountsPayable As clsGXAccounts = mgrGXMandatoryAccountSettings.Settings().GetAccountsPayableAccount
        If mactAccountsPayable IsNot Nothing Then
            mstrAPAccountNumber = mactAccountsPayable.AccountNumber.ToString()
        End If

        ' Detail mode shows per-transaction sections. Summary mode shows one footer line per
        ' supplier and the report total. The mode must be set before Run.
        GroupHeader1.Visible = (Not mblnSummary)
        ' Both Detail.Visible here and GroupHeader1.Visible above are only starting values. In
        ' detail mode, Detail_Format sets Detail.Visible again on every row.
        Detail.Visible = (Not mblnSummary)
        GroupFooter1.Visible = (Not mblnSummary)
        lblDate.Visible = (Not mblnSummary)
        lblDocNo.Visible = (Not mblnSummary)
        lblDescription.Visible = (Not mblnSummary)

        ' lblSupplierName sits at the same place as lblDate, and its width covers the Date,
        ' Reference and Description captions. The paired visibility lines make sure only one set
        ' of captions shows.
        lblOpen.Visible = mblnSummary
        GroupHeader2.Visible = mblnSummary
        GroupFooter2.Visible = mblnSummary
        ReportFooter.Visible = mblnSummary
        lblSupplierName.Visible = mblnSummary

        ' SetDataFields must run before any section formats, because every handler below reads the
        ' bound controls.
        SetGuiStrings()
        SetDataFields()
    End Sub

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' The report header formats once per run, so the accumulated total starts from zero each
        ' time the report runs.
        mdecSummaryTotal = Nothing
    End Sub

    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        ' Runs once per supplier group, before that group's detail rows, so the running balance
        ' restarts from the supplier's opening balance. DateRange must be set before Run, or
        ' StartDate is read from Nothing.
        mdecRunningBalance = txtOpeningBalance.AsDecimal(0D)
        ' The caption is a message with one parameter, the range start date in short-date form for
        ' the current culture.
        lblBalanceAsAt.Text = utlMsg.GetString(utlMsgBase.Reports.BalanceAsAtParam, mobjDateRange.StartDate.ToShortDateString, "", "")
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' In detail mode, visibility is decided row by row here. Setting Detail.Visible back to
        ' True for numbered rows matters, because a previous zero row may have hidden the section.
        If mblnSummary = False Then
            ' Rows with transaction number 0 are hidden in detail mode. In summary mode
            ' ReportStart has already hidden the whole section.
            If txtTransactionNo.AsInteger(0) = 0 Then
                Detail.Visible = False
            Else
                Detail.Visible = True
            End If
        End If

        ' Each row adds charges and subtracts payments and credit notes. Example: opening 100.00,
        ' charge 50.00, payment 30.00 and credit note 5.00 give 115.00. This runs even when the
        ' row was just hidden, so hidden rows still change the balance.
        mdecRunningBalance += txtCharge.AsDecimal(0D) - txtPayment.AsDecimal(0D) - txtCreditNotes.AsDecimal(0D)
        ' Assigning Value replaces the bound ClosingBalance for display. In the comment's example,
        ' the row prints 115.00 and the next row starts from 115.00.
        txtBalance.Value = mdecRunningBalance
    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As EventArgs) Handles GroupFooter1.Format
        ' This subtotal has no summary type. It shows the running balance as it stands after the
        ' group's last row, not a sum of the Balance column.
        txtBalanceSubTotal.Value = mdecRunningBalance
    End Sub

    ''' <summary>
    ''' Class-level field despite Dim. ReportHeader_Format zeroes it, GroupFooter2_Format adds to
    ''' it, and ReportFooter_Format prints it. This relies on the report header formatting before
    ''' any footer line.
    ''' </summary>
    Dim mdecSummaryTotal As Decimal
    Private Sub GroupFooter2_Format(sender As Object, e As EventArgs) Handles GroupFooter2.Format
        ' The balance is added before the blanking below. Lines whose balance text is later
        ' cleared still add their bound closing balance to the report total.
        mdecSummaryTotal += txtBalanceSummary.AsDecimal(0D)
        txtFooterCardName.Font = txtFooterCardName.Font.GetRegular
        ' An empty card number marks a special line rather than a supplier. Only the name, and for
        ' some line types the balance, stay visible.
        If txtCardNo.Text.Trim.Length = 0 Then
            ' Clearing Text only changes what prints. The total above reads only the balance, so
            ' these blanks do not affect it.
            txtOpenSummary.Text = String.Empty
            txtChargeSummary.Text = String.Empty
            txtPaymentSummary.Text = String.Empty
            txtCreditNotesSummary.Text = String.Empty
            ' Space lines show as blank rows.
            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.Space.ToString Then txtBalanceSummary.Text = String.Empty

            'Add Title detail line to Reports group footer
            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.Title.ToString Then
                ' A Title line shows its name in bold with no figures, because the balance is
                ' cleared here and the other columns were cleared above.
                txtFooterCardName.Font = txtFooterCardName.Font.GetBold
                txtBalanceSummary.Text = String.Empty
            End If
            ' The bold font set for a Title line is reset at the start of each line. Adjustment
            ' lines set it back to regular.
            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsCurrent.ToString _
            Or mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsPast.ToString Then
                txtFooterCardName.Font = txtFooterCardName.Font.GetRegular
            End If
        End If
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' Replaces the value from the designer's grand-total setup with the total built up line by
        ' line in GroupFooter2_Format.
        txtSummaryTotal.Value = mdecSummaryTotal
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' Links are cleared in the Else branch so a link set on an earlier row is not left on this
        ' one. The link is the drill-down kind, then ";", then the transaction number.
        If txtTransactionNo.Text.Trim.Length > 0 And utlReport.ShowDrillDowns Then
            txtDate.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & CStr(txtTransactionNo.AsInteger(0))
            txtReference.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & CStr(txtTransactionNo.AsInteger(0))
            txtDescription.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & CStr(txtTransactionNo.AsInteger(0))
            txtCharge.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & CStr(txtTransactionNo.AsInteger(0))
            txtCreditNotes.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & CStr(txtTransactionNo.AsInteger(0))
            txtPayment.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & CStr(txtTransactionNo.AsInteger(0))
            txtBalance.HyperLink = glbConstants.genmDrilldownReportType.TransDetail & ";" & CStr(txtTransactionNo.AsInteger(0))
        Else
            txtDate.HyperLink = String.Empty
            txtReference.HyperLink = String.Empty
            txtDescription.HyperLink = String.Empty
            txtCharge.HyperLink = String.Empty
            txtCreditNotes.HyperLink = String.Empty
            txtPayment.HyperLink = String.Empty
            txtBalance.HyperLink = String.Empty
        End If
    End Sub

    Private Sub GroupFooter2_BeforePrint(sender As Object, e As EventArgs) Handles GroupFooter2.BeforePrint

        ' AndAlso stops Trim from running on a Nothing Text. The inner And evaluates both
        ' ShowDrillDowns and the length test.
        If txtCardNo.Text IsNot Nothing AndAlso (txtCardNo.Text.Trim.Length > 0 And utlReport.ShowDrillDowns()) Then
            ' Link format is kind;date range XML;card number;show zero balances;show outstanding.
            ' VB string concatenation writes the two flags as True or False.
            txtFooterCardName.HyperLink = glbConstants.genmDrilldownReportType.APDetail & ";" & mobjDateRange.GetXML & ";" & txtCardNo.Text & ";" & mblnShowZeroBalances & ";" & mblnShowOutstanding
            txtChargeSummary.HyperLink = glbConstants.genmDrilldownReportType.APDetail & ";" & mobjDateRange.GetXML & ";" & txtCardNo.Text & ";" & mblnShowZeroBalances & ";" & mblnShowOutstanding
            txtPaymentSummary.HyperLink = glbConstants.genmDrilldownReportType.APDetail & ";" & mobjDateRange.GetXML & ";" & txtCardNo.Text & ";" & mblnShowZeroBalances & ";" & mblnShowOutstanding
            txtCreditNotesSummary.HyperLink = glbConstants.genmDrilldownReportType.APDetail & ";" & mobjDateRange.GetXML & ";" & txtCardNo.Text & ";" & mblnShowZeroBalances & ";" & mblnShowOutstanding
            txtBalanceSummary.HyperLink = glbConstants.genmDrilldownReportType.APDetail & ";" & mobjDateRange.GetXML & ";" & txtCardNo.Text & ";" & mblnShowZeroBalances & ";" & mblnShowOutstanding
            txtCreditNotesSummary.HyperLink = glbConstants.genmDrilldownReportType.APDetail & ";" & mobjDateRange.GetXML & ";" & txtCardNo.Text & ";" & mblnShowZeroBalances & ";" & mblnShowOutstanding
        Else
            ' Adjustment lines have no card number. They link to the payables account details, not
            ' to a supplier. If no payables account is configured, the account number part of the
            ' link is empty.
            If mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsCurrent.ToString() Then
                txtFooterCardName.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mstrAPAccountNumber & ";" & mobjDateRange.StartDate.ToString & ";" & mobjDateRange.EndDate.ToString
                txtChargeSummary.HyperLink = String.Empty
                txtPaymentSummary.HyperLink = String.Empty
                txtCreditNotesSummary.HyperLink = String.Empty
                txtBalanceSummary.HyperLink = glbConstants.genmDrilldownReportType.GLByMinMaxDate & ";" & mstrAPAccountNumber & ";" & mobjDateRange.StartDate.ToString & ";" & mobjDateRange.EndDate.ToString
            ElseIf mtxtSpecialLine.Text = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsPast.ToString Then
                ' Past adjustments link to the payables account as at the day before the fiscal
                ' year that holds the range end date begins.
                Dim dteBeforeCurrentFiscalYearStart As Date = mgrGXFiscalYears.GetDayBeforeFiscalYearBegin(mobjDateRange.EndDate)
                ' This uses a single date instead of a range, with the format kind;account
                ' number;date.
                txtFooterCardName.HyperLink = glbConstants.genmDrilldownReportType.GLByDate & ";" & mstrAPAccountNumber & ";" & dteBeforeCurrentFiscalYearStart.ToString
                txtChargeSummary.HyperLink = String.Empty
                txtPaymentSummary.HyperLink = String.Empty
                txtCreditNotesSummary.HyperLink = String.Empty
                txtBalanceSummary.HyperLink = glbConstants.genmDrilldownReportType.GLByDate & ";" & mstrAPAccountNumber & ";" & dteBeforeCurrentFiscalYearStart.ToString
            Else
                ' Title, Space and any other special line without a card number get no links.
                ' Clearing every cell stops a link set on an earlier footer line from staying on
                ' this one.
                txtFooterCardName.HyperLink = String.Empty
                txtChargeSummary.HyperLink = String.Empty
                txtPaymentSummary.HyperLink = String.Empty
                txtCreditNotesSummary.HyperLink = String.Empty
                txtBalanceSummary.HyperLink = String.Empty
                txtCreditNotesSummary.HyperLink = String.Empty
            End If

        End If
    End Sub

    ''' <summary>
    ''' A second handler on the same event. It builds a new header subreport with the report name
    ''' and date range on every format.
    ''' </summary>
    Private Sub ReportHeader_Format2(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' A fresh subreport is built on each header format. Its data source is a one-item list
        ' that holds the date range text from utlReport.DateRange, and the title comes from the
        ' message lookup.
        Dim rptSubReport As New rptCommonHeaderSubReport
        rptSubReport.ReportName = utlMsg.GetString(utlMsgBase.rptAccountsPayable.Title, "", "", "")
        rptSubReport.PrintWidth = Me.PrintWidth
        rptSubReport.agxDataSource = New clsLinqStringList() {New clsLinqStringList(utlReport.DateRange(mobjDateRange))}
        subHeader.Report = rptSubReport
    End Sub

    ''' <summary>
    ''' A second ReportStart handler. It fits the page footer to PrintWidth.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' PrintWidth is 7.5 inches from InitializeComponent: 8.5 inch paper less the two 0.5 inch
        ' margins. The footer controls are laid out against that width.
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub


#Region " Functions to Help ActiveReports.NET Cope with Visual Inheritance"
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is a shallow copy. The clone shares the same control and section objects
        ' as this report.
        Return DirectCast(Me.MemberwiseClone, rptAccountsPayable)
    End Function

    ''' <summary>
    ''' Gives the interface access to the rendered pages that Run fills in.
    ''' </summary>
    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property
    ''' <summary>
    ''' Runs the report through the interface, so both ReportStart handlers fire. DateRange,
    ''' IsSummary and the Show flags must already be set.
    ''' </summary>
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Run()
    End Sub
    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property
    ''' <summary>
    ''' The rows given here must expose the enmCols columns bound in SetDataFields. Those columns
    ''' include ReportName for grouping and SpecialLine for the footer handlers.
    ''' </summary>
    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return Me.DataSource
        End Get
        Set(value As Object)
            Me.DataSource = value
        End Set
    End Property

#End Region

End Class
