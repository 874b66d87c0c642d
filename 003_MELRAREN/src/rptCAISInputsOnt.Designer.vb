Friend Class rptCAISInputsOnt
	Inherits GrapeCity.ActiveReports.SectionReport

	Private mintStartPageNumber As Integer = 1
	Private mblnSwitch As Boolean
	Private mintSection As Integer = 1
	Private mobjFiscalYear As clsGXFiscalYears
	Private mtxtAgristabilityCommodityId As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private mtxtGroupingID As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private mtxtSection As GrapeCity.ActiveReports.SectionReportModel.TextBox

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private  WithEvents _
		PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private  WithEvents _
		GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private  WithEvents _
		Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private  WithEvents _
		GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private  WithEvents _
		PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPageNumberText As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblChange As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEnding As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSectionHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSold As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPurchased As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblStarting As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtChange As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtEnding As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSold As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPurchased As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtStarting As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtEndingTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtStartingTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPurchasedTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSoldTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtChangeTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCAISInputsOnt))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageNumberText = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChange = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnding = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSectionHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSold = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPurchased = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStarting = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtChange = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEnding = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSold = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPurchased = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStarting = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEndingTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStartingTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPurchasedTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSoldTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtChangeTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPurchased, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStarting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChange, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEnding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSold, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchased, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStarting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartingTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchasedTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSoldTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChangeTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0!
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChange, Me.txtEnding, Me.txtDescription, Me.txtSold, Me.txtPurchased, Me.txtStarting})
        Me.Detail.Height = 0.2076389!
        Me.Detail.Name = "Detail"
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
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
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblChange, Me.lblEnding, Me.lblDescription, Me.lblSectionHeader, Me.lblSold, Me.lblPurchased, Me.lblStarting})
        Me.GroupHeader1.GroupKeepTogether = GrapeCity.ActiveReports.SectionReportModel.GroupKeepTogether.All
        Me.GroupHeader1.Height = 0.5194445!
        Me.GroupHeader1.KeepTogether = True
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtEndingTotal, Me.lblTotal, Me.txtStartingTotal, Me.txtPurchasedTotal, Me.txtSoldTotal, Me.txtChangeTotal})
        Me.GroupFooter1.Height = 0.3645833!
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
        Me.lblTitle.Style = "color: Black; ddo-char-set: 1; text-align: center; font-weight: bold; font-size: " &
    "11pt; vertical-align: middle; "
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
        Me.lblPageNumberText.Style = "color: Black; ddo-char-set: 1; text-align: right; font-weight: bold; font-size: 8" &
    "pt; font-family: Arial; vertical-align: middle; "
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
        Me.lblYear.Style = "color: Black; ddo-char-set: 1; text-align: left; font-weight: bold; font-size: 8pt" &
    "; vertical-align: middle; "
        Me.lblYear.Text = "<YEAR>"
        Me.lblYear.Top = 0!
        Me.lblYear.Width = 0.625!
        '
        'lblChange
        '
        Me.lblChange.Border.BottomColor = System.Drawing.Color.Black
        Me.lblChange.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblChange.Border.LeftColor = System.Drawing.Color.Black
        Me.lblChange.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblChange.Border.RightColor = System.Drawing.Color.Black
        Me.lblChange.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblChange.Border.TopColor = System.Drawing.Color.Black
        Me.lblChange.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblChange.Height = 0.1968504!
        Me.lblChange.HyperLink = Nothing
        Me.lblChange.Left = 7.015625!
        Me.lblChange.Name = "lblChange"
        Me.lblChange.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.lblChange.Text = "!!Change"
        Me.lblChange.Top = 0.3!
        Me.lblChange.Width = 0.8465798!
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
        Me.lblEnding.Left = 6.1625!
        Me.lblEnding.Name = "lblEnding"
        Me.lblEnding.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.lblEnding.Text = "!!Ending"
        Me.lblEnding.Top = 0.3!
        Me.lblEnding.Width = 0.8231784!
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
        Me.lblDescription.Left = 0.0593011!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "text-decoration: none; color: Black; ddo-char-set: 1; text-align: center; font-we" &
    "ight: bold; background-color: White; font-size: 7.5pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.3124177!
        Me.lblDescription.Width = 2.490699!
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
        'lblSold
        '
        Me.lblSold.Border.BottomColor = System.Drawing.Color.Black
        Me.lblSold.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSold.Border.LeftColor = System.Drawing.Color.Black
        Me.lblSold.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSold.Border.RightColor = System.Drawing.Color.Black
        Me.lblSold.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSold.Border.TopColor = System.Drawing.Color.Black
        Me.lblSold.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblSold.Height = 0.1968504!
        Me.lblSold.HyperLink = Nothing
        Me.lblSold.Left = 5.315625!
        Me.lblSold.Name = "lblSold"
        Me.lblSold.Style = "ddo-char-set: 1; color: Black; text-decoration: none; text-align: center; font-wei" &
    "ght: bold; background-color: White; font-size: 7.5pt; font-family: Arial; vertic" &
    "al-align: middle; "
        Me.lblSold.Text = "!!Resold / Used"
        Me.lblSold.Top = 0.303125!
        Me.lblSold.Width = 0.8231784!
        '
        'lblPurchased
        '
        Me.lblPurchased.Border.BottomColor = System.Drawing.Color.Black
        Me.lblPurchased.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPurchased.Border.LeftColor = System.Drawing.Color.Black
        Me.lblPurchased.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPurchased.Border.RightColor = System.Drawing.Color.Black
        Me.lblPurchased.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPurchased.Border.TopColor = System.Drawing.Color.Black
        Me.lblPurchased.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.lblPurchased.Height = 0.1968504!
        Me.lblPurchased.HyperLink = Nothing
        Me.lblPurchased.Left = 4.48125!
        Me.lblPurchased.Name = "lblPurchased"
        Me.lblPurchased.Style = "ddo-char-set: 1; color: Black; text-decoration: none; text-align: center; font-wei" &
    "ght: bold; background-color: White; font-size: 7.5pt; font-family: Arial; vertic" &
    "al-align: middle; "
        Me.lblPurchased.Text = "!!Purchases"
        Me.lblPurchased.Top = 0.3!
        Me.lblPurchased.Width = 0.8231784!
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
        Me.lblStarting.Left = 3.615625!
        Me.lblStarting.Name = "lblStarting"
        Me.lblStarting.Style = "ddo-char-set: 1; color: Black; text-decoration: none; text-align: center; font-wei" &
    "ght: bold; background-color: White; font-size: 7.5pt; font-family: Arial; vertic" &
    "al-align: middle; "
        Me.lblStarting.Text = "!!Starting"
        Me.lblStarting.Top = 0.3!
        Me.lblStarting.Width = 0.8231784!
        '
        'txtChange
        '
        Me.txtChange.Border.BottomColor = System.Drawing.Color.Black
        Me.txtChange.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtChange.Border.LeftColor = System.Drawing.Color.Black
        Me.txtChange.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtChange.Border.RightColor = System.Drawing.Color.Black
        Me.txtChange.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtChange.Border.TopColor = System.Drawing.Color.Black
        Me.txtChange.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtChange.CanGrow = False
        Me.txtChange.Height = 0.1968504!
        Me.txtChange.Left = 7.0!
        Me.txtChange.MultiLine = False
        Me.txtChange.Name = "txtChange"
        Me.txtChange.OutputFormat = resources.GetString("txtChange.OutputFormat")
        Me.txtChange.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.txtChange.Top = 0!
        Me.txtChange.Width = 0.8470715!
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
        Me.txtEnding.CanGrow = False
        Me.txtEnding.Height = 0.1968504!
        Me.txtEnding.Left = 6.15!
        Me.txtEnding.MultiLine = False
        Me.txtEnding.Name = "txtEnding"
        Me.txtEnding.OutputFormat = resources.GetString("txtEnding.OutputFormat")
        Me.txtEnding.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.txtEnding.Top = 0!
        Me.txtEnding.Width = 0.8405756!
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
        Me.txtDescription.Left = 0.003125001!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "text-align: left; font-weight: normal; font-size: 9pt; font-family: Arial; white-" &
    "space: nowrap; vertical-align: middle; "
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 3.546875!
        '
        'txtSold
        '
        Me.txtSold.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSold.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtSold.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSold.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtSold.Border.RightColor = System.Drawing.Color.Black
        Me.txtSold.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtSold.Border.TopColor = System.Drawing.Color.Black
        Me.txtSold.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtSold.CanGrow = False
        Me.txtSold.Height = 0.1968504!
        Me.txtSold.Left = 5.265625!
        Me.txtSold.MultiLine = False
        Me.txtSold.Name = "txtSold"
        Me.txtSold.OutputFormat = resources.GetString("txtSold.OutputFormat")
        Me.txtSold.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.txtSold.Text = " "
        Me.txtSold.Top = 0!
        Me.txtSold.Width = 0.8405756!
        '
        'txtPurchased
        '
        Me.txtPurchased.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPurchased.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtPurchased.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPurchased.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtPurchased.Border.RightColor = System.Drawing.Color.Black
        Me.txtPurchased.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtPurchased.Border.TopColor = System.Drawing.Color.Black
        Me.txtPurchased.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtPurchased.CanGrow = False
        Me.txtPurchased.Height = 0.1968504!
        Me.txtPurchased.Left = 4.4!
        Me.txtPurchased.MultiLine = False
        Me.txtPurchased.Name = "txtPurchased"
        Me.txtPurchased.OutputFormat = resources.GetString("txtPurchased.OutputFormat")
        Me.txtPurchased.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.txtPurchased.Text = " "
        Me.txtPurchased.Top = 0!
        Me.txtPurchased.Width = 0.8405756!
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
        Me.txtStarting.CanGrow = False
        Me.txtStarting.Height = 0.1968504!
        Me.txtStarting.Left = 3.5375!
        Me.txtStarting.MultiLine = False
        Me.txtStarting.Name = "txtStarting"
        Me.txtStarting.OutputFormat = resources.GetString("txtStarting.OutputFormat")
        Me.txtStarting.Style = "text-align: right; font-weight: normal; font-size: 8pt; font-family: Arial; verti" &
    "cal-align: middle; "
        Me.txtStarting.Text = " "
        Me.txtStarting.Top = 0!
        Me.txtStarting.Width = 0.8405756!
        '
        'txtEndingTotal
        '
        Me.txtEndingTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEndingTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEndingTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtEndingTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtEndingTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtEndingTotal.CanGrow = False
        Me.txtEndingTotal.Height = 0.1968504!
        Me.txtEndingTotal.Left = 6.1375!
        Me.txtEndingTotal.MultiLine = False
        Me.txtEndingTotal.Name = "txtEndingTotal"
        Me.txtEndingTotal.OutputFormat = resources.GetString("txtEndingTotal.OutputFormat")
        Me.txtEndingTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt;" &
    " font-family: Arial; vertical-align: middle; "
        Me.txtEndingTotal.SummaryGroup = "GroupHeader1"
        Me.txtEndingTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtEndingTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtEndingTotal.Top = 0!
        Me.txtEndingTotal.Width = 0.8485972!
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
        Me.lblTotal.CanGrow = False
        Me.lblTotal.Height = 0.1968504!
        Me.lblTotal.Left = 2.7!
        Me.lblTotal.MultiLine = False
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; background-color: White; fo" &
    "nt-size: 8.25pt; font-family: Arial; vertical-align: middle; "
        Me.lblTotal.Text = "!!Total:"
        Me.lblTotal.Top = 0!
        Me.lblTotal.Width = 0.8!
        '
        'txtStartingTotal
        '
        Me.txtStartingTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtStartingTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtStartingTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtStartingTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtStartingTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtStartingTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtStartingTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtStartingTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtStartingTotal.CanGrow = False
        Me.txtStartingTotal.Height = 0.1968504!
        Me.txtStartingTotal.Left = 3.5375!
        Me.txtStartingTotal.MultiLine = False
        Me.txtStartingTotal.Name = "txtStartingTotal"
        Me.txtStartingTotal.OutputFormat = resources.GetString("txtStartingTotal.OutputFormat")
        Me.txtStartingTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt;" &
    " font-family: Arial; vertical-align: middle; "
        Me.txtStartingTotal.SummaryGroup = "GroupHeader1"
        Me.txtStartingTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtStartingTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtStartingTotal.Text = " "
        Me.txtStartingTotal.Top = 0!
        Me.txtStartingTotal.Width = 0.8485972!
        '
        'txtPurchasedTotal
        '
        Me.txtPurchasedTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtPurchasedTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtPurchasedTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtPurchasedTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtPurchasedTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtPurchasedTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtPurchasedTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtPurchasedTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtPurchasedTotal.CanGrow = False
        Me.txtPurchasedTotal.Height = 0.1968504!
        Me.txtPurchasedTotal.Left = 4.403125!
        Me.txtPurchasedTotal.MultiLine = False
        Me.txtPurchasedTotal.Name = "txtPurchasedTotal"
        Me.txtPurchasedTotal.OutputFormat = resources.GetString("txtPurchasedTotal.OutputFormat")
        Me.txtPurchasedTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt;" &
    " font-family: Arial; vertical-align: middle; "
        Me.txtPurchasedTotal.SummaryGroup = "GroupHeader1"
        Me.txtPurchasedTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPurchasedTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPurchasedTotal.Text = " "
        Me.txtPurchasedTotal.Top = 0!
        Me.txtPurchasedTotal.Width = 0.8485972!
        '
        'txtSoldTotal
        '
        Me.txtSoldTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtSoldTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtSoldTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtSoldTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtSoldTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtSoldTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtSoldTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtSoldTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSoldTotal.CanGrow = False
        Me.txtSoldTotal.Height = 0.1968504!
        Me.txtSoldTotal.Left = 5.26875!
        Me.txtSoldTotal.MultiLine = False
        Me.txtSoldTotal.Name = "txtSoldTotal"
        Me.txtSoldTotal.OutputFormat = resources.GetString("txtSoldTotal.OutputFormat")
        Me.txtSoldTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt;" &
    " font-family: Arial; vertical-align: middle; "
        Me.txtSoldTotal.SummaryGroup = "GroupHeader1"
        Me.txtSoldTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtSoldTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtSoldTotal.Text = " "
        Me.txtSoldTotal.Top = 0!
        Me.txtSoldTotal.Width = 0.8485972!
        '
        'txtChangeTotal
        '
        Me.txtChangeTotal.Border.BottomColor = System.Drawing.Color.Black
        Me.txtChangeTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtChangeTotal.Border.LeftColor = System.Drawing.Color.Black
        Me.txtChangeTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtChangeTotal.Border.RightColor = System.Drawing.Color.Black
        Me.txtChangeTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
        Me.txtChangeTotal.Border.TopColor = System.Drawing.Color.Black
        Me.txtChangeTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtChangeTotal.CanGrow = False
        Me.txtChangeTotal.Height = 0.1968504!
        Me.txtChangeTotal.Left = 7.0!
        Me.txtChangeTotal.MultiLine = False
        Me.txtChangeTotal.Name = "txtChangeTotal"
        Me.txtChangeTotal.OutputFormat = resources.GetString("txtChangeTotal.OutputFormat")
        Me.txtChangeTotal.Style = "text-align: right; font-weight: normal; background-color: White; font-size: 8pt;" &
    " font-family: Arial; vertical-align: middle; "
        Me.txtChangeTotal.SummaryGroup = "GroupHeader1"
        Me.txtChangeTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtChangeTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtChangeTotal.Text = " "
        Me.txtChangeTotal.Top = 0!
        Me.txtChangeTotal.Width = 0.8485972!
        '
        'rptCAISInputsOnt
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.3!
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.3!
        Me.PageSettings.Margins.Top = 0.3!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.885417!
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; " &
            "font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPurchased, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStarting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChange, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEnding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSold, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchased, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStarting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartingTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchasedTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSoldTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChangeTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

	''' <summary>
	''' Start page number
	''' </summary>
	Public WriteOnly Property SetStartPageNumber() As Integer
		Set(ByVal Value As Integer)
			mintStartPageNumber = Value
		End Set
	End Property

	Public WriteOnly Property FiscalYear() As clsGXFiscalYears
		Set(ByVal Value As clsGXFiscalYears)
			mobjFiscalYear = Value
		End Set
	End Property

	Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

		SetDataFields()

		FillFrenchCaptions()

		lblYear.Text = mobjFiscalYear.FiscalYearEnd.Year.ToString

	End Sub

	Private Sub FillFrenchCaptions()

		lblTitle.Text = utlMsg.GetString(-1386151554, "", "", "") 'Payments & Receipts for AgriStabilityt 
		lblDescription.Text = utlMsg.GetString(840032206, "", "", "") 'Description
		lblTotal.Text = utlMsg.GetString(-176297642, "", "", "") 'Total:
		lblStarting.Text = utlMsg.GetString(451880731, "", "", "") 'Starting
		lblEnding.Text = utlMsg.GetString(672701714, "", "", "") 'Ending
		lblPurchased.Text = utlMsg.GetString(421941342, "", "", "") 'Purchased
		lblSold.Text = utlMsg.GetString(1126033627, "", "", "") 'Sold
		lblChange.Text = utlMsg.GetString(-1643744699, "", "", "") 'Change(%)

	End Sub

	Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format

		lblPageNumberText.Text = "Page " & PageNumber + mintStartPageNumber - 1

	End Sub

    Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format

        mintSection = Fields("Section").Value '1=Crop, 2=NisaLand, 3=NisaLvst 
        Select Case CInt(Fields("Section").Value)
            Case 1
                lblSectionHeader.Text = utlMsg.GetString(-1560647484, "", "", "") 'Crop Inventory Worksheet
            Case 2
                lblSectionHeader.Text = utlMsg.GetString(363767537, "", "", "") 'Land Inventory Worksheet
            Case 3
                lblSectionHeader.Text = utlMsg.GetString(-1961831123, "", "", "") 'Livestock Inventory Worksheet
        End Select
        If mintSection > 1 Then 'Don't print the following Land and Livestock
            lblPurchased.Visible = False
            lblSold.Visible = False
            txtPurchased.Visible = False
            txtSold.Visible = False
            txtPurchasedTotal.Visible = False
            txtSoldTotal.Visible = False
            lblStarting.Location = lblSold.Location 'Move Starting up to be in sold's place
        End If
        mblnSwitch = True

    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        If mblnSwitch Then
            Detail.BackColor = System.Drawing.Color.Gainsboro
        Else
            Detail.BackColor = System.Drawing.Color.White
        End If

        mblnSwitch = Not mblnSwitch

        If mintSection > 1 Then 'this inputs and purchases move starting inventory in Livestock and Land sections
            txtStarting.Location = txtSold.Location
        End If

    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format

        If mintSection > 1 Then 'this inputs and purchases move starting inventory in Livestock and Land sections
            txtStartingTotal.Location = txtSoldTotal.Location
            lblTotal.Location = New System.Drawing.PointF(4.4, 0)
        End If

    End Sub

    Private Sub Detail_BeforePrint(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.BeforePrint

        Dim strStartingLink As String = Nothing
        Dim strEndingLink As String = Nothing
        
            If utlReport.ShowDrillDowns Then
                Select Case CInt(mtxtSection.Value)
                    Case 1 'Crop
                        If CStr(mtxtAgristabilityCommodityId.Value) = String.Empty Then Exit Select
                        strStartingLink = String.Format("{0};{1};{2}", 22, mobjFiscalYear.FiscalYearID, mtxtAgristabilityCommodityId.Value)
                        strEndingLink = strStartingLink
                    Case 2 'Land 
                        If CStr(mtxtGroupingID.Value) = String.Empty Then Exit Select
                        strStartingLink = String.Format("{0};{1};{2}", 23, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
                        strEndingLink = String.Format("{0};{1};{2}", 24, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
                    Case 3 'Livestock 
                        If CStr(mtxtGroupingID.Value) = String.Empty Then Exit Select
                        strStartingLink = String.Format("{0};{1};{2}", 25, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
                        strEndingLink = String.Format("{0};{1};{2}", 26, mobjFiscalYear.FiscalYearID, mtxtGroupingID.Value)
                End Select
            End If

        txtDescription.HyperLink = Nothing
        txtStarting.HyperLink = strStartingLink
        txtEnding.HyperLink = strEndingLink
        txtPurchased.HyperLink = strStartingLink
        txtSold.HyperLink = strStartingLink
        txtChange.HyperLink = Nothing

    End Sub

    Private Sub SetDataFields()

        utlReport.SetGroupHeader(GroupHeader1, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Section)

        utlReport.SetField(txtChange, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Change, "")
        utlReport.SetField(txtEnding, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Ending, "")
        utlReport.SetField(txtDescription, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Description, "")
        utlReport.SetField(txtSold, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Sales, "")
        utlReport.SetField(txtPurchased, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Purchases, "")
        utlReport.SetField(txtStarting, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Beginning, "")

        utlReport.SetField(txtEndingTotal, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Ending, "")
        utlReport.SetField(txtStartingTotal, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Beginning, "")
        utlReport.SetField(txtPurchasedTotal, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Purchases, "")
        utlReport.SetField(txtSoldTotal, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Sales, "")
        utlReport.SetField(txtChangeTotal, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Change, "")

        mtxtAgristabilityCommodityId = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportCrop.menmReportCrop.AgristabilityCommodityId, "")
        mtxtGroupingID = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.GroupingId, "")
        mtxtSection = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Section, "")

    End Sub

End Class
