Option Strict On
Option Explicit On

#Region "Namespace Imports"

Imports MivaDex.Preferences
Imports MivaDex.Business
Imports MivaDex.Trans
Imports MivaDex.Statics
Imports MivaDex.Msgs
Imports MivaDex.Cmn
Imports MivaDex.Finance

#End Region 'Namespace Imports

#Region "Class"

''' <summary>
''' Invoice report laid out in inches on letter paper with half-inch margins, which leaves a 7.5
''' print width that the layout code below stretches to.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Friend Class rptInvoice02
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Designer"

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' Prints once for each data row. Its four boxes share the 0.25 row height, and KeepTogether
    ''' stops a row from splitting across pages.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' CanShrink on this section and on infPageNumber lets PageFooter_BeforePrint collapse it to
    ''' zero height on a one-page report.
    ''' </summary>
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptInvoice02))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuantity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblUnitPrice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtUnitPrice = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.infPageNumber = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBusinessName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBusinessAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.linColour = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblSoldTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceDateLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNumberLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtInvoiceGreeting = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGSTPSTRegistration = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceTerms = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.picPaid = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtSubTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGST = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGST = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPST = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPST = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPaidBy = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeaderInside = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.csbDetail = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionBox()
        Me.cslQuantity = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.cslPrice = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.cslAmount = New GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine()
        Me.GroupFooterInside = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.shpTotals = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupHeaderOutside = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooterOutside = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtNotes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblUnitPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitPrice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.infPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSoldTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceDateLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNumberLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPST, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaidBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescription.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescription.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; font-weight: bol" & _
    "d; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0!
        Me.lblDescription.Width = 3.5!
        '
        'lblQuantity
        '
        Me.lblQuantity.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblQuantity.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblQuantity.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblQuantity.Height = 0.2!
        Me.lblQuantity.HyperLink = Nothing
        Me.lblQuantity.Left = 3.5!
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; font-weight: bol" & _
    "d; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblQuantity.Text = "!!Quantity"
        Me.lblQuantity.Top = 0!
        Me.lblQuantity.Width = 1.197!
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUnitPrice.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUnitPrice.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblUnitPrice.Height = 0.2!
        Me.lblUnitPrice.HyperLink = Nothing
        Me.lblUnitPrice.Left = 4.7!
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; font-weight: bol" & _
    "d; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblUnitPrice.Text = "!!Price"
        Me.lblUnitPrice.Top = 0!
        Me.lblUnitPrice.Width = 1.4!
        '
        'lblAmount
        '
        Me.lblAmount.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmount.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmount.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.1!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; font-weight: bol" & _
    "d; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblAmount.Text = "!!Amount"
        Me.lblAmount.Top = 0!
        Me.lblAmount.Width = 1.4!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtAmount, Me.txtUnitPrice, Me.txtQuantity})
        Me.Detail.Height = 0.25!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.25!
        Me.txtDescription.Left = 0!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtDescription.Style = "font-family: Arial; font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = Nothing
        Me.txtDescription.Top = 3.72529E-09!
        Me.txtDescription.Width = 3.5!
        '
        'txtAmount
        '
        Me.txtAmount.CanGrow = False
        Me.txtAmount.Height = 0.25!
        Me.txtAmount.Left = 6.1!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.OutputFormat = resources.GetString("txtAmount.OutputFormat")
        Me.txtAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtAmount.ShrinkToFit = True
        Me.txtAmount.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtAmount.Text = "99,000,000.00"
        Me.txtAmount.Top = 0!
        Me.txtAmount.Width = 1.4!
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.CanGrow = False
        Me.txtUnitPrice.Height = 0.25!
        Me.txtUnitPrice.Left = 4.7!
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.OutputFormat = resources.GetString("txtUnitPrice.OutputFormat")
        Me.txtUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtUnitPrice.ShrinkToFit = True
        Me.txtUnitPrice.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtUnitPrice.Text = "99,000,000.00"
        Me.txtUnitPrice.Top = 0!
        Me.txtUnitPrice.Width = 1.4!
        '
        'txtQuantity
        '
        Me.txtQuantity.CanGrow = False
        Me.txtQuantity.Height = 0.25!
        Me.txtQuantity.Left = 3.5!
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtQuantity.ShrinkToFit = True
        Me.txtQuantity.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtQuantity.Text = "99,999,999.000"
        Me.txtQuantity.Top = 0!
        Me.txtQuantity.Width = 1.2!
        '
        'PageFooter
        '
        Me.PageFooter.CanShrink = True
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.infPageNumber})
        Me.PageFooter.Height = 0.2!
        Me.PageFooter.Name = "PageFooter"
        '
        'infPageNumber
        '
        Me.infPageNumber.CanShrink = True
        Me.infPageNumber.FormatString = "{PageNumber}"
        Me.infPageNumber.Height = 0.2!
        Me.infPageNumber.Left = 5.938!
        Me.infPageNumber.Name = "infPageNumber"
        Me.infPageNumber.Style = "font-size: 8.25pt; text-align: right; vertical-align: middle"
        Me.infPageNumber.Top = 0!
        Me.infPageNumber.Width = 1.561!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblInvoice, Me.txtBusinessName, Me.txtBusinessAddress, Me.txtCustomer, Me.picLogo, Me.linColour, Me.lblSoldTo, Me.lblInvoiceDateLabel, Me.lblInvoiceNumberLabel, Me.txtInvoiceDate, Me.txtInvoiceNumber})
        Me.ReportHeader.Height = 2.978167!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblInvoice
        '
        Me.lblInvoice.Height = 0.312!
        Me.lblInvoice.HyperLink = Nothing
        Me.lblInvoice.Left = 0!
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Style = "font-family: Arial; font-size: 14.25pt; font-weight: bold; text-align: left; verti" & _
    "cal-align: middle; ddo-char-set: 0"
        Me.lblInvoice.Text = "!!Invoice"
        Me.lblInvoice.Top = 0!
        Me.lblInvoice.Width = 2.0!
        '
        'txtBusinessName
        '
        Me.txtBusinessName.CanGrow = False
        Me.txtBusinessName.Height = 0.312!
        Me.txtBusinessName.Left = 2.0!
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Style = "font-family: Arial; font-size: 14pt; font-weight: bold; text-align: right; vertica" & _
    "l-align: middle; ddo-char-set: 1"
        Me.txtBusinessName.Text = "!!Business Name"
        Me.txtBusinessName.Top = 0!
        Me.txtBusinessName.Width = 3.937!
        '
        'txtBusinessAddress
        '
        Me.txtBusinessAddress.Height = 1.092!
        Me.txtBusinessAddress.Left = 0!
        Me.txtBusinessAddress.Name = "txtBusinessAddress"
        Me.txtBusinessAddress.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: right; ddo-" & _
    "char-set: 1"
        Me.txtBusinessAddress.Text = "!!Business Address"
        Me.txtBusinessAddress.Top = 0.408!
        Me.txtBusinessAddress.Width = 5.937!
        '
        'txtCustomer
        '
        Me.txtCustomer.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCustomer.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCustomer.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCustomer.Height = 0.937!
        Me.txtCustomer.Left = 0!
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 6, 0, 6)
        Me.txtCustomer.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; vertical-align: middle; dd" & _
    "o-char-set: 1"
        Me.txtCustomer.Text = "Customer"
        Me.txtCustomer.Top = 1.875!
        Me.txtCustomer.Width = 6.1!
        '
        'picLogo
        '
        Me.picLogo.Height = 1.5!
        Me.picLogo.HyperLink = Nothing
        Me.picLogo.ImageData = Nothing
        Me.picLogo.Left = 6.0!
        Me.picLogo.Name = "picLogo"
        Me.picLogo.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.Center
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picLogo.Top = 0!
        Me.picLogo.Width = 1.5!
        '
        'linColour
        '
        Me.linColour.Height = 0!
        Me.linColour.Left = 0!
        Me.linColour.LineColor = System.Drawing.Color.LawnGreen
        Me.linColour.LineWeight = 6.0!
        Me.linColour.Name = "linColour"
        Me.linColour.Top = 0.33!
        Me.linColour.Width = 5.938!
        Me.linColour.X1 = 0!
        Me.linColour.X2 = 5.938!
        Me.linColour.Y1 = 0.33!
        Me.linColour.Y2 = 0.33!
        '
        'lblSoldTo
        '
        Me.lblSoldTo.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSoldTo.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSoldTo.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSoldTo.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblSoldTo.Height = 0.2!
        Me.lblSoldTo.HyperLink = Nothing
        Me.lblSoldTo.Left = 0!
        Me.lblSoldTo.Name = "lblSoldTo"
        Me.lblSoldTo.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblSoldTo.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; font-weight: bol" & _
    "d; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblSoldTo.Text = "!!Sold To"
        Me.lblSoldTo.Top = 1.687!
        Me.lblSoldTo.Width = 6.1!
        '
        'lblInvoiceDateLabel
        '
        Me.lblInvoiceDateLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceDateLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceDateLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceDateLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceDateLabel.Height = 0.2!
        Me.lblInvoiceDateLabel.HyperLink = Nothing
        Me.lblInvoiceDateLabel.Left = 6.1!
        Me.lblInvoiceDateLabel.Name = "lblInvoiceDateLabel"
        Me.lblInvoiceDateLabel.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblInvoiceDateLabel.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; font-weight: bo" & _
    "ld; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblInvoiceDateLabel.Text = "!!Date"
        Me.lblInvoiceDateLabel.Top = 1.687!
        Me.lblInvoiceDateLabel.Width = 1.4!
        '
        'lblInvoiceNumberLabel
        '
        Me.lblInvoiceNumberLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceNumberLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceNumberLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceNumberLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceNumberLabel.Height = 0.2!
        Me.lblInvoiceNumberLabel.HyperLink = Nothing
        Me.lblInvoiceNumberLabel.Left = 6.1!
        Me.lblInvoiceNumberLabel.Name = "lblInvoiceNumberLabel"
        Me.lblInvoiceNumberLabel.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblInvoiceNumberLabel.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; font-weight: bo" & _
    "ld; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblInvoiceNumberLabel.Text = "!!Reference"
        Me.lblInvoiceNumberLabel.Top = 2.24!
        Me.lblInvoiceNumberLabel.Width = 1.4!
        '
        'txtInvoiceDate
        '
        Me.txtInvoiceDate.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceDate.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceDate.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceDate.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceDate.Height = 0.353!
        Me.txtInvoiceDate.Left = 6.1!
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 6, 0, 0)
        Me.txtInvoiceDate.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; vertical-align: top; dd" & _
    "o-char-set: 1"
        Me.txtInvoiceDate.Text = "2000/01/01"
        Me.txtInvoiceDate.Top = 1.887!
        Me.txtInvoiceDate.Width = 1.4!
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceNumber.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceNumber.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceNumber.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtInvoiceNumber.Height = 0.372!
        Me.txtInvoiceNumber.Left = 6.1!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 6, 0, 0)
        Me.txtInvoiceNumber.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; vertical-align: top; dd" & _
    "o-char-set: 1"
        Me.txtInvoiceNumber.Text = "8888888888"
        Me.txtInvoiceNumber.Top = 2.44!
        Me.txtInvoiceNumber.Width = 1.4!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInvoiceGreeting, Me.txtGSTPSTRegistration})
        Me.ReportFooter.Height = 0.5015836!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'txtInvoiceGreeting
        '
        Me.txtInvoiceGreeting.Height = 0.2!
        Me.txtInvoiceGreeting.Left = 0!
        Me.txtInvoiceGreeting.Name = "txtInvoiceGreeting"
        Me.txtInvoiceGreeting.Style = "font-family: Arial; font-size: 12pt; font-style: italic; font-weight: bold; text-" & _
    "align: center; vertical-align: middle; ddo-char-set: 0"
        Me.txtInvoiceGreeting.Text = "Thank you for your business!!"
        Me.txtInvoiceGreeting.Top = 0.125!
        Me.txtInvoiceGreeting.Width = 7.5!
        '
        'txtGSTPSTRegistration
        '
        Me.txtGSTPSTRegistration.Height = 0.144!
        Me.txtGSTPSTRegistration.Left = 0!
        Me.txtGSTPSTRegistration.Name = "txtGSTPSTRegistration"
        Me.txtGSTPSTRegistration.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; d" & _
    "do-char-set: 0"
        Me.txtGSTPSTRegistration.Text = "!!GST Registration: 111111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "!!PST Registration: 222222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGSTPSTRegistration.Top = 0.335!
        Me.txtGSTPSTRegistration.Width = 7.5!
        '
        'txtInvoiceTerms
        '
        Me.txtInvoiceTerms.Height = 0.3!
        Me.txtInvoiceTerms.Left = 0!
        Me.txtInvoiceTerms.Name = "txtInvoiceTerms"
        Me.txtInvoiceTerms.Style = "font-family: Arial; font-size: 8.25pt; text-align: right; vertical-align: bottom;" & _
    " ddo-char-set: 0"
        Me.txtInvoiceTerms.Text = "Terms 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terms 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtInvoiceTerms.Top = 1.25!
        Me.txtInvoiceTerms.Width = 7.5!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.2!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 5.0!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblSubTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: right; ver" & _
    "tical-align: middle; ddo-char-set: 1"
        Me.lblSubTotal.Text = "!!Sub Total"
        Me.lblSubTotal.Top = 0.19!
        Me.lblSubTotal.Width = 1.1!
        '
        'picPaid
        '
        Me.picPaid.Height = 0.7000002!
        Me.picPaid.ImageData = Nothing
        Me.picPaid.Left = 3.062!
        Me.picPaid.Name = "picPaid"
        Me.picPaid.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picPaid.Top = 0.312!
        Me.picPaid.Width = 1.573001!
        '
        'txtSubTotal
        '
        Me.txtSubTotal.CanGrow = False
        Me.txtSubTotal.Height = 0.2!
        Me.txtSubTotal.Left = 6.1!
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.OutputFormat = resources.GetString("txtSubTotal.OutputFormat")
        Me.txtSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtSubTotal.ShrinkToFit = True
        Me.txtSubTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: right; ver" & _
    "tical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSubTotal.Text = "SubTotal"
        Me.txtSubTotal.Top = 0.19!
        Me.txtSubTotal.Width = 1.399999!
        '
        'txtGST
        '
        Me.txtGST.CanGrow = False
        Me.txtGST.Height = 0.2!
        Me.txtGST.Left = 6.1!
        Me.txtGST.Name = "txtGST"
        Me.txtGST.OutputFormat = resources.GetString("txtGST.OutputFormat")
        Me.txtGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtGST.ShrinkToFit = True
        Me.txtGST.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: right; ver" & _
    "tical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtGST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGST.Text = "GST"
        Me.txtGST.Top = 0.4399999!
        Me.txtGST.Width = 1.399999!
        '
        'lblGST
        '
        Me.lblGST.Height = 0.2!
        Me.lblGST.HyperLink = Nothing
        Me.lblGST.Left = 5.0!
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblGST.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: right; ver" & _
    "tical-align: middle; ddo-char-set: 1"
        Me.lblGST.Text = "!!GST"
        Me.lblGST.Top = 0.4399999!
        Me.lblGST.Width = 1.1!
        '
        'lblPST
        '
        Me.lblPST.Height = 0.2!
        Me.lblPST.HyperLink = Nothing
        Me.lblPST.Left = 5.0!
        Me.lblPST.Name = "lblPST"
        Me.lblPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblPST.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: right; ver" & _
    "tical-align: middle; ddo-char-set: 1"
        Me.lblPST.Text = "!!PST"
        Me.lblPST.Top = 0.6899998!
        Me.lblPST.Width = 1.1!
        '
        'txtPST
        '
        Me.txtPST.CanGrow = False
        Me.txtPST.Height = 0.2!
        Me.txtPST.Left = 6.1!
        Me.txtPST.Name = "txtPST"
        Me.txtPST.OutputFormat = resources.GetString("txtPST.OutputFormat")
        Me.txtPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtPST.ShrinkToFit = True
        Me.txtPST.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: right; ver" & _
    "tical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtPST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtPST.Text = "PST"
        Me.txtPST.Top = 0.6899998!
        Me.txtPST.Width = 1.399999!
        '
        'txtTotal
        '
        Me.txtTotal.CanGrow = False
        Me.txtTotal.DataField = "InvoiceTotal"
        Me.txtTotal.Height = 0.2!
        Me.txtTotal.Left = 6.1!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = resources.GetString("txtTotal.OutputFormat")
        Me.txtTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtTotal.ShrinkToFit = True
        Me.txtTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" & _
    "cal-align: middle; ddo-char-set: 0; ddo-shrink-to-fit: true"
        Me.txtTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotal.Text = "Total"
        Me.txtTotal.Top = 0.9399999!
        Me.txtTotal.Width = 1.399999!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 5.0!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" & _
    "cal-align: middle; ddo-char-set: 0"
        Me.lblTotal.Text = "!!Total"
        Me.lblTotal.Top = 0.9399999!
        Me.lblTotal.Width = 1.1!
        '
        'txtPaidBy
        '
        Me.txtPaidBy.CanGrow = False
        Me.txtPaidBy.Height = 0.2!
        Me.txtPaidBy.Left = 0!
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.txtPaidBy.Style = "font-family: Arial; font-size: 9.75pt; font-style: italic; vertical-align: middle;" & _
    " ddo-char-set: 0"
        Me.txtPaidBy.Text = "Paid by: Cheque"
        Me.txtPaidBy.Top = 0.06199998!
        Me.txtPaidBy.Width = 3.0!
        '
        'GroupHeaderInside
        '
        Me.GroupHeaderInside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.lblQuantity, Me.lblUnitPrice, Me.lblAmount, Me.csbDetail, Me.cslQuantity, Me.cslPrice, Me.cslAmount})
        Me.GroupHeaderInside.Height = 0.2!
        Me.GroupHeaderInside.Name = "GroupHeaderInside"
        Me.GroupHeaderInside.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPageIncludeNoDetail
        '
        'csbDetail
        '
        Me.csbDetail.Bottom = 0!
        Me.csbDetail.Left = 0!
        Me.csbDetail.LineWeight = 1.0!
        Me.csbDetail.Name = "csbDetail"
        Me.csbDetail.Right = 7.5!
        Me.csbDetail.Top = 0.2!
        '
        'cslQuantity
        '
        Me.cslQuantity.Bottom = 0!
        Me.cslQuantity.Left = 3.5!
        Me.cslQuantity.LineWeight = 1.0!
        Me.cslQuantity.Name = "cslQuantity"
        Me.cslQuantity.Top = 0!
        '
        'cslPrice
        '
        Me.cslPrice.Bottom = 0!
        Me.cslPrice.Left = 4.7!
        Me.cslPrice.LineWeight = 1.0!
        Me.cslPrice.Name = "cslPrice"
        Me.cslPrice.Top = 0!
        '
        'cslAmount
        '
        Me.cslAmount.Bottom = 0!
        Me.cslAmount.Left = 6.1!
        Me.cslAmount.LineWeight = 1.0!
        Me.cslAmount.Name = "cslAmount"
        Me.cslAmount.Top = 0!
        '
        'GroupFooterInside
        '
        Me.GroupFooterInside.Height = 0.01!
        Me.GroupFooterInside.KeepTogether = True
        Me.GroupFooterInside.Name = "GroupFooterInside"
        '
        'shpTotals
        '
        Me.shpTotals.Height = 1.05!
        Me.shpTotals.Left = 4.7!
        Me.shpTotals.Name = "shpTotals"
        Me.shpTotals.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!)
        Me.shpTotals.Top = 0.14!
        Me.shpTotals.Width = 2.8!
        '
        'Line2
        '
        Me.Line2.Height = 1.05!
        Me.Line2.Left = 6.1!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.14!
        Me.Line2.Width = 0!
        Me.Line2.X1 = 6.1!
        Me.Line2.X2 = 6.1!
        Me.Line2.Y1 = 0.14!
        Me.Line2.Y2 = 1.19!
        '
        'GroupHeaderOutside
        '
        Me.GroupHeaderOutside.Height = 0!
        Me.GroupHeaderOutside.Name = "GroupHeaderOutside"
        '
        'GroupFooterOutside
        '
        Me.GroupFooterOutside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.shpTotals, Me.lblPST, Me.picPaid, Me.lblSubTotal, Me.txtGST, Me.lblGST, Me.txtSubTotal, Me.txtPST, Me.txtTotal, Me.lblTotal, Me.txtPaidBy, Me.Line2, Me.txtInvoiceTerms, Me.txtNotes})
        Me.GroupFooterOutside.Height = 1.729333!
        Me.GroupFooterOutside.Name = "GroupFooterOutside"
        '
        'txtNotes
        '
        Me.txtNotes.CanShrink = True
        Me.txtNotes.Height = 0.1!
        Me.txtNotes.Left = 0.003!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 4, 4, 4)
        Me.txtNotes.Style = "background-color: Gainsboro; color: Black; font-family: Arial; font-size: 9.75pt; " & _
    "font-style: italic; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtNotes.Text = "Customer Notes"
        Me.txtNotes.Top = 1.595!
        Me.txtNotes.Width = 4.697!
        '
        'rptInvoice02
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeaderOutside)
        Me.Sections.Add(Me.GroupHeaderInside)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooterInside)
        Me.Sections.Add(Me.GroupFooterOutside)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-" & _
                    "size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.infPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSoldTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceDateLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNumberLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceTerms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPST, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaidBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    ''' <summary>
    ''' Holds the title, business name, address, logo, colour line and the customer, date and
    ''' reference boxes, 2.978 high in total.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    ''' <summary>
    ''' PrintAtBottom pins the greeting and the tax registration lines to the bottom of the last
    ''' page instead of directly under the totals.
    ''' </summary>
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' Carries the column headings and repeats them on every page. The cross-section box and lines
    ''' that start here rule the columns down through Detail to GroupFooterInside.
    ''' </summary>
    Private WithEvents GroupHeaderInside As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' Only 0.01 high. It ends the cross-section rules, and its BeforePrint rearranges the totals
    ''' rows before GroupFooterOutside prints.
    ''' </summary>
    Private WithEvents GroupFooterInside As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' Columns run Description 0 to 3.5, Quantity 3.5 to 4.7, Price 4.7 to 6.1 and Amount 6.1 to
    ''' 7.5, filling the 7.5 print width. CanGrow False with ShrinkToFit keeps each number on one
    ''' line by shrinking it.
    ''' </summary>
    Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUnitPrice As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Moves right by the price column's width when unit prices are hidden, and gets the row's
    ''' quantity label appended in Detail_BeforePrint.
    ''' </summary>
    Private WithEvents txtQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Each heading shares its column's Left and Width, and MapToReport shifts headings and boxes
    ''' by the same amounts so they stay aligned.
    ''' </summary>
    Private WithEvents lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblQuantity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblUnitPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' SubTotal, GST, PST and Total use GrandTotal summaries over the columns bound in
    ''' SetDataFields. Item amounts of 10.00 and 5.00 give a subtotal of 15.00.
    ''' </summary>
    Private WithEvents txtSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblGST As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtGST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Moves up into the PST row's slot when that row is hidden.
    ''' </summary>
    Private WithEvents lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Hidden in GroupFooterInside_BeforePrint for HST-only businesses with a zero PST amount.
    ''' </summary>
    Private WithEvents lblPST As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Its designer format is replaced in SetPages, and it is hidden when the report has one page.
    ''' </summary>
    Private WithEvents infPageNumber As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents lblInvoiceNumberLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoiceDateLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtBusinessAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGSTPSTRegistration As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Can grow with a long name and address. ReportHeader_BeforePrint compares its printed height
    ''' with the size held by mobjInvoice.
    ''' </summary>
    Private WithEvents txtCustomer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Stays empty unless the transaction is paid, and then shows the English or French stamp by
    ''' culture.
    ''' </summary>
    Private WithEvents picPaid As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Sits at 6.0 to 7.5. The name, address and colour line stop near 5.938 to leave room for it,
    ''' and MapToReport widens them when there is no logo.
    ''' </summary>
    Private WithEvents picLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Takes its colour from preferences in SetColorControls; X2 is either 5.938 or PrintWidth.
    ''' </summary>
    Private WithEvents linColour As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblSoldTo As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Draws the outer border of the item table, from the bottom of the heading row to the inside
    ''' group footer.
    ''' </summary>
    Private WithEvents csbDetail As GrapeCity.ActiveReports.SectionReportModel.CrossSectionBox
    ''' <summary>
    ''' Follows txtQuantity's Left when prices are hidden, so the rule stays on the column edge.
    ''' </summary>
    Private WithEvents cslQuantity As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    ''' <summary>
    ''' Hidden together with the price column.
    ''' </summary>
    Private WithEvents cslPrice As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents cslAmount As GrapeCity.ActiveReports.SectionReportModel.CrossSectionLine
    Private WithEvents txtInvoiceDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBusinessName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPaidBy As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceGreeting As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceTerms As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Rounded box from 4.7 to 7.5 around the totals. Line2 at 6.1 separates the labels from the
    ''' amounts, and the box moves to 4.9 when prices are hidden.
    ''' </summary>
    Private WithEvents shpTotals As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' Height 0 and no controls; it exists only to group rows on the transaction id.
    ''' </summary>
    Private WithEvents GroupHeaderOutside As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    ''' <summary>
    ''' Holds the totals box, payment methods, paid stamp, terms and notes printed after the items.
    ''' </summary>
    Private WithEvents GroupFooterOutside As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' Starts at 0.1 high and grows with the notes; it is hidden when there are none.
    ''' </summary>
    Private WithEvents txtNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox

