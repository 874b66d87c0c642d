''' <summary>
''' Prints a grouped AgriStability inputs report: one group per Section value, whose rows show a
''' code, a description, and starting and ending amounts, with subtotals in each group footer. At
''' report start the controls are bound to the input view's fields, hidden per-row fields are added,
''' captions are replaced with looked-up text, and the layout is adjusted by province. The
''' FiscalYear property has to be assigned before the run. For each row, BeforePrint builds
''' drill-down links from the hidden fields, and Format alternates the row shading using a flag that
''' each group header resets. Page numbers are offset by a start page that callers can set.
''' </summary>
Friend Class rptCAISInputs
	Inherits GrapeCity.ActiveReports.SectionReport

	''' <summary>
	''' Offset added to the engine's page number in PageHeader_Format. The value 1 leaves numbering
	''' as the engine counts it.
	''' </summary>
	Private mintStartPageNumber As Integer = 1
	''' <summary>
	''' Row-shading toggle. GroupHeader1_Format sets it True and Detail_Format reads and flips it,
	''' so a group's rows print Gainsboro, White, Gainsboro and so on.
	''' </summary>
	Private mblnSwitch As Boolean

	''' <summary>
	''' Read in Report_ReportStart for the year label and in Detail_BeforePrint for the FiscalYearID
	''' part of each link.
	''' </summary>
	Private mobjFiscalYear As clsGXFiscalYears
	''' <summary>
	''' These stay Nothing until SetDataFields creates them as hidden controls in Detail.
	''' Detail_BeforePrint reads them on every row to pick and build links.
	''' </summary>
	Private mtxtAgristabilityCommodityId As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private mtxtGroupingID As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private mtxtSection As GrapeCity.ActiveReports.SectionReportModel.TextBox

	'Required by the Active Reports Designer
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	''' <summary>
	''' SetDataFields binds this header to the Section field, so a new group starts whenever Section
	''' changes between rows. GroupKeepTogether.FirstDetail keeps the header on the same page as the
	''' group's first row.
	''' </summary>
	Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	''' <summary>
	''' Holds the two subtotal boxes, which reset for each GroupHeader1 group.
	''' </summary>
	Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPageNumberText As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEnding As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblStarting As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSectionHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtEnding As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtStarting As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtInputsEndTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtInputsStartTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox

	''' <summary>
	''' Only builds the designer layout here. Data binding, captions and province layout wait until
	''' ReportStart.
	''' </summary>
	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCAISInputs))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
		Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
		Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblPageNumberText = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEnding = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblStarting = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblSectionHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtEnding = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtStarting = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtInputsEndTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtInputsStartTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblPageNumberText,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblYear,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblCode,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblEnding,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblStarting,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblDescription,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblSectionHeader,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtEnding,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtStarting,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtCode,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtDescription,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtInputsEndTotal,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtInputsStartTotal,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblTotal,System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtEnding, Me.txtStarting, Me.txtCode, Me.txtDescription})
		Me.Detail.Height = 0.2076389!
		Me.Detail.Name = "Detail"
		'
		'PageHeader
		'
		Me.PageHeader.CanGrow = false
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblPageNumberText, Me.lblYear})
		Me.PageHeader.Height = 0.2291667!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Height = 0!
		Me.PageFooter.Name = "PageFooter"
		'
		'GroupHeader1
		'
		Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCode, Me.lblEnding, Me.lblStarting, Me.lblDescription, Me.lblSectionHeader})
		Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.FirstDetail
		Me.GroupHeader1.Height = 0.5104167!
		Me.GroupHeader1.KeepTogether = true
		Me.GroupHeader1.Name = "GroupHeader1"
		'
		'GroupFooter1
		'
		Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInputsEndTotal, Me.txtInputsStartTotal, Me.lblTotal})
		Me.GroupFooter1.Height = 0.4270833!
		Me.GroupFooter1.Name = "GroupFooter1"
		'
		'lblTitle
		'
		Me.lblTitle.Border.BottomColor = System.Drawing.Color.Black
		Me.lblTitle.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Border.LeftColor = System.Drawing.Color.Black
		Me.lblTitle.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Border.RightColor = System.Drawing.Color.Black
		Me.lblTitle.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Border.TopColor = System.Drawing.Color.Black
		Me.lblTitle.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Height = 0.2362205!
		Me.lblTitle.HyperLink = Nothing
		Me.lblTitle.Left = 0!
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Style = "color: Black; ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 11" &
    "pt; vertical-align: middle; "
		Me.lblTitle.Text = "!!AgriStability Information Report!!"
		Me.lblTitle.Top = 0!
		Me.lblTitle.Width = 7.85!
		'
		'lblPageNumberText
		'
		Me.lblPageNumberText.Border.BottomColor = System.Drawing.Color.Black
		Me.lblPageNumberText.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageNumberText.Border.LeftColor = System.Drawing.Color.Black
		Me.lblPageNumberText.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageNumberText.Border.RightColor = System.Drawing.Color.Black
		Me.lblPageNumberText.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageNumberText.Border.TopColor = System.Drawing.Color.Black
		Me.lblPageNumberText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageNumberText.Height = 0.236!
		Me.lblPageNumberText.HyperLink = Nothing
		Me.lblPageNumberText.Left = 6.95!
		Me.lblPageNumberText.Name = "lblPageNumberText"
		Me.lblPageNumberText.Style = "color: Black; ddo-char-set: 1; text-align: right; font-weight: bold; font-size: 8p" &
    "t; font-family: Arial; vertical-align: middle; "
		Me.lblPageNumberText.Text = "Page <PAGE>"
		Me.lblPageNumberText.Top = 0!
		Me.lblPageNumberText.Width = 0.9253194!
		'
		'lblYear
		'
		Me.lblYear.Border.BottomColor = System.Drawing.Color.Black
		Me.lblYear.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblYear.Border.LeftColor = System.Drawing.Color.Black
		Me.lblYear.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblYear.Border.RightColor = System.Drawing.Color.Black
		Me.lblYear.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblYear.Border.TopColor = System.Drawing.Color.Black
		Me.lblYear.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblYear.Height = 0.2362205!
		Me.lblYear.HyperLink = Nothing
		Me.lblYear.Left = 0!
		Me.lblYear.Name = "lblYear"
		Me.lblYear.Style = "color: Black; ddo-char-set: 1; text-align: left; font-weight: bold; font-size: 8pt;" &
    " vertical-align: middle; "
		Me.lblYear.Text = "<YEAR>"
		Me.lblYear.Top = 0!
		Me.lblYear.Width = 0.625!
		'
		'lblCode
		'
		Me.lblCode.Border.BottomColor = System.Drawing.Color.Black
		Me.lblCode.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCode.Border.LeftColor = System.Drawing.Color.Black
		Me.lblCode.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCode.Border.RightColor = System.Drawing.Color.Black
		Me.lblCode.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCode.Border.TopColor = System.Drawing.Color.Black
		Me.lblCode.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCode.Height = 0.1968504!
		Me.lblCode.HyperLink = Nothing
		Me.lblCode.Left = 0.001230344!
		Me.lblCode.Name = "lblCode"
		Me.lblCode.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
		Me.lblCode.Text = "!!Code"
		Me.lblCode.Top = 0.3124177!
		Me.lblCode.Width = 0.3937007!
		'
		'lblEnding
		'
		Me.lblEnding.Border.BottomColor = System.Drawing.Color.Black
		Me.lblEnding.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblEnding.Border.LeftColor = System.Drawing.Color.Black
		Me.lblEnding.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblEnding.Border.RightColor = System.Drawing.Color.Black
		Me.lblEnding.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblEnding.Border.TopColor = System.Drawing.Color.Black
		Me.lblEnding.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblEnding.Height = 0.1968504!
		Me.lblEnding.HyperLink = Nothing
		Me.lblEnding.Left = 7!
		Me.lblEnding.Name = "lblEnding"
		Me.lblEnding.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
		Me.lblEnding.Text = "!!Ending"
		Me.lblEnding.Top = 0.3124177!
		Me.lblEnding.Width = 0.8465798!
		'
		'lblStarting
		'
		Me.lblStarting.Border.BottomColor = System.Drawing.Color.Black
		Me.lblStarting.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblStarting.Border.LeftColor = System.Drawing.Color.Black
		Me.lblStarting.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblStarting.Border.RightColor = System.Drawing.Color.Black
		Me.lblStarting.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblStarting.Border.TopColor = System.Drawing.Color.Black
		Me.lblStarting.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblStarting.Height = 0.1968504!
		Me.lblStarting.HyperLink = Nothing
		Me.lblStarting.Left = 6.1!
		Me.lblStarting.Name = "lblStarting"
		Me.lblStarting.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
		Me.lblStarting.Text = "!!Starting"
		Me.lblStarting.Top = 0.3!
		Me.lblStarting.Width = 0.8231784!
		'
		'lblDescription
		'
		Me.lblDescription.Border.BottomColor = System.Drawing.Color.Black
		Me.lblDescription.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblDescription.Border.LeftColor = System.Drawing.Color.Black
		Me.lblDescription.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblDescription.Border.RightColor = System.Drawing.Color.Black
		Me.lblDescription.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblDescription.Border.TopColor = System.Drawing.Color.Black
		Me.lblDescription.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblDescription.Height = 0.1968504!
		Me.lblDescription.HyperLink = Nothing
		Me.lblDescription.Left = 0.3874261!
		Me.lblDescription.Name = "lblDescription"
		Me.lblDescription.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
		Me.lblDescription.Text = "!!Description"
		Me.lblDescription.Top = 0.3124177!
		Me.lblDescription.Width = 2.012573!
		'
		'lblSectionHeader
		'
		Me.lblSectionHeader.Border.BottomColor = System.Drawing.Color.Black
		Me.lblSectionHeader.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblSectionHeader.Border.LeftColor = System.Drawing.Color.Black
		Me.lblSectionHeader.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblSectionHeader.Border.RightColor = System.Drawing.Color.Black
		Me.lblSectionHeader.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblSectionHeader.Border.TopColor = System.Drawing.Color.Black
		Me.lblSectionHeader.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblSectionHeader.Height = 0.2404035!
		Me.lblSectionHeader.HyperLink = Nothing
		Me.lblSectionHeader.Left = 0!
		Me.lblSectionHeader.Name = "lblSectionHeader"
		Me.lblSectionHeader.Style = "color: Black; ddo-char-set: 1; text-align: center; font-weight: bold; font-size: " &
    "11pt; font-family: Arial; vertical-align: middle; "
		Me.lblSectionHeader.Text = "!!Crop Inventory Worksheet!!"
		Me.lblSectionHeader.Top = 0!
		Me.lblSectionHeader.Width = 7.85!
		'
		'txtEnding
		'
		Me.txtEnding.Border.BottomColor = System.Drawing.Color.Black
		Me.txtEnding.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtEnding.Border.LeftColor = System.Drawing.Color.Black
		Me.txtEnding.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtEnding.Border.RightColor = System.Drawing.Color.Black
		Me.txtEnding.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtEnding.Border.TopColor = System.Drawing.Color.Black
		Me.txtEnding.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtEnding.CanGrow = false
		Me.txtEnding.Height = 0.1968504!
		Me.txtEnding.Left = 7!
		Me.txtEnding.MultiLine = false
		Me.txtEnding.Name = "txtEnding"
		Me.txtEnding.OutputFormat = resources.GetString("txtEnding.OutputFormat")
		Me.txtEnding.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; verti" &
    "cal-align: middle; "
		Me.txtEnding.Top = 0!
		Me.txtEnding.Width = 0.8470715!
		'
		'txtStarting
		'
		Me.txtStarting.Border.BottomColor = System.Drawing.Color.Black
		Me.txtStarting.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtStarting.Border.LeftColor = System.Drawing.Color.Black
		Me.txtStarting.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtStarting.Border.RightColor = System.Drawing.Color.Black
		Me.txtStarting.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtStarting.Border.TopColor = System.Drawing.Color.Black
		Me.txtStarting.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtStarting.CanGrow = false
		Me.txtStarting.Height = 0.1968504!
		Me.txtStarting.Left = 6.1!
		Me.txtStarting.MultiLine = false
		Me.txtStarting.Name = "txtStarting"
		Me.txtStarting.OutputFormat = resources.GetString("txtStarting.OutputFormat")
		Me.txtStarting.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; verti" &
    "cal-align: middle; "
		Me.txtStarting.Top = 0!
		Me.txtStarting.Width = 0.8405756!
		'
		'txtCode
		'
		Me.txtCode.Border.BottomColor = System.Drawing.Color.Black
		Me.txtCode.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCode.Border.LeftColor = System.Drawing.Color.Black
		Me.txtCode.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCode.Border.RightColor = System.Drawing.Color.Black
		Me.txtCode.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCode.Border.TopColor = System.Drawing.Color.Black
		Me.txtCode.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCode.CanGrow = false
		Me.txtCode.Height = 0.1968504!
		Me.txtCode.Left = 0!
		Me.txtCode.MultiLine = false
		Me.txtCode.Name = "txtCode"
		Me.txtCode.Style = "text-align: center; font-weight: normal; font-size: 9pt; font-family: Arial; verti" &
    "cal-align: middle; "
		Me.txtCode.Top = 0!
		Me.txtCode.Width = 0.3937007!
		'
		'txtDescription
		'
		Me.txtDescription.Border.BottomColor = System.Drawing.Color.Black
		Me.txtDescription.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDescription.Border.LeftColor = System.Drawing.Color.Black
		Me.txtDescription.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDescription.Border.RightColor = System.Drawing.Color.Black
		Me.txtDescription.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDescription.Border.TopColor = System.Drawing.Color.Black
		Me.txtDescription.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDescription.Height = 0.1968504!
		Me.txtDescription.Left = 0.3866879!
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: Arial; white-" &
    "space: nowrap; vertical-align: middle; "
		Me.txtDescription.Top = 0!
		Me.txtDescription.Width = 4.34252!
		'
		'txtInputsEndTotal
		'
		Me.txtInputsEndTotal.Border.BottomColor = System.Drawing.Color.Black
		Me.txtInputsEndTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtInputsEndTotal.Border.LeftColor = System.Drawing.Color.Black
		Me.txtInputsEndTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtInputsEndTotal.Border.RightColor = System.Drawing.Color.Black
		Me.txtInputsEndTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtInputsEndTotal.Border.TopColor = System.Drawing.Color.Black
		Me.txtInputsEndTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtInputsEndTotal.CanGrow = false
		Me.txtInputsEndTotal.Height = 0.1968504!
		Me.txtInputsEndTotal.Left = 7!
		Me.txtInputsEndTotal.MultiLine = false
		Me.txtInputsEndTotal.Name = "txtInputsEndTotal"
		Me.txtInputsEndTotal.OutputFormat = resources.GetString("txtInputsEndTotal.OutputFormat")
		Me.txtInputsEndTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt;" &
    " font-family: Arial; vertical-align: middle; "
		Me.txtInputsEndTotal.SummaryGroup = "GroupHeader1"
		Me.txtInputsEndTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtInputsEndTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtInputsEndTotal.Top = 0!
		Me.txtInputsEndTotal.Width = 0.8618354!
		'
		'txtInputsStartTotal
		'
		Me.txtInputsStartTotal.Border.BottomColor = System.Drawing.Color.Black
		Me.txtInputsStartTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtInputsStartTotal.Border.LeftColor = System.Drawing.Color.Black
		Me.txtInputsStartTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtInputsStartTotal.Border.RightColor = System.Drawing.Color.Black
		Me.txtInputsStartTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtInputsStartTotal.Border.TopColor = System.Drawing.Color.Black
		Me.txtInputsStartTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtInputsStartTotal.CanGrow = false
		Me.txtInputsStartTotal.Height = 0.1968504!
		Me.txtInputsStartTotal.Left = 6.10625!
		Me.txtInputsStartTotal.MultiLine = false
		Me.txtInputsStartTotal.Name = "txtInputsStartTotal"
		Me.txtInputsStartTotal.OutputFormat = resources.GetString("txtInputsStartTotal.OutputFormat")
		Me.txtInputsStartTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt;" &
    " font-family: Arial; vertical-align: middle; "
		Me.txtInputsStartTotal.SummaryGroup = "GroupHeader1"
		Me.txtInputsStartTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtInputsStartTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtInputsStartTotal.Top = 0!
		Me.txtInputsStartTotal.Width = 0.8485972!
		'
		'lblTotal
		'
		Me.lblTotal.Border.BottomColor = System.Drawing.Color.Black
		Me.lblTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTotal.Border.LeftColor = System.Drawing.Color.Black
		Me.lblTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTotal.Border.RightColor = System.Drawing.Color.Black
		Me.lblTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTotal.Border.TopColor = System.Drawing.Color.Black
		Me.lblTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTotal.CanGrow = false
		Me.lblTotal.Height = 0.1968504!
		Me.lblTotal.Left = 2.5!
		Me.lblTotal.MultiLine = false
		Me.lblTotal.Name = "lblTotal"
		Me.lblTotal.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; background-color: White; fo" &
    "nt-size: 8.25pt; font-family: Arial; vertical-align: middle; "
		Me.lblTotal.Text = "Total:"
		Me.lblTotal.Top = 0!
		Me.lblTotal.Width = 3.474286!
		'
		'rptCAISInputs
		'
		Me.MasterReport = false
		Me.PageSettings.Margins.Bottom = 0.3!
		Me.PageSettings.Margins.Left = 0.3!
		Me.PageSettings.Margins.Right = 0.3!
		Me.PageSettings.Margins.Top = 0.3!
		Me.PageSettings.PaperHeight = 11!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.885417!
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.GroupHeader1)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.GroupFooter1)
		Me.Sections.Add(Me.PageFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s"& _ 
			"ize: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: "& _ 
			"14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s"& _ 
			"ize: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
		CType(Me.lblTitle,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblPageNumberText,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblYear,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblCode,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblEnding,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblStarting,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblDescription,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblSectionHeader,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtEnding,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtStarting,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtCode,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInputsEndTotal,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInputsStartTotal,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTotal,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me,System.ComponentModel.ISupportInitialize).EndInit

	End Sub

	''' <summary>
	''' If this is never set, the start page stays 1.
	''' </summary>
	Public WriteOnly Property SetStartPageNumber() As Integer
		Set(ByVal value As Integer)
			mintStartPageNumber = value
		End Set
	End Property

	''' <summary>
	''' Write-only, so nothing in the report can read the value back except through the field.
	''' </summary>
	Public WriteOnly Property FiscalYear() As clsGXFiscalYears
		Set(ByVal value As clsGXFiscalYears)
			mobjFiscalYear = value
		End Set
	End Property

	Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
		' This must run at report start. It creates the hidden fields that Detail_BeforePrint
		' reads on every row.
		SetDataFields()
		' Overwrites the designer's "!!" placeholder captions with the looked-up text.
		FillFrenchCaptions()
		Customize()

		' FiscalYear must be set before the report runs. Both this line and the drill-down links
		' read it.
		lblYear.Text = mobjFiscalYear.FiscalYearEnd.Year.ToString

	End Sub

	''' <summary>
	''' Layout change only, run once per report start. Widths are added to the current size, so
	''' calling this a second time would widen the columns again.
	''' </summary>
	Private Sub Customize()
		Dim strProvince As String

		strProvince = mgrGXAgriStability.GetAgriStabilityProvince()

		' Only province "AB" changes the layout. Every other value keeps the designer layout with
		' the code column shown.
		If strProvince = "AB" Then
			lblCode.Visible = False
			txtCode.Visible = False
			' The description takes the code column's slot. Hiding a control does not change its
			' Location, so this copies the original left edge.
			lblDescription.Location = lblCode.Location
			' Widens the description by the width of the hidden code column. For example, 4.34252
			' + 0.394 gives 4.73652.
			lblDescription.Size = New System.Drawing.SizeF(lblDescription.Size.Width + 0.394F, lblDescription.Size.Height)
			txtDescription.Location = txtCode.Location
			txtDescription.Size = New System.Drawing.SizeF(txtDescription.Size.Width + 0.394F, txtDescription.Size.Height)
		End If
	End Sub

	Private Sub FillFrenchCaptions()
		' Each caption is fetched by a numeric key, with the English text passed alongside it.
		lblTitle.Text = utlMsg.GetString(-1386151554, "AgriStability Information Report", "", "")
		lblCode.Text = utlMsg.GetString(-1608090213, "Code", "", "")
		lblDescription.Text = utlMsg.GetString(840032206, "Description", "", "")
		lblTotal.Text = utlMsg.GetString(-176297642, "Total:", "", "")
		lblStarting.Text = utlMsg.GetString(451880731, "Starting", "", "")
		lblEnding.Text = utlMsg.GetString(672701714, "Ending", "", "")
	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
		' Shifts the engine's page count so this report can continue another document's numbering.
		' With a start of 5, the first page prints "Page 5". The default of 1 leaves the numbering
		' unchanged.
		lblPageNumberText.Text = "Page " & CStr(Me.PageNumber + mintStartPageNumber - 1)
	End Sub

	Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
		' Only sections 1 to 3 get a caption. Any other value keeps the header text from the
		' previous group.
		Select Case CInt(Fields("Section").Value)
			Case 1
				' Section captions are set each time a group header formats, because the text
				' changes from group to group.
				lblSectionHeader.Text = utlMsg.GetString(-1560647484, "Price List", "", "")
			Case 2
				lblSectionHeader.Text = utlMsg.GetString(363767537, "Input Payables", "", "")
			Case 3
				lblSectionHeader.Text = utlMsg.GetString(-1961831123, "Input Receivables", "", "")
		End Select
		' Each section's first row is always shaded, because Detail_Format uses this value and
		' then flips it.
		mblnSwitch = True
	End Sub

	Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint
		' Both stay Nothing unless a case below fills them. That happens when drill-downs are off,
		' when the section is not 1 to 3, or when the id is empty.
		Dim strStartingDrillDown As String = Nothing
		Dim strEndingDrillDown As String = Nothing

		If utlReport.ShowDrillDowns Then
			' Drill-down text has the form "number;FiscalYearID;id". Section 1 gives both columns
			' the same link. Sections 2 and 3 give the starting and ending columns different
			' leading numbers.
			Select Case CInt(mtxtSection.Value)
				Case 1
					' An empty id gives the row no link.
					If CStr(mtxtAgristabilityCommodityId.Value) <> String.Empty Then
						' With FiscalYearID 7 and commodity id 42, both columns get "22;7;42".
						strStartingDrillDown = String.Format("{0};{1};{2}", 22, mobjFiscalYear.FiscalYearID, mtxtAgristabilityCommodityId.Value)
						strEndingDrillDown = strStartingDrillDown
					End If
				Case 2
					If CStr(mtxtGroupingID.Value) <> String.Empty Then
						' With FiscalYearID 7 and grouping id 5, starting gets "23;7;5" and ending
						' gets "24;7;5". Section 3 uses 25 and 26 in the same way.
						strStartingDrillDown = String.Format("{0};{1};{2}", 23, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
						strEndingDrillDown = String.Format("{0};{1};{2}", 24, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
					End If
				Case 3
					If CStr(mtxtGroupingID.Value) <> String.Empty Then
						strStartingDrillDown = String.Format("{0};{1};{2}", 25, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
						strEndingDrillDown = String.Format("{0};{1};{2}", 26, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
					End If
			End Select
		End If

		' Links are set on every row, even to Nothing. This way a row with no id, or with
		' drill-downs turned off, shows no link.
		txtCode.HyperLink = Nothing
		txtDescription.HyperLink = Nothing
		' These two lines set the links only on the amount columns.
		txtStarting.HyperLink = strStartingDrillDown
		txtEnding.HyperLink = strEndingDrillDown

	End Sub

	Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
		' Uses the flag before Detail_Format flips it, so the first row after a group header is
		' always Gainsboro.
		If mblnSwitch Then
			Detail.BackColor = Color.Gainsboro
		Else
			Detail.BackColor = Color.White
		End If

		mblnSwitch = Not mblnSwitch
	End Sub

	Private Sub SetDataFields()

		' Section serves as the group key here and also as a hidden detail field below, which
		' Detail_BeforePrint reads per row.
		utlReport.SetGroupHeader(GroupHeader1, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Section)
		utlReport.SetField(txtEnding, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Ending, "")
		utlReport.SetField(txtStarting, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Beginning, "")
		utlReport.SetField(txtCode, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Code, "")
		utlReport.SetField(txtDescription, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Description, "")
		' The totals use the same fields as the detail rows. They are subtotals that restart for
		' each Section group.
		utlReport.SetField(txtInputsEndTotal, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Ending, "")
		utlReport.SetField(txtInputsStartTotal, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Beginning, "")

		' The hidden fields are added to Detail so that each row carries its own ids. The returned
		' controls are kept for Detail_BeforePrint.
		mtxtAgristabilityCommodityId = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.AgristabilityCommodityId, "")
		mtxtGroupingID = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.GroupingId, "")
		mtxtSection = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Section, "")

	End Sub
End Class
