<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptInvoice04
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter

    <DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptInvoice04))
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
        Me.txtInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBusinessAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBusinessName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBusinessContact = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtInvoiceGreeting = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGSTPSTRegistration = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBusinessNameAndAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.GroupFooterInside = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeaderOutside = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooterOutside = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTerms = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.linTerms = New GrapeCity.ActiveReports.SectionReportModel.Line()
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
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessNameAndAddress, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblTerms, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblDescription.Height = 0.313!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.062!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.lblDescription.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " &
    "font-weight: bold; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.062!
        Me.lblDescription.Width = 3.32!
        '
        'lblQuantity
        '
        Me.lblQuantity.Height = 0.313!
        Me.lblQuantity.HyperLink = Nothing
        Me.lblQuantity.Left = 3.402!
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblQuantity.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " &
    "font-weight: bold; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblQuantity.Text = "!!Quantity"
        Me.lblQuantity.Top = 0.062!
        Me.lblQuantity.Width = 1.348!
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Height = 0.313!
        Me.lblUnitPrice.HyperLink = Nothing
        Me.lblUnitPrice.Left = 4.767!
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblUnitPrice.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " &
    "font-weight: bold; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblUnitPrice.Text = "!!Price"
        Me.lblUnitPrice.Top = 0.062!
        Me.lblUnitPrice.Width = 1.348!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.313!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.134001!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblAmount.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " &
    "font-weight: bold; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblAmount.Text = "!!Amount"
        Me.lblAmount.Top = 0.062!
        Me.lblAmount.Width = 1.318!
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
        Me.txtDescription.Left = 0.062!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 2, 2, 2)
        Me.txtDescription.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; vertical-align" &
    ": middle; ddo-char-set: 1"
        Me.txtDescription.Text = Nothing
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 3.32!
        '
        'txtAmount
        '
        Me.txtAmount.CanGrow = False
        Me.txtAmount.Height = 0.25!
        Me.txtAmount.Left = 6.134001!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.OutputFormat = resources.GetString("txtAmount.OutputFormat")
        Me.txtAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtAmount.ShrinkToFit = True
        Me.txtAmount.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; text-align: rig" &
    "ht; vertical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtAmount.Text = "99,000,000.00"
        Me.txtAmount.Top = 0.0!
        Me.txtAmount.Width = 1.318!
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.CanGrow = False
        Me.txtUnitPrice.Height = 0.25!
        Me.txtUnitPrice.Left = 4.767!
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.OutputFormat = resources.GetString("txtUnitPrice.OutputFormat")
        Me.txtUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtUnitPrice.ShrinkToFit = True
        Me.txtUnitPrice.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; text-align: rig" &
    "ht; vertical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtUnitPrice.Text = "99,000,000.00"
        Me.txtUnitPrice.Top = 3.72529E-09!
        Me.txtUnitPrice.Width = 1.348!
        '
        'txtQuantity
        '
        Me.txtQuantity.CanGrow = False
        Me.txtQuantity.Height = 0.25!
        Me.txtQuantity.Left = 3.401999!
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 4, 2)
        Me.txtQuantity.ShrinkToFit = True
        Me.txtQuantity.Style = "background-color: Gainsboro; font-family: Arial; font-size: 10pt; text-align: rig" &
    "ht; vertical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtQuantity.Text = "999,999.000"
        Me.txtQuantity.Top = 3.72529E-09!
        Me.txtQuantity.Width = 1.348!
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
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInvoiceNumber, Me.txtCustomer, Me.picLogo, Me.txtInvoiceDate, Me.lblInvoice, Me.lblInvoiceNumber, Me.lblInvoiceDate, Me.txtBusinessAddress, Me.txtBusinessName})
        Me.ReportHeader.Height = 3.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Height = 0.23!
        Me.txtInvoiceNumber.Left = 6.0!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.txtInvoiceNumber.Style = resources.GetString("txtInvoiceNumber.Style")
        Me.txtInvoiceNumber.Text = "1"
        Me.txtInvoiceNumber.Top = 0.535!
        Me.txtInvoiceNumber.Width = 1.5!
        '
        'txtCustomer
        '
        Me.txtCustomer.CanGrow = False
        Me.txtCustomer.Height = 1.062!
        Me.txtCustomer.Left = 0.5!
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Style = "color: #404040; font-family: Arial; font-size: 10pt; font-weight: normal; vertica" &
    "l-align: top; ddo-char-set: 1"
        Me.txtCustomer.Text = "Customer"
        Me.txtCustomer.Top = 1.5!
        Me.txtCustomer.Width = 3.0!
        '
        'picLogo
        '
        Me.picLogo.BackColor = System.Drawing.Color.White
        Me.picLogo.Height = 1.085!
        Me.picLogo.HyperLink = Nothing
        Me.picLogo.ImageData = Nothing
        Me.picLogo.Left = 0.0!
        Me.picLogo.Name = "picLogo"
        Me.picLogo.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picLogo.Top = 0.0!
        Me.picLogo.Width = 4.5!
        '
        'txtInvoiceDate
        '
        Me.txtInvoiceDate.Height = 0.23!
        Me.txtInvoiceDate.Left = 6.0!
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.txtInvoiceDate.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 9.75pt;" &
    " font-weight: bold; text-align: left; vertical-align: middle; ddo-char-set: 0"
        Me.txtInvoiceDate.Text = "2000/01/01"
        Me.txtInvoiceDate.Top = 0.765!
        Me.txtInvoiceDate.Width = 1.5!
        '
        'lblInvoice
        '
        Me.lblInvoice.Height = 0.375!
        Me.lblInvoice.HyperLink = Nothing
        Me.lblInvoice.Left = 4.562!
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblInvoice.Style = "color: OrangeRed; font-family: Arial; font-size: 24pt; font-weight: bold; text-ali" &
    "gn: right; vertical-align: middle; ddo-char-set: 0"
        Me.lblInvoice.Text = "INVOICE"
        Me.lblInvoice.Top = 0.0!
        Me.lblInvoice.Width = 2.939!
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Height = 0.23!
        Me.lblInvoiceNumber.HyperLink = Nothing
        Me.lblInvoiceNumber.Left = 4.562!
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblInvoiceNumber.Style = "color: OrangeRed; font-family: Arial; font-size: 10pt; font-weight: bold; text-al" &
    "ign: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblInvoiceNumber.Text = "!!Invoice Number:"
        Me.lblInvoiceNumber.Top = 0.535!
        Me.lblInvoiceNumber.Width = 1.437!
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.Height = 0.23!
        Me.lblInvoiceDate.HyperLink = Nothing
        Me.lblInvoiceDate.Left = 4.562!
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblInvoiceDate.Style = "color: OrangeRed; font-family: Arial; font-size: 10pt; font-weight: bold; text-al" &
    "ign: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblInvoiceDate.Text = "!!Invoice Date:"
        Me.lblInvoiceDate.Top = 0.765!
        Me.lblInvoiceDate.Width = 1.437!
        '
        'txtBusinessAddress
        '
        Me.txtBusinessAddress.CanGrow = False
        Me.txtBusinessAddress.Height = 0.875!
        Me.txtBusinessAddress.Left = 0.0!
        Me.txtBusinessAddress.Name = "txtBusinessAddress"
        Me.txtBusinessAddress.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtBusinessAddress.Style = "color: #404040; font-family: Arial; font-size: 10pt; font-weight: bold; text-ali" &
    "gn: left; vertical-align: top; ddo-char-set: 1"
        Me.txtBusinessAddress.Text = "!!Business Address"
        Me.txtBusinessAddress.Top = 0.3119999!
        Me.txtBusinessAddress.Width = 4.5!
        '
        'txtBusinessName
        '
        Me.txtBusinessName.CanGrow = False
        Me.txtBusinessName.Height = 0.312!
        Me.txtBusinessName.Left = 0.0!
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtBusinessName.Style = "color: #404040; font-family: Arial; font-size: 12pt; font-weight: bold; text-ali" &
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtBusinessName.Text = "!!Business Name"
        Me.txtBusinessName.Top = 0.0!
        Me.txtBusinessName.Width = 4.5!
        '
        'txtBusinessContact
        '
        Me.txtBusinessContact.Height = 0.16!
        Me.txtBusinessContact.Left = 0.0!
        Me.txtBusinessContact.Name = "txtBusinessContact"
        Me.txtBusinessContact.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; " &
    "ddo-char-set: 0"
        Me.txtBusinessContact.Text = "Phone: (111) 555-5555 - Fax: (222) 555-6666 - Email: test@company.com"
        Me.txtBusinessContact.Top = 0.18!
        Me.txtBusinessContact.Width = 7.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInvoiceGreeting, Me.txtGSTPSTRegistration, Me.txtBusinessContact, Me.txtBusinessNameAndAddress})
        Me.ReportFooter.Height = 0.7724169!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'txtInvoiceGreeting
        '
        Me.txtInvoiceGreeting.CanShrink = True
        Me.txtInvoiceGreeting.Height = 0.22!
        Me.txtInvoiceGreeting.Left = 0.0!
        Me.txtInvoiceGreeting.Name = "txtInvoiceGreeting"
        Me.txtInvoiceGreeting.Style = "background-color: Gray; color: White; font-family: Arial; font-size: 12pt; font-" &
    "style: normal; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 1"
        Me.txtInvoiceGreeting.Text = "Thank you for your business!!"
        Me.txtInvoiceGreeting.Top = 0.355!
        Me.txtInvoiceGreeting.Width = 7.5!
        '
        'txtGSTPSTRegistration
        '
        Me.txtGSTPSTRegistration.Height = 0.16!
        Me.txtGSTPSTRegistration.Left = 0.0!
        Me.txtGSTPSTRegistration.Name = "txtGSTPSTRegistration"
        Me.txtGSTPSTRegistration.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; " &
    "ddo-char-set: 0"
        Me.txtGSTPSTRegistration.Text = "!!GST Registration: 111111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "!!PST Registration: 222222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGSTPSTRegistration.Top = 0.585!
        Me.txtGSTPSTRegistration.Width = 7.5!
        '
        'txtBusinessNameAndAddress
        '
        Me.txtBusinessNameAndAddress.CanGrow = False
        Me.txtBusinessNameAndAddress.Height = 0.16!
        Me.txtBusinessNameAndAddress.Left = 0.0!
        Me.txtBusinessNameAndAddress.Name = "txtBusinessNameAndAddress"
        Me.txtBusinessNameAndAddress.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; " &
    "ddo-char-set: 0"
        Me.txtBusinessNameAndAddress.Text = "Comany Name, 22 East West Street, Regina, ON S4S 6T6"
        Me.txtBusinessNameAndAddress.Top = 0.01!
        Me.txtBusinessNameAndAddress.Width = 7.5!
        '
        'txtInvoiceTerms
        '
        Me.txtInvoiceTerms.Height = 0.3!
        Me.txtInvoiceTerms.Left = 0.007!
        Me.txtInvoiceTerms.Name = "txtInvoiceTerms"
        Me.txtInvoiceTerms.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.txtInvoiceTerms.Style = "font-family: Arial; font-size: 8.25pt; text-align: left; vertical-align: bottom; " &
    "ddo-char-set: 0"
        Me.txtInvoiceTerms.Text = "Terms 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terms 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtInvoiceTerms.Top = 2.274!
        Me.txtInvoiceTerms.Width = 7.492001!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.22!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 4.767!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblSubTotal.Style = "background-color: Silver; font-family: Arial; font-size: 10pt; font-weight: norma" &
    "l; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblSubTotal.Text = "!!Sub Total"
        Me.lblSubTotal.Top = 0.19!
        Me.lblSubTotal.Width = 1.348!
        '
        'picPaid
        '
        Me.picPaid.Height = 0.8100001!
        Me.picPaid.ImageData = Nothing
        Me.picPaid.Left = 1.318!
        Me.picPaid.Name = "picPaid"
        Me.picPaid.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picPaid.Top = 0.33!
        Me.picPaid.Width = 2.084!
        '
        'txtSubTotal
        '
        Me.txtSubTotal.CanGrow = False
        Me.txtSubTotal.Height = 0.22!
        Me.txtSubTotal.Left = 6.134001!
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.OutputFormat = resources.GetString("txtSubTotal.OutputFormat")
        Me.txtSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtSubTotal.ShrinkToFit = True
        Me.txtSubTotal.Style = "background-color: Silver; font-family: Arial; font-size: 10pt; font-weight: norma" &
    "l; text-align: right; vertical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit" &
    ": true"
        Me.txtSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSubTotal.Text = "SubTotal"
        Me.txtSubTotal.Top = 0.19!
        Me.txtSubTotal.Width = 1.318!
        '
        'txtGST
        '
        Me.txtGST.CanGrow = False
        Me.txtGST.Height = 0.22!
        Me.txtGST.Left = 6.134001!
        Me.txtGST.Name = "txtGST"
        Me.txtGST.OutputFormat = resources.GetString("txtGST.OutputFormat")
        Me.txtGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtGST.ShrinkToFit = True
        Me.txtGST.Style = "background-color: Silver; font-family: Arial; font-size: 10pt; font-weight: norma" &
    "l; text-align: right; vertical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit" &
    ": true"
        Me.txtGST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGST.Text = "GST"
        Me.txtGST.Top = 0.41!
        Me.txtGST.Width = 1.318!
        '
        'lblGST
        '
        Me.lblGST.Height = 0.22!
        Me.lblGST.HyperLink = Nothing
        Me.lblGST.Left = 4.767!
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblGST.Style = "background-color: Silver; font-family: Arial; font-size: 10pt; font-weight: norma" &
    "l; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblGST.Text = "!!GST"
        Me.lblGST.Top = 0.4100002!
        Me.lblGST.Width = 1.348!
        '
        'lblPST
        '
        Me.lblPST.Height = 0.22!
        Me.lblPST.HyperLink = Nothing
        Me.lblPST.Left = 4.767!
        Me.lblPST.Name = "lblPST"
        Me.lblPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblPST.Style = "background-color: Silver; font-family: Arial; font-size: 10pt; font-weight: norma" &
    "l; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblPST.Text = "!!PST"
        Me.lblPST.Top = 0.6300003!
        Me.lblPST.Width = 1.348!
        '
        'txtPST
        '
        Me.txtPST.CanGrow = False
        Me.txtPST.Height = 0.22!
        Me.txtPST.Left = 6.134001!
        Me.txtPST.Name = "txtPST"
        Me.txtPST.OutputFormat = resources.GetString("txtPST.OutputFormat")
        Me.txtPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtPST.ShrinkToFit = True
        Me.txtPST.Style = "background-color: Silver; font-family: Arial; font-size: 10pt; font-weight: norma" &
    "l; text-align: right; vertical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit" &
    ": true"
        Me.txtPST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtPST.Text = "PST"
        Me.txtPST.Top = 0.6300001!
        Me.txtPST.Width = 1.318!
        '
        'txtTotal
        '
        Me.txtTotal.CanGrow = False
        Me.txtTotal.DataField = "InvoiceTotal"
        Me.txtTotal.Height = 0.29!
        Me.txtTotal.Left = 6.134001!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = resources.GetString("txtTotal.OutputFormat")
        Me.txtTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtTotal.ShrinkToFit = True
        Me.txtTotal.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 11pt; f" &
    "ont-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1; dd" &
    "o-shrink-to-fit: true"
        Me.txtTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotal.Text = "Total"
        Me.txtTotal.Top = 0.8500002!
        Me.txtTotal.Width = 1.318!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.29!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 4.767!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblTotal.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 11pt; fo" &
    "nt-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblTotal.Text = "!!Total"
        Me.lblTotal.Top = 0.8500002!
        Me.lblTotal.Width = 1.348!
        '
        'txtPaidBy
        '
        Me.txtPaidBy.CanGrow = False
        Me.txtPaidBy.Height = 0.2!
        Me.txtPaidBy.Left = 0.064!
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.txtPaidBy.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtPaidBy.Style = "font-family: Arial; font-size: 9pt; font-style: normal; vertical-align: middle; d" &
    "do-char-set: 1"
        Me.txtPaidBy.Text = "Paid by: Cheque"
        Me.txtPaidBy.Top = 0.03!
        Me.txtPaidBy.Width = 3.338!
        '
        'GroupHeaderInside
        '
        Me.GroupHeaderInside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblDescription, Me.lblQuantity, Me.lblUnitPrice})
        Me.GroupHeaderInside.Height = 0.3666668!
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
        Me.GroupFooterOutside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSubTotal, Me.lblSubTotal, Me.txtGST, Me.lblGST, Me.txtPST, Me.lblPST, Me.picPaid, Me.txtTotal, Me.lblTotal, Me.txtPaidBy, Me.txtInvoiceTerms, Me.lblTerms, Me.linTerms, Me.txtNotes})
        Me.GroupFooterOutside.Height = 2.757417!
        Me.GroupFooterOutside.Name = "GroupFooterOutside"
        '
        'lblTerms
        '
        Me.lblTerms.Height = 0.213!
        Me.lblTerms.HyperLink = Nothing
        Me.lblTerms.Left = 5.684342E-14!
        Me.lblTerms.Name = "lblTerms"
        Me.lblTerms.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.lblTerms.Style = "color: Black; font-family: Arial; font-size: 10pt; font-weight: bold; text-align: " &
    "left; vertical-align: middle; ddo-char-set: 1"
        Me.lblTerms.Text = "!!Terms and Conditions"
        Me.lblTerms.Top = 2.052!
        Me.lblTerms.Width = 2.374!
        '
        'linTerms
        '
        Me.linTerms.Height = 0.0!
        Me.linTerms.Left = 0.052!
        Me.linTerms.LineColor = System.Drawing.Color.OrangeRed
        Me.linTerms.LineWeight = 4.0!
        Me.linTerms.Name = "linTerms"
        Me.linTerms.Top = 2.26!
        Me.linTerms.Width = 7.388!
        Me.linTerms.X1 = 0.052!
        Me.linTerms.X2 = 7.44!
        Me.linTerms.Y1 = 2.26!
        Me.linTerms.Y2 = 2.26!
        '
        'txtNotes
        '
        Me.txtNotes.CanShrink = True
        Me.txtNotes.Height = 0.1!
        Me.txtNotes.Left = 2.847!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 4, 4, 4)
        Me.txtNotes.Style = "background-color: Gainsboro; color: Black; font-family: Arial; font-size: 9.75pt; " &
    "font-style: italic; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtNotes.Text = "Customer Notes"
        Me.txtNotes.Top = 2.617!
        Me.txtNotes.Width = 4.605!
        '
        'rptInvoice04
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.507!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeaderOutside)
        Me.Sections.Add(Me.GroupHeaderInside)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooterInside)
        Me.Sections.Add(Me.GroupFooterOutside)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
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
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessNameAndAddress, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lblTerms, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents txtBusinessContact As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblInvoice As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoiceDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTerms As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents linTerms As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtBusinessNameAndAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBusinessAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBusinessName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