#End Region 'Designer

#Region "Variables"

    ''' <summary>
    ''' Created in ReportStart with this report; it supplies the address text, the tax registration
    ''' text, height matching and the stored control sizes.
    ''' </summary>
    Private mobjInvoice As utlInvoice
    ''' <summary>
    ''' Both settings objects are read when the report instance is constructed, before ReportStart
    ''' runs.
    ''' </summary>
    Private mobjBusiness As clsGXBusinessInformation = mgrGXBusinessInformation.Settings
    Private mobjPreferences As clsGXPreferences = mgrGXPreferences.Settings
    ''' <summary>
    ''' Supplied through the Transaction property; MapToReport reads its customer, date, payment and
    ''' tax data.
    ''' </summary>
    Private mobjTransaction As clsGXTransactions
    ''' <summary>
    ''' Hidden Detail field created in SetDataFields; it holds the current row's quantity label.
    ''' </summary>
    Private mtxtQuanityLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtGST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtPST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Replaced in SetDataFields by a {PageCount} field placed in PageFooter; only that replacement
    ''' is read.
    ''' </summary>
    Private minfPageCount As New GrapeCity.ActiveReports.SectionReportModel.ReportInfo

#End Region 'Variables

#Region "Events"

    ''' <summary>
    ''' utlInvoice must exist before the other steps. SetDataFields creates the hidden fields and
    ''' the page count field that the BeforePrint handlers read.
    ''' </summary>
    Private Sub rptInvoice01_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        mobjInvoice = New utlInvoice(Me)

        SetColorControls()
        SetPages()
        SetGuiStrings()
        SetDataFields()

        'Must be the last line
        MapToReport()

    End Sub

#End Region 'Events

#Region "Methods"

    ''' <summary>
    ''' Applies the invoice colour preference to the line under the business name.
    ''' </summary>
    Private Sub SetColorControls()

        Dim objColor As Color

        ' The preference holds a packed ARGB integer, so its alpha byte also sets how opaque the
        ' line is.
        objColor = Color.FromArgb(mobjPreferences.InvoiceColour)
        linColour.LineColor = objColor

    End Sub

    ''' <summary>
    ''' Replaces the designer's plain {PageNumber} with a localized format string.
    ''' </summary>
    Private Sub SetPages()
        infPageNumber.FormatString = utlMsg.GetString(-1803261056, "", "", "")
    End Sub

    ''' <summary>
    ''' Fills text from business settings, preferences and the transaction, then adjusts the layout
    ''' for a missing logo, hidden prices, paid status, tax-only rows and empty notes.
    ''' </summary>
    Private Sub MapToReport()

        ' Tax labels print the tax name followed by its rate in parentheses.
        Dim strFmt As String = "{0} ({1})"

        txtBusinessName.Text = mobjBusiness.CompanyName
        txtBusinessAddress.Text = mobjInvoice.GetInvoiceAddressAndContact()

        'If logo exists its set otherwise it remains empty
        picLogo.Image = utlCmn.GetImageFromByteArray(mobjPreferences.InvoiceLogo)

        ' Without a logo the colour line runs to PrintWidth and the name and address move flush
        ' right. The name goes to left 7.5 - 3.937 = 3.563, and the address to 7.5 - 5.937 =
        ' 1.563.
        If picLogo.Image Is Nothing Then
            linColour.X2 = PrintWidth
            txtBusinessName.Location = New PointF(PrintWidth - txtBusinessName.Width, txtBusinessName.Top)
            txtBusinessAddress.Location = New PointF(PrintWidth - txtBusinessAddress.Width, txtBusinessAddress.Top)
        End If

        txtCustomer.Text = mobjTransaction.NameAndAddress
        ' The date-format preference selects an entry of mgrGXStatic.StInvoiceDateFormat, and that
        ' entry's format string formats the transaction date.
        txtInvoiceDate.Text = mobjTransaction.TransactionDate.ToString(mgrGXStatic.StInvoiceDateFormat(mobjPreferences.InvoiceDateFormat).InvoiceDateFormat)
        txtInvoiceNumber.Text = mobjTransaction.Reference

        ' The hidden price column's 1.4 goes to the description, which widens from 3.5 to 4.9.
        ' Quantity shifts from 3.5 to 4.9, and the totals box starts there with width 7.5 - 4.9 =
        ' 2.6. The widths are read from the hidden controls, which keep their size.
        If mobjPreferences.InvoiceShowUnitPrice = False Then
            lblUnitPrice.Visible = False
            txtUnitPrice.Visible = False
            cslPrice.Visible = False

            lblQuantity.Location = New PointF(lblQuantity.Left + lblUnitPrice.Width, lblQuantity.Top)
            txtQuantity.Location = New PointF(txtQuantity.Left + txtUnitPrice.Width, txtQuantity.Top)
            ' Reads txtQuantity.Left after the move above, which is 4.9.
            cslQuantity.Left = txtQuantity.Left

            lblDescription.Width = lblDescription.Width + txtUnitPrice.Width
            txtDescription.Width = txtDescription.Width + txtUnitPrice.Width

            ' lblQuantity.Left is already 4.9 here, so the box begins at the quantity column.
            shpTotals.Location = New PointF(lblQuantity.Left, shpTotals.Top)
            shpTotals.Width = PrintWidth - shpTotals.Left

        End If

        ' When unpaid, picPaid keeps its Nothing image and prints blank.
        If mobjTransaction.IsPaid = True Then
            If glbCulture.IsEnglish Then
                picPaid.Image = My.Resources.imgInvoicePaidEn
            Else
                picPaid.Image = My.Resources.imgInvoicePaidFr
            End If
        End If

        ' Each method adds a leading ", " that Substring(2) removes, so "A" and "B" give "A, B".
        ' With no method the designer text is cleared.
        Dim strPayment As String = String.Empty

        ' These checks fix the order of the names: charge, then cash, cheque and credit card,
        ' whichever flags are set.
        If mobjTransaction.IsCharge Then strPayment = strPayment & ", " & utlMsg.GetString(-701556797, "", "", "")

        If mobjTransaction.IsCash Then strPayment = strPayment & ", " & utlMsg.GetString(1503063214, "", "", "")

        If mobjTransaction.IsCheque Then strPayment = strPayment & ", " & utlMsg.GetString(-231015098, "", "", "")

        If mobjTransaction.IsCreditCard Then strPayment = strPayment & ", " & utlMsg.GetString(-477213998, "", "", "")

        If strPayment <> String.Empty Then
            ' The prefix comes from a message with a colon added, followed by a space and the
            ' joined names.
            txtPaidBy.Text = utlMsg.GetStringAddColon(-1484444626, "") & " " & strPayment.Substring(2)
        Else
            txtPaidBy.Text = String.Empty
        End If

        ' Shows the tax name with its rate as a two-decimal percentage, so a rate of 0.05 shows as
        ' 5.00 with the culture's percent sign.
        lblGST.Text = String.Format(strFmt, mobjBusiness.GSTName, Format(mobjTransaction.GSTRate, "P2"))
        lblPST.Text = String.Format(strFmt, mobjBusiness.PSTName, Format(mobjTransaction.PSTRate, "P2"))

        ' Replaces the designer's placeholder registration lines.
        txtGSTPSTRegistration.Text = mobjInvoice.GetInvoiceTaxRegistrationNumbers("-")
        txtInvoiceGreeting.Text = mobjPreferences.InvoiceGreeting
        txtInvoiceTerms.Text = mobjPreferences.GetInvoiceTerms

        ' Notes that are empty or only spaces hide the box instead of printing a blank grey area.
        If mobjTransaction.ExternalNotes.Trim = String.Empty Then
            txtNotes.Visible = False
        Else
            txtNotes.Text = mobjTransaction.ExternalNotes.Trim
        End If

    End Sub

    ''' <summary>
    ''' Binds each printed box to a clsLinqInvoice column through utlReport helpers and adds the
    ''' hidden fields the BeforePrint handlers read.
    ''' </summary>
    Private Sub SetDataFields()

        ' Grouping on the transaction id places the totals footer after that transaction's item
        ' lines.
        utlReport.SetGroupHeader(GroupHeaderOutside, clsLinqInvoice.menmCols.TransactionId)

        utlReport.SetField(txtDescription, clsLinqInvoice.menmCols.Description, "")

        utlReport.SetFieldQuantityFlexDecimal(txtQuantity, clsLinqInvoice.menmCols.Quantity, False)

        utlReport.SetFieldInvoiceUnitPrice(txtUnitPrice, clsLinqInvoice.menmCols.UnitPrice)

        utlReport.SetFieldCurrencyWithDollar(txtAmount, clsLinqInvoice.menmCols.Amount, True, False)

        ' Bound to Amount, like the detail column, so its GrandTotal sums the item amounts.
        utlReport.SetFieldCurrencyWithDollar(txtSubTotal, clsLinqInvoice.menmCols.Amount, True, False)

        utlReport.SetFieldCurrencyWithDollar(txtGST, clsLinqInvoice.menmCols.GST, True, False)

        utlReport.SetFieldCurrencyWithDollar(txtPST, clsLinqInvoice.menmCols.PST, True, False)

        utlReport.SetFieldCurrencyWithDollar(txtTotal, clsLinqInvoice.menmCols.Total, True, False)

        ' Hidden fields in Detail supply values that Detail_BeforePrint reads, such as the
        ' quantity label.
        mtxtQuanityLabel = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.QuantityLabel, "")
        ' Added to Detail next to the quantity label field, bound to the GST and PST columns.
        mtxtGST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.GST, "")
        mtxtPST = utlReport.CreateHiddenField(Detail, clsLinqInvoice.menmCols.PST, "")

        ' The page count feeds PageFooter_BeforePrint's single-page check.
        minfPageCount = utlReport.CreateReportInfoField(PageFooter, "{PageCount}")

    End Sub

    ''' <summary>
    ''' Replaces each designer placeholder heading starting with "!!" with a localized message.
    ''' </summary>
    Private Sub SetGuiStrings()

        lblInvoice.Text = utlMsg.GetString(-58967092, "", "", "") 'Invoice

        lblSoldTo.Text = utlMsg.GetString(-600859514, "", "", "") 'Sold to

        lblInvoiceDateLabel.Text = utlMsg.GetString(1482860233, "", "", "") '"Date" 
        lblInvoiceNumberLabel.Text = utlMsg.GetString(-346481518, "", "", "")

        lblDescription.Text = utlMsg.GetString(-1203825117, "", "", "")
        lblQuantity.Text = utlMsg.GetString(795869968, "", "", "")
        lblUnitPrice.Text = utlMsg.GetString(1603936210, "", "", "")
        lblAmount.Text = utlMsg.GetString(532834465, "", "", "")

        lblSubTotal.Text = utlMsg.GetString(-1419759265, "", "", "") '"Sub-Total:" 
        lblTotal.Text = utlMsg.GetString(395890783, "", "", "") '"Total" 

    End Sub

    ''' <summary>
    ''' Must be set before the report runs, because MapToReport reads this transaction without a
    ''' null check.
    ''' </summary>
    Public WriteOnly Property Transaction() As clsGXTransactions
        Set(value As clsGXTransactions)
            mobjTransaction = value
        End Set
    End Property

