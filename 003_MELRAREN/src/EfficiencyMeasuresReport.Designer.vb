<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class EfficiencyMeasuresReport
	Inherits GrapeCity.ActiveReports.SectionReport

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(EfficiencyMeasuresReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtExpense = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtIncome = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDiv = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEquals = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDetailLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.picChart = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtOptions = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCurrentPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPageOf = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDiv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEquals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDetailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBalance, Me.txtBalanceMinus1, Me.txtBalanceMinus2, Me.txtBalanceMinus3, Me.txtBalanceMinus4, Me.txtExpense, Me.txtIncome, Me.txtDiv, Me.txtEquals, Me.txtDetailLabel})
        Me.Detail.Height = 0.4895833!
        Me.Detail.Name = "Detail"
        '
        'txtBalance
        '
        Me.txtBalance.CanGrow = False
        Me.txtBalance.DataField = "Ratio"
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 6.491667!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.OutputFormat = resources.GetString("txtBalance.OutputFormat")
        Me.txtBalance.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalance.Text = Nothing
        Me.txtBalance.Top = 0!
        Me.txtBalance.Width = 1.0!
        '
        'txtBalanceMinus1
        '
        Me.txtBalanceMinus1.CanGrow = False
        Me.txtBalanceMinus1.DataField = "RatioMinus1"
        Me.txtBalanceMinus1.Height = 0.2!
        Me.txtBalanceMinus1.Left = 5.45!
        Me.txtBalanceMinus1.Name = "txtBalanceMinus1"
        Me.txtBalanceMinus1.OutputFormat = resources.GetString("txtBalanceMinus1.OutputFormat")
        Me.txtBalanceMinus1.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus1.Text = Nothing
        Me.txtBalanceMinus1.Top = 0!
        Me.txtBalanceMinus1.Width = 1.0!
        '
        'txtBalanceMinus2
        '
        Me.txtBalanceMinus2.CanGrow = False
        Me.txtBalanceMinus2.DataField = "RatioMinus2"
        Me.txtBalanceMinus2.Height = 0.2!
        Me.txtBalanceMinus2.Left = 4.4!
        Me.txtBalanceMinus2.Name = "txtBalanceMinus2"
        Me.txtBalanceMinus2.OutputFormat = resources.GetString("txtBalanceMinus2.OutputFormat")
        Me.txtBalanceMinus2.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus2.Text = Nothing
        Me.txtBalanceMinus2.Top = 0!
        Me.txtBalanceMinus2.Width = 1.0!
        '
        'txtBalanceMinus3
        '
        Me.txtBalanceMinus3.CanGrow = False
        Me.txtBalanceMinus3.DataField = "RatioMinus3"
        Me.txtBalanceMinus3.Height = 0.2!
        Me.txtBalanceMinus3.Left = 3.35!
        Me.txtBalanceMinus3.Name = "txtBalanceMinus3"
        Me.txtBalanceMinus3.OutputFormat = resources.GetString("txtBalanceMinus3.OutputFormat")
        Me.txtBalanceMinus3.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus3.Text = Nothing
        Me.txtBalanceMinus3.Top = 0!
        Me.txtBalanceMinus3.Width = 1.0!
        '
        'txtBalanceMinus4
        '
        Me.txtBalanceMinus4.CanGrow = False
        Me.txtBalanceMinus4.DataField = "RatioMinus4"
        Me.txtBalanceMinus4.Height = 0.2!
        Me.txtBalanceMinus4.Left = 2.3!
        Me.txtBalanceMinus4.Name = "txtBalanceMinus4"
        Me.txtBalanceMinus4.OutputFormat = resources.GetString("txtBalanceMinus4.OutputFormat")
        Me.txtBalanceMinus4.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus4.Text = Nothing
        Me.txtBalanceMinus4.Top = 0!
        Me.txtBalanceMinus4.Width = 1.0!
        '
        'txtExpense
        '
        Me.txtExpense.CanGrow = False
        Me.txtExpense.DataField = "Expense"
        Me.txtExpense.Height = 0.2!
        Me.txtExpense.Left = 4.239584!
        Me.txtExpense.Name = "txtExpense"
        Me.txtExpense.OutputFormat = resources.GetString("txtExpense.OutputFormat")
        Me.txtExpense.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtExpense.Text = Nothing
        Me.txtExpense.Top = 0.25!
        Me.txtExpense.Width = 1.15!
        '
        'txtIncome
        '
        Me.txtIncome.CanGrow = False
        Me.txtIncome.DataField = "Income"
        Me.txtIncome.Height = 0.2!
        Me.txtIncome.Left = 5.5!
        Me.txtIncome.Name = "txtIncome"
        Me.txtIncome.OutputFormat = resources.GetString("txtIncome.OutputFormat")
        Me.txtIncome.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtIncome.Text = Nothing
        Me.txtIncome.Top = 0.25!
        Me.txtIncome.Width = 0.9500003!
        '
        'txtDiv
        '
        Me.txtDiv.CanGrow = False
        Me.txtDiv.Height = 0.2!
        Me.txtDiv.Left = 5.391667!
        Me.txtDiv.Name = "txtDiv"
        Me.txtDiv.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtDiv.Text = "/"
        Me.txtDiv.Top = 0.25!
        Me.txtDiv.Width = 0.09999984!
        '
        'txtEquals
        '
        Me.txtEquals.CanGrow = False
        Me.txtEquals.Height = 0.2!
        Me.txtEquals.Left = 6.5!
        Me.txtEquals.Name = "txtEquals"
        Me.txtEquals.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle; ddo-char-set: 1"
        Me.txtEquals.Text = "="
        Me.txtEquals.Top = 0.25!
        Me.txtEquals.Width = 0.09999993!
        '
        'txtDetailLabel
        '
        Me.txtDetailLabel.DataField = "Category"
        Me.txtDetailLabel.Height = 0.2!
        Me.txtDetailLabel.Left = 0!
        Me.txtDetailLabel.Name = "txtDetailLabel"
        Me.txtDetailLabel.Text = Nothing
        Me.txtDetailLabel.Top = 0!
        Me.txtDetailLabel.Width = 2.25!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picChart})
        Me.ReportFooter.Height = 4.125!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'picChart
        '
        Me.picChart.Height = 3.7!
        Me.picChart.ImageData = Nothing
        Me.picChart.Left = 0.05!
        Me.picChart.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picChart.Name = "picChart"
        Me.picChart.Top = 0.35!
        Me.picChart.Width = 7.4!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.lblTitle, Me.txtYear, Me.txtYearMinus1, Me.txtYearMinus2, Me.txtYearMinus3, Me.txtYearMinus4, Me.lblCategory, Me.Line1, Me.txtOptions})
        Me.PageHeader.Height = 1.34375!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtName
        '
        Me.txtName.CanGrow = False
        Me.txtName.Height = 0.2356463!
        Me.txtName.Left = 0!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; ddo-" &
    "char-set: 0"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 0.01041667!
        Me.txtName.Width = 7.478472!
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3!
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0!
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-family: Arial; font-size: 18pt; font-weight: bold; text-align: center; ddo-" &
    "char-set: 0"
        Me.lblTitle.Text = "Efficiency Measures Report"
        Me.lblTitle.Top = 0.2583334!
        Me.lblTitle.Width = 7.5!
        '
        'txtYear
        '
        Me.txtYear.CanGrow = False
        Me.txtYear.Height = 0.35!
        Me.txtYear.Left = 6.5!
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ver" &
    "tical-align: bottom; ddo-char-set: 0"
        Me.txtYear.Text = Nothing
        Me.txtYear.Top = 0.9020001!
        Me.txtYear.Width = 1.0!
        '
        'txtYearMinus1
        '
        Me.txtYearMinus1.CanGrow = False
        Me.txtYearMinus1.Height = 0.35!
        Me.txtYearMinus1.Left = 5.449999!
        Me.txtYearMinus1.Name = "txtYearMinus1"
        Me.txtYearMinus1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ver" &
    "tical-align: bottom; ddo-char-set: 0"
        Me.txtYearMinus1.Text = Nothing
        Me.txtYearMinus1.Top = 0.9020001!
        Me.txtYearMinus1.Width = 1.0!
        '
        'txtYearMinus2
        '
        Me.txtYearMinus2.CanGrow = False
        Me.txtYearMinus2.Height = 0.35!
        Me.txtYearMinus2.Left = 4.400001!
        Me.txtYearMinus2.Name = "txtYearMinus2"
        Me.txtYearMinus2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ver" &
    "tical-align: bottom; ddo-char-set: 0"
        Me.txtYearMinus2.Text = Nothing
        Me.txtYearMinus2.Top = 0.9020001!
        Me.txtYearMinus2.Width = 1.0!
        '
        'txtYearMinus3
        '
        Me.txtYearMinus3.CanGrow = False
        Me.txtYearMinus3.Height = 0.35!
        Me.txtYearMinus3.Left = 3.35!
        Me.txtYearMinus3.Name = "txtYearMinus3"
        Me.txtYearMinus3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ver" &
    "tical-align: bottom; ddo-char-set: 0"
        Me.txtYearMinus3.Text = Nothing
        Me.txtYearMinus3.Top = 0.9020001!
        Me.txtYearMinus3.Width = 1.0!
        '
        'txtYearMinus4
        '
        Me.txtYearMinus4.CanGrow = False
        Me.txtYearMinus4.Height = 0.35!
        Me.txtYearMinus4.Left = 2.3!
        Me.txtYearMinus4.Name = "txtYearMinus4"
        Me.txtYearMinus4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ver" &
    "tical-align: bottom; ddo-char-set: 0"
        Me.txtYearMinus4.Text = Nothing
        Me.txtYearMinus4.Top = 0.9020001!
        Me.txtYearMinus4.Width = 1.0!
        '
        'lblCategory
        '
        Me.lblCategory.Height = 0.35!
        Me.lblCategory.HyperLink = Nothing
        Me.lblCategory.Left = 4.768372E-07!
        Me.lblCategory.Name = "lblCategory"
        Me.lblCategory.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; vertical-align: bottom;" &
    " ddo-char-set: 0"
        Me.lblCategory.Text = "Category"
        Me.lblCategory.Top = 0.9020001!
        Me.lblCategory.Width = 2.25!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 4.768372E-07!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 1.302!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 4.768372E-07!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 1.302!
        Me.Line1.Y2 = 1.302!
        '
        'txtOptions
        '
        Me.txtOptions.CanGrow = False
        Me.txtOptions.Height = 0.211!
        Me.txtOptions.Left = 4.768372E-07!
        Me.txtOptions.Name = "txtOptions"
        Me.txtOptions.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.txtOptions.Text = "Options"
        Me.txtOptions.Top = 0.5999171!
        Me.txtOptions.Width = 7.478!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPage, Me.txtCurrentPage, Me.lblPageOf, Me.txtTotalPages, Me.lblPrintDateTime})
        Me.PageFooter.Height = 0.3215278!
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
        Me.lblPrintDateTime.Left = 0!
        Me.lblPrintDateTime.Name = "lblPrintDateTime"
        Me.lblPrintDateTime.Style = ""
        Me.lblPrintDateTime.Text = ""
        Me.lblPrintDateTime.Top = 0.0625!
        Me.lblPrintDateTime.Width = 1.984375!
        '
        'EfficiencyMeasuresReport
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font" &
            "-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDiv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEquals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDetailLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBalanceMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBalanceMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBalanceMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtBalanceMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtYearMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtYearMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtYearMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtYearMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblCategory As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCurrentPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblPageOf As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotalPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblPrintDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtExpense As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtIncome As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDiv As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtEquals As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents picChart As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents txtOptions As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtDetailLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
