Imports MELRAREN.Reports

''' <summary>
''' A section report that lists loan transactions grouped by account. Each detail row shows the
''' date, description, additions, payments and a running balance computed in code, and the group
''' footer subtotals additions and payments. The header subreport and the page footer are filled at
''' run time. The IAEActiveReport members expose running, the document, the state and the data
''' source to callers.
''' </summary>
Friend Class rptLoanDetailReport
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' Of these sections, the handlers below attach to events of ReportHeader, GroupHeader1, Detail
    ''' and GroupFooter1.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblBalance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayments As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAdditions As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtEndBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayments As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAdditions As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtLoanDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPaymentsSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAdditionsSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAccountDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAccountNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAuditNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Balance of the account currently being printed, carried from row to row.
    ''' </summary>
    Private mdecEndBalance As Decimal? = 0
    ''' <summary>
    ''' Holds the account number of the previous detail row. Because it starts empty, the first row
    ''' of a run with a non-empty account differs from it and resets the balance.
    ''' </summary>
    Private mstrLastAccount As String = ""
    ''' <summary>
    ''' Used for the header date range and the account drill-down link.
    ''' </summary>
    Private mdteFromDate, mdteToDate As Date
    ''' <summary>
    ''' Hidden detail field created in SetDataFields. It supplies the transaction id for the edit
    ''' link on the audit number box.
    ''' </summary>
    Private mtxtTransactionId As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Hidden detail field holding the row's opening balance, which Detail_Format adds into the
    ''' running total before additions and payments.
    ''' </summary>
    Private mtxtOpening As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Builds the sections and controls with their designer layout only. Data bindings, labels and
    ''' footer content are set later, in the ReportStart handlers.
    ''' </summary>
    Sub New()
        MyBase.New()
        InitializeComponent()
         
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptLoanDetailReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtEndBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayments = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAdditions = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLoanDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAuditNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBalance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayments = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdditions = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtAccountDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtPaymentsSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAdditionsSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLoanDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuditNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdditions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentsSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdditionsSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtEndBal, Me.txtPayments, Me.txtAdditions, Me.txtLoanDescription, Me.txtDate, Me.txtAuditNumber})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtEndBal
        '
        Me.txtEndBal.CanGrow = False
        Me.txtEndBal.Height = 0.1875!
        Me.txtEndBal.Left = 6.343!
        Me.txtEndBal.Name = "txtEndBal"
        Me.txtEndBal.OutputFormat = resources.GetString("txtEndBal.OutputFormat")
        Me.txtEndBal.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtEndBal.Text = "EndBal"
        Me.txtEndBal.Top = 0!
        Me.txtEndBal.Width = 1.125!
        '
        'txtPayments
        '
        Me.txtPayments.CanGrow = False
        Me.txtPayments.Height = 0.1875!
        Me.txtPayments.Left = 5.165!
        Me.txtPayments.Name = "txtPayments"
        Me.txtPayments.OutputFormat = resources.GetString("txtPayments.OutputFormat")
        Me.txtPayments.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtPayments.Text = "Payments"
        Me.txtPayments.Top = 0!
        Me.txtPayments.Width = 1.125!
        '
        'txtAdditions
        '
        Me.txtAdditions.CanGrow = False
        Me.txtAdditions.Height = 0.1875!
        Me.txtAdditions.Left = 3.995!
        Me.txtAdditions.Name = "txtAdditions"
        Me.txtAdditions.OutputFormat = resources.GetString("txtAdditions.OutputFormat")
        Me.txtAdditions.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
        Me.txtAdditions.Text = "Additions"
        Me.txtAdditions.Top = 0!
        Me.txtAdditions.Width = 1.125!
        '
        'txtLoanDescription
        '
        Me.txtLoanDescription.CanGrow = False
        Me.txtLoanDescription.Height = 0.1875!
        Me.txtLoanDescription.Left = 1.341!
        Me.txtLoanDescription.Name = "txtLoanDescription"
        Me.txtLoanDescription.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtLoanDescription.Text = "Description"
        Me.txtLoanDescription.Top = 0!
        Me.txtLoanDescription.Width = 2.6455!
        '
        'txtDate
        '
        Me.txtDate.CanGrow = False
        Me.txtDate.Height = 0.1875!
        Me.txtDate.Left = 0.568!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0!
        Me.txtDate.Width = 0.75!
        '
        'txtAuditNumber
        '
        Me.txtAuditNumber.Height = 0.2!
        Me.txtAuditNumber.Left = 0!
        Me.txtAuditNumber.Name = "txtAuditNumber"
        Me.txtAuditNumber.Style = "color: Blue; font-size: 10pt; text-decoration: underline; ddo-char-set: 1"
        Me.txtAuditNumber.Text = "Audit"
        Me.txtAuditNumber.Top = 0!
        Me.txtAuditNumber.Width = 0.562!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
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
        Me.subHeader.Width = 7.49!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.125!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.lblBalance, Me.lblPayments, Me.lblAdditions, Me.lblDescription, Me.lblDate, Me.Line1})
        Me.PageHeader.Height = 0.4270833!
        Me.PageHeader.Name = "PageHeader"
        '
        'Label1
        '
        Me.Label1.Height = 0.187375!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.001000047!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 10pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 1"
        Me.Label1.Text = "#"
        Me.Label1.Top = 0.146!
        Me.Label1.Width = 0.125!
        '
        'lblBalance
        '
        Me.lblBalance.Height = 0.1875!
        Me.lblBalance.HyperLink = Nothing
        Me.lblBalance.Left = 6.53!
        Me.lblBalance.Name = "lblBalance"
        Me.lblBalance.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblBalance.Text = "Balance"
        Me.lblBalance.Top = 0.146!
        Me.lblBalance.Width = 0.9375!
        '
        'lblPayments
        '
        Me.lblPayments.Height = 0.1875!
        Me.lblPayments.HyperLink = Nothing
        Me.lblPayments.Left = 5.165!
        Me.lblPayments.Name = "lblPayments"
        Me.lblPayments.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblPayments.Text = "Payments"
        Me.lblPayments.Top = 0.146!
        Me.lblPayments.Width = 1.125!
        '
        'lblAdditions
        '
        Me.lblAdditions.Height = 0.1875!
        Me.lblAdditions.HyperLink = Nothing
        Me.lblAdditions.Left = 4.125!
        Me.lblAdditions.Name = "lblAdditions"
        Me.lblAdditions.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblAdditions.Text = "Additions"
        Me.lblAdditions.Top = 0.146!
        Me.lblAdditions.Width = 1.0!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.1875!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 1.301!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.146!
        Me.lblDescription.Width = 1.25!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.1875!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.568!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.145!
        Me.lblDate.Width = 0.5625!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.333!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 0.333!
        Me.Line1.Y2 = 0.333!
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
        Me.ReportInfo1.Left = 1.228!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.003999949!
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
        Me.rtfFooter.Left = 0.003999949!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 1.746231E-09!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAccountDescription, Me.txtAccountNumber})
        Me.GroupHeader1.DataField = "AcctNo"
        Me.GroupHeader1.Height = 0.28125!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtAccountDescription
        '
        Me.txtAccountDescription.CanGrow = False
        Me.txtAccountDescription.Height = 0.1875!
        Me.txtAccountDescription.Left = 0.853!
        Me.txtAccountDescription.Name = "txtAccountDescription"
        Me.txtAccountDescription.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.txtAccountDescription.Text = "Description"
        Me.txtAccountDescription.Top = 0!
        Me.txtAccountDescription.Width = 4.147!
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.CanGrow = False
        Me.txtAccountNumber.Height = 0.1875!
        Me.txtAccountNumber.Left = 0!
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.txtAccountNumber.Text = "1200-00"
        Me.txtAccountNumber.Top = 0!
        Me.txtAccountNumber.Width = 0.771!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtPaymentsSum, Me.txtAdditionsSum})
        Me.GroupFooter1.Height = 0.2291667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtPaymentsSum
        '
        Me.txtPaymentsSum.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtPaymentsSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtPaymentsSum.CanGrow = False
        Me.txtPaymentsSum.Height = 0.188!
        Me.txtPaymentsSum.Left = 5.165!
        Me.txtPaymentsSum.Name = "txtPaymentsSum"
        Me.txtPaymentsSum.OutputFormat = resources.GetString("txtPaymentsSum.OutputFormat")
        Me.txtPaymentsSum.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtPaymentsSum.SummaryGroup = "GroupHeader1"
        Me.txtPaymentsSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPaymentsSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPaymentsSum.Text = "Payments Sum"
        Me.txtPaymentsSum.Top = 0.028!
        Me.txtPaymentsSum.Width = 1.125!
        '
        'txtAdditionsSum
        '
        Me.txtAdditionsSum.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.txtAdditionsSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAdditionsSum.CanGrow = False
        Me.txtAdditionsSum.Height = 0.188!
        Me.txtAdditionsSum.Left = 4.0!
        Me.txtAdditionsSum.Name = "txtAdditionsSum"
        Me.txtAdditionsSum.OutputFormat = resources.GetString("txtAdditionsSum.OutputFormat")
        Me.txtAdditionsSum.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtAdditionsSum.SummaryGroup = "GroupHeader1"
        Me.txtAdditionsSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtAdditionsSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtAdditionsSum.Text = "Additions Sum"
        Me.txtAdditionsSum.Top = 0.028!
        Me.txtAdditionsSum.Width = 1.125!
        '
        'rptLoanDetailReport
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.49!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLoanDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuditNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdditions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentsSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdditionsSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
     
    ''' <summary>
    ''' Start of the reported period. ReportHeader_Format and GroupHeader_BeforePrint read it, so it
    ''' must be set before the run. If it is never set, it stays at the default Date value.
    ''' </summary>
    Public Property FromDate() As Date
        Get
            FromDate = mdteFromDate
        End Get
        Set(value As Date)
            mdteFromDate = value
        End Set
    End Property
    ''' <summary>
    ''' End of the reported period, read by the same handlers as FromDate and set under the same
    ''' rule.
    ''' </summary>
    Public Property ToDate() As Date
        Get
            ToDate = mdteToDate
        End Get
        Set(value As Date)
            mdteToDate = value
        End Set
    End Property

    Private Sub Report_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        ' Resets the running balance for each run. The last account is not reset.
        mdecEndBalance = 0
        ' Labels are filled before the fields are bound, but the two steps touch different
        ' controls, so their order does not matter.
        SetGuiStrings()
        ' Binds the data columns and creates mtxtOpening and mtxtTransactionId, which
        ' Detail_Format and Detail_BeforePrint dereference on every row.
        SetDataFields()
    End Sub

    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        'Reason: Set Balance
        If txtAuditNumber.Text = "#0" Then
            txtAuditNumber.Text = ""
        End If
        ' The group header box holds the current group's account number while that group's detail
        ' rows format, so its text identifies the account of this row.
        Dim strAccount As String = txtAccountNumber.Text

        ' The account box is bound to the group field, so a change in its text marks the first row
        ' of a new account and the balance starts again from zero.
        If mstrLastAccount <> strAccount Then
            mdecEndBalance = 0
        End If

        ' Running balance is the previous balance plus the row's opening, additions and payments:
        ' 0 + 100 + 50 - 30 = 120. mtxtOpening is created in SetDataFields, so this needs
        ' ReportStart to have run first.
        mdecEndBalance += mtxtOpening.AsDecimal
        mdecEndBalance += txtAdditions.AsDecimal
        mdecEndBalance -= txtPayments.AsDecimal
        ' txtEndBal is not bound to a column; its value comes only from this running total.
        txtEndBal.Value = mdecEndBalance
        ' Stored after the balance update so the next row compares against this row's account.
        mstrLastAccount = strAccount

    End Sub

    Private Sub GroupFooter1_Format(sender As Object, e As System.EventArgs) Handles GroupFooter1.Format
        'To remove the lines "summary"(which are shown duo to the border on the group footer section) when
        'there are no values to summarize for any specific group 
        If txtAdditionsSum.Text = String.Empty Then
            txtAdditionsSum.Visible = False
        Else
            txtAdditionsSum.Visible = True
        End If
        ' The payments subtotal follows the same empty-text rule as the additions subtotal above.
        If txtPaymentsSum.Text = String.Empty Then
            txtPaymentsSum.Visible = False
        Else
            txtPaymentsSum.Visible = True
        End If

    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As System.EventArgs) Handles Detail.BeforePrint
        ' With an audit number, each row's cells drill down to that transaction. Otherwise every
        ' link is cleared, so links from an earlier row are not carried over to this one.
        Dim nullableAudit As Integer? = txtAuditNumber.AsInteger()

        If nullableAudit IsNot Nothing Then
            ' The audit box opens the transaction for editing by its transaction id. The other
            ' cells open the transaction detail by audit number; for example, audit 57 becomes the
            ' link argument "57".
            txtAuditNumber.SetDrillDown(genmDrilldownReportType.TransEdit, True, mtxtTransactionId.AsString())
            txtDate.SetDrillDown(genmDrilldownReportType.TransDetail, CStr(nullableAudit.Value))
            txtLoanDescription.SetDrillDown(genmDrilldownReportType.TransDetail, CStr(nullableAudit.Value))
            txtAdditions.SetDrillDown(genmDrilldownReportType.TransDetail, CStr(nullableAudit.Value))
            txtPayments.SetDrillDown(genmDrilldownReportType.TransDetail, CStr(nullableAudit.Value))
            txtEndBal.SetDrillDown(genmDrilldownReportType.TransDetail, CStr(nullableAudit.Value))
        Else
            txtAuditNumber.HyperLink = String.Empty
            txtDate.HyperLink = String.Empty
            txtLoanDescription.HyperLink = String.Empty
            txtAdditions.HyperLink = String.Empty
            txtPayments.HyperLink = String.Empty
            txtEndBal.HyperLink = String.Empty
        End If
    End Sub

    Private Sub GroupHeader_BeforePrint(sender As Object, e As System.EventArgs) Handles GroupHeader1.BeforePrint
        ' Account links are built only when drill-downs are enabled. Otherwise both links are
        ' cleared, so a link from an earlier group does not remain.
        If utlReport.ShowDrillDowns Then
            ' Dates use the current culture's default ToString format, so the link text depends on
            ' the culture the report runs under.
            Dim strDD As String = String.Format("{0};{1};{2};{3}", 3, txtAccountNumber.Text, mdteFromDate.ToString, mdteToDate.ToString)
            ' Both header boxes share one link. For example, "3;1200-00;" is followed by the two
            ' dates as ToString renders them.
            txtAccountNumber.HyperLink = strDD
            txtAccountDescription.HyperLink = strDD
        Else
            txtAccountNumber.HyperLink = String.Empty
            txtAccountDescription.HyperLink = String.Empty
        End If
    End Sub

