<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptInvoice05
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptInvoice05))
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
        Me.txtBusinessName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblInvoice = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBusinessAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtContact1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtContact2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtContact3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmail = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.linContact = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtWebAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblContact1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblContact2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblContact3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtInvoiceGreeting = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGSTPSTRegistration = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceTerms = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTerms = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContact1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContact2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContact3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWebAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContact1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContact2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContact3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceTerms, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTerms, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.188!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.062!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.lblDescription.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " & _
    "font-weight: bold; text-align: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.0!
        Me.lblDescription.Width = 3.4!
        '
        'lblQuantity
        '
        Me.lblQuantity.Height = 0.188!
        Me.lblQuantity.HyperLink = Nothing
        Me.lblQuantity.Left = 3.437!
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.lblQuantity.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " & _
    "font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblQuantity.Text = "!!Quantity"
        Me.lblQuantity.Top = 0.0!
        Me.lblQuantity.Width = 1.245!
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Height = 0.188!
        Me.lblUnitPrice.HyperLink = Nothing
        Me.lblUnitPrice.Left = 4.659!
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblUnitPrice.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " & _
    "font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblUnitPrice.Text = "!!Price"
        Me.lblUnitPrice.Top = 0.0!
        Me.lblUnitPrice.Width = 1.43!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.188!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.072!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblAmount.Style = "background-color: OrangeRed; color: White; font-family: Arial; font-size: 10pt; " & _
    "font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.lblAmount.Text = "!!Amount"
        Me.lblAmount.Top = 0.0!
        Me.lblAmount.Width = 1.380001!
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtAmount, Me.txtUnitPrice, Me.txtQuantity, Me.Line3})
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
        Me.txtDescription.Style = "font-family: Arial; font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = Nothing
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 3.375!
        '
        'txtAmount
        '
        Me.txtAmount.CanGrow = False
        Me.txtAmount.Height = 0.25!
        Me.txtAmount.Left = 6.089001!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.OutputFormat = resources.GetString("txtAmount.OutputFormat")
        Me.txtAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtAmount.ShrinkToFit = True
        Me.txtAmount.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtAmount.Text = "99,000,000.00"
        Me.txtAmount.Top = 0.0!
        Me.txtAmount.Width = 1.363!
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.CanGrow = False
        Me.txtUnitPrice.Height = 0.25!
        Me.txtUnitPrice.Left = 4.682!
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.OutputFormat = resources.GetString("txtUnitPrice.OutputFormat")
        Me.txtUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtUnitPrice.ShrinkToFit = True
        Me.txtUnitPrice.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtUnitPrice.Text = "99,000,000.00"
        Me.txtUnitPrice.Top = 0.0!
        Me.txtUnitPrice.Width = 1.407!
        '
        'txtQuantity
        '
        Me.txtQuantity.CanGrow = False
        Me.txtQuantity.Height = 0.25!
        Me.txtQuantity.Left = 3.437!
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 2, 2)
        Me.txtQuantity.ShrinkToFit = True
        Me.txtQuantity.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; dd" & _
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtQuantity.Text = "999,999.000"
        Me.txtQuantity.Top = 0.0!
        Me.txtQuantity.Width = 1.245!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.062!
        Me.Line3.LineColor = System.Drawing.Color.Gainsboro
        Me.Line3.LineWeight = 3.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.25!
        Me.Line3.Width = 7.39!
        Me.Line3.X1 = 0.062!
        Me.Line3.X2 = 7.452!
        Me.Line3.Y1 = 0.25!
        Me.Line3.Y2 = 0.25!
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
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBusinessName, Me.txtInvoiceNumber, Me.txtCustomer, Me.picLogo, Me.txtInvoiceDate, Me.lblInvoice, Me.lblInvoiceNumber, Me.lblInvoiceDate, Me.txtBusinessAddress, Me.txtContact1, Me.txtContact2, Me.txtContact3, Me.txtEmail, Me.linContact, Me.txtWebAddress, Me.lblContact1, Me.lblContact2, Me.lblContact3})
        Me.ReportHeader.Height = 3.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtBusinessName
        '
        Me.txtBusinessName.CanGrow = False
        Me.txtBusinessName.Height = 0.312!
        Me.txtBusinessName.Left = 0.008!
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Style = "color: #404040; font-family: Arial; font-size: 14pt; font-weight: bold; text-alig" & _
    "n: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtBusinessName.Text = "!!Business Name"
        Me.txtBusinessName.Top = 0.0!
        Me.txtBusinessName.Width = 4.492!
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Height = 0.23!
        Me.txtInvoiceNumber.Left = 6.0!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtInvoiceNumber.Style = "color: #404040; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-al" & _
    "ign: left; vertical-align: middle; white-space: inherit; ddo-char-set: 1; ddo-wr" & _
    "ap-mode: inherit"
        Me.txtInvoiceNumber.Text = "1"
        Me.txtInvoiceNumber.Top = 1.982!
        Me.txtInvoiceNumber.Width = 1.5!
        '
        'txtCustomer
        '
        Me.txtCustomer.CanGrow = False
        Me.txtCustomer.Height = 1.062!
        Me.txtCustomer.Left = 0.5!
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Style = "color: #404040; font-family: Arial; font-size: 10pt; font-weight: normal; vertica" & _
    "l-align: top; ddo-char-set: 1"
        Me.txtCustomer.Text = "Customer"
        Me.txtCustomer.Top = 1.5!
        Me.txtCustomer.Width = 3.001!
        '
        'picLogo
        '
        Me.picLogo.Height = 1.085!
        Me.picLogo.HyperLink = Nothing
        Me.picLogo.ImageData = Nothing
        Me.picLogo.Left = 4.5!
        Me.picLogo.Name = "picLogo"
        Me.picLogo.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopRight
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picLogo.Top = 0.0!
        Me.picLogo.Width = 3.0!
        '
        'txtInvoiceDate
        '
        Me.txtInvoiceDate.Height = 0.23!
        Me.txtInvoiceDate.Left = 6.0!
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtInvoiceDate.Style = "color: #404040; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-al" & _
    "ign: left; vertical-align: middle; ddo-char-set: 0"
        Me.txtInvoiceDate.Text = "2000/01/01"
        Me.txtInvoiceDate.Top = 2.212!
        Me.txtInvoiceDate.Width = 1.5!
        '
        'lblInvoice
        '
        Me.lblInvoice.Height = 0.437!
        Me.lblInvoice.HyperLink = Nothing
        Me.lblInvoice.Left = 4.5!
        Me.lblInvoice.Name = "lblInvoice"
        Me.lblInvoice.Style = "color: OrangeRed; font-family: Arial; font-size: 24pt; font-weight: bold; text-al" & _
    "ign: left; vertical-align: top; ddo-char-set: 0"
        Me.lblInvoice.Text = "INVOICE"
        Me.lblInvoice.Top = 1.5!
        Me.lblInvoice.Width = 3.0!
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Height = 0.23!
        Me.lblInvoiceNumber.HyperLink = Nothing
        Me.lblInvoiceNumber.Left = 4.5!
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Style = "color: #404040; font-family: Arial; font-size: 10pt; font-weight: normal; text-al" & _
    "ign: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblInvoiceNumber.Text = "!!Invoice #:"
        Me.lblInvoiceNumber.Top = 1.982!
        Me.lblInvoiceNumber.Width = 1.5!
        '
        'lblInvoiceDate
        '
        Me.lblInvoiceDate.Height = 0.23!
        Me.lblInvoiceDate.HyperLink = Nothing
        Me.lblInvoiceDate.Left = 4.5!
        Me.lblInvoiceDate.Name = "lblInvoiceDate"
        Me.lblInvoiceDate.Style = "color: #404040; font-family: Arial; font-size: 10pt; font-weight: normal; text-al" & _
    "ign: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblInvoiceDate.Text = "!!Invoice Date:"
        Me.lblInvoiceDate.Top = 2.212!
        Me.lblInvoiceDate.Width = 1.5!
        '
        'txtBusinessAddress
        '
        Me.txtBusinessAddress.Height = 0.187!
        Me.txtBusinessAddress.Left = 0.0!
        Me.txtBusinessAddress.Name = "txtBusinessAddress"
        Me.txtBusinessAddress.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtBusinessAddress.Text = "!!Business Address"
        Me.txtBusinessAddress.Top = 0.322!
        Me.txtBusinessAddress.Width = 4.375!
        '
        'txtContact1
        '
        Me.txtContact1.CanGrow = False
        Me.txtContact1.Height = 0.187!
        Me.txtContact1.Left = 0.5000001!
        Me.txtContact1.Name = "txtContact1"
        Me.txtContact1.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtContact1.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtContact1.Text = "!!Phone"
        Me.txtContact1.Top = 0.502!
        Me.txtContact1.Width = 0.95!
        '
        'txtContact2
        '
        Me.txtContact2.CanGrow = False
        Me.txtContact2.Height = 0.187!
        Me.txtContact2.Left = 0.5000001!
        Me.txtContact2.Name = "txtContact2"
        Me.txtContact2.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtContact2.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtContact2.Text = "!!Phone"
        Me.txtContact2.Top = 0.679!
        Me.txtContact2.Width = 0.95!
        '
        'txtContact3
        '
        Me.txtContact3.CanGrow = False
        Me.txtContact3.Height = 0.187!
        Me.txtContact3.Left = 0.5000001!
        Me.txtContact3.Name = "txtContact3"
        Me.txtContact3.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtContact3.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtContact3.Text = "!!Phone"
        Me.txtContact3.Top = 0.8570001!
        Me.txtContact3.Width = 0.95!
        '
        'txtEmail
        '
        Me.txtEmail.CanGrow = False
        Me.txtEmail.Height = 0.1870001!
        Me.txtEmail.Left = 1.575!
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmail.Text = "!!Email"
        Me.txtEmail.Top = 0.502!
        Me.txtEmail.Width = 2.8!
        '
        'linContact
        '
        Me.linContact.Height = 0.0!
        Me.linContact.Left = 0.0!
        Me.linContact.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(69, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.linContact.LineWeight = 3.0!
        Me.linContact.Name = "linContact"
        Me.linContact.Top = 0.312!
        Me.linContact.Width = 4.5!
        Me.linContact.X1 = 0.0!
        Me.linContact.X2 = 4.5!
        Me.linContact.Y1 = 0.312!
        Me.linContact.Y2 = 0.312!
        '
        'txtWebAddress
        '
        Me.txtWebAddress.CanGrow = False
        Me.txtWebAddress.Height = 0.1870001!
        Me.txtWebAddress.Left = 1.575!
        Me.txtWebAddress.Name = "txtWebAddress"
        Me.txtWebAddress.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.txtWebAddress.Text = "!!WebAddress"
        Me.txtWebAddress.Top = 0.679!
        Me.txtWebAddress.Width = 2.8!
        '
        'lblContact1
        '
        Me.lblContact1.Height = 0.187!
        Me.lblContact1.HyperLink = Nothing
        Me.lblContact1.Left = 0.0!
        Me.lblContact1.Name = "lblContact1"
        Me.lblContact1.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblContact1.Text = "!!Phone:"
        Me.lblContact1.Top = 0.502!
        Me.lblContact1.Width = 0.5!
        '
        'lblContact2
        '
        Me.lblContact2.Height = 0.187!
        Me.lblContact2.HyperLink = Nothing
        Me.lblContact2.Left = 0.0!
        Me.lblContact2.Name = "lblContact2"
        Me.lblContact2.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblContact2.Text = "!!Phone:"
        Me.lblContact2.Top = 0.679!
        Me.lblContact2.Width = 0.5!
        '
        'lblContact3
        '
        Me.lblContact3.Height = 0.187!
        Me.lblContact3.HyperLink = Nothing
        Me.lblContact3.Left = 0.0!
        Me.lblContact3.Name = "lblContact3"
        Me.lblContact3.Style = "color: #404040; font-family: Arial; font-size: 8pt; font-weight: normal; text-ali" & _
    "gn: left; vertical-align: middle; ddo-char-set: 1"
        Me.lblContact3.Text = "!!Phone:"
        Me.lblContact3.Top = 0.8570001!
        Me.lblContact3.Width = 0.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInvoiceGreeting, Me.txtGSTPSTRegistration, Me.txtInvoiceTerms, Me.lblTerms})
        Me.ReportFooter.Height = 1.022417!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'txtInvoiceGreeting
        '
        Me.txtInvoiceGreeting.CanShrink = True
        Me.txtInvoiceGreeting.Height = 0.22!
        Me.txtInvoiceGreeting.Left = 0.0!
        Me.txtInvoiceGreeting.Name = "txtInvoiceGreeting"
        Me.txtInvoiceGreeting.Style = "background-color: DimGray; color: White; font-family: Arial; font-size: 12pt; fo" & _
    "nt-style: italic; font-weight: bold; text-align: center; vertical-align: middle;" & _
    " ddo-char-set: 0"
        Me.txtInvoiceGreeting.Text = "Thank you for your business!!"
        Me.txtInvoiceGreeting.Top = 0.5719998!
        Me.txtInvoiceGreeting.Width = 7.5!
        '
        'txtGSTPSTRegistration
        '
        Me.txtGSTPSTRegistration.Height = 0.16!
        Me.txtGSTPSTRegistration.Left = 0.0!
        Me.txtGSTPSTRegistration.Name = "txtGSTPSTRegistration"
        Me.txtGSTPSTRegistration.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; " & _
    "ddo-char-set: 0"
        Me.txtGSTPSTRegistration.Text = "!!GST Registration: 111111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "!!PST Regist" & _
    "ration: 222222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGSTPSTRegistration.Top = 0.802!
        Me.txtGSTPSTRegistration.Width = 7.5!
        '
        'txtInvoiceTerms
        '
        Me.txtInvoiceTerms.Height = 0.3!
        Me.txtInvoiceTerms.Left = 0.0!
        Me.txtInvoiceTerms.Name = "txtInvoiceTerms"
        Me.txtInvoiceTerms.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.txtInvoiceTerms.Style = "font-family: Arial; font-size: 8.25pt; text-align: left; vertical-align: bottom; " & _
    "ddo-char-set: 0"
        Me.txtInvoiceTerms.Text = "Terms 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terms 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtInvoiceTerms.Top = 0.2230001!
        Me.txtInvoiceTerms.Width = 7.487!
        '
        'lblTerms
        '
        Me.lblTerms.Height = 0.213!
        Me.lblTerms.HyperLink = Nothing
        Me.lblTerms.Left = 0.0!
        Me.lblTerms.Name = "lblTerms"
        Me.lblTerms.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 4, 0)
        Me.lblTerms.Style = "color: Black; font-family: Arial; font-size: 10pt; font-weight: bold; text-align: " & _
    "left; vertical-align: middle; ddo-char-set: 1"
        Me.lblTerms.Text = "!!Terms and Conditions"
        Me.lblTerms.Top = 0.0!
        Me.lblTerms.Width = 2.374!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.22!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 4.665!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblSubTotal.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; verti" & _
    "cal-align: middle; ddo-char-set: 1"
        Me.lblSubTotal.Text = "!!Sub Total"
        Me.lblSubTotal.Top = 0.493!
        Me.lblSubTotal.Width = 1.413!
        '
        'picPaid
        '
        Me.picPaid.Height = 0.8100001!
        Me.picPaid.ImageData = Nothing
        Me.picPaid.Left = 1.25!
        Me.picPaid.Name = "picPaid"
        Me.picPaid.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picPaid.Top = 0.562!
        Me.picPaid.Width = 2.084!
        '
        'txtSubTotal
        '
        Me.txtSubTotal.CanGrow = False
        Me.txtSubTotal.Height = 0.22!
        Me.txtSubTotal.Left = 6.109001!
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.OutputFormat = resources.GetString("txtSubTotal.OutputFormat")
        Me.txtSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtSubTotal.ShrinkToFit = True
        Me.txtSubTotal.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vert" & _
    "ical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSubTotal.Text = "SubTotal"
        Me.txtSubTotal.Top = 0.493!
        Me.txtSubTotal.Width = 1.363!
        '
        'txtGST
        '
        Me.txtGST.CanGrow = False
        Me.txtGST.Height = 0.22!
        Me.txtGST.Left = 6.109001!
        Me.txtGST.Name = "txtGST"
        Me.txtGST.OutputFormat = resources.GetString("txtGST.OutputFormat")
        Me.txtGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtGST.ShrinkToFit = True
        Me.txtGST.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vert" & _
    "ical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtGST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGST.Text = "GST"
        Me.txtGST.Top = 0.723!
        Me.txtGST.Width = 1.363!
        '
        'lblGST
        '
        Me.lblGST.Height = 0.22!
        Me.lblGST.HyperLink = Nothing
        Me.lblGST.Left = 4.665001!
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblGST.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vertic" & _
    "al-align: middle; ddo-char-set: 1"
        Me.lblGST.Text = "!!GST"
        Me.lblGST.Top = 0.723!
        Me.lblGST.Width = 1.413!
        '
        'lblPST
        '
        Me.lblPST.Height = 0.22!
        Me.lblPST.HyperLink = Nothing
        Me.lblPST.Left = 4.665001!
        Me.lblPST.Name = "lblPST"
        Me.lblPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblPST.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vertic" & _
    "al-align: middle; ddo-char-set: 1"
        Me.lblPST.Text = "!!PST"
        Me.lblPST.Top = 0.9430002!
        Me.lblPST.Width = 1.413!
        '
        'txtPST
        '
        Me.txtPST.CanGrow = False
        Me.txtPST.Height = 0.22!
        Me.txtPST.Left = 6.109001!
        Me.txtPST.Name = "txtPST"
        Me.txtPST.OutputFormat = resources.GetString("txtPST.OutputFormat")
        Me.txtPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtPST.ShrinkToFit = True
        Me.txtPST.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vert" & _
    "ical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtPST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtPST.Text = "PST"
        Me.txtPST.Top = 0.9430001!
        Me.txtPST.Width = 1.363!
        '
        'txtTotal
        '
        Me.txtTotal.Border.BottomColor = System.Drawing.Color.DimGray
        Me.txtTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.LeftColor = System.Drawing.Color.DimGray
        Me.txtTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.RightColor = System.Drawing.Color.DimGray
        Me.txtTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.Border.TopColor = System.Drawing.Color.DimGray
        Me.txtTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotal.CanGrow = False
        Me.txtTotal.DataField = "InvoiceTotal"
        Me.txtTotal.Height = 0.29!
        Me.txtTotal.Left = 6.109001!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = resources.GetString("txtTotal.OutputFormat")
        Me.txtTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtTotal.ShrinkToFit = True
        Me.txtTotal.Style = "background-color: Gainsboro; color: Black; font-family: Arial; font-size: 12pt; f" & _
    "ont-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 1; dd" & _
    "o-shrink-to-fit: true"
        Me.txtTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotal.Text = "Total"
        Me.txtTotal.Top = 1.25!
        Me.txtTotal.Width = 1.363!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.29!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 4.665001!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblTotal.Style = "color: Black; font-family: Arial; font-size: 12pt; font-weight: bold; text-align: " & _
    "right; vertical-align: middle; ddo-char-set: 1"
        Me.lblTotal.Text = "!!Total"
        Me.lblTotal.Top = 1.25!
        Me.lblTotal.Width = 1.410001!
        '
        'txtPaidBy
        '
        Me.txtPaidBy.CanGrow = False
        Me.txtPaidBy.Height = 0.22!
        Me.txtPaidBy.Left = 0.062!
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.txtPaidBy.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtPaidBy.Style = "font-family: Arial; font-size: 9pt; font-style: italic; vertical-align: middle; d" & _
    "do-char-set: 0"
        Me.txtPaidBy.Text = "Paid by: Cheque"
        Me.txtPaidBy.Top = 0.062!
        Me.txtPaidBy.Width = 3.47!
        '
        'GroupHeaderInside
        '
        Me.GroupHeaderInside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.lblQuantity, Me.lblUnitPrice, Me.lblAmount})
        Me.GroupHeaderInside.Height = 0.188!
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
        Me.GroupFooterOutside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSubTotal, Me.lblSubTotal, Me.txtGST, Me.lblGST, Me.txtPST, Me.lblPST, Me.picPaid, Me.txtTotal, Me.lblTotal, Me.txtPaidBy, Me.txtNotes})
        Me.GroupFooterOutside.Height = 2.052251!
        Me.GroupFooterOutside.Name = "GroupFooterOutside"
        '
        'txtNotes
        '
        Me.txtNotes.CanShrink = True
        Me.txtNotes.Height = 0.1!
        Me.txtNotes.Left = 0.0!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 4, 4, 4)
        Me.txtNotes.Style = "background-color: Gainsboro; color: Black; font-family: Arial; font-size: 9.75pt; " & _
    "font-style: italic; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtNotes.Text = "Customer Notes"
        Me.txtNotes.Top = 1.75!
        Me.txtNotes.Width = 4.588!
        '
        'rptInvoice05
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: " & _
                    "10pt; color: Black; ddo-char-set: 204", "Normal"))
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
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmail, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWebAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContact1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContact2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContact3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceGreeting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceTerms, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTerms, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents txtContact1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtContact2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtContact3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmail As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents linContact As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtWebAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblContact1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblContact2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblContact3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
