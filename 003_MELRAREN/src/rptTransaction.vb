Imports MELRAREN.Reports

''' <summary>
''' Transaction listing report. Lines are grouped by audit number, with per-entry debit and
''' credit totals, and an optional drill-down to the entry.
''' </summary>
Friend Class rptTransaction
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

#Region " ActiveReports Designer generated code "

    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader

    ''' <summary>
    ''' GroupHeader1 has zero height and no controls, so it only sets the outer grouping.
    ''' SetDataFields keys it on TransactionDate or AuditNumber. txtMaxDate's Max summary is scoped
    ''' to this group.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' GroupHeader2 is always keyed on AuditNumber and prints each entry's heading line. Its Format
    ''' event resets the running totals, and its BeforePrint event attaches the drill-down.
    ''' </summary>
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' Prints one line per transaction detail. Detail_Format rewrites the code, account, quantity,
    ''' debit and credit values before each line prints.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail

    ''' <summary>
    ''' Prints the per-entry debit and credit totals under short rules (Line2, Line3) drawn above
    ''' those two columns.
    ''' </summary>
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' Zero height. It is hidden when sorting by date and shown otherwise.
    ''' </summary>
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    Private lblType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAcctNoLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQuantityLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebitLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line

    Private txtDocumentNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bound to TransactionDate with a Max summary scoped to GroupHeader1, not to GroupHeader2
    ''' where it prints. With date sorting, every audit group under one date shows that date's
    ''' maximum.
    ''' </summary>
    Private txtMaxDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAuditNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMemo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantityLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The SubTotal summary set in the designer is overwritten in GroupFooter2_Format, so the
    ''' printed value comes from mdecRunningDebit.
    ''' </summary>
    Private txtTotalDebit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalCredit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' A Label, yet SetDataFields binds it to AccountName like a text box.
    ''' </summary>
    Friend WithEvents lblAcctName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox


    Private WithEvents txtQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTransCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAccountNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' txtDebit and txtCredit are both bound to Amount. Detail_Format decides which of them keeps
    ''' the value on each line.
    ''' </summary>
    Private WithEvents txtDebit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCredit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtTransactionType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTransaction))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCredit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDebit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMemo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantityLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAcctName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTransCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAcctNoLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuantityLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebitLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtTransactionType = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDocumentNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMaxDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAuditNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtTotalDebit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalCredit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.txtCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctNoLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantityLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebitLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDocumentNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMaxDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuditNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCredit, Me.txtDebit, Me.txtAccountNumber, Me.txtQuantity, Me.txtMemo, Me.txtQuantityLabel, Me.lblAcctName, Me.txtTransCode})
        Me.Detail.Height = 0.188!
        Me.Detail.Name = "Detail"
        '
        'txtCredit
        '
        Me.txtCredit.Height = 0.188!
        Me.txtCredit.Left = 8.937!
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.Style = "text-align: right"
        Me.txtCredit.Text = "txtCredit"
        Me.txtCredit.Top = 0!
        Me.txtCredit.Width = 0.938!
        '
        'txtDebit
        '
        Me.txtDebit.Height = 0.188!
        Me.txtDebit.Left = 7.875!
        Me.txtDebit.Name = "txtDebit"
        Me.txtDebit.Style = "text-align: right"
        Me.txtDebit.Text = "txtDebit"
        Me.txtDebit.Top = 0!
        Me.txtDebit.Width = 1.0!
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Height = 0.188!
        Me.txtAccountNumber.Left = 3.468!
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Text = "txtAccountNumber"
        Me.txtAccountNumber.Top = 0!
        Me.txtAccountNumber.Width = 0.688!
        '
        'txtQuantity
        '
        Me.txtQuantity.Height = 0.188!
        Me.txtQuantity.Left = 6.426!
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Style = "text-align: right"
        Me.txtQuantity.Text = "txtQuantity"
        Me.txtQuantity.Top = 0!
        Me.txtQuantity.Width = 0.8860011!
        '
        'txtMemo
        '
        Me.txtMemo.Height = 0.1875!
        Me.txtMemo.Left = 0.687!
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Text = "txtMemo"
        Me.txtMemo.Top = 0!
        Me.txtMemo.Width = 2.6875!
        '
        'txtQuantityLabel
        '
        Me.txtQuantityLabel.Height = 0.1875!
        Me.txtQuantityLabel.Left = 7.375!
        Me.txtQuantityLabel.Name = "txtQuantityLabel"
        Me.txtQuantityLabel.Text = "QuantityLabel"
        Me.txtQuantityLabel.Top = 0!
        Me.txtQuantityLabel.Width = 0.4375!
        '
        'lblAcctName
        '
        Me.lblAcctName.Height = 0.1875!
        Me.lblAcctName.HyperLink = Nothing
        Me.lblAcctName.Left = 4.5!
        Me.lblAcctName.Name = "lblAcctName"
        Me.lblAcctName.Style = ""
        Me.lblAcctName.Text = "lblAcctName"
        Me.lblAcctName.Top = 0!
        Me.lblAcctName.Width = 1.875!
        '
        'txtTransCode
        '
        Me.txtTransCode.Height = 0.188!
        Me.txtTransCode.Left = 0!
        Me.txtTransCode.Name = "txtTransCode"
        Me.txtTransCode.Text = "txtTransCode"
        Me.txtTransCode.Top = 0!
        Me.txtTransCode.Width = 0.563!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblType, Me.lblDescription, Me.lblAcctNoLabel, Me.lblQuantityLabel, Me.lblDebitLabel, Me.lblCreditLabel, Me.Line1})
        Me.PageHeader.Height = 0.2291667!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblType
        '
        Me.lblType.Height = 0.2!
        Me.lblType.HyperLink = Nothing
        Me.lblType.Left = 0!
        Me.lblType.Name = "lblType"
        Me.lblType.Style = "font-weight: bold"
        Me.lblType.Text = "Type"
        Me.lblType.Top = 0!
        Me.lblType.Width = 0.75!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.687!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-weight: bold"
        Me.lblDescription.Text = "Memo"
        Me.lblDescription.Top = 0!
        Me.lblDescription.Width = 2.0!
        '
        'lblAcctNoLabel
        '
        Me.lblAcctNoLabel.Height = 0.1875!
        Me.lblAcctNoLabel.HyperLink = Nothing
        Me.lblAcctNoLabel.Left = 3.5!
        Me.lblAcctNoLabel.Name = "lblAcctNoLabel"
        Me.lblAcctNoLabel.Style = "font-weight: bold"
        Me.lblAcctNoLabel.Text = "Account"
        Me.lblAcctNoLabel.Top = 0!
        Me.lblAcctNoLabel.Width = 1.125!
        '
        'lblQuantityLabel
        '
        Me.lblQuantityLabel.Height = 0.1875!
        Me.lblQuantityLabel.HyperLink = Nothing
        Me.lblQuantityLabel.Left = 6.562!
        Me.lblQuantityLabel.Name = "lblQuantityLabel"
        Me.lblQuantityLabel.Style = "font-weight: bold; text-align: right"
        Me.lblQuantityLabel.Text = "Quantity"
        Me.lblQuantityLabel.Top = 0!
        Me.lblQuantityLabel.Width = 0.75!
        '
        'lblDebitLabel
        '
        Me.lblDebitLabel.Height = 0.188!
        Me.lblDebitLabel.HyperLink = Nothing
        Me.lblDebitLabel.Left = 7.875!
        Me.lblDebitLabel.Name = "lblDebitLabel"
        Me.lblDebitLabel.Style = "font-weight: bold; text-align: right"
        Me.lblDebitLabel.Text = "Debit"
        Me.lblDebitLabel.Top = 0!
        Me.lblDebitLabel.Width = 1.0!
        '
        'lblCreditLabel
        '
        Me.lblCreditLabel.Height = 0.188!
        Me.lblCreditLabel.HyperLink = Nothing
        Me.lblCreditLabel.Left = 8.9375!
        Me.lblCreditLabel.Name = "lblCreditLabel"
        Me.lblCreditLabel.Style = "font-weight: bold; text-align: right; vertical-align: top"
        Me.lblCreditLabel.Text = "Credit"
        Me.lblCreditLabel.Top = 0!
        Me.lblCreditLabel.Width = 1.0!
        '
        'Line1
        '
        Me.Line1.Height = 0.002499998!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1875!
        Me.Line1.Width = 9.9375!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 9.9375!
        Me.Line1.Y1 = 0.19!
        Me.Line1.Y2 = 0.1875!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTransactionType, Me.txtDocumentNo, Me.txtMaxDate, Me.txtAuditNumber, Me.txtDescription})
        Me.GroupHeader2.Height = 0.3262303!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'txtTransactionType
        '
        Me.txtTransactionType.Height = 0.188!
        Me.txtTransactionType.Left = 2.25!
        Me.txtTransactionType.Name = "txtTransactionType"
        Me.txtTransactionType.Style = "font-weight: bold; vertical-align: bottom"
        Me.txtTransactionType.Text = "txtTransactionType"
        Me.txtTransactionType.Top = 0.125!
        Me.txtTransactionType.Width = 1.375!
        '
        'txtDocumentNo
        '
        Me.txtDocumentNo.Height = 0.1875!
        Me.txtDocumentNo.Left = 0.6875!
        Me.txtDocumentNo.Name = "txtDocumentNo"
        Me.txtDocumentNo.Style = "font-weight: bold; vertical-align: bottom; white-space: nowrap"
        Me.txtDocumentNo.Text = "DocumentNo"
        Me.txtDocumentNo.Top = 0.125!
        Me.txtDocumentNo.Width = 1.5!
        '
        'txtMaxDate
        '
        Me.txtMaxDate.Height = 0.2!
        Me.txtMaxDate.Left = 3.684301!
        Me.txtMaxDate.Name = "txtMaxDate"
        Me.txtMaxDate.OutputFormat = resources.GetString("txtMaxDate.OutputFormat")
        Me.txtMaxDate.Style = "font-weight: bold; vertical-align: bottom"
        Me.txtMaxDate.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Max
        Me.txtMaxDate.SummaryGroup = "GroupHeader1"
        Me.txtMaxDate.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtMaxDate.Text = "txtMaxDat"
        Me.txtMaxDate.Top = 0.1262303!
        Me.txtMaxDate.Width = 0.75!
        '
        'txtAuditNumber
        '
        Me.txtAuditNumber.Height = 0.2!
        Me.txtAuditNumber.Left = 0!
        Me.txtAuditNumber.Name = "txtAuditNumber"
        Me.txtAuditNumber.Style = "font-weight: bold; vertical-align: bottom"
        Me.txtAuditNumber.Text = "AuditNo"
        Me.txtAuditNumber.Top = 0.126!
        Me.txtAuditNumber.Width = 0.625!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.1875!
        Me.txtDescription.Left = 4.5!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 9.75pt; font-weight: bold"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.125!
        Me.txtDescription.Width = 4.375!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalDebit, Me.txtTotalCredit, Me.Line2, Me.Line3})
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'txtTotalDebit
        '
        Me.txtTotalDebit.Height = 0.2!
        Me.txtTotalDebit.Left = 7.875!
        Me.txtTotalDebit.Name = "txtTotalDebit"
        Me.txtTotalDebit.OutputFormat = resources.GetString("txtTotalDebit.OutputFormat")
        Me.txtTotalDebit.Style = "font-weight: bold; text-align: right"
        Me.txtTotalDebit.SummaryGroup = "GroupHeader2"
        Me.txtTotalDebit.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotalDebit.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotalDebit.Text = "txtTotalDebit"
        Me.txtTotalDebit.Top = 0!
        Me.txtTotalDebit.Width = 1.0!
        '
        'txtTotalCredit
        '
        Me.txtTotalCredit.Height = 0.2!
        Me.txtTotalCredit.Left = 8.9375!
        Me.txtTotalCredit.Name = "txtTotalCredit"
        Me.txtTotalCredit.OutputFormat = resources.GetString("txtTotalCredit.OutputFormat")
        Me.txtTotalCredit.Style = "font-weight: bold; text-align: right"
        Me.txtTotalCredit.SummaryGroup = "GroupHeader2"
        Me.txtTotalCredit.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtTotalCredit.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtTotalCredit.Text = "txtTotalCredit"
        Me.txtTotalCredit.Top = 0!
        Me.txtTotalCredit.Width = 0.9375!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 8.9375!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0!
        Me.Line2.Width = 0.9375!
        Me.Line2.X1 = 8.9375!
        Me.Line2.X2 = 9.875!
        Me.Line2.Y1 = 0!
        Me.Line2.Y2 = 0!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 7.875!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0!
        Me.Line3.Width = 1.0!
        Me.Line3.X1 = 7.875!
        Me.Line3.X2 = 8.875!
        Me.Line3.Y1 = 0!
        Me.Line3.Y2 = 0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 10.0!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.224!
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
        Me.rtfFooter.Top = -1.97906E-09!
        Me.rtfFooter.Width = 2.224!
        '
        'rptTransaction
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.0!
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-s" &
                    "ize: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" &
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMemo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctNoLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantityLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebitLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDocumentNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMaxDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuditNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' The designer leaves Report as Nothing. ReportHeader_Format assigns a new header subreport
    ''' each time the report header formats.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    ''' <summary>
    ''' Shows "Page {PageNumber} of {PageCount}". FooterSetup_ReportStart hands it, txtReportDate
    ''' and rtfFooter to utlReport.SetReportFooter.
    ''' </summary>
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
#End Region

    ''' <summary>
    ''' Start and end stay Nothing until set. They only feed the header's date-range text.
    ''' </summary>
    Private mblnSortByDate As Boolean
    Private mdteStart As Date? = Nothing
    Private mdteEnd As Date? = Nothing
    ''' <summary>
    ''' Read only by SetDataFields during ReportStart, so it must be set before the report runs.
    ''' Setting it later has no effect on grouping.
    ''' </summary>
    WriteOnly Property SortByDate As Boolean
        Set(value As Boolean)
            mblnSortByDate = value
        End Set
    End Property
    ''' <summary>
    ''' Read in ReportHeader_Format. If it is set without EndDate, the header's date-range text
    ''' stays empty.
    ''' </summary>
    WriteOnly Property StartDate As Date
        Set(value As Date)
            mdteStart = value
        End Set
    End Property
    WriteOnly Property EndDate As Date
        Set(value As Date)
            mdteEnd = value
        End Set
    End Property

    ''' <summary>
    ''' Created by SetDataFields at report start and Nothing before then. Detail_Format therefore
    ''' depends on ReportStart having run first.
    ''' </summary>
    Private mtxtDetailColumn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Hidden GroupHeader2 field created at report start. GroupHeader2_BeforePrint reads it as the
    ''' drill-down target id.
    ''' </summary>
    Private mtxtTransactionId As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Only builds the designer layout. Bindings, labels and grouping are applied later, at
    ''' ReportStart.
    ''' </summary>
    Public Sub New()

        ' This call is required by the ActiveReports Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub
    ''' <summary>
    ''' English uses the designer texts. Other languages get French labels.
    ''' </summary>
    Private Sub SetGUIStrings()

        If Not prxLanguage.IsEnglish Then
            lblDebitLabel.Text = "Débit"
            lblCreditLabel.Text = "Crédit"
            lblQuantityLabel.Text = "Quantité"
            lblAcctNoLabel.Text = "Compte"
            lblDescription.Text = "Note"
            ' "Type" is the same in both languages, so this assignment leaves the caption
            ' unchanged.
            lblType.Text = "Type"
        End If

    End Sub
    Private Sub SetDataFields()

        If mblnSortByDate Then
            ' Sorting by date makes the outer group the transaction date and hides its footer.
            ' Otherwise the outer group repeats the audit-number grouping of GroupHeader2.
            Call utlReport.SetGroupHeader(GroupHeader1, clsLinqTransaction.enmCols.TransactionDate)
            GroupFooter1.Visible = False
        Else
            Call utlReport.SetGroupHeader(GroupHeader1, clsLinqTransaction.enmCols.AuditNumber)
            GroupFooter1.Visible = True
        End If

        ' Because GroupHeader2 is keyed on AuditNumber in both modes, audit-number entries sit
        ' inside date groups when sorting by date.
        Call utlReport.SetGroupHeader(GroupHeader2, clsLinqTransaction.enmCols.AuditNumber)
        ' Hidden field carrying the transaction id, which is passed to the drill-down in
        ' GroupHeader2_BeforePrint.
        mtxtTransactionId = utlReport.CreateHiddenField(GroupHeader2, clsLinqTransaction.enmCols.TransactionId, "")

        ' Uses a dedicated audit-number helper rather than SetField. GroupHeader2_BeforePrint
        ' later reads this box back as an integer.
        Call utlReport.SetFieldAuditNumber(txtAuditNumber, clsLinqTransaction.enmCols.AuditNumber)
        Call utlReport.SetField(txtDocumentNo, clsLinqTransaction.enmCols.Reference, "")

        Call utlReport.SetField(txtTransactionType, clsLinqTransaction.enmCols.TransactionType, "")
        ' Combined with the designer's Max summary, this shows the latest transaction date of the
        ' outer group.
        Call utlReport.SetFieldDate(txtMaxDate, clsLinqTransaction.enmCols.TransactionDate)

        Call utlReport.SetField(txtDescription, clsLinqTransaction.enmCols.Description, "")

        Call utlReport.SetField(txtTransCode, clsLinqTransaction.enmCols.TransactionDetailType, "")
        Call utlReport.SetField(txtMemo, clsLinqTransaction.enmCols.DetailDescription, "")
        Call utlReport.SetField(txtAccountNumber, clsLinqTransaction.enmCols.AccountNumber, "")
        Call utlReport.SetField(lblAcctName, clsLinqTransaction.enmCols.AccountName, "")

        ' Hidden field holding the line's "D"/"C" column, which Detail_Format reads.
        mtxtDetailColumn = utlReport.CreateHiddenField(Detail, clsLinqTransaction.enmCols.Column, "")

        ' Its sign may be flipped per line in Detail_Format, depending on the account's side and
        ' the line's column.
        Call utlReport.SetFieldQuantity(txtQuantity, clsLinqTransaction.enmCols.Quantity, False)
        Call utlReport.SetField(txtQuantityLabel, clsLinqTransaction.enmCols.QuantityLabel, "")

        ' Detail and total fields pass different last arguments to SetFieldCurrency. Keep each
        ' pair matching its counterpart when editing.
        Call utlReport.SetFieldCurrency(txtDebit, clsLinqTransaction.enmCols.Amount, True, True)
        Call utlReport.SetFieldCurrency(txtCredit, clsLinqTransaction.enmCols.Amount, True, True)

        ' These bindings matter only until GroupFooter2_Format replaces the values with the
        ' running sums.
        Call utlReport.SetFieldCurrency(txtTotalDebit, clsLinqTransaction.enmCols.Amount, True, False)
        Call utlReport.SetFieldCurrency(txtTotalCredit, clsLinqTransaction.enmCols.Amount, True, False)

    End Sub
    ''' <summary>
    ''' Labels and field bindings must be set at report start, before any section formats.
    ''' </summary>
    Private Sub TransactionReport_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart

        ' SetGUIStrings and SetDataFields are independent, but both must finish before the first
        ' section formats.
        SetGUIStrings()
        SetDataFields()

    End Sub
    ''' <summary>
    ''' Per-entry sums built in Detail_Format and reset in GroupHeader2_Format.
    ''' </summary>
    Private mdecRunningDebit As Decimal = 0
    Private mdecRunningCredit As Decimal = 0

    ''' <summary>
    ''' Runs once per audit-number group, before that group's detail lines format. This is why the
    ''' running totals can be reset here.
    ''' </summary>
    Private Sub GroupHeader2_Format(sender As Object, e As EventArgs) Handles GroupHeader2.Format
        ' Prefixes the reference with a localized label.
        txtDocumentNo.Text = utlMsg.GetString(1087028917, "", "", "") & " " & txtDocumentNo.Text
        ' Replaces the raw transaction type value with its display text from utlReport.
        txtTransactionType.Text = utlReport.GetTransactionTypeText(AsString(txtTransactionType), True)

        ' Totals restart for each audit-number group. GroupFooter2 prints these sums.
        mdecRunningDebit = 0
        mdecRunningCredit = 0
    End Sub
    ''' <summary>
    ''' Runs once per detail line. For example, a line in column "D" with amount 250 ends with debit
    ''' 250 and credit 0, and adds 250 to mdecRunningDebit.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        'Swap Debits and Credits as appropriate, based on the account type code

        Dim lngAcctType As Integer = AsInteger(txtAccountNumber, 0) \ 100000
        ' Account type is the account number divided by 100000, dropping the remainder. Types
        ' 1 and 5 count as debit side, all others as credit. For example, 512345 gives 5 and
        ' "D", and 210000 gives 2 and "C". This must be read before the account number text is
        ' reformatted below.
        Dim strDebitCredit As String = If(lngAcctType = 1 Or lngAcctType = 5, "D", "C")

        ' Swaps the detail-type code for its abbreviation from the mgrGXStatic lookup. After this
        ' the box no longer holds the raw code.
        txtTransCode.Text = mgrGXStatic.StTransactionDetailType(AsString(txtTransCode)).Abbrev
        ' Reformats the account number for display. This is why lngAcctType is computed
        ' beforehand.
        txtAccountNumber.Text = AsAccountNumberString(txtAccountNumber)

        ' A non-zero quantity is negated when the line sits on the side opposite its account's
        ' side. For example, account 512345 ("D") posted in column "C" with quantity 3 prints
        ' -3. Zero quantities are left as they are.
        If AsDecimal(txtQuantity, 0) <> 0 AndAlso AsString(mtxtDetailColumn) <> strDebitCredit Then
            txtQuantity.Value = -AsDecimal(txtQuantity, 0)
        End If

        ' Debit and credit are both bound to Amount, so the unused side is zeroed here. Any
        ' column value other than "D", including empty, is treated as a credit. Only the side
        ' shown is added to the running totals.
        If AsString(mtxtDetailColumn) = "D" Then
            ' On a credit line, for example column "C" with amount 80, the else branch shows
            ' credit 80 and debit 0, and adds 80 to mdecRunningCredit.
            txtCredit.Value = 0D
            mdecRunningDebit += AsDecimal(txtDebit, 0)
        Else
            txtDebit.Value = 0D
            mdecRunningCredit += AsDecimal(txtCredit, 0)
        End If

    End Sub
    ''' <summary>
    ''' Runs after the last detail of an audit group. The sums then include only that group's lines,
    ''' because GroupHeader2_Format cleared them.
    ''' </summary>
    Private Sub GroupFooter2_Format(sender As Object, e As EventArgs) Handles GroupFooter2.Format

        ' These assignments replace whatever the SubTotal summaries computed. The footer
        ' totals follow the debit/credit split made in Detail_Format.
        txtTotalDebit.Value = mdecRunningDebit
        txtTotalCredit.Value = mdecRunningCredit

    End Sub
    ''' <summary>
    ''' Drill-down is on unless the caller sets DrillDownActive to False before the group headers
    ''' print.
    ''' </summary>
    Private mblnDrillDown As Boolean = True
    WriteOnly Property DrillDownActive As Boolean
        Set(value As Boolean)
            mblnDrillDown = value
        End Set
    End Property
    ''' <summary>
    ''' BeforePrint follows Format, so txtAuditNumber still holds its bound audit number when it is
    ''' tested here.
    ''' </summary>
    Private Sub GroupHeader2_BeforePrint(sender As Object, e As EventArgs) Handles GroupHeader2.BeforePrint
        ' Drill-down is attached only when the audit number reads as an integer and drill-down
        ' is on. Drill-down is on by default.
        If AsInteger(txtAuditNumber).HasValue And mblnDrillDown Then
            ' Links the audit-number box to the TransEdit drill-down for the transaction id in the
            ' hidden field.
            SetDrillDown(txtAuditNumber, glbConstants.genmDrilldownReportType.TransEdit, True, AsString(mtxtTransactionId))
        End If
    End Sub

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is a shallow copy, so the clone shares its section and control
        ' objects with this instance.
        Return CType(MyBase.MemberwiseClone, rptTransaction)
    End Function
    ''' <summary>
    ''' Exposes the base report's generated document, which is filled once the report has run.
    ''' </summary>
    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return MyBase.Document
        End Get
    End Property
    ''' <summary>
    ''' Runs the report, which raises ReportStart and then the section Format and BeforePrint events
    ''' that build the output.
    ''' </summary>
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        MyBase.Run()
    End Sub
    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return MyBase.State
        End Get
    End Property
    ''' <summary>
    ''' The data source must be set before agxRun so that the bound fields and group keys have rows
    ''' to read.
    ''' </summary>
    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(value As Object)
            MyBase.DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Builds the header subreport from the stored date range each time the report header formats.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        Dim strDateRange As String

        ' The header shows a date range only when both StartDate and EndDate were set.
        ' Otherwise it is blank.
        If mdteStart.HasValue AndAlso mdteEnd.HasValue Then
            strDateRange = utlReport.DateRange(mdteStart.Value, mdteEnd.Value)
        Else
            strDateRange = String.Empty
        End If

        Dim rptSub As New rptCommonHeaderSubReport

        ' The title text comes from utlMsg under a numeric message key.
        rptSub.ReportName = utlMsg.GetString(977210683, "", "", "")
        ' Matches the main report's printable width so the header spans the full landscape page.
        rptSub.PrintWidth = Me.PrintWidth
        ' The header subreport takes a one-item list holding the date-range text.
        rptSub.agxDataSource = {New clsLinqStringList(strDateRange)}
        subHeader.Report = rptSub

    End Sub
    ''' <summary>
    ''' A second ReportStart handler. It configures the page footer from PrintWidth, separately from
    ''' the label and binding setup.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        Call utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)

    End Sub

End Class