#Region " SetReportParameters "
    ''' <summary>
    ''' English keeps the designer labels. Other languages replace only these labels, and the
    ''' Additions label always comes from the message table.
    ''' </summary>
    Private Sub SetGuiStrings()
        lblAdditions.Text = utlMsg.GetString(-1056965098, "", "", "")
        If Not prxLanguage.IsEnglish() Then
            lblDescription.Text = "Description"
            lblPayments.Text = "Paiements"
            lblBalance.Text = "Solde"
            lblDate.Text = "Date"
        End If
    End Sub
#End Region

#Region " SetDataFields "
    ''' <summary>
    ''' Called once per run from ReportStart. It binds each box to a clsLinqLoan column and adds the
    ''' hidden fields to Detail.
    ''' </summary>
    Private Sub SetDataFields()
        ' The group breaks on the account number, so rows must arrive ordered by account for
        ' subtotals and balances to stay per account.
        utlReport.SetGroupHeader(GroupHeader1, clsLinqLoan.enmCols.AccountNumberString)

        ' The account number box is bound to the same column as the group break, which
        ' Detail_Format relies on to detect an account change.
        utlReport.SetField(txtAccountNumber, clsLinqLoan.enmCols.AccountNumberString, "")
        utlReport.SetField(txtAccountDescription, clsLinqLoan.enmCols.AccountDescription, "")
        utlReport.SetFieldAuditNumber(txtAuditNumber, clsLinqLoan.enmCols.AuditNumber)
        utlReport.SetFieldDate(txtDate, clsLinqLoan.enmCols.Date)
        utlReport.SetField(txtLoanDescription, clsLinqLoan.enmCols.Description, "")

        ' The detail amounts and the group subtotals below use the same columns and currency
        ' options, so each subtotal adds exactly the values printed in that account's rows. The
        ' designer already sets the sums as subtotals over GroupHeader1.
        utlReport.SetFieldCurrency(txtAdditions, clsLinqLoan.enmCols.Additions, False, True)
        utlReport.SetFieldCurrency(txtPayments, clsLinqLoan.enmCols.Payments, False, True)

        utlReport.SetFieldCurrency(txtAdditionsSum, clsLinqLoan.enmCols.Additions, False, True)
        utlReport.SetFieldCurrency(txtPaymentsSum, clsLinqLoan.enmCols.Payments, False, True)
        ' Hidden detail fields carry the opening balance and transaction id for the balance and
        ' the edit link; they are Nothing until this runs.
        mtxtOpening = utlReport.CreateHiddenField(Me.Detail, clsLinqLoan.enmCols.OpeningBalance, "")

        ' Without this field, Detail_BeforePrint would have no transaction id for the edit link.
        mtxtTransactionId = utlReport.CreateHiddenField(Me.Detail, clsLinqLoan.enmCols.TransactionID, "")

    End Sub
