Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document

''' <summary>
''' Lays out a landscape report of one row per account, showing account number, description and up
''' to five yearly amount strings, grouped by the InOut field with a title block, year headings and
''' page numbering. Callers set DateString and Years before running. ReportStart rebinds the amount
''' columns and localizes labels, then each section's Format handler fills its controls as it
''' prints. Years (mintYears) is read by both PageHeader_Format and Detail_Format, which use the
''' same thresholds, so the headings and the amount columns appear or stay blank together. Detail
''' rows with ClassCode "P" print their account and description in bold.
''' </summary>
Friend Class Sales5YearReport
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Years starts at 0 until a caller sets it, so an unconfigured report shows only the current
    ''' year's column.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Sales5YearReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNoString = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtReportTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDateTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblYearMinus4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYearMinus3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYearMinus2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYearMinus1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAcctNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblPrintDateTime = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCurrentPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPageOf = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNoString, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDateTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYearMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYearMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYearMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYearMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtYearMinus4, Me.txtYearMinus3, Me.txtYearMinus2, Me.txtYearMinus1, Me.txtYear, Me.txtAcctNoString})
        Me.Detail.Height = 0.1763889!
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.DataField = "RptDescription"
        Me.txtDescription.Height = 0.171875!
        Me.txtDescription.Left = 0.75!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 8pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = "AccountDescription"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 3.5625!
        '
        'txtYearMinus4
        '
        Me.txtYearMinus4.DataField = "AmountStringMinus4"
        Me.txtYearMinus4.Height = 0.171875!
        Me.txtYearMinus4.Left = 4.375!
        Me.txtYearMinus4.Name = "txtYearMinus4"
        Me.txtYearMinus4.Style = "font-size: 8pt; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtYearMinus4.Text = Nothing
        Me.txtYearMinus4.Top = 0.0!
        Me.txtYearMinus4.Width = 0.8125!
        '
        'txtYearMinus3
        '
        Me.txtYearMinus3.DataField = "AmountStringMinus3"
        Me.txtYearMinus3.Height = 0.171875!
        Me.txtYearMinus3.Left = 5.3125!
        Me.txtYearMinus3.Name = "txtYearMinus3"
        Me.txtYearMinus3.Style = "font-size: 8pt; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtYearMinus3.Text = " "
        Me.txtYearMinus3.Top = 0.0!
        Me.txtYearMinus3.Width = 0.8125!
        '
        'txtYearMinus2
        '
        Me.txtYearMinus2.DataField = "AmountStringMinus2"
        Me.txtYearMinus2.Height = 0.171875!
        Me.txtYearMinus2.Left = 6.25!
        Me.txtYearMinus2.Name = "txtYearMinus2"
        Me.txtYearMinus2.Style = "font-size: 8pt; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtYearMinus2.Text = " "
        Me.txtYearMinus2.Top = 0.0!
        Me.txtYearMinus2.Width = 0.8125!
        '
        'txtYearMinus1
        '
        Me.txtYearMinus1.DataField = "AmountStringMinus1"
        Me.txtYearMinus1.Height = 0.171875!
        Me.txtYearMinus1.Left = 7.1875!
        Me.txtYearMinus1.Name = "txtYearMinus1"
        Me.txtYearMinus1.Style = "font-size: 8pt; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtYearMinus1.Text = " "
        Me.txtYearMinus1.Top = 0.0!
        Me.txtYearMinus1.Width = 0.8020833!
        '
        'txtYear
        '
        Me.txtYear.DataField = "AmountStringYear"
        Me.txtYear.Height = 0.171875!
        Me.txtYear.Left = 8.125!
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Style = "font-size: 8pt; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtYear.Text = " "
        Me.txtYear.Top = 0.0!
        Me.txtYear.Width = 0.8125!
        '
        'txtAcctNoString
        '
        Me.txtAcctNoString.DataField = "RptAcctNo"
        Me.txtAcctNoString.Height = 0.171875!
        Me.txtAcctNoString.Left = 0.0!
        Me.txtAcctNoString.Name = "txtAcctNoString"
        Me.txtAcctNoString.Style = "font-size: 8pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtAcctNoString.Text = "AccountDescription"
        Me.txtAcctNoString.Top = 0.0!
        Me.txtAcctNoString.Width = 0.5!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.txtReportTitle, Me.txtDateTitle})
        Me.ReportHeader.Height = 0.8944445!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtName
        '
        Me.txtName.CanGrow = False
        Me.txtName.Height = 0.2706693!
        Me.txtName.Left = 0.25!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtName.Text = "Name"
        Me.txtName.Top = -0.046875!
        Me.txtName.Width = 8.4375!
        '
        'txtReportTitle
        '
        Me.txtReportTitle.Height = 0.3195101!
        Me.txtReportTitle.HyperLink = Nothing
        Me.txtReportTitle.Left = 0.25!
        Me.txtReportTitle.Name = "txtReportTitle"
        Me.txtReportTitle.Style = "font-family: Arial; font-size: 18pt; font-weight: bold; text-align: center; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtReportTitle.Text = "Average Sale Price Report"
        Me.txtReportTitle.Top = 0.2058317!
        Me.txtReportTitle.Width = 8.4375!
        '
        'txtDateTitle
        '
        Me.txtDateTitle.CanGrow = False
        Me.txtDateTitle.Height = 0.2479112!
        Me.txtDateTitle.Left = 0.25!
        Me.txtDateTitle.Name = "txtDateTitle"
        Me.txtDateTitle.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtDateTitle.Text = "1996 DETAIL"
        Me.txtDateTitle.Top = 0.5145122!
        Me.txtDateTitle.Width = 8.4375!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.07222223!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblYearMinus4, Me.lblYearMinus3, Me.lblYearMinus2, Me.lblYearMinus1, Me.lblYear, Me.Line1, Me.lblAcctNo, Me.lblDescription})
        Me.PageHeader.Height = 0.3020833!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblYearMinus4
        '
        Me.lblYearMinus4.Height = 0.172!
        Me.lblYearMinus4.HyperLink = Nothing
        Me.lblYearMinus4.Left = 4.375!
        Me.lblYearMinus4.Name = "lblYearMinus4"
        Me.lblYearMinus4.Style = "font-weight: bold; text-align: right"
        Me.lblYearMinus4.Text = ""
        Me.lblYearMinus4.Top = 0.0!
        Me.lblYearMinus4.Width = 0.8125!
        '
        'lblYearMinus3
        '
        Me.lblYearMinus3.Height = 0.172!
        Me.lblYearMinus3.HyperLink = Nothing
        Me.lblYearMinus3.Left = 5.3125!
        Me.lblYearMinus3.Name = "lblYearMinus3"
        Me.lblYearMinus3.Style = "font-weight: bold; text-align: right"
        Me.lblYearMinus3.Text = ""
        Me.lblYearMinus3.Top = 0.0!
        Me.lblYearMinus3.Width = 0.8124993!
        '
        'lblYearMinus2
        '
        Me.lblYearMinus2.Height = 0.172!
        Me.lblYearMinus2.HyperLink = Nothing
        Me.lblYearMinus2.Left = 6.25!
        Me.lblYearMinus2.Name = "lblYearMinus2"
        Me.lblYearMinus2.Style = "font-weight: bold; text-align: right"
        Me.lblYearMinus2.Text = ""
        Me.lblYearMinus2.Top = 0.0!
        Me.lblYearMinus2.Width = 0.8125!
        '
        'lblYearMinus1
        '
        Me.lblYearMinus1.Height = 0.172!
        Me.lblYearMinus1.HyperLink = Nothing
        Me.lblYearMinus1.Left = 7.1875!
        Me.lblYearMinus1.Name = "lblYearMinus1"
        Me.lblYearMinus1.Style = "font-weight: bold; text-align: right"
        Me.lblYearMinus1.Text = ""
        Me.lblYearMinus1.Top = 0.0!
        Me.lblYearMinus1.Width = 0.8125!
        '
        'lblYear
        '
        Me.lblYear.Height = 0.172!
        Me.lblYear.HyperLink = Nothing
        Me.lblYear.Left = 8.125!
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Style = "font-weight: bold; text-align: right"
        Me.lblYear.Text = ""
        Me.lblYear.Top = 0.0!
        Me.lblYear.Width = 0.8125!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.234375!
        Me.Line1.Width = 8.9375!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 8.9375!
        Me.Line1.Y1 = 0.234375!
        Me.Line1.Y2 = 0.234375!
        '
        'lblAcctNo
        '
        Me.lblAcctNo.Height = 0.172!
        Me.lblAcctNo.HyperLink = Nothing
        Me.lblAcctNo.Left = 0.0!
        Me.lblAcctNo.Name = "lblAcctNo"
        Me.lblAcctNo.Style = "font-weight: bold; text-align: left"
        Me.lblAcctNo.Text = "Account"
        Me.lblAcctNo.Top = 0.0!
        Me.lblAcctNo.Width = 0.6875!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.172!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.75!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-weight: bold; text-align: left"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 2.625!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPrintDateTime, Me.lblPage, Me.txtCurrentPage, Me.lblPageOf, Me.txtTotalPages})
        Me.PageFooter.Height = 0.34375!
        Me.PageFooter.Name = "PageFooter"
        '
        'lblPrintDateTime
        '
        Me.lblPrintDateTime.CanGrow = False
        Me.lblPrintDateTime.Height = 0.1812664!
        Me.lblPrintDateTime.Left = 0.0!
        Me.lblPrintDateTime.Name = "lblPrintDateTime"
        Me.lblPrintDateTime.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
        Me.lblPrintDateTime.Text = Nothing
        Me.lblPrintDateTime.Top = 0.140625!
        Me.lblPrintDateTime.Width = 1.5625!
        '
        'lblPage
        '
        Me.lblPage.Height = 0.1812664!
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 7.9375!
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "font-family: Arial; font-size: 9.75pt"
        Me.lblPage.Text = "Page"
        Me.lblPage.Top = 0.140625!
        Me.lblPage.Width = 0.375!
        '
        'txtCurrentPage
        '
        Me.txtCurrentPage.Height = 0.1812664!
        Me.txtCurrentPage.Left = 8.313528!
        Me.txtCurrentPage.Name = "txtCurrentPage"
        Me.txtCurrentPage.Style = "font-family: Arial; font-size: 9.75pt; text-align: center"
        Me.txtCurrentPage.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtCurrentPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtCurrentPage.Text = "TextBox7"
        Me.txtCurrentPage.Top = 0.140625!
        Me.txtCurrentPage.Width = 0.2020969!
        '
        'lblPageOf
        '
        Me.lblPageOf.Height = 0.1812664!
        Me.lblPageOf.HyperLink = Nothing
        Me.lblPageOf.Left = 8.484375!
        Me.lblPageOf.Name = "lblPageOf"
        Me.lblPageOf.Style = "font-family: Arial; font-size: 9.75pt; text-align: center"
        Me.lblPageOf.Text = "of"
        Me.lblPageOf.Top = 0.140625!
        Me.lblPageOf.Width = 0.25!
        '
        'txtTotalPages
        '
        Me.txtTotalPages.Height = 0.1812664!
        Me.txtTotalPages.Left = 8.71875!
        Me.txtTotalPages.Name = "txtTotalPages"
        Me.txtTotalPages.Style = "font-family: Arial; font-size: 9.75pt; text-align: center"
        Me.txtTotalPages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtTotalPages.Text = "TextBox8"
        Me.txtTotalPages.Top = 0.140625!
        Me.txtTotalPages.Width = 0.1885281!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.DataField = "InOut"
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.1354167!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'Sales5YearReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.0!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" &
            " 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNoString, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDateTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYearMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYearMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYearMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYearMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Class Level Declarations"
    Dim mbCurrentYearReport As Boolean
    ''' <summary>
    ''' ReportHeader_Format copies this into txtDateTitle, replacing the designer placeholder text.
    ''' </summary>
    Dim msDateString As String
    ''' <summary>
    ''' A negative value behaves like 0, because every threshold test is a "greater than" comparison
    ''' that fails. Values above 4 behave like 4, since only four earlier-year columns exist.
    ''' </summary>
    Dim mintYears As Integer
#End Region

    ''' <summary>
    ''' This must be set before the report runs, because ReportHeader_Format copies it into the date
    ''' title.
    ''' </summary>
    Public WriteOnly Property DateString() As String
        Set(ByVal Value As String)
            msDateString = Value
        End Set
    End Property

    Public WriteOnly Property CurrentYearReport() As Boolean
        Set(ByVal Value As Boolean)
            mbCurrentYearReport = Value
        End Set
    End Property
    ''' <summary>
    ''' Years should be set before the report runs. A value of 0 shows only the current year's
    ''' column.
    ''' </summary>
    Public WriteOnly Property Years() As Integer
        Set(ByVal Value As Integer)
            mintYears = Value
        End Set
    End Property

    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' The title comes from the message table and overwrites the designer caption.
        txtReportTitle.Text = utlMsg.GetString(-353562724, "", "", "")
        ' SetGuiStrings also sets the company name at ReportStart. This assignment repeats it when
        ' the header is formatted.
        txtName.Text = mgrGXBusinessInformation.Settings.CompanyName
        txtDateTitle.Text = msDateString
    End Sub

    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The column headings count back from the year in which the current fiscal year ends. If
        ' that year is Y and Years = 4, the headings run from Y-4 to Y.
        Dim intYear As Integer = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearEnd.Year

        ' These labels are only ever made visible here, never hidden. A label that is skipped
        ' keeps its empty designer text, so its column heading prints blank.
        If mintYears > 3 Then
            lblYearMinus4.Text = CType(intYear - 4, String)
            lblYearMinus4.Visible = True
        End If
        If mintYears > 2 Then
            lblYearMinus3.Text = CType(intYear - 3, String)
            lblYearMinus3.Visible = True
        End If
        If mintYears > 1 Then
            lblYearMinus2.Text = CType(intYear - 2, String)
            lblYearMinus2.Visible = True
        End If
        If mintYears > 0 Then
            lblYearMinus1.Text = CType(intYear - 1, String)
            lblYearMinus1.Visible = True
        End If
        ' The current-year heading is set unconditionally. With Years = 2, the Y-1 and Y-2
        ' headings are filled, Y-3 and Y-4 stay blank, and Y always prints.
        lblYear.Text = CType(intYear, String)
    End Sub

    Private Sub PageFooter_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageFooter.Format
        ' This is refreshed on every page footer, so each page shows the value
        ' utlReport.ReportDate returns at that point.
        lblPrintDateTime.Text = utlReport.ReportDate
    End Sub
    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' Static locals here are created on the first call and then reused for every detail row of
        ' this report instance, instead of building two fonts per row.
        Static fontNormal As System.Drawing.Font = New Font("Arial", 9, FontStyle.Regular)
        Static fontBold As System.Drawing.Font = New Font("Arial", 9, FontStyle.Bold)

        ' DataSource must be a List(Of clsLinqBenchmarking_ASP) or this cast throws. An empty list
        ' leaves the detail controls as the designer set them.
        Dim l As List(Of clsLinqBenchmarking_ASP) = CType(DataSource, List(Of clsLinqBenchmarking_ASP))
        If l.Count = 0 Then Exit Sub

        ' mintYears counts the earlier years shown, so values above 4 act as 4. These thresholds
        ' must match the ones in PageHeader_Format. For example, Years = 2 shows the year-1 and
        ' year-2 amounts and hides year-3 and year-4.
        txtYearMinus1.Visible = (mintYears > 0)
        txtYearMinus2.Visible = (mintYears > 1)
        txtYearMinus3.Visible = (mintYears > 2)
        txtYearMinus4.Visible = (mintYears > 3)

        ' Reading ClassCode by name assumes the report's Fields collection carries that column for
        ' the current row.
        With Me.Fields
            ' The same controls are reused for every row, so the Else branch has to reset the
            ' font. Without it, bold from a "P" row would carry into the rows after it. Any other
            ' code, including an empty one, prints in the regular font.
            If CType(.Item("ClassCode").Value, String) = "P" Then
                txtAcctNoString.Font = fontBold
                txtDescription.Font = fontBold
            Else
                txtAcctNoString.Font = fontNormal
                txtDescription.Font = fontNormal
            End If
        End With

    End Sub

    ''' <summary>
    ''' SetDataFields runs first so that the column bindings are in place before the first row is
    ''' formatted.
    ''' </summary>
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        SetDataFields()
        SetGuiStrings()
    End Sub

#Region " GUI String Translation"
    Private Sub SetGuiStrings()
        txtName.Text = mgrGXBusinessInformation.Settings.CompanyName

        ' Only the account and "of" labels change in French. "Page" is spelled the same in both
        ' languages.
        If Not prxLanguage.IsEnglish Then
            lblAcctNo.Text = "Compte"
            lblPageOf.Text = "de"
            lblPage.Text = "Page"
        End If
    End Sub
#End Region

#Region " Dynamic Data Fields "
    ''' <summary>
    ''' Each detail text box is rebound to a column named by the clsLinqBenchmarking_ASP.enmCols
    ''' value. This replaces the designer DataField strings such as "RptAcctNo". All seven calls
    ''' pass an empty string as the third argument.
    ''' </summary>
    Private Sub SetDataFields()
        utlReport.SetField(txtAcctNoString, clsLinqBenchmarking_ASP.enmCols.ReportAccountID, "")
        utlReport.SetField(txtDescription, clsLinqBenchmarking_ASP.enmCols.ReportDescription, "")
        utlReport.SetField(txtYear, clsLinqBenchmarking_ASP.enmCols.AmountStringYear, "")
        utlReport.SetField(txtYearMinus1, clsLinqBenchmarking_ASP.enmCols.AmountStringYearMinus1, "")
        utlReport.SetField(txtYearMinus2, clsLinqBenchmarking_ASP.enmCols.AmountStringYearMinus2, "")
        utlReport.SetField(txtYearMinus3, clsLinqBenchmarking_ASP.enmCols.AmountStringYearMinus3, "")
        utlReport.SetField(txtYearMinus4, clsLinqBenchmarking_ASP.enmCols.AmountStringYearMinus4, "")
    End Sub
#End Region

    ''' <summary>
    ''' WithEvents is what lets the Handles clauses on the Format handlers above attach to these
    ''' sections.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader

    ''' <summary>
    ''' The group header breaks the rows into groups wherever InOut changes value. Its height of
    ''' zero means it prints nothing itself, while GroupFooter1 leaves a small gap after each group.
    ''' </summary>
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter

    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtReportTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDateTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblYearMinus4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYearMinus3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYearMinus2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYearMinus1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblAcctNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYearMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYearMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYearMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYearMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctNoString As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDateTime As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Both page boxes use a PageCount summary. SummaryRunning.All makes this one a running count,
    ''' which gives the current page number, while txtTotalPages has no running setting and so shows
    ''' the total number of pages.
    ''' </summary>
    Private txtCurrentPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPageOf As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
