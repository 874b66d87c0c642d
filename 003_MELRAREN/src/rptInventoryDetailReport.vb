Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Class rptInventoryDetailReport
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' The sections are declared WithEvents so the Format and BeforePrint handlers below can attach
    ''' to them, and InitializeComponent adds them to Sections in print order.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblEntryDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQuantityChange As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmountChange As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lneQuantityEnd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAmountEnd As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAccountDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEndBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEndQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtChgBal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtChgQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTransDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAuditNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblReportTotals As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtQuantityChangeSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAmountChangeSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The subreport starts with no report and is filled with a fresh header report each time
    ''' ReportHeader formats.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    ''' <summary>
    ''' Its displayed text, after GroupHeader1_Format rewrites it, is the account key that
    ''' Detail_Format compares between rows.
    ''' </summary>
    Private WithEvents txtAccountNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The running end quantity and end amount carry from one detail row to the next, so each row's
    ''' end value depends on every earlier row of the same account.
    ''' </summary>
    Private mdecEndQuantity As Decimal? = 0
    Private mdecEndAmount As Decimal? = 0
    ''' <summary>
    ''' Starts empty, so on the first row the running totals are set to zero, which they already
    ''' are.
    ''' </summary>
    Private mstrLastAccount As String = ""
    ''' <summary>
    ''' If FromDate and ToDate are never set, both keep Date's default value and that range is what
    ''' the header receives.
    ''' </summary>
    Private mdteFromDate As Date
    Private mdteToDate As Date
    ''' <summary>
    ''' The hidden transaction id field is created in SetDataFields and read in Detail_BeforePrint.
    ''' It stays Nothing until ReportStart has run.
    ''' </summary>
    Private mtxtTransactionId As TextBox

    ''' <summary>
    ''' Only the layout is built here. The data bindings and translated headings are applied later,
    ''' when the report starts.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInventoryDetailReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEndBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEndQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtChgBal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtChgQty = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTransDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAuditNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblEntryDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuantityChange = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountChange = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lneQuantityEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmountEnd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblAccountDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblReportTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtQuantityChangeSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmountChangeSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChgBal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChgQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuditNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEntryDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantityChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lneQuantityEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityChangeSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmountChangeSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanShrink = True
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtEndBal, Me.txtEndQty, Me.txtChgBal, Me.txtChgQty, Me.txtTransDate, Me.txtAuditNo})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 1.342!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.txtDescription.Text = "tmpInventory.Description"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 2.146!
        '
        'txtEndBal
        '
        Me.txtEndBal.Height = 0.2!
        Me.txtEndBal.Left = 6.575001!
        Me.txtEndBal.Name = "txtEndBal"
        Me.txtEndBal.OutputFormat = resources.GetString("txtEndBal.OutputFormat")
        Me.txtEndBal.Style = "text-align: right"
        Me.txtEndBal.Text = "EndBal"
        Me.txtEndBal.Top = 0.0!
        Me.txtEndBal.Width = 0.9249997!
        '
        'txtEndQty
        '
        Me.txtEndQty.Height = 0.2!
        Me.txtEndQty.Left = 5.55!
        Me.txtEndQty.Name = "txtEndQty"
        Me.txtEndQty.OutputFormat = resources.GetString("txtEndQty.OutputFormat")
        Me.txtEndQty.Style = "text-align: right"
        Me.txtEndQty.Text = "EndQty"
        Me.txtEndQty.Top = 0.0!
        Me.txtEndQty.Width = 1.0!
        '
        'txtChgBal
        '
        Me.txtChgBal.Height = 0.2!
        Me.txtChgBal.Left = 4.488001!
        Me.txtChgBal.Name = "txtChgBal"
        Me.txtChgBal.OutputFormat = resources.GetString("txtChgBal.OutputFormat")
        Me.txtChgBal.Style = "text-align: right"
        Me.txtChgBal.Text = "ChgBal"
        Me.txtChgBal.Top = 0.0!
        Me.txtChgBal.Width = 1.042!
        '
        'txtChgQty
        '
        Me.txtChgQty.Height = 0.2!
        Me.txtChgQty.Left = 3.5!
        Me.txtChgQty.Name = "txtChgQty"
        Me.txtChgQty.OutputFormat = resources.GetString("txtChgQty.OutputFormat")
        Me.txtChgQty.Style = "text-align: right"
        Me.txtChgQty.Text = "ChgQty"
        Me.txtChgQty.Top = 0.0!
        Me.txtChgQty.Width = 0.9679997!
        '
        'txtTransDate
        '
        Me.txtTransDate.Height = 0.2!
        Me.txtTransDate.Left = 0.491!
        Me.txtTransDate.Name = "txtTransDate"
        Me.txtTransDate.OutputFormat = resources.GetString("txtTransDate.OutputFormat")
        Me.txtTransDate.Text = "TransDate"
        Me.txtTransDate.Top = 0.0!
        Me.txtTransDate.Width = 0.833!
        '
        'txtAuditNo
        '
        Me.txtAuditNo.Height = 0.2!
        Me.txtAuditNo.Left = 0.0!
        Me.txtAuditNo.Name = "txtAuditNo"
        Me.txtAuditNo.ShrinkToFit = True
        Me.txtAuditNo.Style = "color: Blue; font-size: 10pt; text-decoration: underline; ddo-char-set: 1; ddo-sh" &
    "rink-to-fit: true"
        Me.txtAuditNo.Text = "Audit"
        Me.txtAuditNo.Top = 0.0!
        Me.txtAuditNo.Width = 0.471!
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
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 7.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblEntryDate, Me.lblDescription, Me.lblQuantityChange, Me.lblAmountChange, Me.lneQuantityEnd, Me.lblAmountEnd, Me.Line1, Me.Label1})
        Me.PageHeader.Height = 0.53125!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblEntryDate
        '
        Me.lblEntryDate.Height = 0.375!
        Me.lblEntryDate.HyperLink = Nothing
        Me.lblEntryDate.Left = 0.4375!
        Me.lblEntryDate.Name = "lblEntryDate"
        Me.lblEntryDate.Style = "font-weight: bold; vertical-align: bottom"
        Me.lblEntryDate.Text = "Date"
        Me.lblEntryDate.Top = 0.0!
        Me.lblEntryDate.Width = 0.648!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.375!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 1.312!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-weight: bold; vertical-align: bottom"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 1.5705!
        '
        'lblQuantityChange
        '
        Me.lblQuantityChange.Height = 0.375!
        Me.lblQuantityChange.HyperLink = Nothing
        Me.lblQuantityChange.Left = 3.385!
        Me.lblQuantityChange.Name = "lblQuantityChange"
        Me.lblQuantityChange.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblQuantityChange.Text = "Change in Quantity"
        Me.lblQuantityChange.Top = 0.0!
        Me.lblQuantityChange.Width = 1.0625!
        '
        'lblAmountChange
        '
        Me.lblAmountChange.Height = 0.375!
        Me.lblAmountChange.HyperLink = Nothing
        Me.lblAmountChange.Left = 4.468!
        Me.lblAmountChange.Name = "lblAmountChange"
        Me.lblAmountChange.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblAmountChange.Text = "Change In Amount"
        Me.lblAmountChange.Top = 0.0!
        Me.lblAmountChange.Width = 1.062!
        '
        'lneQuantityEnd
        '
        Me.lneQuantityEnd.Height = 0.375!
        Me.lneQuantityEnd.HyperLink = Nothing
        Me.lneQuantityEnd.Left = 5.55!
        Me.lneQuantityEnd.Name = "lneQuantityEnd"
        Me.lneQuantityEnd.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lneQuantityEnd.Text = "End Quantity"
        Me.lneQuantityEnd.Top = 0.0!
        Me.lneQuantityEnd.Width = 0.9999995!
        '
        'lblAmountEnd
        '
        Me.lblAmountEnd.Height = 0.375!
        Me.lblAmountEnd.HyperLink = Nothing
        Me.lblAmountEnd.Left = 6.575!
        Me.lblAmountEnd.Name = "lblAmountEnd"
        Me.lblAmountEnd.Style = "font-weight: bold; text-align: right; vertical-align: bottom"
        Me.lblAmountEnd.Text = "End Amount"
        Me.lblAmountEnd.Top = 0.0!
        Me.lblAmountEnd.Width = 0.9250002!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.3937007!
        Me.Line1.Width = 7.480313!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.480313!
        Me.Line1.Y1 = 0.3937007!
        Me.Line1.Y2 = 0.3937007!
        '
        'Label1
        '
        Me.Label1.Height = 0.309375!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.015625!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 10pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 1"
        Me.Label1.Text = "#"
        Me.Label1.Top = 0.0625!
        Me.Label1.Width = 0.125!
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
        Me.ReportInfo1.Left = 1.224!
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
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountDescription, Me.txtAccountNumber})
        Me.GroupHeader1.DataField = "tmpInventory.AcctNo"
        Me.GroupHeader1.Height = 0.2076389!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblAccountDescription
        '
        Me.lblAccountDescription.Height = 0.2!
        Me.lblAccountDescription.Left = 0.7710003!
        Me.lblAccountDescription.Name = "lblAccountDescription"
        Me.lblAccountDescription.Style = "font-weight: bold"
        Me.lblAccountDescription.Text = "Account Description"
        Me.lblAccountDescription.Top = 0.0!
        Me.lblAccountDescription.Width = 3.667!
        '
        'txtAccountNumber
        '
        Me.txtAccountNumber.Height = 0.2!
        Me.txtAccountNumber.Left = 0.0!
        Me.txtAccountNumber.Name = "txtAccountNumber"
        Me.txtAccountNumber.OutputFormat = resources.GetString("txtAccountNumber.OutputFormat")
        Me.txtAccountNumber.Style = "font-size: 9.75pt; font-weight: bold"
        Me.txtAccountNumber.Text = "1200-01"
        Me.txtAccountNumber.Top = 0.0!
        Me.txtAccountNumber.Width = 0.833!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line2, Me.lblReportTotals, Me.txtQuantityChangeSum, Me.txtAmountChangeSum})
        Me.GroupFooter1.Height = 0.4583333!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.046875!
        Me.Line2.Width = 7.4375!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.4375!
        Me.Line2.Y1 = 0.046875!
        Me.Line2.Y2 = 0.046875!
        '
        'lblReportTotals
        '
        Me.lblReportTotals.Height = 0.2!
        Me.lblReportTotals.HyperLink = Nothing
        Me.lblReportTotals.Left = 0.0!
        Me.lblReportTotals.Name = "lblReportTotals"
        Me.lblReportTotals.Style = "font-weight: bold"
        Me.lblReportTotals.Text = "Total"
        Me.lblReportTotals.Top = 0.09232958!
        Me.lblReportTotals.Width = 1.6875!
        '
        'txtQuantityChangeSum
        '
        Me.txtQuantityChangeSum.Height = 0.2!
        Me.txtQuantityChangeSum.Left = 3.468!
        Me.txtQuantityChangeSum.Name = "txtQuantityChangeSum"
        Me.txtQuantityChangeSum.OutputFormat = resources.GetString("txtQuantityChangeSum.OutputFormat")
        Me.txtQuantityChangeSum.Style = "font-weight: bold; text-align: right"
        Me.txtQuantityChangeSum.SummaryGroup = "GroupHeader1"
        Me.txtQuantityChangeSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtQuantityChangeSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtQuantityChangeSum.Text = "txtQuantityChangeSum"
        Me.txtQuantityChangeSum.Top = 0.09200001!
        Me.txtQuantityChangeSum.Width = 1.0!
        '
        'txtAmountChangeSum
        '
        Me.txtAmountChangeSum.Height = 0.2!
        Me.txtAmountChangeSum.Left = 4.488!
        Me.txtAmountChangeSum.Name = "txtAmountChangeSum"
        Me.txtAmountChangeSum.OutputFormat = resources.GetString("txtAmountChangeSum.OutputFormat")
        Me.txtAmountChangeSum.Style = "font-weight: bold; text-align: right"
        Me.txtAmountChangeSum.SummaryGroup = "GroupHeader1"
        Me.txtAmountChangeSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtAmountChangeSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtAmountChangeSum.Text = "txtAmountChangeSum"
        Me.txtAmountChangeSum.Top = 0.09200001!
        Me.txtAmountChangeSum.Width = 1.042!
        '
        'rptInventoryDetailReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.4881944!
        Me.PageSettings.Margins.Left = 0.4881944!
        Me.PageSettings.Margins.Right = 0.4881944!
        Me.PageSettings.Margins.Top = 0.4881944!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading" &
            "1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold;" &
            " font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChgBal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChgQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuditNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEntryDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantityChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lneQuantityEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityChangeSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmountChangeSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' The date range is used only for the header subtitle. Rows are not filtered by it here.
    ''' </summary>
    Public Property FromDate() As Date
        Get
            Return mdteFromDate
        End Get
        Set(ByVal value As Date)
            mdteFromDate = value
        End Set
    End Property

    Public Property ToDate() As Date
        Get
            Return mdteToDate
        End Get
        Set(ByVal value As Date)
            mdteToDate = value
        End Set
    End Property
