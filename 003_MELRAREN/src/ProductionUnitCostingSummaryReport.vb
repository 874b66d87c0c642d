Imports System.ComponentModel
Imports GrapeCity.ActiveReports.SectionReportModel
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports

''' <summary>
''' Lays out and fills a portrait report that lists a category label and up to five yearly balances
''' per detail row. A caller sets the write-only properties and then runs the report. ReportStart
''' binds the detail boxes to data columns, applies French captions when needed and recenters the
''' page. The header format handler writes the company name, accounting method, quantity title and
''' year headings. The detail format handler hides the same earlier-year columns that the headings
''' hide, so both depend on the shared year count, and the footer adds the print time when a
''' preference asks for it.
''' </summary>
Friend Class ProductionUnitCostingSummaryReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Copied into the header's accounting method line each time the report header formats.
    ''' </summary>
    Private msAccountingMethod As String
    Private mblnShowFiveYear As Boolean
    Private msQuantity As String
    Private msQuantityLabel As String
    ''' <summary>
    ''' Only the year part of this date is read, so the day and month never change the headings.
    ''' </summary>
    Private mdtmEndDate As Date
    ''' <summary>
    ''' Count of earlier years to show beside the end year; if it is never set it stays 0, so only
    ''' the end-year column prints.
    ''' </summary>
    Private mintYears As Integer

    Public Sub New()
        InitializeComponent()
    End Sub

    #Region "ActiveReports Designer generated code"
    ''' <summary>
    ''' WithEvents on these sections is what lets the Handles clauses below attach to their Format
    ''' events.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAccountingMethod As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantityTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' txtCurrentPage is a running page count, so it shows the current page number. txtTotalPages
    ''' shows the total.
    ''' </summary>
    Private txtCurrentPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPageOf As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The balance boxes and the year headings share left edges stepping about 1.05 in from 2.3 in,
    ''' so each balance prints under its year; moving one column means moving its partner too.
    ''' </summary>
    Private WithEvents txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDetailLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtBalanceMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalanceMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalanceMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalanceMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblCategory As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblPrintDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductionUnitCostingSummaryReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDetailLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBalanceMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAccountingMethod = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantityTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCurrentPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPageOf = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDetailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountingMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBalance, Me.txtDetailLabel, Me.txtBalanceMinus1, Me.txtBalanceMinus2, Me.txtBalanceMinus3, Me.txtBalanceMinus4})
        Me.Detail.Height = 0.2291667!
        Me.Detail.Name = "Detail"
        '
        'txtBalance
        '
        Me.txtBalance.CanGrow = False
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 6.491667!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.OutputFormat = resources.GetString("txtBalance.OutputFormat")
        Me.txtBalance.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalance.Text = Nothing
        Me.txtBalance.Top = 0.0!
        Me.txtBalance.Width = 1.0!
        '
        'txtDetailLabel
        '
        Me.txtDetailLabel.Height = 0.2!
        Me.txtDetailLabel.HyperLink = Nothing
        Me.txtDetailLabel.Left = 0.0!
        Me.txtDetailLabel.Name = "txtDetailLabel"
        Me.txtDetailLabel.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; vertical-align: middle" &
    "; ddo-char-set: 0"
        Me.txtDetailLabel.Text = "Income per "
        Me.txtDetailLabel.Top = 0.0!
        Me.txtDetailLabel.Width = 2.25!
        '
        'txtBalanceMinus1
        '
        Me.txtBalanceMinus1.CanGrow = False
        Me.txtBalanceMinus1.Height = 0.2!
        Me.txtBalanceMinus1.Left = 5.45!
        Me.txtBalanceMinus1.Name = "txtBalanceMinus1"
        Me.txtBalanceMinus1.OutputFormat = resources.GetString("txtBalanceMinus1.OutputFormat")
        Me.txtBalanceMinus1.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus1.Text = Nothing
        Me.txtBalanceMinus1.Top = 0.0!
        Me.txtBalanceMinus1.Width = 1.0!
        '
        'txtBalanceMinus2
        '
        Me.txtBalanceMinus2.CanGrow = False
        Me.txtBalanceMinus2.Height = 0.2!
        Me.txtBalanceMinus2.Left = 4.4!
        Me.txtBalanceMinus2.Name = "txtBalanceMinus2"
        Me.txtBalanceMinus2.OutputFormat = resources.GetString("txtBalanceMinus2.OutputFormat")
        Me.txtBalanceMinus2.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus2.Text = Nothing
        Me.txtBalanceMinus2.Top = 0.0!
        Me.txtBalanceMinus2.Width = 1.0!
        '
        'txtBalanceMinus3
        '
        Me.txtBalanceMinus3.CanGrow = False
        Me.txtBalanceMinus3.Height = 0.2!
        Me.txtBalanceMinus3.Left = 3.35!
        Me.txtBalanceMinus3.Name = "txtBalanceMinus3"
        Me.txtBalanceMinus3.OutputFormat = resources.GetString("txtBalanceMinus3.OutputFormat")
        Me.txtBalanceMinus3.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus3.Text = Nothing
        Me.txtBalanceMinus3.Top = 0.0!
        Me.txtBalanceMinus3.Width = 1.0!
        '
        'txtBalanceMinus4
        '
        Me.txtBalanceMinus4.CanGrow = False
        Me.txtBalanceMinus4.Height = 0.2!
        Me.txtBalanceMinus4.Left = 2.3!
        Me.txtBalanceMinus4.Name = "txtBalanceMinus4"
        Me.txtBalanceMinus4.OutputFormat = resources.GetString("txtBalanceMinus4.OutputFormat")
        Me.txtBalanceMinus4.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus4.Text = Nothing
        Me.txtBalanceMinus4.Top = 0.0!
        Me.txtBalanceMinus4.Width = 1.0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.lblTitle, Me.txtAccountingMethod, Me.txtQuantityTitle, Me.txtYear, Me.txtYearMinus1, Me.txtYearMinus2, Me.txtYearMinus3, Me.txtYearMinus4, Me.lblCategory, Me.Line1})
        Me.PageHeader.Height = 1.739583!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtName
        '
        Me.txtName.CanGrow = False
        Me.txtName.Height = 0.2356463!
        Me.txtName.Left = 0.0!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; ddo-c" &
    "har-set: 0"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 0.01041667!
        Me.txtName.Width = 7.478472!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-family: Arial; font-size: 18pt; font-weight: bold; text-align: center; ddo-c" &
    "har-set: 0"
        Me.lblTitle.Text = "Production Unit Costing Summary"
        Me.lblTitle.Top = 0.2583334!
        Me.lblTitle.Width = 7.5!
        '
        'txtAccountingMethod
        '
        Me.txtAccountingMethod.CanGrow = False
        Me.txtAccountingMethod.Height = 0.211!
        Me.txtAccountingMethod.Left = 0.0!
        Me.txtAccountingMethod.Name = "txtAccountingMethod"
        Me.txtAccountingMethod.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; ver" &
    "tical-align: middle; ddo-char-set: 0"
        Me.txtAccountingMethod.Text = "AccountingMethod"
        Me.txtAccountingMethod.Top = 0.6197917!
        Me.txtAccountingMethod.Width = 7.478!
        '
        'txtQuantityTitle
        '
        Me.txtQuantityTitle.CanGrow = False
        Me.txtQuantityTitle.Height = 0.211!
        Me.txtQuantityTitle.Left = 0.0!
        Me.txtQuantityTitle.Name = "txtQuantityTitle"
        Me.txtQuantityTitle.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; ver" &
    "tical-align: middle; ddo-char-set: 0"
        Me.txtQuantityTitle.Text = "QuantityLine"
        Me.txtQuantityTitle.Top = 0.8854167!
        Me.txtQuantityTitle.Width = 7.478!
        '
        'txtYear
        '
        Me.txtYear.CanGrow = False
        Me.txtYear.Height = 0.2!
        Me.txtYear.Left = 6.5!
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtYear.Text = Nothing
        Me.txtYear.Top = 1.441667!
        Me.txtYear.Width = 1.0!
        '
        'txtYearMinus1
        '
        Me.txtYearMinus1.CanGrow = False
        Me.txtYearMinus1.Height = 0.2!
        Me.txtYearMinus1.Left = 5.449999!
        Me.txtYearMinus1.Name = "txtYearMinus1"
        Me.txtYearMinus1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus1.Text = Nothing
        Me.txtYearMinus1.Top = 1.441667!
        Me.txtYearMinus1.Width = 1.0!
        '
        'txtYearMinus2
        '
        Me.txtYearMinus2.CanGrow = False
        Me.txtYearMinus2.Height = 0.2!
        Me.txtYearMinus2.Left = 4.4!
        Me.txtYearMinus2.Name = "txtYearMinus2"
        Me.txtYearMinus2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus2.Text = Nothing
        Me.txtYearMinus2.Top = 1.441667!
        Me.txtYearMinus2.Width = 1.0!
        '
        'txtYearMinus3
        '
        Me.txtYearMinus3.CanGrow = False
        Me.txtYearMinus3.Height = 0.2!
        Me.txtYearMinus3.Left = 3.35!
        Me.txtYearMinus3.Name = "txtYearMinus3"
        Me.txtYearMinus3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus3.Text = Nothing
        Me.txtYearMinus3.Top = 1.441667!
        Me.txtYearMinus3.Width = 1.0!
        '
        'txtYearMinus4
        '
        Me.txtYearMinus4.CanGrow = False
        Me.txtYearMinus4.Height = 0.2!
        Me.txtYearMinus4.Left = 2.3!
        Me.txtYearMinus4.Name = "txtYearMinus4"
        Me.txtYearMinus4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus4.Text = Nothing
        Me.txtYearMinus4.Top = 1.441667!
        Me.txtYearMinus4.Width = 1.0!
        '
        'lblCategory
        '
        Me.lblCategory.Height = 0.2!
        Me.lblCategory.HyperLink = Nothing
        Me.lblCategory.Left = 0.0!
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; vertical-align: middle" &
    "; ddo-char-set: 0"
        Me.lblCategory.Text = "Category"
        Me.lblCategory.Top = 1.425!
        Me.lblCategory.Width = 2.25!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.68125!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 1.68125!
        Me.Line1.Y2 = 1.68125!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPage, Me.txtCurrentPage, Me.lblPageOf, Me.txtTotalPages, Me.lblPrintDateTime})
        Me.PageFooter.Height = 0.3222222!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 6.3125!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = ""
        Me.lblPage.Text = "Page"
        Me.lblPage.Top = 0.0625!
        Me.lblPage.Width = 0.375!
        '
        'txtCurrentPage
        '
        Me.txtCurrentPage.Height = 0.2!
        Me.txtCurrentPage.Left = 6.71875!
        Me.txtCurrentPage.Name = "txtCurrentPage"
        Me.txtCurrentPage.Style = "text-align: center"
        Me.txtCurrentPage.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtCurrentPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtCurrentPage.Text = Nothing
        Me.txtCurrentPage.Top = 0.0625!
        Me.txtCurrentPage.Width = 0.25!
        '
        'lblPageOf
        '
        Me.lblPageOf.Height = 0.2!
        Me.lblPageOf.HyperLink = Nothing
        Me.lblPageOf.Left = 7.0!
        Me.lblPageOf.Name = "lblPageOf"
        Me.lblPageOf.Style = ""
        Me.lblPageOf.Text = "of"
        Me.lblPageOf.Top = 0.0625!
        Me.lblPageOf.Width = 0.1875!
        '
        'txtTotalPages
        '
        Me.txtTotalPages.Height = 0.2!
        Me.txtTotalPages.Left = 7.21875!
        Me.txtTotalPages.Name = "txtTotalPages"
        Me.txtTotalPages.Style = "text-align: center"
        Me.txtTotalPages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtTotalPages.Text = Nothing
        Me.txtTotalPages.Top = 0.0625!
        Me.txtTotalPages.Width = 0.2556195!
        '
        'lblPrintDateTime
        '
        Me.lblPrintDateTime.Height = 0.2!
        Me.lblPrintDateTime.HyperLink = Nothing
        Me.lblPrintDateTime.Left = 0.0!
        Me.lblPrintDateTime.Name = "lblPrintDateTime"
        Me.lblPrintDateTime.Style = ""
        Me.lblPrintDateTime.Text = ""
        Me.lblPrintDateTime.Top = 0.0625!
        Me.lblPrintDateTime.Width = 1.984375!
        '
        'ProductionUnitCostingSummaryReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.4!
        Me.PageSettings.Margins.Right = 0.4!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Norm" &
            "al"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" &
            " 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Norm" &
            "al"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDetailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountingMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region

    ''' <summary>
    ''' These properties are read only when the report runs, so set them before running it.
    ''' </summary>
    Public WriteOnly Property ShowFiveYear() As Boolean
        Set(value As Boolean)
            mblnShowFiveYear = value
        End Set
    End Property

    Public WriteOnly Property Quantity() As String
        Set(value As String)
            msQuantity = value
        End Set
    End Property

    Public WriteOnly Property QuantityLabel() As String
        Set(value As String)
            msQuantityLabel = value
        End Set
    End Property

    Public WriteOnly Property AccountingMethod() As String
        Set(value As String)
            msAccountingMethod = value
        End Set
    End Property

    Public WriteOnly Property EndDate() As Date
        Set(value As Date)
            mdtmEndDate = value
        End Set
    End Property

    Public WriteOnly Property Years As Integer
        Set(value As Integer)
            mintYears = value
        End Set
    End Property

    Private Sub ProductionUnitCostingSummaryReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' The fields are bound at ReportStart, before any detail row is formatted.
        SetDataFields()
        ' Of the three captions it sets, only the title and the page-of word differ from the
        ' English design text, because "Page" is spelled the same in both languages.
        FillFrenchCaptions()
        'center the report: divides whitespace on the left and right-hand side of the report between the margins equally
        Me.PageSettings.Margins.Left = (Me.Document.Printer.PaperWidth - Me.PrintWidth) / 2.0F
        ' With 8.5 in paper and the 7.5 in print width, each margin becomes 0.5 in.
        Me.PageSettings.Margins.Right = (Me.Document.Printer.PaperWidth - Me.PrintWidth) / 2.0F
    End Sub

    ''' <summary>
    ''' The report header has zero height. This handler sets page-header controls once, and they
    ''' keep those texts on every page.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        Me.txtName.Text = mgrGXBusinessInformation.Settings.CompanyName
        Me.txtAccountingMethod.Text = msAccountingMethod
        ' The quantity title is a message filled with the quantity and its label; the last
        ' argument is passed empty.
        Me.txtQuantityTitle.Text = utlMsg.GetString(249031908, msQuantity, msQuantityLabel, "")
        ' All earlier-year headings are hidden first, so a smaller Years leaves no heading from an
        ' earlier run.
        Me.txtYearMinus4.Visible = False
        Me.txtYearMinus3.Visible = False
        Me.txtYearMinus2.Visible = False
        Me.txtYearMinus1.Visible = False
        ' Years is the number of earlier years to show: 0 shows only the end year, 4 or more shows
        ' all four. For example, Years = 2 and end year Y give the headings Y-2, Y-1 and Y.
        Dim tintYear As Integer = CInt(mdtmEndDate.Year)
        ' A negative Years fails every test here, so it behaves like 0 and only the end year
        ' shows.
        If mintYears > 3 Then
            Me.txtYearMinus4.Text = CStr(tintYear - 4)
            Me.txtYearMinus4.Visible = True
        End If
        If mintYears > 2 Then
            Me.txtYearMinus3.Text = CStr(tintYear - 3)
            Me.txtYearMinus3.Visible = True
        End If
        If mintYears > 1 Then
            Me.txtYearMinus2.Text = CStr(tintYear - 2)
            Me.txtYearMinus2.Visible = True
        End If
        If mintYears > 0 Then
            Me.txtYearMinus1.Text = CStr(tintYear - 1)
            Me.txtYearMinus1.Visible = True
        End If
        ' The end-year heading is never hidden, so at least one column always has a heading
        ' whatever Years holds.
        Me.txtYear.Text = CStr(tintYear)
    End Sub

    ''' <summary>
    ''' This runs for every detail row and sets visibility again each time, so every row follows the
    ''' same year count as the headings.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' These thresholds must match the ones in ReportHeader_Format, or balances would print
        ' under hidden or missing year headings.
        Me.txtBalanceMinus4.Visible = (mintYears > 3)
        Me.txtBalanceMinus3.Visible = (mintYears > 2)
        Me.txtBalanceMinus2.Visible = (mintYears > 1)
        Me.txtBalanceMinus1.Visible = (mintYears > 0)
    End Sub

    Private Sub PageFooter_Format(sender As Object, e As System.EventArgs) Handles PageFooter.Format
        ' The preference is read on each page footer, so every page reflects its value at the
        ' moment that page is formatted.
        If mgrGXPreferences.Settings.ShowPrintDateOnReports Then
            ' "d" and "T" give the short date and the long time in the current culture.
            Me.lblPrintDateTime.Text = Format(Now, "d") & " " & Format(Now, "T")
        Else
            ' Clearing the text keeps an earlier print time from staying on the label when the
            ' preference is off.
            Me.lblPrintDateTime.Text = ""
        End If
    End Sub

    ''' <summary>
    ''' Called once from ReportStart, before any section formats, so the replaced captions appear on
    ''' every page.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        ' Any language other than English gets the French captions.
        If Not prxLanguage.IsEnglish Then
            lblTitle.Text = "Résumé du coût par unité de production"
            lblPage.Text = "Page"
            lblPageOf.Text = "de"
        End If
    End Sub

    ''' <summary>
    ''' The bound Category field replaces the design-time text of txtDetailLabel.
    ''' </summary>
    Private Sub SetDataFields()
        ' Each detail box is tied to one column of clsLinqBenchmarking_PUC.enmCols, and each box's
        ' year-offset suffix matches its column's suffix, so Minus1 data prints in the Minus1
        ' position.
        utlReport.SetField(Me.txtBalance, clsLinqBenchmarking_PUC.enmCols.Balance, "")
        utlReport.SetField(Me.txtDetailLabel, clsLinqBenchmarking_PUC.enmCols.Category, "")
        utlReport.SetField(Me.txtBalanceMinus1, clsLinqBenchmarking_PUC.enmCols.BalanceMinus1, "")
        utlReport.SetField(Me.txtBalanceMinus2, clsLinqBenchmarking_PUC.enmCols.BalanceMinus2, "")
        utlReport.SetField(Me.txtBalanceMinus3, clsLinqBenchmarking_PUC.enmCols.BalanceMinus3, "")
        utlReport.SetField(Me.txtBalanceMinus4, clsLinqBenchmarking_PUC.enmCols.BalanceMinus4, "")
    End Sub
End Class
