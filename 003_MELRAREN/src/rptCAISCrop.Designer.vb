''' <summary>
''' Summary description for rptCAISCrop.
''' </summary>
Partial Class rptCAISCrop

#Region "ActiveReports Designer generated code"
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader = Nothing
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader = Nothing
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail = Nothing
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter = Nothing
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter = Nothing
	Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblQuantitySold As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblQuantityUsedAsFeed As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEnding As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblChangeInQuantity As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblQuantityPurchased As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblQuantityProduced As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblStarting As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAcres As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblUnits As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCropGrade As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSectionHeader As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPageNumberText As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblQuantityUsedAsSeed As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblYield As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblLandlord As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtEnding As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtChangeQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtFeed As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSold As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPurchased As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtQuantityProduced As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtStarting As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtAcres As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtUnits As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtCropGrade As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtSeed As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtYield As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtLandlord As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtTotalAcres As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCAISCrop))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.txtEnding = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtChangeQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtFeed = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSold = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtPurchased = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtQuantityProduced = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtStarting = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtAcres = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtUnits = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtCropGrade = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSeed = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtYield = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtLandlord = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.txtTotalAcres = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblQuantitySold = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblQuantityUsedAsFeed = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEnding = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblChangeInQuantity = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblQuantityPurchased = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblQuantityProduced = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblStarting = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblAcres = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblUnits = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblCropGrade = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblSectionHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblPageNumberText = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblQuantityUsedAsSeed = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblYield = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblLandlord = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		CType(Me.txtEnding, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCode, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtChangeQuantity, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtFeed, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSold, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtPurchased, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtQuantityProduced, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtStarting, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAcres, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtUnits, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCropGrade, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSeed, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtYield, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtLandlord, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotalAcres, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotal, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitle, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblQuantitySold, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblQuantityUsedAsFeed, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEnding, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblChangeInQuantity, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblCode, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblQuantityPurchased, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblQuantityProduced, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblStarting, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAcres, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblUnits, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblCropGrade, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSectionHeader, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPageNumberText, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblYear, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblQuantityUsedAsSeed, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblYield, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblLandlord, ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtQuantityProduced, Me.txtLandlord, Me.txtEnding, Me.txtCode, Me.txtChangeQuantity, Me.txtFeed, Me.txtSold, Me.txtPurchased, Me.txtStarting, Me.txtAcres, Me.txtUnits, Me.txtCropGrade, Me.txtSeed, Me.txtYield})
		Me.Detail.Height = 0.1979167!
		Me.Detail.KeepTogether = True
		Me.Detail.Name = "Detail"
		'
		'txtEnding
		'
		Me.txtEnding.CanGrow = False
		Me.txtEnding.Height = 0.1968504!
		Me.txtEnding.Left = 8.881!
		Me.txtEnding.MultiLine = False
		Me.txtEnding.Name = "txtEnding"
		Me.txtEnding.OutputFormat = resources.GetString("txtEnding.OutputFormat")
		Me.txtEnding.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtEnding.Text = Nothing
		Me.txtEnding.Top = 0.0!
		Me.txtEnding.Width = 0.629921!
		'
		'txtCode
		'
		Me.txtCode.CanGrow = False
		Me.txtCode.Height = 0.197!
		Me.txtCode.Left = 0.0!
		Me.txtCode.MultiLine = False
		Me.txtCode.Name = "txtCode"
		Me.txtCode.Style = "font-size: 7pt; font-weight: normal; text-align: center; vertical-align: middle; " &
    "ddo-char-set: 1"
		Me.txtCode.Text = Nothing
		Me.txtCode.Top = 0.0!
		Me.txtCode.Width = 0.404!
		'
		'txtChangeQuantity
		'
		Me.txtChangeQuantity.CanGrow = False
		Me.txtChangeQuantity.Height = 0.1968504!
		Me.txtChangeQuantity.Left = 9.51!
		Me.txtChangeQuantity.MultiLine = False
		Me.txtChangeQuantity.Name = "txtChangeQuantity"
		Me.txtChangeQuantity.OutputFormat = resources.GetString("txtChangeQuantity.OutputFormat")
		Me.txtChangeQuantity.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtChangeQuantity.Text = Nothing
		Me.txtChangeQuantity.Top = 0.0!
		Me.txtChangeQuantity.Width = 0.629921!
		'
		'txtFeed
		'
		Me.txtFeed.CanGrow = False
		Me.txtFeed.Height = 0.1968504!
		Me.txtFeed.Left = 7.656833!
		Me.txtFeed.MultiLine = False
		Me.txtFeed.Name = "txtFeed"
		Me.txtFeed.OutputFormat = resources.GetString("txtFeed.OutputFormat")
		Me.txtFeed.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtFeed.Text = Nothing
		Me.txtFeed.Top = 0.0!
		Me.txtFeed.Width = 0.6299215!
		'
		'txtSold
		'
		Me.txtSold.CanGrow = False
		Me.txtSold.Height = 0.1968504!
		Me.txtSold.Left = 7.02691!
		Me.txtSold.MultiLine = False
		Me.txtSold.Name = "txtSold"
		Me.txtSold.OutputFormat = resources.GetString("txtSold.OutputFormat")
		Me.txtSold.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtSold.Text = Nothing
		Me.txtSold.Top = 0.0!
		Me.txtSold.Width = 0.6299215!
		'
		'txtPurchased
		'
		Me.txtPurchased.CanGrow = False
		Me.txtPurchased.Height = 0.197!
		Me.txtPurchased.Left = 6.39699!
		Me.txtPurchased.MultiLine = False
		Me.txtPurchased.Name = "txtPurchased"
		Me.txtPurchased.OutputFormat = resources.GetString("txtPurchased.OutputFormat")
		Me.txtPurchased.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtPurchased.Text = Nothing
		Me.txtPurchased.Top = 0.0!
		Me.txtPurchased.Width = 0.64!
		'
		'txtQuantityProduced
		'
		Me.txtQuantityProduced.CanGrow = False
		Me.txtQuantityProduced.Height = 0.1968504!
		Me.txtQuantityProduced.Left = 5.767069!
		Me.txtQuantityProduced.MultiLine = False
		Me.txtQuantityProduced.Name = "txtQuantityProduced"
		Me.txtQuantityProduced.OutputFormat = resources.GetString("txtQuantityProduced.OutputFormat")
		Me.txtQuantityProduced.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtQuantityProduced.Text = Nothing
		Me.txtQuantityProduced.Top = 0.0!
		Me.txtQuantityProduced.Width = 0.629921!
		'
		'txtStarting
		'
		Me.txtStarting.CanGrow = False
		Me.txtStarting.Height = 0.197!
		Me.txtStarting.Left = 4.502427!
		Me.txtStarting.MultiLine = False
		Me.txtStarting.Name = "txtStarting"
		Me.txtStarting.OutputFormat = resources.GetString("txtStarting.OutputFormat")
		Me.txtStarting.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtStarting.Text = Nothing
		Me.txtStarting.Top = 0.0!
		Me.txtStarting.Width = 0.64!
		'
		'txtAcres
		'
		Me.txtAcres.CanGrow = False
		Me.txtAcres.Height = 0.1968504!
		Me.txtAcres.Left = 3.87308!
		Me.txtAcres.MultiLine = False
		Me.txtAcres.Name = "txtAcres"
		Me.txtAcres.OutputFormat = resources.GetString("txtAcres.OutputFormat")
		Me.txtAcres.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle; dd" &
    "o-char-set: 1"
		Me.txtAcres.Text = Nothing
		Me.txtAcres.Top = 0.0!
		Me.txtAcres.Width = 0.6299212!
		'
		'txtUnits
		'
		Me.txtUnits.CanGrow = False
		Me.txtUnits.Height = 0.1968504!
		Me.txtUnits.Left = 3.40064!
		Me.txtUnits.MultiLine = False
		Me.txtUnits.Name = "txtUnits"
		Me.txtUnits.OutputFormat = resources.GetString("txtUnits.OutputFormat")
		Me.txtUnits.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle; dd" &
    "o-char-set: 1"
		Me.txtUnits.Text = Nothing
		Me.txtUnits.Top = 0.0!
		Me.txtUnits.Width = 0.4638288!
		'
		'txtCropGrade
		'
		Me.txtCropGrade.Height = 0.197!
		Me.txtCropGrade.Left = 0.4013897!
		Me.txtCropGrade.Name = "txtCropGrade"
		Me.txtCropGrade.Style = "font-size: 7pt; font-weight: normal; text-align: left; vertical-align: middle; wh" &
    "ite-space: inherit; ddo-char-set: 1"
		Me.txtCropGrade.Text = Nothing
		Me.txtCropGrade.Top = 0.0!
		Me.txtCropGrade.Width = 2.998!
		'
		'txtSeed
		'
		Me.txtSeed.CanGrow = False
		Me.txtSeed.Height = 0.1968504!
		Me.txtSeed.Left = 8.280848!
		Me.txtSeed.MultiLine = False
		Me.txtSeed.Name = "txtSeed"
		Me.txtSeed.OutputFormat = resources.GetString("txtSeed.OutputFormat")
		Me.txtSeed.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtSeed.Text = Nothing
		Me.txtSeed.Top = 0.0!
		Me.txtSeed.Width = 0.6299215!
		'
		'txtYield
		'
		Me.txtYield.CanGrow = False
		Me.txtYield.Height = 0.197!
		Me.txtYield.Left = 5.135015!
		Me.txtYield.MultiLine = False
		Me.txtYield.Name = "txtYield"
		Me.txtYield.OutputFormat = resources.GetString("txtYield.OutputFormat")
		Me.txtYield.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtYield.Text = Nothing
		Me.txtYield.Top = 0.0!
		Me.txtYield.Width = 0.64!
		'
		'txtLandlord
		'
		Me.txtLandlord.CanGrow = False
		Me.txtLandlord.Height = 0.1968504!
		Me.txtLandlord.Left = 5.767069!
		Me.txtLandlord.MultiLine = False
		Me.txtLandlord.Name = "txtLandlord"
		Me.txtLandlord.OutputFormat = resources.GetString("txtLandlord.OutputFormat")
		Me.txtLandlord.Style = "font-size: 7pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.txtLandlord.Text = Nothing
		Me.txtLandlord.Top = 0.0!
		Me.txtLandlord.Visible = False
		Me.txtLandlord.Width = 0.629921!
		'
		'ReportHeader
		'
		Me.ReportHeader.Height = 0.0!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.CanGrow = False
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalAcres, Me.lblTotal})
		Me.ReportFooter.Height = 0.2291667!
		Me.ReportFooter.KeepTogether = True
		Me.ReportFooter.Name = "ReportFooter"
		'
		'txtTotalAcres
		'
		Me.txtTotalAcres.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtTotalAcres.CanGrow = False
		Me.txtTotalAcres.Height = 0.1968504!
		Me.txtTotalAcres.Left = 3.872785!
		Me.txtTotalAcres.MultiLine = False
		Me.txtTotalAcres.Name = "txtTotalAcres"
		Me.txtTotalAcres.OutputFormat = resources.GetString("txtTotalAcres.OutputFormat")
		Me.txtTotalAcres.Style = "background-color: White; font-size: 8pt; font-weight: normal; text-align: right; " &
    "vertical-align: middle"
		Me.txtTotalAcres.Text = Nothing
		Me.txtTotalAcres.Top = 0.0!
		Me.txtTotalAcres.Width = 0.6299212!
		'
		'lblTotal
		'
		Me.lblTotal.Height = 0.1428395!
		Me.lblTotal.HyperLink = Nothing
		Me.lblTotal.Left = 3.2!
		Me.lblTotal.Name = "lblTotal"
		Me.lblTotal.Style = "color: Black; font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align" &
    ": right; text-decoration: none; vertical-align: middle"
		Me.lblTotal.Text = "!!Total:"
		Me.lblTotal.Top = 0.02743614!
		Me.lblTotal.Width = 0.6091039!
		'
		'PageHeader
		'
		Me.PageHeader.CanGrow = False
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTitle, Me.lblQuantitySold, Me.lblQuantityUsedAsFeed, Me.lblEnding, Me.lblChangeInQuantity, Me.lblCode, Me.lblQuantityPurchased, Me.lblQuantityProduced, Me.lblStarting, Me.lblAcres, Me.lblUnits, Me.lblCropGrade, Me.lblSectionHeader, Me.lblPageNumberText, Me.lblYear, Me.lblQuantityUsedAsSeed, Me.lblYield, Me.lblLandlord})
		Me.PageHeader.Height = 1.260417!
		Me.PageHeader.Name = "PageHeader"
		'
		'lblTitle
		'
		Me.lblTitle.Height = 0.2362205!
		Me.lblTitle.HyperLink = Nothing
		Me.lblTitle.Left = 0.0!
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Style = "color: Black; font-size: 11pt; font-weight: bold; text-align: center; vertical-ali" &
    "gn: middle; ddo-char-set: 1"
		Me.lblTitle.Text = "!!AgriStability Information Report!!"
		Me.lblTitle.Top = 0.0!
		Me.lblTitle.Width = 10.15!
		'
		'lblQuantitySold
		'
		Me.lblQuantitySold.Height = 0.75!
		Me.lblQuantitySold.HyperLink = Nothing
		Me.lblQuantitySold.Left = 7.0625!
		Me.lblQuantitySold.Name = "lblQuantitySold"
		Me.lblQuantitySold.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-alig" &
    "n: center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblQuantitySold.Text = "!!Quantity Sold"
		Me.lblQuantitySold.Top = 0.5!
		Me.lblQuantitySold.Width = 0.625!
		'
		'lblQuantityUsedAsFeed
		'
		Me.lblQuantityUsedAsFeed.Height = 0.75!
		Me.lblQuantityUsedAsFeed.HyperLink = Nothing
		Me.lblQuantityUsedAsFeed.Left = 7.6875!
		Me.lblQuantityUsedAsFeed.Name = "lblQuantityUsedAsFeed"
		Me.lblQuantityUsedAsFeed.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-alig" &
    "n: center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblQuantityUsedAsFeed.Text = "!!Quantity Used As Feed"
		Me.lblQuantityUsedAsFeed.Top = 0.5!
		Me.lblQuantityUsedAsFeed.Width = 0.625!
		'
		'lblEnding
		'
		Me.lblEnding.Height = 0.75!
		Me.lblEnding.HyperLink = Nothing
		Me.lblEnding.Left = 8.9375!
		Me.lblEnding.Name = "lblEnding"
		Me.lblEnding.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align" &
    ": center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblEnding.Text = "!!Ending Inventory"
		Me.lblEnding.Top = 0.5!
		Me.lblEnding.Width = 0.625!
		'
		'lblChangeInQuantity
		'
		Me.lblChangeInQuantity.Height = 0.75!
		Me.lblChangeInQuantity.HyperLink = Nothing
		Me.lblChangeInQuantity.Left = 9.5625!
		Me.lblChangeInQuantity.Name = "lblChangeInQuantity"
		Me.lblChangeInQuantity.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-alig" &
    "n: center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblChangeInQuantity.Text = "!!Change in Quantity"
		Me.lblChangeInQuantity.Top = 0.5!
		Me.lblChangeInQuantity.Width = 0.6775007!
		'
		'lblCode
		'
		Me.lblCode.Height = 0.75!
		Me.lblCode.HyperLink = Nothing
		Me.lblCode.Left = 0.0!
		Me.lblCode.Name = "lblCode"
		Me.lblCode.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align:" &
    " center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblCode.Text = "!!Code"
		Me.lblCode.Top = 0.5!
		Me.lblCode.Width = 0.375!
		'
		'lblQuantityPurchased
		'
		Me.lblQuantityPurchased.Height = 0.75!
		Me.lblQuantityPurchased.HyperLink = Nothing
		Me.lblQuantityPurchased.Left = 6.4375!
		Me.lblQuantityPurchased.Name = "lblQuantityPurchased"
		Me.lblQuantityPurchased.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-alig" &
    "n: center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblQuantityPurchased.Text = "!!Quantity Purchased"
		Me.lblQuantityPurchased.Top = 0.5!
		Me.lblQuantityPurchased.Width = 0.625!
		'
		'lblQuantityProduced
		'
		Me.lblQuantityProduced.Height = 0.75!
		Me.lblQuantityProduced.HyperLink = Nothing
		Me.lblQuantityProduced.Left = 5.8125!
		Me.lblQuantityProduced.Name = "lblQuantityProduced"
		Me.lblQuantityProduced.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-alig" &
    "n: center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblQuantityProduced.Text = "!!Quantity Produced"
		Me.lblQuantityProduced.Top = 0.5!
		Me.lblQuantityProduced.Width = 0.625!
		'
		'lblStarting
		'
		Me.lblStarting.Height = 0.75!
		Me.lblStarting.HyperLink = Nothing
		Me.lblStarting.Left = 4.5625!
		Me.lblStarting.Name = "lblStarting"
		Me.lblStarting.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align" &
    ": center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblStarting.Text = "!!Starting Inventory"
		Me.lblStarting.Top = 0.5!
		Me.lblStarting.Width = 0.625!
		'
		'lblAcres
		'
		Me.lblAcres.Height = 0.75!
		Me.lblAcres.HyperLink = Nothing
		Me.lblAcres.Left = 3.9375!
		Me.lblAcres.Name = "lblAcres"
		Me.lblAcres.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align:" &
    " center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblAcres.Text = "!!     Acres /       Hectares"
		Me.lblAcres.Top = 0.5!
		Me.lblAcres.Width = 0.625!
		'
		'lblUnits
		'
		Me.lblUnits.Height = 0.75!
		Me.lblUnits.HyperLink = Nothing
		Me.lblUnits.Left = 3.4375!
		Me.lblUnits.Name = "lblUnits"
		Me.lblUnits.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align:" &
    " center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblUnits.Text = "!!Units"
		Me.lblUnits.Top = 0.5!
		Me.lblUnits.Width = 0.5!
		'
		'lblCropGrade
		'
		Me.lblCropGrade.Height = 0.75!
		Me.lblCropGrade.HyperLink = Nothing
		Me.lblCropGrade.Left = 0.375!
		Me.lblCropGrade.Name = "lblCropGrade"
		Me.lblCropGrade.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align" &
    ": center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblCropGrade.Text = "!!Crop/Grade"
		Me.lblCropGrade.Top = 0.5!
		Me.lblCropGrade.Width = 3.0!
		'
		'lblSectionHeader
		'
		Me.lblSectionHeader.Height = 0.2716535!
		Me.lblSectionHeader.HyperLink = Nothing
		Me.lblSectionHeader.Left = 0.0!
		Me.lblSectionHeader.Name = "lblSectionHeader"
		Me.lblSectionHeader.Style = "color: Black; font-family: Arial; font-size: 11pt; font-weight: bold; text-align" &
    ": center; vertical-align: middle; ddo-char-set: 1"
		Me.lblSectionHeader.Text = "!!Crop Inventory Worksheet!!"
		Me.lblSectionHeader.Top = 0.1875!
		Me.lblSectionHeader.Width = 10.16535!
		'
		'lblPageNumberText
		'
		Me.lblPageNumberText.Height = 0.236!
		Me.lblPageNumberText.HyperLink = Nothing
		Me.lblPageNumberText.Left = 9.25!
		Me.lblPageNumberText.Name = "lblPageNumberText"
		Me.lblPageNumberText.Style = "color: Black; font-family: Arial; font-size: 8pt; font-weight: bold; text-align:" &
    " right; vertical-align: middle; ddo-char-set: 1"
		Me.lblPageNumberText.Text = "Page <PAGE>"
		Me.lblPageNumberText.Top = 0.0!
		Me.lblPageNumberText.Width = 0.9253194!
		'
		'lblYear
		'
		Me.lblYear.Height = 0.2362205!
		Me.lblYear.HyperLink = Nothing
		Me.lblYear.Left = 0.0!
		Me.lblYear.Name = "lblYear"
		Me.lblYear.Style = "color: Black; font-size: 8pt; font-weight: bold; text-align: left; vertical-align:" &
    " middle; ddo-char-set: 1"
		Me.lblYear.Text = "<YEAR>"
		Me.lblYear.Top = 0.0!
		Me.lblYear.Width = 0.625!
		'
		'lblQuantityUsedAsSeed
		'
		Me.lblQuantityUsedAsSeed.Height = 0.75!
		Me.lblQuantityUsedAsSeed.HyperLink = Nothing
		Me.lblQuantityUsedAsSeed.Left = 8.3125!
		Me.lblQuantityUsedAsSeed.Name = "lblQuantityUsedAsSeed"
		Me.lblQuantityUsedAsSeed.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-alig" &
    "n: center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblQuantityUsedAsSeed.Text = "!!Quantity Used As Seed"
		Me.lblQuantityUsedAsSeed.Top = 0.5!
		Me.lblQuantityUsedAsSeed.Width = 0.625!
		'
		'lblYield
		'
		Me.lblYield.Height = 0.75!
		Me.lblYield.HyperLink = Nothing
		Me.lblYield.Left = 5.1875!
		Me.lblYield.Name = "lblYield"
		Me.lblYield.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align" &
    ": center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblYield.Text = "!!Yield"
		Me.lblYield.Top = 0.5!
		Me.lblYield.Width = 0.625!
		'
		'lblLandlord
		'
		Me.lblLandlord.Height = 0.75!
		Me.lblLandlord.HyperLink = Nothing
		Me.lblLandlord.Left = 5.8125!
		Me.lblLandlord.Name = "lblLandlord"
		Me.lblLandlord.Style = "color: Black; font-family: Arial; font-size: 7.5pt; font-weight: bold; text-align" &
    ": center; text-decoration: none; vertical-align: middle; ddo-char-set: 1"
		Me.lblLandlord.Text = "!!Landlord / Crop Share"
		Me.lblLandlord.Top = 0.5!
		Me.lblLandlord.Visible = False
		Me.lblLandlord.Width = 0.625!
		'
		'PageFooter
		'
		Me.PageFooter.Height = 0.0!
		Me.PageFooter.Name = "PageFooter"
		'
		'rptCAISCrop
		'
		Me.MasterReport = False
		Me.PageSettings.Margins.Bottom = 0.3!
		Me.PageSettings.Margins.Left = 0.3!
		Me.PageSettings.Margins.Right = 0.3!
		Me.PageSettings.Margins.Top = 0.3!
		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 10.23958!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: " &
            "14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.txtEnding, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCode, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtChangeQuantity, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtFeed, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSold, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtPurchased, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtQuantityProduced, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtStarting, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAcres, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtUnits, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCropGrade, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSeed, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtYield, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtLandlord, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotalAcres, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotal, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitle, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblQuantitySold, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblQuantityUsedAsFeed, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEnding, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblChangeInQuantity, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblCode, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblQuantityPurchased, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblQuantityProduced, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblStarting, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAcres, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblUnits, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblCropGrade, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSectionHeader, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPageNumberText, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblYear, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblQuantityUsedAsSeed, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblYield, ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblLandlord, ComponentModel.ISupportInitialize).EndInit()
		CType(Me, ComponentModel.ISupportInitialize).EndInit()

	End Sub


#End Region
End Class