#End Region 'Methods

#Region "Control Events"

    ''' <summary>
    ''' Heights are matched before the quantity label is appended to this row's quantity text.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' Runs before the append, so the heights are matched on the row as bound.
        mobjInvoice.MatchHeights(txtDescription, txtQuantity, txtUnitPrice, txtAmount)
        ' A quantity "2.5" with label "kg" prints "2.5 kg"; with an empty label it ends in a
        ' trailing space.
        txtQuantity.Text = txtQuantity.Text & " " & mtxtQuanityLabel.Text
    End Sub

    ''' <summary>
    ''' This footer comes before GroupFooterOutside in the section order, so these moves are in
    ''' place when the totals print.
    ''' </summary>
    Private Sub GroupFooterInside_BeforePrint(sender As Object, e As EventArgs) Handles GroupFooterInside.BeforePrint

        ' With HST only and no PST amount, the PST row is hidden and Total moves up into its slot,
        ' from 0.94 to 0.69.
        If mgrGXBusinessInformation.Settings.IsHSTOnly And CDec(txtPST.Value) = 0 Then
            lblPST.Visible = False
            txtPST.Visible = False
            lblTotal.Location = lblPST.Location
            txtTotal.Location = txtPST.Location
        End If

    End Sub

    ''' <summary>
    ''' A one-page invoice hides the page number and collapses the footer to zero height.
    ''' </summary>
    Private Sub PageFooter_BeforePrint(sender As Object, e As EventArgs) Handles PageFooter.BeforePrint
        ' Parses the PageCount field's text as an integer. A count above one leaves the page
        ' number visible and the 0.2 height.
        If CType(minfPageCount.Text, Integer) = 1 Then
            infPageNumber.Visible = False
            PageFooter.Height = 0
        End If
    End Sub

    ''' <summary>
    ''' Grows the reference box by however much the customer box grew over its stored size, so both
    ''' bottoms stay level. Designed, both end at 2.812: 1.875 + 0.937 and 2.44 + 0.372. A customer
    ''' box grown to 1.2 adds 0.263, giving 0.635.
    ''' </summary>
    Private Sub ReportHeader_BeforePrint(sender As Object, e As EventArgs) Handles ReportHeader.BeforePrint
        ' The stored size is the customer box's size before it grows with its text.
        txtInvoiceNumber.Height = txtInvoiceNumber.Height + (txtCustomer.Height _
                                                 - mobjInvoice.Sizes(txtCustomer.Name).Height)
    End Sub

#End Region 'Control Events

End Class

#End Region 'Class
