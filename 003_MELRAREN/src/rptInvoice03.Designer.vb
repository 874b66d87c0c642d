<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptInvoice03
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <Global.System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptInvoice03))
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
        Me.txtBusinessAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomerAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picLogo = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtInvoiceDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblFrom = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBusinessName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomerName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBusinessContact = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessContact, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 4.768372E-07!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.lblDescription.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: left; vertica" & _
            "l-align: middle; ddo-char-set: 1"
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.05!
        Me.lblDescription.Width = 3.42!
        '
        'lblQuantity
        '
        Me.lblQuantity.Height = 0.2!
        Me.lblQuantity.HyperLink = Nothing
        Me.lblQuantity.Left = 3.447!
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.lblQuantity.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; vertic" & _
            "al-align: middle; ddo-char-set: 1"
        Me.lblQuantity.Text = "!!Quantity"
        Me.lblQuantity.Top = 0.05!
        Me.lblQuantity.Width = 1.26!
        '
        'lblUnitPrice
        '
        Me.lblUnitPrice.Height = 0.2!
        Me.lblUnitPrice.HyperLink = Nothing
        Me.lblUnitPrice.Left = 4.74!
        Me.lblUnitPrice.Name = "lblUnitPrice"
        Me.lblUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.lblUnitPrice.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; vertic" & _
            "al-align: middle; ddo-char-set: 1"
        Me.lblUnitPrice.Text = "!!Price"
        Me.lblUnitPrice.Top = 0.05!
        Me.lblUnitPrice.Width = 1.350001!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.125!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblAmount.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; vertic" & _
            "al-align: middle; ddo-char-set: 1"
        Me.lblAmount.Text = "!!Amount"
        Me.lblAmount.Top = 0.05!
        Me.lblAmount.Width = 1.375!
        '
        'Detail
        '
        Me.Detail.BackColor = System.Drawing.Color.LightCyan
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtAmount, Me.txtUnitPrice, Me.txtQuantity})
        Me.Detail.Height = 0.2599168!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.25!
        Me.txtDescription.Left = 0!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 2, 2, 2)
        Me.txtDescription.Style = "font-family: Arial; font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = Nothing
        Me.txtDescription.Top = 3.72529E-09!
        Me.txtDescription.Width = 3.42!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.25!
        Me.txtAmount.Left = 6.125!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.OutputFormat = resources.GetString("txtAmount.OutputFormat")
        Me.txtAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtAmount.ShrinkToFit = True
        Me.txtAmount.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtAmount.Text = "99,000,000.00"
        Me.txtAmount.Top = 0!
        Me.txtAmount.Width = 1.375999!
        '
        'txtUnitPrice
        '
        Me.txtUnitPrice.Height = 0.25!
        Me.txtUnitPrice.Left = 4.74!
        Me.txtUnitPrice.Name = "txtUnitPrice"
        Me.txtUnitPrice.OutputFormat = resources.GetString("txtUnitPrice.OutputFormat")
        Me.txtUnitPrice.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 2, 2)
        Me.txtUnitPrice.ShrinkToFit = True
        Me.txtUnitPrice.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtUnitPrice.Text = "99,000,000.00"
        Me.txtUnitPrice.Top = 0!
        Me.txtUnitPrice.Width = 1.35!
        '
        'txtQuantity
        '
        Me.txtQuantity.Height = 0.25!
        Me.txtQuantity.Left = 3.447!
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 2, 2, 2)
        Me.txtQuantity.ShrinkToFit = True
        Me.txtQuantity.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; d" & _
            "do-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtQuantity.Text = "99,999,999.000"
        Me.txtQuantity.Top = 0!
        Me.txtQuantity.Width = 1.26!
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
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInvoiceNumber, Me.txtBusinessAddress, Me.txtCustomerAddress, Me.picLogo, Me.txtInvoiceDate, Me.lblFrom, Me.lblTo, Me.txtBusinessName, Me.txtCustomerName})
        Me.ReportHeader.Height = 2.853168!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.Height = 0.372!
        Me.txtInvoiceNumber.Left = 0!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtInvoiceNumber.Style = "font-family: Arial; font-size: 14pt; font-weight: bold; text-align: left; vertic" & _
            "al-align: middle; white-space: inherit; ddo-char-set: 1; ddo-wrap-mode: inherit" & _
            ""
        Me.txtInvoiceNumber.Text = "Invoice 1"
        Me.txtInvoiceNumber.Top = 0!
        Me.txtInvoiceNumber.Width = 2.263!
        '
        'txtBusinessAddress
        '
        Me.txtBusinessAddress.CanGrow = False
        Me.txtBusinessAddress.Height = 0.8750001!
        Me.txtBusinessAddress.Left = 0.01200008!
        Me.txtBusinessAddress.Name = "txtBusinessAddress"
        Me.txtBusinessAddress.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtBusinessAddress.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: left; vertic" & _
            "al-align: top; ddo-char-set: 1"
        Me.txtBusinessAddress.Text = "!!Business Address"
        Me.txtBusinessAddress.Top = 1.67!
        Me.txtBusinessAddress.Width = 2.937!
        '
        'txtCustomerAddress
        '
        Me.txtCustomerAddress.CanGrow = False
        Me.txtCustomerAddress.Height = 0.8750001!
        Me.txtCustomerAddress.Left = 3.001!
        Me.txtCustomerAddress.Name = "txtCustomerAddress"
        Me.txtCustomerAddress.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtCustomerAddress.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; vertical-align: top; dd" & _
            "o-char-set: 1"
        Me.txtCustomerAddress.Text = "Customer"
        Me.txtCustomerAddress.Top = 1.67!
        Me.txtCustomerAddress.Width = 2.938!
        '
        'picLogo
        '
        Me.picLogo.Height = 1.062!
        Me.picLogo.HyperLink = Nothing
        Me.picLogo.ImageData = Nothing
        Me.picLogo.Left = 3.0!
        Me.picLogo.Name = "picLogo"
        Me.picLogo.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopRight
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picLogo.Top = 0!
        Me.picLogo.Width = 4.509999!
        '
        'txtInvoiceDate
        '
        Me.txtInvoiceDate.Height = 0.213!
        Me.txtInvoiceDate.Left = 0.012!
        Me.txtInvoiceDate.Name = "txtInvoiceDate"
        Me.txtInvoiceDate.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtInvoiceDate.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: left; vert" & _
            "ical-align: top; ddo-char-set: 0"
        Me.txtInvoiceDate.Text = "Date 2000/01/01"
        Me.txtInvoiceDate.Top = 0.372!
        Me.txtInvoiceDate.Width = 2.251!
        '
        'lblFrom
        '
        Me.lblFrom.Height = 0.2!
        Me.lblFrom.HyperLink = Nothing
        Me.lblFrom.Left = 0.01200032!
        Me.lblFrom.Name = "lblFrom"
        Me.lblFrom.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.lblFrom.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: left; vert" & _
            "ical-align: middle; ddo-char-set: 1"
        Me.lblFrom.Text = "!!From:"
        Me.lblFrom.Top = 1.137!
        Me.lblFrom.Width = 1.1!
        '
        'lblTo
        '
        Me.lblTo.Height = 0.2!
        Me.lblTo.HyperLink = Nothing
        Me.lblTo.Left = 3.001!
        Me.lblTo.Name = "lblTo"
        Me.lblTo.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.lblTo.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: left; vert" & _
            "ical-align: middle; ddo-char-set: 1"
        Me.lblTo.Text = "!!To:"
        Me.lblTo.Top = 1.137!
        Me.lblTo.Width = 1.1!
        '
        'txtBusinessName
        '
        Me.txtBusinessName.CanGrow = False
        Me.txtBusinessName.Height = 0.312!
        Me.txtBusinessName.Left = 0!
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtBusinessName.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: left; vertic" & _
            "al-align: middle; ddo-char-set: 1"
        Me.txtBusinessName.Text = "!!Business Name"
        Me.txtBusinessName.Top = 1.357!
        Me.txtBusinessName.Width = 2.949!
        '
        'txtCustomerName
        '
        Me.txtCustomerName.CanGrow = False
        Me.txtCustomerName.Height = 0.312!
        Me.txtCustomerName.Left = 3.0!
        Me.txtCustomerName.Name = "txtCustomerName"
        Me.txtCustomerName.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtCustomerName.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: left; vertic" & _
            "al-align: middle; ddo-char-set: 1"
        Me.txtCustomerName.Text = "!!Customer Name"
        Me.txtCustomerName.Top = 1.357!
        Me.txtCustomerName.Width = 2.937!
        '
        'txtBusinessContact
        '
        Me.txtBusinessContact.Height = 0.16!
        Me.txtBusinessContact.Left = 0!
        Me.txtBusinessContact.Name = "txtBusinessContact"
        Me.txtBusinessContact.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top;" & _
            " ddo-char-set: 0"
        Me.txtBusinessContact.Text = "Phone: (111) 555-5555 - Fax: (222) 555-6666 - Email: test@company.com"
        Me.txtBusinessContact.Top = 0!
        Me.txtBusinessContact.Width = 7.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtInvoiceGreeting, Me.txtGSTPSTRegistration, Me.txtBusinessContact})
        Me.ReportFooter.Height = 0.5849169!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'txtInvoiceGreeting
        '
        Me.txtInvoiceGreeting.Height = 0.22!
        Me.txtInvoiceGreeting.Left = 0!
        Me.txtInvoiceGreeting.Name = "txtInvoiceGreeting"
        Me.txtInvoiceGreeting.Style = "background-color: Black; color: White; font-family: Arial; font-size: 12pt; fon" & _
            "t-style: italic; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 0"
        Me.txtInvoiceGreeting.Text = "Thank you for your business!!"
        Me.txtInvoiceGreeting.Top = 0.175!
        Me.txtInvoiceGreeting.Width = 7.5!
        '
        'txtGSTPSTRegistration
        '
        Me.txtGSTPSTRegistration.Height = 0.16!
        Me.txtGSTPSTRegistration.Left = 0!
        Me.txtGSTPSTRegistration.Name = "txtGSTPSTRegistration"
        Me.txtGSTPSTRegistration.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top;" & _
            " ddo-char-set: 0"
        Me.txtGSTPSTRegistration.Text = "!!GST Registration: 111111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "!!PST Registration: 222222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGSTPSTRegistration.Top = 0.405!
        Me.txtGSTPSTRegistration.Width = 7.5!
        '
        'txtInvoiceTerms
        '
        Me.txtInvoiceTerms.Height = 0.3!
        Me.txtInvoiceTerms.Left = 0.01200008!
        Me.txtInvoiceTerms.Name = "txtInvoiceTerms"
        Me.txtInvoiceTerms.ShrinkToFit = True
        Me.txtInvoiceTerms.Style = "font-family: Arial; font-size: 8.25pt; text-align: right; vertical-align: bottom" & _
            "; ddo-char-set: 0; ddo-shrink-to-fit: true"
        Me.txtInvoiceTerms.Text = "Terms 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terms 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtInvoiceTerms.Top = 1.902!
        Me.txtInvoiceTerms.Width = 7.487!
        '
        'lblSubTotal
        '
        Me.lblSubTotal.Height = 0.2!
        Me.lblSubTotal.HyperLink = Nothing
        Me.lblSubTotal.Left = 4.498!
        Me.lblSubTotal.Name = "lblSubTotal"
        Me.lblSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblSubTotal.Style = "font-family: Arial; font-size: 11pt; font-weight: normal; text-align: right; vert" & _
            "ical-align: middle; ddo-char-set: 1"
        Me.lblSubTotal.Text = "!!Sub Total"
        Me.lblSubTotal.Top = 0.4999997!
        Me.lblSubTotal.Width = 1.35!
        '
        'picPaid
        '
        Me.picPaid.Height = 0.7000002!
        Me.picPaid.ImageData = Nothing
        Me.picPaid.Left = 2.75!
        Me.picPaid.Name = "picPaid"
        Me.picPaid.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picPaid.Top = 0.625!
        Me.picPaid.Width = 1.573001!
        '
        'txtSubTotal
        '
        Me.txtSubTotal.CanGrow = False
        Me.txtSubTotal.Height = 0.2!
        Me.txtSubTotal.Left = 5.937!
        Me.txtSubTotal.Name = "txtSubTotal"
        Me.txtSubTotal.OutputFormat = resources.GetString("txtSubTotal.OutputFormat")
        Me.txtSubTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtSubTotal.ShrinkToFit = True
        Me.txtSubTotal.Style = "font-family: Arial; font-size: 11pt; font-weight: normal; text-align: right; vert" & _
            "ical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtSubTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSubTotal.Text = "SubTotal"
        Me.txtSubTotal.Top = 0.5!
        Me.txtSubTotal.Width = 1.560999!
        '
        'txtGST
        '
        Me.txtGST.CanGrow = False
        Me.txtGST.Height = 0.2!
        Me.txtGST.Left = 5.937!
        Me.txtGST.Name = "txtGST"
        Me.txtGST.OutputFormat = resources.GetString("txtGST.OutputFormat")
        Me.txtGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtGST.ShrinkToFit = True
        Me.txtGST.Style = "font-family: Arial; font-size: 11pt; font-weight: normal; text-align: right; vert" & _
            "ical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtGST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGST.Text = "GST"
        Me.txtGST.Top = 0.7499997!
        Me.txtGST.Width = 1.560999!
        '
        'lblGST
        '
        Me.lblGST.Height = 0.2!
        Me.lblGST.HyperLink = Nothing
        Me.lblGST.Left = 4.498!
        Me.lblGST.Name = "lblGST"
        Me.lblGST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblGST.Style = "font-family: Arial; font-size: 11pt; font-weight: normal; text-align: right; vert" & _
            "ical-align: middle; ddo-char-set: 1"
        Me.lblGST.Text = "!!GST"
        Me.lblGST.Top = 0.7499995!
        Me.lblGST.Width = 1.35!
        '
        'lblPST
        '
        Me.lblPST.Height = 0.2!
        Me.lblPST.HyperLink = Nothing
        Me.lblPST.Left = 4.498!
        Me.lblPST.Name = "lblPST"
        Me.lblPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblPST.Style = "font-family: Arial; font-size: 11pt; font-weight: normal; text-align: right; vert" & _
            "ical-align: middle; ddo-char-set: 1"
        Me.lblPST.Text = "!!PST"
        Me.lblPST.Top = 0.9999993!
        Me.lblPST.Width = 1.35!
        '
        'txtPST
        '
        Me.txtPST.CanGrow = False
        Me.txtPST.Height = 0.2!
        Me.txtPST.Left = 5.937!
        Me.txtPST.Name = "txtPST"
        Me.txtPST.OutputFormat = resources.GetString("txtPST.OutputFormat")
        Me.txtPST.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtPST.ShrinkToFit = True
        Me.txtPST.Style = "font-family: Arial; font-size: 11pt; font-weight: normal; text-align: right; vert" & _
            "ical-align: middle; ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtPST.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtPST.Text = "PST"
        Me.txtPST.Top = 0.9999993!
        Me.txtPST.Width = 1.560999!
        '
        'txtTotal
        '
        Me.txtTotal.CanGrow = False
        Me.txtTotal.DataField = "InvoiceTotal"
        Me.txtTotal.Height = 0.2!
        Me.txtTotal.Left = 5.848!
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.OutputFormat = resources.GetString("txtTotal.OutputFormat")
        Me.txtTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtTotal.ShrinkToFit = True
        Me.txtTotal.Style = "background-color: LightCyan; font-family: Arial; font-size: 11.25pt; font-weight:" & _
            " bold; text-align: right; vertical-align: middle; ddo-char-set: 0; ddo-shrink-to" & _
            "-fit: true"
        Me.txtTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotal.Text = "Total"
        Me.txtTotal.Top = 1.25!
        Me.txtTotal.Width = 1.649999!
        '
        'lblTotal
        '
        Me.lblTotal.Height = 0.2!
        Me.lblTotal.HyperLink = Nothing
        Me.lblTotal.Left = 4.498!
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblTotal.Style = "background-color: LightCyan; font-family: Arial; font-size: 11.25pt; font-weight:" & _
            " bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.lblTotal.Text = "!!Total"
        Me.lblTotal.Top = 1.249999!
        Me.lblTotal.Width = 1.35!
        '
        'txtPaidBy
        '
        Me.txtPaidBy.CanGrow = False
        Me.txtPaidBy.Height = 0.2!
        Me.txtPaidBy.Left = 0!
        Me.txtPaidBy.Name = "txtPaidBy"
        Me.txtPaidBy.Style = "font-family: Arial; font-size: 9.75pt; font-style: italic; vertical-align: midd" & _
            "le; ddo-char-set: 0"
        Me.txtPaidBy.Text = "Paid by: Cheque"
        Me.txtPaidBy.Top = 0.082!
        Me.txtPaidBy.Width = 2.8!
        '
        'GroupHeaderInside
        '
        Me.GroupHeaderInside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmount, Me.lblDescription, Me.lblQuantity, Me.lblUnitPrice})
        Me.GroupHeaderInside.Height = 0.4395834!
        Me.GroupHeaderInside.Name = "GroupHeaderInside"
        Me.GroupHeaderInside.RepeatStyle = GrapeCity.ActiveReports.SectionReportModel.RepeatStyle.OnPage
        '
        'GroupFooterInside
        '
        Me.GroupFooterInside.Height = 0!
        Me.GroupFooterInside.KeepTogether = True
        Me.GroupFooterInside.Name = "GroupFooterInside"
        '
        'GroupHeaderOutside
        '
        Me.GroupHeaderOutside.Height = 0!
        Me.GroupHeaderOutside.Name = "GroupHeaderOutside"
        '
        'GroupFooterOutside
        '
        Me.GroupFooterOutside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPST, Me.picPaid, Me.lblSubTotal, Me.txtGST, Me.lblGST, Me.txtSubTotal, Me.txtPST, Me.txtTotal, Me.lblTotal, Me.txtPaidBy, Me.txtInvoiceTerms, Me.txtNotes})
        Me.GroupFooterOutside.Height = 2.396001!
        Me.GroupFooterOutside.Name = "GroupFooterOutside"
        '
        'txtNotes
        '
        Me.txtNotes.CanShrink = True
        Me.txtNotes.Height = 0.1!
        Me.txtNotes.Left = 0.012!
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 4, 4, 4)
        Me.txtNotes.Style = "background-color: Gainsboro; color: Black; font-family: Arial; font-size: 9.75pt;" & _
            " font-style: italic; text-align: left; vertical-align: top; ddo-char-set: 1"
        Me.txtNotes.Text = "Customer Notes"
        Me.txtNotes.Top = 2.254!
        Me.txtNotes.Width = 4.486!
        '
        'rptInvoice03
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
            "l; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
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
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLogo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblFrom, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessContact, System.ComponentModel.ISupportInitialize).EndInit()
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
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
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
    Private WithEvents txtBusinessAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGSTPSTRegistration As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustomerAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents picPaid As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents picLogo As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtInvoiceDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPaidBy As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceGreeting As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceTerms As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeaderOutside As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterOutside As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents lblFrom As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtBusinessName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustomerName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBusinessContact As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
