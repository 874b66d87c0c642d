Imports DDCssLib
Imports GrapeCity.ActiveReports
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rptInvoice06
		Inherits SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
	
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInvoice06))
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
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.infPageNumber = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.picLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtBusinessName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBusinessAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picPaid = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtGSTPSTRegistration = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBusinessContact = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTerms = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.linTerms1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtInvoiceTerms = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.linTerms2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtInvoiceGreeting = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblSubTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSubTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGST = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGST = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPST = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPST = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPaidBy = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeaderInside = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooterInside = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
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
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picPaid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.188!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 1.375!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.lblDescription.Style = "color: Black; font-family: Arial; font-size: 10pt; font-weight: bold; text-align:" &
    " left; vertical-align: middle; ddo-char-set: 1"
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 3.26!
        '
        'lblQuantity
        '
        Me.lblQuantity.Height = 0.188!
        Me.lblQuantity.HyperLink = Nothing
        Me.lblQuantity.Left = 0.387!
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblQuantity.Style = "color: Black; font-family: Arial; font-size: 10pt; font-weight: bold; text-align:" &
    " right; vertical-align: middle; ddo-char-set: 1"
        Me.lblQuantity.Text = "!!Quantity"
        Me.lblQuantity.Top = 0.0!
        Me.lblQuantity.Width = 1.031!
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Height = 0.188!
        Me.lblUnitPrice.HyperLink = Nothing
        Me.lblUnitPrice.Left = 4.684!
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblUnitPrice.Style = "color: Black; font-family: Arial; font-size: 10pt; font-weight: bold; text-align:" &
    " right; vertical-align: middle; ddo-char-set: 1"
        Me.lblUnitPrice.Text = "!!Price"
        Me.lblUnitPrice.Top = 0.0!
        Me.lblUnitPrice.Width = 1.138!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.188!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.865!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblAmount.Style = "color: Black; font-family: Arial; font-size: 10pt; font-weight: bold; text-align:" &
    " right; vertical-align: middle; ddo-char-set: 1"
        Me.lblAmount.Text = "!!Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 1.133!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtAmount, Me.txtUnitPrice, Me.txtQuantity, Me.Line3})
        Me.Detail.Height = 0.3854167!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.312!
        Me.txtDescription.Left = 1.418!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 2, 2, 2)
        Me.txtDescription.Style = "font-family: Arial; font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = Nothing
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 3.217!
        '
        'txtAmount
        '
        Me.txtAmount.CanGrow = False
        Me.txtAmount.Height = 0.312!
        Me.txtAmount.Left = 5.865!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.OutputFormat = resources.GetString("txtAmount.OutputFormat")
        Me.txtAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtAmount.ShrinkToFit = True
        Me.txtAmount.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 0; ddo-shrink-to-fit: true"
        Me.txtAmount.Text = "99,000,000.00"
        Me.txtAmount.Top = 0.0!
        Me.txtAmount.Width = 1.133!
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.CanGrow = False
        Me.txtUnitPrice.Height = 0.312!
        Me.txtUnitPrice.Left = 4.684!
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.OutputFormat = resources.GetString("txtUnitPrice.OutputFormat")
        Me.txtUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtUnitPrice.ShrinkToFit = True
        Me.txtUnitPrice.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtUnitPrice.Text = "99,000,000.00"
        Me.txtUnitPrice.Top = 0.0!
        Me.txtUnitPrice.Width = 1.138!
        '
        'txtQuantity
        '
        Me.txtQuantity.CanGrow = False
        Me.txtQuantity.Height = 0.312!
        Me.txtQuantity.Left = 0.387!
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 4, 2)
        Me.txtQuantity.ShrinkToFit = True
        Me.txtQuantity.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtQuantity.Text = "999,999.000"
        Me.txtQuantity.Top = 0.0!
        Me.txtQuantity.Width = 0.9880001!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.198!
        Me.Line3.LineColor = System.Drawing.Color.Gainsboro
        Me.Line3.LineWeight = 3.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.342!
        Me.Line3.Width = 7.062!
        Me.Line3.X1 = 0.198!
        Me.Line3.X2 = 7.26!
        Me.Line3.Y1 = 0.342!
        Me.Line3.Y2 = 0.342!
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
        Me.infPageNumber.Top = 0.0!
        Me.infPageNumber.Width = 1.561!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picLogo, Me.txtBusinessName, Me.txtInvoiceNumber, Me.txtCustomer, Me.txtInvoiceDate, Me.lblInvoice, Me.lblInvoiceNumber, Me.lblInvoiceDate, Me.txtBusinessAddress})
        Me.ReportHeader.Height = 3.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'picLogo
        '
        Me.picLogo.Height = 0.9380001!
        Me.picLogo.HyperLink = Nothing
        Me.picLogo.ImageData = Nothing
        Me.picLogo.Left = 2.5!
        Me.picLogo.Name = "picLogo"
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picLogo.Top = 0.562!
        Me.picLogo.Width = 2.5!
        '
        'txtBusinessName
        '
        Me.txtBusinessName.CanGrow = False
        Me.txtBusinessName.Height = 0.312!
        Me.txtBusinessName.Left = 0.0!
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtBusinessName.ShrinkToFit = True
        Me.txtBusinessName.Style = "background-color: DarkRed; color: White; font-family: Arial; font-size: 14pt; fo" &
    "nt-weight: bold; text-align: left; vertical-align: middle; ddo-char-set: 1; ddo-" &
    "shrink-to-fit: true"
        Me.txtBusinessName.Text = "!!Business Name"
        Me.txtBusinessName.Top = 0.25!
        Me.txtBusinessName.Width = 3.0!
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Height = 0.23!
        Me.txtInvoiceNumber.Left = 6.416!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtInvoiceNumber.Style = "color: Black; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align" &
    ": left; vertical-align: middle; white-space: inherit; ddo-char-set: 0; ddo-wrap-" &
    "mode: inherit"
        Me.txtInvoiceNumber.Text = "1"
        Me.txtInvoiceNumber.Top = 2.102!
        Me.txtInvoiceNumber.Width = 1.083!
        '
        'txtCustomer
        '
        Me.txtCustomer.Height = 1.062!
        Me.txtCustomer.Left = 0.5!
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Style = "color: #404040; font-family: Arial; font-size: 10pt; font-weight: normal; vertical" &
    "-align: top; ddo-char-set: 1"
        Me.txtCustomer.Text = "Customer"
        Me.txtCustomer.Top = 1.5!
        Me.txtCustomer.Width = 3.001!
        '
        'txtInvoiceDate
        '
        Me.txtInvoiceDate.Height = 0.23!
        Me.txtInvoiceDate.Left = 6.416!
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtInvoiceDate.Style = "color: Black; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-alig" &
    "n: left; vertical-align: middle; ddo-char-set: 0"
        Me.txtInvoiceDate.Text = "2000/01/01"
        Me.txtInvoiceDate.Top = 2.332!
        Me.txtInvoiceDate.Width = 1.083!
        '
        'lblInvoice
        '
        Me.lblInvoice.Height = 0.312!
        Me.lblInvoice.HyperLink = Nothing
        Me.lblInvoice.Left = 0.5!
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Style = "color: DarkRed; font-family: Arial; font-size: 20pt; font-weight: bold; text-alig" &
    "n: left; vertical-align: top; ddo-char-set: 1"
        Me.lblInvoice.Text = "Invoice"
        Me.lblInvoice.Top = 0.812!
        Me.lblInvoice.Width = 1.937!
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Height = 0.23!
        Me.lblInvoiceNumber.HyperLink = Nothing
        Me.lblInvoiceNumber.Left = 5.104001!
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Style = "color: Black; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-alig" &
    "n: right; vertical-align: middle; ddo-char-set: 0"
        Me.lblInvoiceNumber.Text = "!!Invoice #:"
        Me.lblInvoiceNumber.Top = 2.102!
        Me.lblInvoiceNumber.Width = 1.312!
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.Height = 0.23!
        Me.lblInvoiceDate.HyperLink = Nothing
        Me.lblInvoiceDate.Left = 5.104001!
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Style = "color: Black; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-alig" &
    "n: right; vertical-align: middle; ddo-char-set: 0"
        Me.lblInvoiceDate.Text = "!!Date:"
        Me.lblInvoiceDate.Top = 2.332!
        Me.lblInvoiceDate.Width = 1.312!
        '
        'txtBusinessAddress
        '
        Me.txtBusinessAddress.Height = 0.312!
        Me.txtBusinessAddress.Left = 3.0!
        Me.txtBusinessAddress.Name = "txtBusinessAddress"
        Me.txtBusinessAddress.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtBusinessAddress.ShrinkToFit = True
        Me.txtBusinessAddress.Style = "background-color: DarkRed; color: White; font-family: Arial; font-size: 9.75pt; " &
    "font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0; d" &
    "do-shrink-to-fit: true"
        Me.txtBusinessAddress.Text = "!!Business Address"
        Me.txtBusinessAddress.Top = 0.25!
        Me.txtBusinessAddress.Width = 4.5!
        '
        'picPaid
        '
        Me.picPaid.Height = 0.338!
        Me.picPaid.ImageData = Nothing
        Me.picPaid.Left = 6.25!
        Me.picPaid.Name = "picPaid"
        Me.picPaid.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picPaid.Top = 1.125!
        Me.picPaid.Width = 0.8750001!
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGSTPSTRegistration, Me.txtBusinessContact, Me.lblTerms, Me.linTerms1, Me.txtInvoiceTerms, Me.linTerms2})
        Me.ReportFooter.Height = 0.856166657!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'txtGSTPSTRegistration
        '
        Me.txtGSTPSTRegistration.Height = 0.16!
        Me.txtGSTPSTRegistration.Left = 0.0!
        Me.txtGSTPSTRegistration.Name = "txtGSTPSTRegistration"
        Me.txtGSTPSTRegistration.Style = "color: Gray; font-family: Arial; font-size: 8.25pt; text-align: center; vertical" &
    "-align: top; ddo-char-set: 0"
        Me.txtGSTPSTRegistration.Text = "!!GST Registration: 111111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "!!PST Registration: 222222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGSTPSTRegistration.Top = 0.6720001!
        Me.txtGSTPSTRegistration.Width = 7.5!
        '
        'txtBusinessContact
        '
        Me.txtBusinessContact.Height = 0.16!
        Me.txtBusinessContact.Left = 0.0!
        Me.txtBusinessContact.Name = "txtBusinessContact"
        Me.txtBusinessContact.Style = "color: Gray; font-family: Arial; font-size: 8.25pt; text-align: center; vertical" &
    "-align: top; ddo-char-set: 0"
        Me.txtBusinessContact.Text = "Phone: (111) 555-5555 - Fax: (222) 555-6666 - Email: test@company.com"
        Me.txtBusinessContact.Top = 0.512!
        Me.txtBusinessContact.Width = 7.5!
        '
        'lblTerms
        '
        Me.lblTerms.Height = 0.213!
        Me.lblTerms.HyperLink = Nothing
        Me.lblTerms.Left = 0.0!
        Me.lblTerms.Name = "lblTerms"
        Me.lblTerms.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.lblTerms.Style = "color: Black; font-family: Arial; font-size: 10pt; font-weight: bold; text-align: " &
    "center; vertical-align: middle; ddo-char-set: 1"
        Me.lblTerms.Text = "!!Terms and Conditions"
        Me.lblTerms.Top = 0.06700003!
        Me.lblTerms.Width = 7.499!
        '
        'linTerms1
        '
        Me.linTerms1.Height = 0.0!
        Me.linTerms1.Left = 0.0!
        Me.linTerms1.LineColor = System.Drawing.Color.DarkRed
        Me.linTerms1.LineWeight = 1.0!
        Me.linTerms1.Name = "linTerms1"
        Me.linTerms1.Top = 0.05700004!
        Me.linTerms1.Width = 7.5!
        Me.linTerms1.X1 = 0.0!
        Me.linTerms1.X2 = 7.5!
        Me.linTerms1.Y1 = 0.05700004!
        Me.linTerms1.Y2 = 0.05700004!
        '
        'txtInvoiceTerms
        '
        Me.txtInvoiceTerms.Height = 0.1570001!
        Me.txtInvoiceTerms.Left = 0.012!
        Me.txtInvoiceTerms.Name = "txtInvoiceTerms"
        Me.txtInvoiceTerms.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.txtInvoiceTerms.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; d" &
    "do-char-set: 0"
        Me.txtInvoiceTerms.Text = "Terms 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terms 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtInvoiceTerms.Top = 0.2799999!
        Me.txtInvoiceTerms.Width = 7.487!
        '
        'linTerms2
        '
        Me.linTerms2.Height = 0.0!
        Me.linTerms2.Left = 0.0!
        Me.linTerms2.LineColor = System.Drawing.Color.FromArgb(CType(CType(139, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.linTerms2.LineWeight = 1.0!
        Me.linTerms2.Name = "linTerms2"
        Me.linTerms2.Top = 0.461!
        Me.linTerms2.Width = 7.5!
        Me.linTerms2.X1 = 0.0!
        Me.linTerms2.X2 = 7.5!
        Me.linTerms2.Y1 = 0.461!
        Me.linTerms2.Y2 = 0.461!
        '
        'txtInvoiceGreeting
        '
        Me.txtInvoiceGreeting.CanGrow = False
        Me.txtInvoiceGreeting.Height = 0.503!
        Me.txtInvoiceGreeting.Left = 0.387!
        Me.txtInvoiceGreeting.Name = "txtInvoiceGreeting"
        Me.txtInvoiceGreeting.ShrinkToFit = True
        Me.txtInvoiceGreeting.Style = "color: Black; font-family: Arial; font-size: 12pt; font-style: italic; font-weig" &
    "ht: bold; text-align: center; vertical-align: middle; ddo-char-set: 0; ddo-shrin" &
    "k-to-fit: true"
        Me.txtInvoiceGreeting.Text = "Thank you for your business!!"
        Me.txtInvoiceGreeting.Top = 1.643!
        Me.txtInvoiceGreeting.Width = 6.643!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.25!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 4.684!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblSubTotal.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 1"
        Me.lblSubTotal.Text = "!!Sub Total"
        Me.lblSubTotal.Top = 0.04!
        Me.lblSubTotal.Width = 1.138!
        '
        'txtSubTotal
        '
        Me.txtSubTotal.CanGrow = False
        Me.txtSubTotal.Height = 0.25!
        Me.txtSubTotal.Left = 5.865!
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.OutputFormat = resources.GetString("txtSubTotal.OutputFormat")
        Me.txtSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtSubTotal.ShrinkToFit = True
        Me.txtSubTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 0; ddo-shrink-to-fit: true"
        Me.txtSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSubTotal.Text = "SubTotal"
        Me.txtSubTotal.Top = 0.04!
        Me.txtSubTotal.Width = 1.133!
        '
        'txtGST
        '
        Me.txtGST.CanGrow = False
        Me.txtGST.Height = 0.25!
        Me.txtGST.Left = 5.865!
        Me.txtGST.Name = "txtGST"
        Me.txtGST.OutputFormat = resources.GetString("txtGST.OutputFormat")
        Me.txtGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtGST.ShrinkToFit = True
        Me.txtGST.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 0; ddo-shrink-to-fit: true"
        Me.txtGST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGST.Text = "GST"
        Me.txtGST.Top = 0.293!
        Me.txtGST.Width = 1.133!
        '
        'lblGST
        '
        Me.lblGST.Height = 0.25!
        Me.lblGST.HyperLink = Nothing
        Me.lblGST.Left = 4.684!
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblGST.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 1"
        Me.lblGST.Text = "!!GST"
        Me.lblGST.Top = 0.29!
        Me.lblGST.Width = 1.138!
        '
        'lblPST
        '
        Me.lblPST.Height = 0.25!
        Me.lblPST.HyperLink = Nothing
        Me.lblPST.Left = 4.684!
        Me.lblPST.Name = "lblPST"
        Me.lblPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblPST.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 1"
        Me.lblPST.Text = "!!PST"
        Me.lblPST.Top = 0.54!
        Me.lblPST.Width = 1.138!
        '
        'txtPST
        '
        Me.txtPST.CanGrow = False
        Me.txtPST.Height = 0.25!
        Me.txtPST.Left = 5.865!
        Me.txtPST.Name = "txtPST"
        Me.txtPST.OutputFormat = resources.GetString("txtPST.OutputFormat")
        Me.txtPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtPST.ShrinkToFit = True
        Me.txtPST.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; verti" &
    "cal-align: middle; ddo-char-set: 0; ddo-shrink-to-fit: true"
        Me.txtPST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtPST.Text = "PST"
        Me.txtPST.Top = 0.543!
        Me.txtPST.Width = 1.133!
        '
        'txtTotal
        '
        Me.txtTotal.CanGrow = False
        Me.txtTotal.DataField = "InvoiceTotal"
        Me.txtTotal.Height = 0.25!
        Me.txtTotal.Left = 5.865!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = resources.GetString("txtTotal.OutputFormat")
        Me.txtTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtTotal.ShrinkToFit = True
        Me.txtTotal.Style = "color: Black; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align" &
    ": right; vertical-align: middle; ddo-char-set: 0; ddo-shrink-to-fit: true"
        Me.txtTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotal.Text = "Total"
        Me.txtTotal.Top = 0.793!
        Me.txtTotal.Width = 1.133!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.25!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 4.684!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblTotal.Style = "color: Black; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align:" &
    " right; vertical-align: middle; ddo-char-set: 0"
        Me.lblTotal.Text = "!!Total"
        Me.lblTotal.Top = 0.793!
        Me.lblTotal.Width = 1.138!
        '
        'txtPaidBy
        '
        Me.txtPaidBy.CanGrow = False
        Me.txtPaidBy.Height = 0.2500001!
        Me.txtPaidBy.Left = 0.387!
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.txtPaidBy.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtPaidBy.Style = "font-family: Arial; font-size: 9pt; font-style: italic; font-weight: bold; text-d" &
    "ecoration: underline; vertical-align: middle; ddo-char-set: 0"
        Me.txtPaidBy.Text = "Paid by: Cheque"
        Me.txtPaidBy.Top = 0.793!
        Me.txtPaidBy.Width = 4.248!
        '
        'GroupHeaderInside
        '
        Me.GroupHeaderInside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.lblQuantity, Me.lblUnitPrice, Me.lblAmount})
        Me.GroupHeaderInside.Height = 0.3546667!
        Me.GroupHeaderInside.Name = "GroupHeaderInside"
        Me.GroupHeaderInside.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'GroupFooterInside
        '
        Me.GroupFooterInside.Height = 0.0!
        Me.GroupFooterInside.KeepTogether = True
        Me.GroupFooterInside.Name = "GroupFooterInside"
        '
        'GroupHeaderOutside
        '
        Me.GroupHeaderOutside.Height = 0.0!
        Me.GroupHeaderOutside.Name = "GroupHeaderOutside"
        '
        'GroupFooterOutside
        '
        Me.GroupFooterOutside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSubTotal, Me.lblSubTotal, Me.txtGST, Me.lblGST, Me.txtPST, Me.lblPST, Me.txtTotal, Me.lblTotal, Me.txtPaidBy, Me.txtInvoiceGreeting, Me.picPaid, Me.txtNotes})
        Me.GroupFooterOutside.Height = 2.34625!
        Me.GroupFooterOutside.Name = "GroupFooterOutside"
        '
        'txtNotes
        '
        Me.txtNotes.CanShrink = True
        Me.txtNotes.Height = 0.1!
        Me.txtNotes.Left = 0.437!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 4, 4, 4)
        Me.txtNotes.Style = "background-color: Gainsboro; color: Black; font-family: Arial; font-size: 9.75pt;" &
    " font-style: italic; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtNotes.Text = "Customer Notes"
        Me.txtNotes.Top = 2.222!
        Me.txtNotes.Width = 6.593!
        '
        'rptInvoice06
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 1" &
            "0pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        Me.Watermark = CType(resources.GetObject("$this.Watermark"), System.Drawing.Image)
        Me.WatermarkAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.Center
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblUnitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitPrice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.infPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picPaid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTerms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceTerms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSubTotal, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents GroupHeaderInside As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterInside As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtUnitPrice As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblQuantity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblUnitPrice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSubTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtSubTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblGST As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtGST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblPST As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtPST As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents infPageNumber As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtGSTPSTRegistration As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustomer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents picPaid As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents picLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtInvoiceDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPaidBy As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceGreeting As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceTerms As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeaderOutside As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterOutside As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents lblInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoiceDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTerms As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtBusinessAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBusinessName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents linTerms1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtBusinessContact As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents linTerms2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