#End Region

#Region " IAEActiveReport "
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares its sections, controls and data source
        ' with this instance.
        Return DirectCast(MemberwiseClone(), rptLoanDetailReport)
    End Function
    ''' <summary>
    ''' Returns the base report's document, which holds the rendered pages once the report has run.
    ''' </summary>
    Public ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return Me.Document
        End Get
    End Property
    ''' <summary>
    ''' Runs the report, which raises ReportStart, and therefore the binding in SetDataFields,
    ''' before any row is formatted.
    ''' </summary>
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        Me.Run()
    End Sub
    ''' <summary>
    ''' Reports the base report's run state, so callers can tell whether a run has started or
    ''' finished.
    ''' </summary>
    Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property
    ''' <summary>
    ''' Rows are grouped by account number, so the data set here should arrive sorted by account for
    ''' the subtotals and balances to stay per account.
    ''' </summary>
    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            DataSource = value
        End Set
    End Property
#End Region

    Private Sub ReportHeader_Format(sender As Object, e As System.EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built on each format of the report header, carrying the report
        ' name and date range.
        Dim cmn As New rptCommonHeaderSubReport
        ' The title comes from the message table. The subreport is given this report's print width
        ' so the header spans the same width as the body.
        cmn.ReportName = utlMsg.GetString(-1747406185, "", "", "")
        cmn.PrintWidth = Me.PrintWidth
        ' The header subreport's data is a one-item array holding the date range text built from
        ' FromDate and ToDate.
        cmn.agxDataSource = New clsLinqStringList() {New clsLinqStringList(utlReport.DateRange(mdteFromDate, mdteToDate))}
        subHeader.Report = cmn
    End Sub

    ''' <summary>
    ''' A second ReportStart handler for the shared footer; it only needs PrintWidth, which the
    ''' designer sets.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub
End Class