#End Region

#Region " Report Events "

    ''' <summary>
    ''' Fields are bound before any data is read. Totals are reset so that a second run starts from
    ''' zero.
    ''' </summary>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' The headings are set before the fields are bound, and both happen before the first
        ' section formats.
        SetGuiStrings()
        SetDataFields()
        mdecEndQuantity = 0
        mdecEndAmount = 0
    End Sub

    ''' <summary>
    ''' Runs once per data row after the bound values are loaded. It fills the two end columns from
    ''' the running totals, because those columns have no data field of their own.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim strAccount As String

        '   See if the audit number is "zero"
        If txtAuditNo.Text = "#0" Then
            ' A zero audit number is shown as a blank cell. Detail_BeforePrint later reads this
            ' same text to decide whether to add links.
            txtAuditNo.Text = ""
        End If

        '   Get account #
        strAccount = txtAccountNumber.Text

        ' The running end values restart at zero whenever the account text changes, so each
        ' account's balance counts only its own rows. The starting value is zero, not an opening
        ' balance from before the range.
        If mstrLastAccount <> strAccount Then
            mdecEndQuantity = 0
            mdecEndAmount = 0
        End If

        ' End values add up the change columns in row order. For example, changes of 5, -2 and 4
        ' give end quantities of 5, 3 and 7. Rows must therefore arrive in date order within each
        ' account.
        mdecEndQuantity += txtChgQty.AsDecimal()
        ' Each row adds its own change to the total. For example, with an end amount of 100.00 and
        ' a change of -25.50, the row shows 74.50.
        mdecEndAmount += txtChgBal.AsDecimal()

        '   Insert End Quantity and End Amount
        txtEndQty.Value = mdecEndQuantity
        ' The totals are assigned to Value rather than Text, so the designer OutputFormat on the
        ' end columns formats them like the change columns.
        txtEndBal.Value = mdecEndAmount

        ' The account is saved only after the totals are updated, so the next row compares against
        ' the account of this row.
        mstrLastAccount = strAccount

    End Sub

#End Region

    ''' <summary>
    ''' Runs after Detail_Format for the same row. With an audit number of 1234, for example, the
    ''' date, description, change and end cells all link to transaction detail "1234".
    ''' </summary>
    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
        Dim intAuditNumber As Integer?

        intAuditNumber = txtAuditNo.AsInteger()
        If intAuditNumber.HasValue = True Then
            ' The audit cell links to the transaction editor using the hidden transaction id. The
            ' other cells link to the transaction detail by audit number. mtxtTransactionId is set
            ' only in SetDataFields, so ReportStart must run before any detail prints.
            txtAuditNo.SetDrillDown(glbConstants.genmDrilldownReportType.TransEdit, True, mtxtTransactionId.AsString)
            txtTransDate.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, intAuditNumber.Value.ToString)
            txtDescription.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, intAuditNumber.Value.ToString)
            txtChgQty.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, intAuditNumber.Value.ToString)
            txtChgBal.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, intAuditNumber.Value.ToString)
            txtEndQty.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, intAuditNumber.Value.ToString)
            txtEndBal.SetDrillDown(glbConstants.genmDrilldownReportType.TransDetail, intAuditNumber.Value.ToString)
        End If
    End Sub

#Region " Methods "


    ''' <summary>
    ''' The heading text comes from the message table by numeric id. The empty arguments are passed
    ''' in the format the table lookup takes.
    ''' </summary>
    Private Sub SetGuiStrings()

        '   Init the heading labels
        lblQuantityChange.Text = utlMsg.GetString(-1620387176, "", "", "")
        lblAmountChange.Text = utlMsg.GetString(1259624555, "", "", "")
        lblAmountEnd.Text = utlMsg.GetString(-161302251, "", "", "")
        lneQuantityEnd.Text = utlMsg.GetString(-354329214, "", "", "")

        ' For languages other than English, these three labels are set to fixed English text. The
        ' other headings come from the message table.
        If prxLanguage.IsEnglish() = False Then

            lblReportTotals.Text = "Total"
            lblDescription.Text = "Description"
            lblEntryDate.Text = "Date"

        End If

    End Sub

    ''' <summary>
    ''' Every control in the group header, the detail and the group footer gets its data column
    ''' here. Only the end columns are left unbound, because Detail_Format computes them.
    ''' </summary>
    Private Sub SetDataFields()
        ' A group breaks each time the account number changes. Data must be sorted by account, or
        ' one account splits into several groups and its running totals restart.
        utlReport.SetGroupHeader(GroupHeader1, clsLinqInventory.enmCols.AccountNumber)

        ' The empty last argument is passed the same way for every plain text field.
        utlReport.SetField(txtAccountNumber, clsLinqInventory.enmCols.AccountNumber, "")
        utlReport.SetField(lblAccountDescription, clsLinqInventory.enmCols.AccountDescription, "")

        ' The audit number has its own binding helper. Its output is the text that Detail_Format
        ' checks against "#0".
        utlReport.SetFieldAuditNumber(txtAuditNo, clsLinqInventory.enmCols.AuditNumber)
        utlReport.SetFieldDate(txtTransDate, clsLinqInventory.enmCols.TransactionDate)
        utlReport.SetField(txtDescription, clsLinqInventory.enmCols.Description, "")
        utlReport.SetFieldQuantity(txtChgQty, clsLinqInventory.enmCols.ChgQty, False)
        ' The same currency arguments are used for the subtotal below, so a detail row and its
        ' group total are formatted alike.
        utlReport.SetFieldCurrency(txtChgBal, clsLinqInventory.enmCols.ChgBal, True, True)

        ' These subtotals use the same columns as the detail rows and reset for each account
        ' group.
        utlReport.SetFieldQuantity(txtQuantityChangeSum, clsLinqInventory.enmCols.ChgQty, False)
        utlReport.SetFieldCurrency(txtAmountChangeSum, clsLinqInventory.enmCols.ChgBal, True, True)

        '   Must chase down masterid for multi transactions
        mtxtTransactionId = utlReport.CreateHiddenField(Detail, clsLinqInventory.enmCols.TransactionID, "")
    End Sub

#End Region

    ''' <summary>
    ''' MemberwiseClone is shallow, so the clone shares its sections, controls and running totals
    ''' with this instance.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        Return DirectCast(Me.MemberwiseClone(), rptInventoryDetailReport)
    End Function

    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            ' The document is created by the base class when Run is called. Callers read pages
            ' from it afterwards.
            Return MyBase.Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Run raises ReportStart, which binds the fields and resets the totals. agxDataSource must
        ' therefore be set before this call.
        Me.Run()
    End Sub

    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return Me.State
        End Get
    End Property

    Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
        Get
            Return Me.DataSource
        End Get
        Set(value As Object)
            ' The value is passed to the base DataSource unchanged. Its columns must match the
            ' clsLinqInventory columns bound in SetDataFields.
            Me.DataSource = value
        End Set
    End Property

    ''' <summary>
    ''' Group headers format before their details, so Detail_Format compares this formatted account
    ''' string, not the raw field.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As EventArgs) Handles GroupHeader1.Format
        txtAccountNumber.Text = txtAccountNumber.AsAccountNumberString()
    End Sub

    ''' <summary>
    ''' A new header subreport is built each time this section formats. Its width matches this
    ''' report so the header spans the full page.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Dim mrptSub As New rptCommonHeaderSubReport()

        ' The header title is looked up in the message table, like the column headings.
        mrptSub.ReportName = utlMsg.GetString(-137673667, "", "", "")

        mrptSub.PrintWidth = Me.PrintWidth

        ' The header's data is a single-row array that holds the formatted date range, and it
        ' becomes the header subtitle.
        mrptSub.agxDataSource = {New clsLinqStringList(utlReport.DateRange(mdteFromDate, mdteToDate))}

        Me.subHeader.Report = mrptSub

    End Sub


    ''' <summary>
    ''' The footer layout depends on PrintWidth, so change PrintWidth before the report runs.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart
        ' The page footer controls are positioned for the current PrintWidth, which the designer
        ' sets to 7.5 inches, matching the header subreport width.
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)

    End Sub

End Class
