Imports MELRAREN.Reports

''' <summary>
''' Loan summary section report: one row per account with opening balance, additions, payments and a
''' computed ending balance, plus grand totals.
''' </summary>
Friend Class rptLoanSummaryReport

    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' Builds the sections and controls with their designer layout only. Label texts and data
    ''' bindings are applied later, at ReportStart, by SetGuiStrings and SetDataFields.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after InitializeComponent().

    End Sub

    ''' <summary>
    ''' The five sections are WithEvents so the Format and BeforePrint handlers below can attach
    ''' with Handles. InitializeComponent adds them to Sections in this order: report header, page
    ''' header, detail, page footer, report footer.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAdditions As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayments As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEndingBal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBeginBal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBegBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAdditions As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayments As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEndBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotals As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' No data field is bound to this box in SetDataFields. Its value is assigned only in
    ''' ReportFooter_Format, from the other three totals.
    ''' </summary>
    Private txtEndBalTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPaymentsTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAdditionsTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBegBalTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Starts with Report = Nothing. ReportHeader_Format assigns a header subreport to it each time
    ''' the report header formats.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' As a field initializer, this runs when the instance is constructed, after MyBase.New.
    ''' mgrGXFiscalYears must therefore already be able to return a valid fiscal year before any
    ''' rptLoanSummaryReport is created.
    ''' </summary>
    Private mdteFirstDate As Date = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin
    ''' <summary>
    ''' Both dates stay at Date.MinValue until the properties are set. The same values feed the
    ''' header range and the drill-down payload.
    ''' </summary>
    Private mdteFromDate As Date
    Private mdteToDate As Date
    ''' <summary>
    ''' Remains Nothing until SetDataFields runs at ReportStart. Detail_BeforePrint reads it on
    ''' every row whenever drill-downs are enabled.
    ''' </summary>
    Private mtxtAccountNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptLoanSummaryReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBegBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAdditions = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayments = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEndBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtEndBalTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPaymentsTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAdditionsTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBegBalTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdditions = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEndingBal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginBal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBegBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndBalTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentsTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditionsTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBegBalTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdditions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEndingBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtBegBal, Me.txtAdditions, Me.txtPayments, Me.txtEndBal})
        Me.Detail.Height = 0.1805556!
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.CanGrow = False
        Me.txtDescription.Height = 0.1811024!
        Me.txtDescription.Left = 0!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 3.166667!
        '
        'txtBegBal
        '
        Me.txtBegBal.CanGrow = False
        Me.txtBegBal.Height = 0.1811024!
        Me.txtBegBal.Left = 3.25!
        Me.txtBegBal.Name = "txtBegBal"
        Me.txtBegBal.OutputFormat = resources.GetString("txtBegBal.OutputFormat")
        Me.txtBegBal.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtBegBal.Text = "BegBal"
        Me.txtBegBal.Top = 0!
        Me.txtBegBal.Width = 1.0!
        '
        'txtAdditions
        '
        Me.txtAdditions.CanGrow = False
        Me.txtAdditions.Height = 0.1811024!
        Me.txtAdditions.Left = 4.333333!
        Me.txtAdditions.Name = "txtAdditions"
        Me.txtAdditions.OutputFormat = resources.GetString("txtAdditions.OutputFormat")
        Me.txtAdditions.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtAdditions.Text = "Additions"
        Me.txtAdditions.Top = 0!
        Me.txtAdditions.Width = 1.0!
        '
        'txtPayments
        '
        Me.txtPayments.CanGrow = False
        Me.txtPayments.Height = 0.1811024!
        Me.txtPayments.Left = 5.416667!
        Me.txtPayments.Name = "txtPayments"
        Me.txtPayments.OutputFormat = resources.GetString("txtPayments.OutputFormat")
        Me.txtPayments.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtPayments.Text = "Payments"
        Me.txtPayments.Top = 0!
        Me.txtPayments.Width = 1.0!
        '
        'txtEndBal
        '
        Me.txtEndBal.CanGrow = False
        Me.txtEndBal.Height = 0.1811024!
        Me.txtEndBal.Left = 6.5!
        Me.txtEndBal.Name = "txtEndBal"
        Me.txtEndBal.OutputFormat = resources.GetString("txtEndBal.OutputFormat")
        Me.txtEndBal.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtEndBal.Text = "EndBal"
        Me.txtEndBal.Top = 0!
        Me.txtEndBal.Width = 1.0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotals, Me.txtEndBalTotal, Me.txtPaymentsTotal, Me.txtAdditionsTotal, Me.txtBegBalTotal, Me.Line2, Me.Line3})
        Me.ReportFooter.Height = 0.5833333!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblTotals
        '
        Me.lblTotals.Height = 0.1875!
        Me.lblTotals.HyperLink = Nothing
        Me.lblTotals.Left = 0!
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblTotals.Text = "Report Totals"
        Me.lblTotals.Top = 0.185!
        Me.lblTotals.Width = 1.6875!
        '
        'txtEndBalTotal
        '
        Me.txtEndBalTotal.CanGrow = False
        Me.txtEndBalTotal.Height = 0.1875!
        Me.txtEndBalTotal.Left = 6.5!
        Me.txtEndBalTotal.Name = "txtEndBalTotal"
        Me.txtEndBalTotal.OutputFormat = resources.GetString("txtEndBalTotal.OutputFormat")
        Me.txtEndBalTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtEndBalTotal.SummaryGroup = "GroupHeader2"
        Me.txtEndBalTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtEndBalTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtEndBalTotal.Text = "txtEndBalTotal"
        Me.txtEndBalTotal.Top = 0.185!
        Me.txtEndBalTotal.Width = 1.0!
        '
        'txtPaymentsTotal
        '
        Me.txtPaymentsTotal.CanGrow = False
        Me.txtPaymentsTotal.Height = 0.1875!
        Me.txtPaymentsTotal.Left = 5.4375!
        Me.txtPaymentsTotal.Name = "txtPaymentsTotal"
        Me.txtPaymentsTotal.OutputFormat = resources.GetString("txtPaymentsTotal.OutputFormat")
        Me.txtPaymentsTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtPaymentsTotal.SummaryGroup = "GroupHeader2"
        Me.txtPaymentsTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtPaymentsTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtPaymentsTotal.Text = "txtPaymentsTotal"
        Me.txtPaymentsTotal.Top = 0.185!
        Me.txtPaymentsTotal.Width = 1.0!
        '
        'txtAdditionsTotal
        '
        Me.txtAdditionsTotal.CanGrow = False
        Me.txtAdditionsTotal.Height = 0.1875!
        Me.txtAdditionsTotal.Left = 4.3125!
        Me.txtAdditionsTotal.Name = "txtAdditionsTotal"
        Me.txtAdditionsTotal.OutputFormat = resources.GetString("txtAdditionsTotal.OutputFormat")
        Me.txtAdditionsTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtAdditionsTotal.SummaryGroup = "GroupHeader2"
        Me.txtAdditionsTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtAdditionsTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtAdditionsTotal.Text = "txtAdditionsTotal"
        Me.txtAdditionsTotal.Top = 0.185!
        Me.txtAdditionsTotal.Width = 1.0!
        '
        'txtBegBalTotal
        '
        Me.txtBegBalTotal.CanGrow = False
        Me.txtBegBalTotal.Height = 0.1875!
        Me.txtBegBalTotal.Left = 3.25!
        Me.txtBegBalTotal.Name = "txtBegBalTotal"
        Me.txtBegBalTotal.OutputFormat = resources.GetString("txtBegBalTotal.OutputFormat")
        Me.txtBegBalTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtBegBalTotal.SummaryGroup = "GroupHeader2"
        Me.txtBegBalTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBegBalTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBegBalTotal.Text = "txtBegBalTotal"
        Me.txtBegBalTotal.Top = 0.185!
        Me.txtBegBalTotal.Width = 1.0!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.1016667!
        Me.Line2.Width = 7.478472!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.478472!
        Me.Line2.Y1 = 0.1016667!
        Me.Line2.Y2 = 0.1016667!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.4558333!
        Me.Line3.Width = 7.478472!
        Me.Line3.X1 = 0!
        Me.Line3.X2 = 7.478472!
        Me.Line3.Y1 = 0.4558333!
        Me.Line3.Y2 = 0.4558333!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.lblAdditions, Me.lblPayments, Me.lblEndingBal, Me.lblBeginBal, Me.Line1})
        Me.PageHeader.Height = 0.5!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.1875!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; vertical-align: bottom;" &
    " ddo-char-set: 0"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.1876667!
        Me.lblDescription.Width = 1.0625!
        '
        'lblAdditions
        '
        Me.lblAdditions.Height = 0.1875!
        Me.lblAdditions.HyperLink = Nothing
        Me.lblAdditions.Left = 4.3125!
        Me.lblAdditions.Name = "lblAdditions"
        Me.lblAdditions.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: bottom; ddo-char-set: 0"
        Me.lblAdditions.Text = "Additions"
        Me.lblAdditions.Top = 0.1876667!
        Me.lblAdditions.Width = 1.0!
        '
        'lblPayments
        '
        Me.lblPayments.Height = 0.1875!
        Me.lblPayments.HyperLink = Nothing
        Me.lblPayments.Left = 5.4375!
        Me.lblPayments.Name = "lblPayments"
        Me.lblPayments.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: bottom; ddo-char-set: 0"
        Me.lblPayments.Text = "Payments"
        Me.lblPayments.Top = 0.1876667!
        Me.lblPayments.Width = 0.9375!
        '
        'lblEndingBal
        '
        Me.lblEndingBal.Height = 0.3751667!
        Me.lblEndingBal.HyperLink = Nothing
        Me.lblEndingBal.Left = 6.448!
        Me.lblEndingBal.Name = "lblEndingBal"
        Me.lblEndingBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: bottom; ddo-char-set: 0"
        Me.lblEndingBal.Text = "Ending Balance"
        Me.lblEndingBal.Top = 0!
        Me.lblEndingBal.Width = 1.0!
        '
        'lblBeginBal
        '
        Me.lblBeginBal.Height = 0.3751667!
        Me.lblBeginBal.HyperLink = Nothing
        Me.lblBeginBal.Left = 3.25!
        Me.lblBeginBal.Name = "lblBeginBal"
        Me.lblBeginBal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: bottom; ddo-char-set: 0"
        Me.lblBeginBal.Text = "Beginning Balance"
        Me.lblBeginBal.Top = 0!
        Me.lblBeginBal.Width = 0.9375!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.375!
        Me.Line1.Width = 7.478472!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.478472!
        Me.Line1.Y1 = 0.375!
        Me.Line1.Y2 = 0.375!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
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
        Me.subHeader.Width = 7.5!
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
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'rptLoanSummaryReport
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
            "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBegBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndBalTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentsTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditionsTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBegBalTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdditions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEndingBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Set FromDate and ToDate before running. They feed the header date range and the drill-down
    ''' links.
    ''' </summary>
    Public Property FromDate As Date
        Set(value As Date)
            ' Stores the value as given. Nothing here checks that FromDate is on or before ToDate.
            mdteFromDate = value
        End Set
        Get
            ' Assigning to the property name sets the Get's return value.
            FromDate = mdteFromDate
        End Get
    End Property

    Public Property ToDate As Date
        Set(value As Date)
            mdteToDate = value
        End Set
        Get
            ToDate = mdteToDate
        End Get
    End Property

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' Ending balance is computed per row, not bound to a field. For example, 1,000.00 + 250.00
        ' - 400.00 = 850.00.
        txtEndBal.Value = txtBegBal.AsDecimal + txtAdditions.AsDecimal - txtPayments.AsDecimal
    End Sub

    Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
        ' The grand ending balance is derived from the other three grand totals with the same
        ' formula, so it always matches them.
        txtEndBalTotal.Value = txtBegBalTotal.AsDecimal + txtAdditionsTotal.AsDecimal - txtPaymentsTotal.AsDecimal
    End Sub

    ''' <summary>
    ''' Runs once per detail row after Detail_Format. It leaves all five detail boxes either with
    ''' the same link or with none.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' When drill-downs are off, no row gets a link, whatever its account number.
        If utlReport.ShowDrillDowns Then
            ' Only rows whose hidden account number reads as an integer get links. Other rows fall
            ' through to the clearing below.
            If mtxtAccountNumber.AsInteger IsNot Nothing Then

                ' Semicolon-separated positional payload: the constant 3, the account number, then
                ' both dates. Dates use the current culture's default format.
                Dim strData As String = String.Format("{0};{1};{2};{3}", 3, mtxtAccountNumber.Text, mdteFromDate.ToString, mdteToDate.ToString)
                ' The identical payload goes on all five boxes, so clicking any cell in the row
                ' opens the same drill-down.
                txtDescription.HyperLink = strData
                txtBegBal.HyperLink = strData
                txtAdditions.HyperLink = strData
                txtPayments.HyperLink = strData
                txtEndBal.HyperLink = strData
                Exit Sub

            End If
        End If

        ' Detail controls are reused for every row, so links are cleared here. Otherwise a row
        ' without drill-down would keep the previous row's link.
        txtDescription.HyperLink = String.Empty
        txtBegBal.HyperLink = String.Empty
        txtAdditions.HyperLink = String.Empty
        txtPayments.HyperLink = String.Empty
        txtEndBal.HyperLink = String.Empty

    End Sub

    ''' <summary>
    ''' The three balance and additions headings always come from the message catalogue. lblTotals,
    ''' lblPayments and lblDescription keep their designer English text unless the current language
    ''' is not English.
    ''' </summary>
    Private Sub SetGuiStrings()

        lblBeginBal.Text = utlMsg.GetString(100616803, "", "", "")
        lblEndingBal.Text = utlMsg.GetString(876350569, "", "", "")
        lblAdditions.Text = utlMsg.GetString(-1056965098, "", "", "")
        ' Only these three labels have French text here. The other labels come from the message
        ' catalogue.
        If Not prxLanguage.IsEnglish() Then
            lblTotals.Text = "Totaux du rapport"
            lblPayments.Text = "Paiements"
            lblDescription.Text = "Description"
        End If

    End Sub

    ''' <summary>
    ''' Each grand-total box is bound to the same column as its detail box. Their designer settings,
    ''' GrandTotal with SummaryRunning.All, make each one sum that column over every row of the
    ''' report.
    ''' </summary>
    Private Sub SetDataFields()

        utlReport.SetField(txtDescription, clsLinqLoan.enmCols.AccountDescription, "")
        utlReport.SetFieldCurrency(txtBegBal, clsLinqLoan.enmCols.OpeningBalance, True, False)
        utlReport.SetFieldCurrency(txtAdditions, clsLinqLoan.enmCols.Additions, True, False)
        utlReport.SetFieldCurrency(txtPayments, clsLinqLoan.enmCols.Payments, True, False)

        ' The totals use the same currency formatting flags as the detail boxes, so rows and
        ' totals display alike.
        utlReport.SetFieldCurrency(txtBegBalTotal, clsLinqLoan.enmCols.OpeningBalance, True, False)
        utlReport.SetFieldCurrency(txtAdditionsTotal, clsLinqLoan.enmCols.Additions, True, False)
        utlReport.SetFieldCurrency(txtPaymentsTotal, clsLinqLoan.enmCols.Payments, True, False)

        ' The hidden field gives each detail row its account number for the drill-down check. It
        ' must exist before Detail_BeforePrint runs.
        mtxtAccountNumber = utlReport.CreateHiddenField(Me.Detail, clsLinqLoan.enmCols.AccountNumber, "")

    End Sub

    ''' <summary>
    ''' Runs once before any section formats. This is why the hidden account-number field and the
    ''' labels are ready before the first Detail_Format and Detail_BeforePrint.
    ''' </summary>
    Private Sub Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        SetGuiStrings()
        SetDataFields()

    End Sub

    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares sections, controls and date fields with
        ' this instance.
        Return DirectCast(Me.MemberwiseClone(), rptLoanSummaryReport)
    End Function

    ''' <summary>
    ''' Holds the rendered pages only after agxRun has completed.
    ''' </summary>
    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Run raises ReportStart, which binds the fields and sets up the footer. The section
        ' Format and BeforePrint events then follow for each row.
        Run()
    End Sub

    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    ''' <summary>
    ''' The caller must set this before agxRun. The detail boxes and hidden field read their columns
    ''' from this source.
    ''' </summary>
    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Set(value As Object)
            DataSource = value
        End Set
        Get
            agxDataSource = DataSource
        End Get
    End Property

    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

        ' A new header subreport is built each time the header formats. It shows the report title
        ' and the From/To date range.
        Dim obj As New rptCommonHeaderSubReport
        ' The title comes from the message catalogue, so it follows the current language like the
        ' headings.
        obj.ReportName = utlMsg.GetString(1232206816, "", "", "")
        ' Copying PrintWidth makes the header span the same 7.5-inch width as this report's body.
        obj.PrintWidth = Me.PrintWidth
        ' The subreport's data source is a one-element array: a string list built from the From/To
        ' dates. The dates must therefore be set before the report runs, or the range shows
        ' default dates.
        obj.agxDataSource = {
            New clsLinqStringList(utlReport.DateRange(mdteFromDate, mdteToDate))
        }
        subHeader.Report = obj

    End Sub

    ''' <summary>
    ''' A second ReportStart handler. It only lays out the page footer and does not depend on the
    ''' fields that Report_ReportStart creates.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Fills the page-number box, the date box and the rich-text footer, sized against this
        ' report's PrintWidth.
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub

End Class
