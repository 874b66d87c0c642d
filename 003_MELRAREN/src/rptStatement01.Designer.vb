<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptStatement01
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
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptStatement01))
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.infPageNumber = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.txtBusinessAddress = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCustomer = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStatementDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBusinessName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblStatement = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtMessage1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGSTPSTRegistration = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMessage2And3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmountDue = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmountDue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeaderInside = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooterInside = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeaderOutside = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooterOutside = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.infPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage2And3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmountDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 2.625!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.lblDescription.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: left; vertica" &
    "l-align: middle; ddo-char-set: 1"
        Me.lblDescription.Text = "!!Description"
        Me.lblDescription.Top = 0.062!
        Me.lblDescription.Width = 3.457!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0.0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblDate.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: left; vertical-" &
    "align: middle; ddo-char-set: 1"
        Me.lblDate.Text = "!!Date"
        Me.lblDate.Top = 0.062!
        Me.lblDate.Width = 1.275!
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Height = 0.2!
        Me.lblInvoiceNumber.HyperLink = Nothing
        Me.lblInvoiceNumber.Left = 1.312!
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblInvoiceNumber.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: left; vertica" &
    "l-align: middle; ddo-char-set: 1"
        Me.lblInvoiceNumber.Text = "!!Invoice"
        Me.lblInvoiceNumber.Top = 0.062!
        Me.lblInvoiceNumber.Width = 1.275001!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.125!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblAmount.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; vertica" &
    "l-align: middle; ddo-char-set: 1"
        Me.lblAmount.Text = "!!Amount"
        Me.lblAmount.Top = 0.062!
        Me.lblAmount.Width = 1.375!
        '
        'Detail
        '
        Me.Detail.BackColor = System.Drawing.Color.White
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDescription, Me.txtAmount, Me.txtInvoiceNumber, Me.txtDate})
        Me.Detail.Height = 0.2078335!
        Me.Detail.Name = "Detail"
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.187!
        Me.txtDescription.Left = 2.622!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 2, 2, 2)
        Me.txtDescription.Style = "font-family: Arial; font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = Nothing
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 3.46!
        '
        'txtAmount
        '
        Me.txtAmount.CanGrow = False
        Me.txtAmount.Height = 0.187!
        Me.txtAmount.Left = 6.125!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.OutputFormat = resources.GetString("txtAmount.OutputFormat")
        Me.txtAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtAmount.ShrinkToFit = True
        Me.txtAmount.Style = "font-family: Arial; font-size: 10pt; text-align: right; vertical-align: middle; dd" &
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtAmount.Text = "99,000,000.00"
        Me.txtAmount.Top = 0.0!
        Me.txtAmount.Width = 1.375999!
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.CanGrow = False
        Me.txtInvoiceNumber.Height = 0.187!
        Me.txtInvoiceNumber.Left = 1.312!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.OutputFormat = resources.GetString("txtInvoiceNumber.OutputFormat")
        Me.txtInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtInvoiceNumber.ShrinkToFit = True
        Me.txtInvoiceNumber.Style = "font-family: Arial; font-size: 10pt; text-align: left; vertical-align: middle; dd" &
    "o-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtInvoiceNumber.Text = "99,000,000.00"
        Me.txtInvoiceNumber.Top = 0.0!
        Me.txtInvoiceNumber.Width = 1.275!
        '
        'txtDate
        '
        Me.txtDate.CanGrow = False
        Me.txtDate.Height = 0.187!
        Me.txtDate.Left = 0.012!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 2, 4, 2)
        Me.txtDate.ShrinkToFit = True
        Me.txtDate.Style = "font-family: Arial; font-size: 10pt; text-align: left; vertical-align: middle; ddo-" &
    "char-set: 1; ddo-shrink-to-fit: true"
        Me.txtDate.Text = "2014/01/01"
        Me.txtDate.Top = 0.0!
        Me.txtDate.Width = 1.263!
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
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBusinessAddress, Me.txtCustomer, Me.txtStatementDate, Me.txtBusinessName, Me.lblStatement})
        Me.ReportHeader.Height = 2.853168!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'txtBusinessAddress
        '
        Me.txtBusinessAddress.CanGrow = False
        Me.txtBusinessAddress.Height = 0.8750001!
        Me.txtBusinessAddress.Left = 0.0!
        Me.txtBusinessAddress.Name = "txtBusinessAddress"
        Me.txtBusinessAddress.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtBusinessAddress.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: left; vertica" &
    "l-align: top; ddo-char-set: 1"
        Me.txtBusinessAddress.Text = "!!Business Address"
        Me.txtBusinessAddress.Top = 0.312!
        Me.txtBusinessAddress.Width = 2.949!
        '
        'txtCustomer
        '
        Me.txtCustomer.CanGrow = False
        Me.txtCustomer.Height = 0.8750001!
        Me.txtCustomer.Left = 0.5!
        Me.txtCustomer.Name = "txtCustomer"
        Me.txtCustomer.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtCustomer.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; vertical-align: top; ddo-" &
    "char-set: 1"
        Me.txtCustomer.Text = "Customer"
        Me.txtCustomer.Top = 1.562!
        Me.txtCustomer.Width = 2.938!
        '
        'txtStatementDate
        '
        Me.txtStatementDate.Height = 0.213!
        Me.txtStatementDate.Left = 5.0!
        Me.txtStatementDate.Name = "txtStatementDate"
        Me.txtStatementDate.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtStatementDate.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ver" &
    "tical-align: top; ddo-char-set: 0"
        Me.txtStatementDate.Text = "Date: 2000/01/01"
        Me.txtStatementDate.Top = 0.375!
        Me.txtStatementDate.Width = 2.500001!
        '
        'txtBusinessName
        '
        Me.txtBusinessName.CanGrow = False
        Me.txtBusinessName.Height = 0.312!
        Me.txtBusinessName.Left = 0.0!
        Me.txtBusinessName.Name = "txtBusinessName"
        Me.txtBusinessName.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 0, 0, 0)
        Me.txtBusinessName.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: left; vertica" &
    "l-align: middle; ddo-char-set: 1"
        Me.txtBusinessName.Text = "!!Business Name"
        Me.txtBusinessName.Top = 0.0!
        Me.txtBusinessName.Width = 2.949!
        '
        'lblStatement
        '
        Me.lblStatement.Height = 0.375!
        Me.lblStatement.HyperLink = Nothing
        Me.lblStatement.Left = 5.0!
        Me.lblStatement.Name = "lblStatement"
        Me.lblStatement.Padding = New GrapeCity.ActiveReports.PaddingEx(4, 2, 0, 0)
        Me.lblStatement.Style = "font-family: Arial; font-size: 16pt; font-weight: bold; text-align: right; vertic" &
    "al-align: top; ddo-char-set: 1"
        Me.lblStatement.Text = "!!Statement"
        Me.lblStatement.Top = 0.0!
        Me.lblStatement.Width = 2.490001!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtMessage1, Me.txtGSTPSTRegistration, Me.txtMessage2And3})
        Me.ReportFooter.Height = 0.7828335!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'txtMessage1
        '
        Me.txtMessage1.CanGrow = False
        Me.txtMessage1.Height = 0.22!
        Me.txtMessage1.Left = 0.0!
        Me.txtMessage1.Name = "txtMessage1"
        Me.txtMessage1.Style = "background-color: White; color: Black; font-family: Arial; font-size: 12pt; font" &
    "-style: italic; font-weight: bold; text-align: center; vertical-align: middle; d" &
    "do-char-set: 0"
        Me.txtMessage1.Text = "Thank you for your business!!"
        Me.txtMessage1.Top = 0.0!
        Me.txtMessage1.Width = 7.5!
        '
        'txtGSTPSTRegistration
        '
        Me.txtGSTPSTRegistration.Height = 0.16!
        Me.txtGSTPSTRegistration.Left = 0.0!
        Me.txtGSTPSTRegistration.Name = "txtGSTPSTRegistration"
        Me.txtGSTPSTRegistration.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; d" &
    "do-char-set: 0"
        Me.txtGSTPSTRegistration.Text = "!!GST Registration: 111111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "!!PST Registration: 222222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGSTPSTRegistration.Top = 0.592!
        Me.txtGSTPSTRegistration.Width = 7.5!
        '
        'txtMessage2And3
        '
        Me.txtMessage2And3.CanShrink = True
        Me.txtMessage2And3.Height = 0.27!
        Me.txtMessage2And3.Left = 0.0!
        Me.txtMessage2And3.Name = "txtMessage2And3"
        Me.txtMessage2And3.Style = "background-color: Gainsboro; font-family: Arial; font-size: 8.25pt; text-align: c" &
    "enter; vertical-align: bottom; ddo-char-set: 0"
        Me.txtMessage2And3.Text = "Terms 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terms 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtMessage2And3.Top = 0.27!
        Me.txtMessage2And3.Width = 7.5!
        '
        'txtAmountDue
        '
        Me.txtAmountDue.CanGrow = False
        Me.txtAmountDue.DataField = "StatementTotal"
        Me.txtAmountDue.Height = 0.2!
        Me.txtAmountDue.Left = 6.125!
        Me.txtAmountDue.Name = "txtAmountDue"
        Me.txtAmountDue.OutputFormat = resources.GetString("txtAmountDue.OutputFormat")
        Me.txtAmountDue.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.txtAmountDue.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; vertic" &
    "al-align: middle; ddo-char-set: 1"
        Me.txtAmountDue.Text = "Total"
        Me.txtAmountDue.Top = 0.062!
        Me.txtAmountDue.Width = 1.375999!
        '
        'lblAmountDue
        '
        Me.lblAmountDue.Height = 0.2!
        Me.lblAmountDue.HyperLink = Nothing
        Me.lblAmountDue.Left = 4.732!
        Me.lblAmountDue.Name = "lblAmountDue"
        Me.lblAmountDue.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 4, 0)
        Me.lblAmountDue.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; vertica" &
    "l-align: middle; ddo-char-set: 1"
        Me.lblAmountDue.Text = "!!Total"
        Me.lblAmountDue.Top = 0.062!
        Me.lblAmountDue.Width = 1.35!
        '
        'GroupHeaderInside
        '
        Me.GroupHeaderInside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.lblAmount, Me.lblDate, Me.lblInvoiceNumber})
        Me.GroupHeaderInside.Height = 0.3458334!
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
        Me.GroupFooterOutside.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAmountDue, Me.lblAmountDue})
        Me.GroupFooterOutside.Height = 1.073084!
        Me.GroupFooterOutside.Name = "GroupFooterOutside"
        '
        'rptStatement01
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font-size: 10" &
            "pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.infPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessAddress, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBusinessName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage2And3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmountDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents GroupHeaderInside As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterInside As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmountDue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAmountDue As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents infPageNumber As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtBusinessAddress As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGSTPSTRegistration As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCustomer As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtStatementDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMessage1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMessage2And3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeaderOutside As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupFooterOutside As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents txtBusinessName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblStatement As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
