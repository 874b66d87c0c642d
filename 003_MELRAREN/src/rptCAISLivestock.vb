''' <summary>
''' Builds a landscape livestock inventory worksheet, one detail row per livestock line showing
''' code, description and head counts from starting inventory through to change in quantity. Before
''' running it, the caller must assign FiscalYear and may assign SetStartPageNumber. At report start
''' the report binds the data fields, creates a hidden commodity field, loads localized captions,
''' adapts the layout to the province and prints the year. While rows are formatted, shading
''' alternates and transfers in and out add into two footer boxes, so the footer shows both totals
''' for comparison. Before each row prints, drill-down links are added or cleared, and the page
''' header shifts page numbers by the requested start.
''' </summary>
Friend Class rptCAISLivestock
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' A default of 1 leaves page numbers unchanged when no start page is set.
    ''' </summary>
    Dim mintStartPageNumber As Integer = 1
    ''' <summary>
    ''' Read in two places, with no check for Nothing: FiscalYearEnd at report start for the year
    ''' label, and FiscalYearID in every drill-down link.
    ''' </summary>
    Dim mobjFiscalYear As clsGXFiscalYears
    ''' <summary>
    ''' Not one of the designed controls: SetDataFields creates it at report start, so it stays
    ''' Nothing until then, and Detail_BeforePrint reads its Value for each row.
    ''' </summary>
    Dim mtxtAgristabilityCommodityId As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStarting As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSales As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEnding As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPurchases As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeaths As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransfersIn As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTransfersOut As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBirths As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblChangeQuantity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblSectionHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPageNumberText As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblYear As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtStartingHead As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBirths As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPurchasedHead As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSalesHead As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDeaths As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTransferIn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTransferOut As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEndingHead As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtChangeQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Not bound to data; each holds a running sum that Detail_Format adds to row by row, and it
    ''' prints once in the report footer.
    ''' </summary>
    Private txtTotalTransfersIn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalTransfersOut As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Declared as a TextBox despite the lbl prefix; it carries the footer caption, which
    ''' FillFrenchCaptions overwrites.
    ''' </summary>
    Private lblTotalTransfers As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New()
        ' InitializeComponent creates every section and control, so it must run before any
        ' property setter or report event touches them.
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptCAISLivestock))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStartingHead = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBirths = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPurchasedHead = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSalesHead = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDeaths = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTransferIn = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTransferOut = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEndingHead = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtChangeQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtTotalTransfersIn = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalTransfersOut = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotalTransfers = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStarting = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEnding = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPurchases = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeaths = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransfersIn = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransfersOut = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBirths = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChangeQuantity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSectionHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPageNumberText = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblYear = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStartingHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBirths, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPurchasedHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSalesHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDeaths, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransferIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransferOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEndingHead, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChangeQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalTransfersIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalTransfersOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalTransfers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStarting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEnding, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPurchases, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeaths, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransfersIn, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransfersOut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBirths, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChangeQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtCode, Me.txtStartingHead, Me.txtBirths, Me.txtPurchasedHead, Me.txtSalesHead, Me.txtDeaths, Me.txtTransferIn, Me.txtTransferOut, Me.txtEndingHead, Me.txtChangeQuantity})
        Me.Detail.Height = 0.1979167!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.197!
        Me.txtDescription.Left = 0.433686!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: left; ver" &
    "tical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescription.Text = Nothing
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 4.14!
        '
        'txtCode
        '
        Me.txtCode.CanGrow = False
        Me.txtCode.Height = 0.1968504!
        Me.txtCode.Left = 0.0!
        Me.txtCode.MultiLine = False
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: center; ve" &
    "rtical-align: middle"
        Me.txtCode.Text = Nothing
        Me.txtCode.Top = 0.0!
        Me.txtCode.Width = 0.3937007!
        '
        'txtStartingHead
        '
        Me.txtStartingHead.CanGrow = False
        Me.txtStartingHead.Height = 0.1968504!
        Me.txtStartingHead.Left = 4.5625!
        Me.txtStartingHead.MultiLine = False
        Me.txtStartingHead.Name = "txtStartingHead"
        Me.txtStartingHead.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtStartingHead.Text = Nothing
        Me.txtStartingHead.Top = 0.0!
        Me.txtStartingHead.Width = 0.6008855!
        '
        'txtBirths
        '
        Me.txtBirths.CanGrow = False
        Me.txtBirths.Height = 0.1968504!
        Me.txtBirths.Left = 5.169086!
        Me.txtBirths.MultiLine = False
        Me.txtBirths.Name = "txtBirths"
        Me.txtBirths.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle"
        Me.txtBirths.Text = Nothing
        Me.txtBirths.Top = 0.0!
        Me.txtBirths.Width = 0.6299213!
        '
        'txtPurchasedHead
        '
        Me.txtPurchasedHead.CanGrow = False
        Me.txtPurchasedHead.Height = 0.197!
        Me.txtPurchasedHead.Left = 5.799007!
        Me.txtPurchasedHead.MultiLine = False
        Me.txtPurchasedHead.Name = "txtPurchasedHead"
        Me.txtPurchasedHead.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtPurchasedHead.Text = Nothing
        Me.txtPurchasedHead.Top = 0.0!
        Me.txtPurchasedHead.Width = 0.64!
        '
        'txtSalesHead
        '
        Me.txtSalesHead.CanGrow = False
        Me.txtSalesHead.Height = 0.1968504!
        Me.txtSalesHead.Left = 6.428929!
        Me.txtSalesHead.MultiLine = False
        Me.txtSalesHead.Name = "txtSalesHead"
        Me.txtSalesHead.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtSalesHead.Text = Nothing
        Me.txtSalesHead.Top = 0.0!
        Me.txtSalesHead.Width = 0.6299213!
        '
        'txtDeaths
        '
        Me.txtDeaths.CanGrow = False
        Me.txtDeaths.Height = 0.197!
        Me.txtDeaths.Left = 7.058847!
        Me.txtDeaths.MultiLine = False
        Me.txtDeaths.Name = "txtDeaths"
        Me.txtDeaths.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ver" &
    "tical-align: middle"
        Me.txtDeaths.Text = Nothing
        Me.txtDeaths.Top = 0.0!
        Me.txtDeaths.Width = 0.64!
        '
        'txtTransferIn
        '
        Me.txtTransferIn.CanGrow = False
        Me.txtTransferIn.Height = 0.1968504!
        Me.txtTransferIn.Left = 7.688771!
        Me.txtTransferIn.MultiLine = False
        Me.txtTransferIn.Name = "txtTransferIn"
        Me.txtTransferIn.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtTransferIn.Text = Nothing
        Me.txtTransferIn.Top = 0.0!
        Me.txtTransferIn.Width = 0.6299213!
        '
        'txtTransferOut
        '
        Me.txtTransferOut.CanGrow = False
        Me.txtTransferOut.Height = 0.1968504!
        Me.txtTransferOut.Left = 8.318694!
        Me.txtTransferOut.MultiLine = False
        Me.txtTransferOut.Name = "txtTransferOut"
        Me.txtTransferOut.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtTransferOut.Text = Nothing
        Me.txtTransferOut.Top = 0.0!
        Me.txtTransferOut.Width = 0.6299213!
        '
        'txtEndingHead
        '
        Me.txtEndingHead.CanGrow = False
        Me.txtEndingHead.Height = 0.1968504!
        Me.txtEndingHead.Left = 8.942708!
        Me.txtEndingHead.MultiLine = False
        Me.txtEndingHead.Name = "txtEndingHead"
        Me.txtEndingHead.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtEndingHead.Text = Nothing
        Me.txtEndingHead.Top = 0.0!
        Me.txtEndingHead.Width = 0.6299213!
        '
        'txtChangeQuantity
        '
        Me.txtChangeQuantity.CanGrow = False
        Me.txtChangeQuantity.Height = 0.1968504!
        Me.txtChangeQuantity.Left = 9.616!
        Me.txtChangeQuantity.MultiLine = False
        Me.txtChangeQuantity.Name = "txtChangeQuantity"
        Me.txtChangeQuantity.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtChangeQuantity.Text = Nothing
        Me.txtChangeQuantity.Top = 0.0!
        Me.txtChangeQuantity.Width = 0.6299213!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.CanGrow = False
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalTransfersIn, Me.txtTotalTransfersOut, Me.lblTotalTransfers})
        Me.ReportFooter.Height = 0.2597222!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtTotalTransfersIn
        '
        Me.txtTotalTransfersIn.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalTransfersIn.CanGrow = False
        Me.txtTotalTransfersIn.Height = 0.1968504!
        Me.txtTotalTransfersIn.Left = 7.7!
        Me.txtTotalTransfersIn.MultiLine = False
        Me.txtTotalTransfersIn.Name = "txtTotalTransfersIn"
        Me.txtTotalTransfersIn.Style = "background-color: White; font-family: Arial; font-size: 8pt; font-weight: normal" &
    "; text-align: right; vertical-align: middle"
        Me.txtTotalTransfersIn.Text = Nothing
        Me.txtTotalTransfersIn.Top = 0.0!
        Me.txtTotalTransfersIn.Width = 0.6134844!
        '
        'txtTotalTransfersOut
        '
        Me.txtTotalTransfersOut.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalTransfersOut.CanGrow = False
        Me.txtTotalTransfersOut.Height = 0.197!
        Me.txtTotalTransfersOut.Left = 8.35!
        Me.txtTotalTransfersOut.MultiLine = False
        Me.txtTotalTransfersOut.Name = "txtTotalTransfersOut"
        Me.txtTotalTransfersOut.Style = "background-color: White; font-family: Arial; font-size: 8pt; font-weight: normal" &
    "; text-align: right; vertical-align: middle"
        Me.txtTotalTransfersOut.Text = Nothing
        Me.txtTotalTransfersOut.Top = 0.0!
        Me.txtTotalTransfersOut.Width = 0.6034852!
        '
        'lblTotalTransfers
        '
        Me.lblTotalTransfers.CanGrow = False
        Me.lblTotalTransfers.Height = 0.1968504!
        Me.lblTotalTransfers.Left = 3.13349!
        Me.lblTotalTransfers.MultiLine = False
        Me.lblTotalTransfers.Name = "lblTotalTransfers"
        Me.lblTotalTransfers.Style = "background-color: White; font-family: Arial; font-size: 8.25pt; font-weight: bol" &
    "d; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.lblTotalTransfers.Text = "!!The total transfers in must equal the total transfers out: "
        Me.lblTotalTransfers.Top = 0.0!
        Me.lblTotalTransfers.Width = 4.507135!
        '
        'PageHeader
        '
        Me.PageHeader.CanGrow = False
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.lblCode, Me.lblStarting, Me.lblSales, Me.lblEnding, Me.lblPurchases, Me.lblDeaths, Me.lblTransfersIn, Me.lblTransfersOut, Me.lblBirths, Me.lblChangeQuantity, Me.lblTitle, Me.lblSectionHeader, Me.lblPageNumberText, Me.lblYear})
        Me.PageHeader.Height = 0.9791667!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.508!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.3937007!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.48125!
        Me.lblDescription.Width = 4.14!
        '
        'lblCode
        '
        Me.lblCode.Height = 0.5078741!
        Me.lblCode.HyperLink = Nothing
        Me.lblCode.Left = 0.0!
        Me.lblCode.Name = "lblCode"
        Me.lblCode.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblCode.Text = "!!Code"
        Me.lblCode.Top = 0.48125!
        Me.lblCode.Width = 0.3937007!
        '
        'lblStarting
        '
        Me.lblStarting.Height = 0.5078741!
        Me.lblStarting.HyperLink = Nothing
        Me.lblStarting.Left = 4.616264!
        Me.lblStarting.Name = "lblStarting"
        Me.lblStarting.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblStarting.Text = "!!Starting inventory # of head"
        Me.lblStarting.Top = 0.4832188!
        Me.lblStarting.Width = 0.6008855!
        '
        'lblSales
        '
        Me.lblSales.Height = 0.5078741!
        Me.lblSales.HyperLink = Nothing
        Me.lblSales.Left = 6.485482!
        Me.lblSales.Name = "lblSales"
        Me.lblSales.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblSales.Text = "!!Sales # of head"
        Me.lblSales.Top = 0.4832188!
        Me.lblSales.Width = 0.6299213!
        '
        'lblEnding
        '
        Me.lblEnding.Height = 0.5078741!
        Me.lblEnding.HyperLink = Nothing
        Me.lblEnding.Left = 8.999264!
        Me.lblEnding.Name = "lblEnding"
        Me.lblEnding.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblEnding.Text = "!!Ending Inventory"
        Me.lblEnding.Top = 0.4851875!
        Me.lblEnding.Width = 0.6299213!
        '
        'lblPurchases
        '
        Me.lblPurchases.Height = 0.508!
        Me.lblPurchases.HyperLink = Nothing
        Me.lblPurchases.Left = 5.855639!
        Me.lblPurchases.Name = "lblPurchases"
        Me.lblPurchases.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblPurchases.Text = "!!Purchases # of head"
        Me.lblPurchases.Top = 0.4832188!
        Me.lblPurchases.Width = 0.64!
        '
        'lblDeaths
        '
        Me.lblDeaths.Height = 0.508!
        Me.lblDeaths.HyperLink = Nothing
        Me.lblDeaths.Left = 7.115403!
        Me.lblDeaths.Name = "lblDeaths"
        Me.lblDeaths.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblDeaths.Text = "!!Deaths / Home Use # of head"
        Me.lblDeaths.Top = 0.4832188!
        Me.lblDeaths.Width = 0.64!
        '
        'lblTransfersIn
        '
        Me.lblTransfersIn.Height = 0.5078741!
        Me.lblTransfersIn.HyperLink = Nothing
        Me.lblTransfersIn.Left = 7.745326!
        Me.lblTransfersIn.Name = "lblTransfersIn"
        Me.lblTransfersIn.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblTransfersIn.Text = "!!Transfers in # of head"
        Me.lblTransfersIn.Top = 0.4832188!
        Me.lblTransfersIn.Width = 0.6299213!
        '
        'lblTransfersOut
        '
        Me.lblTransfersOut.Height = 0.5078741!
        Me.lblTransfersOut.HyperLink = Nothing
        Me.lblTransfersOut.Left = 8.37525!
        Me.lblTransfersOut.Name = "lblTransfersOut"
        Me.lblTransfersOut.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblTransfersOut.Text = "!!Transfers out # of head"
        Me.lblTransfersOut.Top = 0.4832188!
        Me.lblTransfersOut.Width = 0.6299213!
        '
        'lblBirths
        '
        Me.lblBirths.Height = 0.5078741!
        Me.lblBirths.HyperLink = Nothing
        Me.lblBirths.Left = 5.225639!
        Me.lblBirths.Name = "lblBirths"
        Me.lblBirths.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblBirths.Text = "!!Births # of head"
        Me.lblBirths.Top = 0.4832188!
        Me.lblBirths.Width = 0.6299213!
        '
        'lblChangeQuantity
        '
        Me.lblChangeQuantity.Height = 0.5078741!
        Me.lblChangeQuantity.HyperLink = Nothing
        Me.lblChangeQuantity.Left = 9.61934!
        Me.lblChangeQuantity.Name = "lblChangeQuantity"
        Me.lblChangeQuantity.Style = "background-color: White; color: Black; font-family: Arial; font-size: 7.5pt; fon" &
    "t-weight: bold; text-align: center; text-decoration: none; vertical-align: midd" &
    "le"
        Me.lblChangeQuantity.Text = "!!Change in Quantity"
        Me.lblChangeQuantity.Top = 0.4851875!
        Me.lblChangeQuantity.Width = 0.7036613!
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
        Me.lblTitle.Width = 10.24565!
        '
        'lblSectionHeader
        '
        Me.lblSectionHeader.Height = 0.2716535!
        Me.lblSectionHeader.HyperLink = Nothing
        Me.lblSectionHeader.Left = 0.0!
        Me.lblSectionHeader.Name = "lblSectionHeader"
        Me.lblSectionHeader.Style = "color: Black; font-family: Arial; font-size: 11pt; font-weight: bold; text-align" &
    ": center; vertical-align: middle; ddo-char-set: 1"
        Me.lblSectionHeader.Text = "!!Livestock Inventory Worksheet!!"
        Me.lblSectionHeader.Top = 0.1875!
        Me.lblSectionHeader.Width = 10.261!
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
        Me.lblPageNumberText.Width = 1.02097!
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
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'rptCAISLivestock
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = CType(0.3!, Single)
        Me.PageSettings.Margins.Left = CType(0.3!, Single)
        Me.PageSettings.Margins.Right = CType(0.3!, Single)
        Me.PageSettings.Margins.Top = CType(0.3!, Single)
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.32291!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
            "; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" &
            "; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStartingHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBirths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPurchasedHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSalesHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDeaths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransferIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransferOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEndingHead, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChangeQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalTransfersIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalTransfersOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalTransfers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStarting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSales, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEnding, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPurchases, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeaths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransfersIn, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransfersOut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBirths, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChangeQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSectionHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageNumberText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Page number to print on the first page.
    ''' </summary>
    Public WriteOnly Property SetStartPageNumber() As Integer
        Set(ByVal value As Integer)
            ' No range check is made. PageHeader_Format prints PageNumber + value - 1, so a value
            ' of 0 prints "Page 0" on the first page.
            mintStartPageNumber = value
        End Set
    End Property
    Public WriteOnly Property FiscalYear As clsGXFiscalYears
        Set(value As clsGXFiscalYears)
            ' Only the reference is stored; nothing is read from it until the report starts.
            mobjFiscalYear = value
        End Set
    End Property
    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Fields are bound here at report start, before any detail row is formatted.
        SetDataFields()
        ' Replaces the design-time "!!" captions with localized text.
        FillFrenchCaptions()
        ' Customize changes only visibility, location and size, so running it after the captions
        ' are loaded leaves the localized text in place.
        Customize()
        ' FiscalYear must be assigned before the report runs; it is read here and in every detail
        ' row when drill-downs are on.
        lblYear.Text = mobjFiscalYear.FiscalYearEnd.Year.ToString
    End Sub
    ''' <summary>
    ''' Reads the province once per report start and adjusts only the code and description columns.
    ''' </summary>
    Private Sub Customize()

        ' For these provinces the code column is hidden and description moves left to take its
        ' place.
        Select Case mgrGXAgriStability.GetAgriStabilityProvince()
            ' Only these exact codes match; any other value, including an empty string, keeps the
            ' designed layout with the code column shown.
            Case "AB", "ON", "PE"
                lblCode.Visible = False
                txtCode.Visible = False
                ' lblCode sits at Left 0 and Top 0.48125, so the description header starts at the
                ' page's left edge.
                lblDescription.Location = lblCode.Location
                ' 0.394 inches matches the hidden code column's width, so description ends where
                ' it did before.
                lblDescription.Size = New Drawing.SizeF(lblDescription.Size.Width + 0.394!, lblDescription.Size.Height)
                ' txtCode sits at Left 0 and Top 0, so the description cell starts at the row's
                ' left edge; its width grows from 4.14 to 4.534 inches.
                txtDescription.Location = txtCode.Location
                txtDescription.Size = New Drawing.SizeF(txtDescription.Size.Width + 0.394!, txtDescription.Size.Height)
        End Select

    End Sub
    ''' <summary>
    ''' Each caption is fetched by a numeric message key, with three empty strings for the remaining
    ''' arguments; the returned text replaces the design-time "!!" placeholder.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        lblTitle.Text = utlMsg.GetString(-1386151554, "", "", "")
        lblCode.Text = utlMsg.GetString(-1608090213, "", "", "")
        lblDescription.Text = utlMsg.GetString(840032206, "", "", "")
        lblSectionHeader.Text = utlMsg.GetString(-322852362, "", "", "")
        lblStarting.Text = utlMsg.GetString(1009347452, "", "", "")
        lblBirths.Text = utlMsg.GetString(-9313930, "", "", "")
        lblPurchases.Text = utlMsg.GetString(-1241958984, "", "", "")
        lblSales.Text = utlMsg.GetString(-1936476628, "", "", "")
        lblDeaths.Text = utlMsg.GetString(1702775279, "", "", "")
        lblTransfersIn.Text = utlMsg.GetString(-1736042261, "", "", "")
        lblTransfersOut.Text = utlMsg.GetString(-325959268, "", "", "")
        lblEnding.Text = utlMsg.GetString(-117233865, "", "", "")
        lblChangeQuantity.Text = utlMsg.GetString(-1481737335, "", "", "")
        ' The footer caption is localized too, even though it sits in a TextBox rather than a
        ' Label.
        lblTotalTransfers.Text = utlMsg.GetString(1829826546, "", "", "")
    End Sub

    ''' <summary>
    ''' Runs once for each detail row before it prints, so both the shading and the running totals
    ''' follow the order in which rows are formatted.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' Static keeps the flag between Format calls on this report instance. Rows alternate
        ' starting with Gainsboro: 1st grey, 2nd white, 3rd grey.
        Static blnAlternate As Boolean = True

        If blnAlternate = True Then
            Detail.BackColor = Drawing.Color.Gainsboro
        Else
            Detail.BackColor = Drawing.Color.White
        End If

        blnAlternate = Not blnAlternate
        ' Running total kept in the footer box itself. CDbl of the initial Nothing gives 0, so
        ' rows with 3 and 5 transfers in leave 8.
        txtTotalTransfersIn.Value = CDbl(txtTotalTransfersIn.Value) + CDbl(txtTransferIn.Value)
        ' Same running total for transfers out. The footer label asks the reader to compare it
        ' with the transfers-in total.
        txtTotalTransfersOut.Value = CDbl(txtTotalTransfersOut.Value) + CDbl(txtTransferOut.Value)

    End Sub
    Private Sub PageHeader_Format(sender As Object, e As EventArgs) Handles PageHeader.Format

        ' Offsets the engine's page number so this report can continue another's numbering. With a
        ' start of 5, the first page prints "Page 5".
        lblPageNumberText.Text = "Page " & PageNumber + mintStartPageNumber - 1

    End Sub

    ''' <summary>
    ''' Runs after Detail_Format for each row, and it sets or clears the links on every row, so no
    ''' link from the previous row carries over.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint

        Dim strHyperLink As String
        Dim objControl As GrapeCity.ActiveReports.SectionReportModel.ARControl

        ' The setting is checked row by row, so every row follows whatever value it holds when
        ' that row prints.
        If utlReport.ShowDrillDowns = True Then

            ' Every linked cell in the row shares one link. It is built from the fixed value 22,
            ' the fiscal year ID and the hidden commodity ID, each followed by a semicolon.
            strHyperLink = String.Format("{0};{1};{2};", 22, mobjFiscalYear.FiscalYearID, mtxtAgristabilityCommodityId.Value)

            ' With FiscalYearID 7 and commodity ID 12, each of these cells gets the link
            ' "22;7;12;".
            txtStartingHead.HyperLink = strHyperLink
            txtBirths.HyperLink = strHyperLink
            txtPurchasedHead.HyperLink = strHyperLink
            txtSalesHead.HyperLink = strHyperLink
            txtDeaths.HyperLink = strHyperLink
            txtTransferIn.HyperLink = strHyperLink
            txtTransferOut.HyperLink = strHyperLink
            txtChangeQuantity.HyperLink = strHyperLink
            txtEndingHead.HyperLink = strHyperLink
            txtDescription.HyperLink = strHyperLink
            ' Eleven detail cells get the same link, so clicking the code, the description or any
            ' count opens the same target.
            txtCode.HyperLink = strHyperLink

        Else

            ' With drill-downs off, every detail text box gets its link cleared, so no cell in the
            ' row is clickable.
            For Each objControl In Detail.Controls
                ' The type test limits the loop to text boxes, which is the type the cast on the
                ' next line needs.
                If TypeOf objControl Is GrapeCity.ActiveReports.SectionReportModel.TextBox Then
                    CType(objControl, GrapeCity.ActiveReports.SectionReportModel.TextBox).HyperLink = Nothing
                End If
            Next objControl

        End If
    End Sub

    ''' <summary>
    ''' Each call binds one detail text box to one column of the live report data, with an empty
    ''' string as the last argument.
    ''' </summary>
    Private Sub SetDataFields()
        utlReport.SetField(txtDescription, clsGXAgristabilityReportLive.menmReportLive.Description, "")
        utlReport.SetField(txtCode, clsGXAgristabilityReportLive.menmReportLive.Code, "")
        utlReport.SetField(txtStartingHead, clsGXAgristabilityReportLive.menmReportLive.StartingHead, "")
        utlReport.SetField(txtBirths, clsGXAgristabilityReportLive.menmReportLive.Births, "")
        utlReport.SetField(txtPurchasedHead, clsGXAgristabilityReportLive.menmReportLive.PurchasesHead, "")
        utlReport.SetField(txtSalesHead, clsGXAgristabilityReportLive.menmReportLive.SalesHead, "")
        utlReport.SetField(txtDeaths, clsGXAgristabilityReportLive.menmReportLive.Deaths, "")
        utlReport.SetField(txtTransferIn, clsGXAgristabilityReportLive.menmReportLive.TransfersIn, "")
        utlReport.SetField(txtTransferOut, clsGXAgristabilityReportLive.menmReportLive.TransfersOut, "")
        utlReport.SetField(txtEndingHead, clsGXAgristabilityReportLive.menmReportLive.EndingHead, "")
        ' ChangeQuantity is bound like the other columns and not worked out from them here, so
        ' this report does not compute the difference between starting and ending inventory.
        utlReport.SetField(txtChangeQuantity, clsGXAgristabilityReportLive.menmReportLive.ChangeQuantity, "")
        ' The hidden field supplies the commodity ID that the drill-down link reads.
        mtxtAgristabilityCommodityId = utlReport.CreateHiddenField(Detail, clsGXAgristabilityReportCrop.menmReportCrop.AgristabilityCommodityId, "")
    End Sub

End Class
