Option Strict Off
Option Explicit On

Imports Microsoft.VisualBasic.Strings
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports

''' <summary>
''' Blank-form statement report. Set Customer before running it; the dates default to Now and the
''' previous balance to zero when they are not set.
''' </summary>
Friend Class rptStatementBlank
    Inherits SectionReport

    ''' <summary>
    ''' The section fields are declared WithEvents so that the Format handlers further down can
    ''' attach to them with Handles clauses.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

    ''' <summary>
    ''' Both boxes sit in GroupHeader1. GroupHeader_Format fills them on page 1 and blanks them on
    ''' every later page.
    ''' </summary>
    Private txtBalanceFwd As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPrevBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCharges As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Both sit in GroupFooter1. GroupFooter1_Format fills txtCurrentBalance from the customer's
    ''' balance report.
    ''' </summary>
    Private lblAmountDue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCurrentBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents txtCompanyInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblStatement As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCustomerInfo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtStatementDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInvoiceNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents txtContact As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Dim mobjCustomer As clsGXContacts
    ''' <summary>
    ''' The two dates take Now when the instance is constructed, not when the report runs. A report
    ''' that is built early and run later shows the construction time unless the date properties are
    ''' set.
    ''' </summary>
    Dim mdecPrevBalance As Decimal
    Dim mdteStatementDate As Date = Now
    Dim mdtePreviousDate As Date = Now

    ''' <summary>
    ''' The constructor builds only the fixed layout. Data binding, localized labels and company
    ''' text are all applied later, in ReportStart.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        'This call is required by the Active Reports Designer
        InitializeComponent()

    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptStatementBlank))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCharges = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtMessage1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMessage2And3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGSTPSTRegistration = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtContact = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmountDue = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCurrentBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceFwd = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPrevBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.txtCompanyInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblStatement = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCustomerInfo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStatementDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInvoiceNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.infPageNumber = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharges, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage2And3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContact, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceFwd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPrevBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCompanyInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatement, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCustomerInfo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatementDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.infPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.txtDescription, Me.txtCharges, Me.txtInvoiceNumber})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtDate
        '
        Me.txtDate.CanGrow = False
        Me.txtDate.Height = 0.2!
        Me.txtDate.Left = 0!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtDate.ShrinkToFit = True
        Me.txtDate.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; ddo-char-set: 1; d" &
    "do-shrink-to-fit: true"
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0!
        Me.txtDate.Width = 1.125!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 2.625!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 3.437!
        '
        'txtCharges
        '
        Me.txtCharges.CanGrow = False
        Me.txtCharges.Height = 0.2!
        Me.txtCharges.Left = 6.125!
        Me.txtCharges.Name = "txtCharges"
        Me.txtCharges.OutputFormat = resources.GetString("txtCharges.OutputFormat")
        Me.txtCharges.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.txtCharges.ShrinkToFit = True
        Me.txtCharges.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1; ddo-shrink-to-fit: true"
        Me.txtCharges.Text = "Charges"
        Me.txtCharges.Top = 0!
        Me.txtCharges.Width = 1.375!
        '
        'txtInvoiceNumber
        '
        Me.txtInvoiceNumber.CanGrow = False
        Me.txtInvoiceNumber.Height = 0.2!
        Me.txtInvoiceNumber.Left = 1.185!
        Me.txtInvoiceNumber.Name = "txtInvoiceNumber"
        Me.txtInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtInvoiceNumber.ShrinkToFit = True
        Me.txtInvoiceNumber.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; ddo-char-set: 1; d" &
    "do-shrink-to-fit: true"
        Me.txtInvoiceNumber.Text = "InvoiceNumber"
        Me.txtInvoiceNumber.Top = 0!
        Me.txtInvoiceNumber.Width = 1.375!
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0!
        Me.ReportHeader.Name = "ReportHeader"
        Me.ReportHeader.Visible = False
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtMessage1, Me.txtMessage2And3, Me.txtGSTPSTRegistration, Me.txtContact})
        Me.ReportFooter.Height = 0.770501!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.PrintAtBottom = True
        '
        'txtMessage1
        '
        Me.txtMessage1.CanGrow = False
        Me.txtMessage1.CanShrink = True
        Me.txtMessage1.Height = 0.22!
        Me.txtMessage1.Left = 0!
        Me.txtMessage1.Name = "txtMessage1"
        Me.txtMessage1.Style = "background-color: Gainsboro; color: Black; font-family: Arial; font-size: 12pt; f" &
    "ont-style: italic; font-weight: bold; text-align: center; vertical-align: middle" &
    "; ddo-char-set: 0"
        Me.txtMessage1.Text = "Thank you for your business!!"
        Me.txtMessage1.Top = 0!
        Me.txtMessage1.Width = 7.5!
        '
        'txtMessage2And3
        '
        Me.txtMessage2And3.CanShrink = True
        Me.txtMessage2And3.Height = 0.155!
        Me.txtMessage2And3.Left = 0!
        Me.txtMessage2And3.Name = "txtMessage2And3"
        Me.txtMessage2And3.Style = "background-color: Gainsboro; font-family: Arial; font-size: 8.25pt; text-align: " &
    "center; vertical-align: bottom; ddo-char-set: 0"
        Me.txtMessage2And3.Text = "Terms 1" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Terms 2" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtMessage2And3.Top = 0.22!
        Me.txtMessage2And3.Width = 7.5!
        '
        'txtGSTPSTRegistration
        '
        Me.txtGSTPSTRegistration.Height = 0.16!
        Me.txtGSTPSTRegistration.Left = 0!
        Me.txtGSTPSTRegistration.Name = "txtGSTPSTRegistration"
        Me.txtGSTPSTRegistration.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; d" &
    "do-char-set: 0"
        Me.txtGSTPSTRegistration.Text = "!!GST Registration: 111111111111111111" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "!!PST Registration: 222222222222222222" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtGSTPSTRegistration.Top = 0.582!
        Me.txtGSTPSTRegistration.Width = 7.5!
        '
        'txtContact
        '
        Me.txtContact.Height = 0.16!
        Me.txtContact.Left = 0!
        Me.txtContact.Name = "txtContact"
        Me.txtContact.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: top; d" &
    "do-char-set: 0"
        Me.txtContact.Text = "Contact"
        Me.txtContact.Top = 0.4187077!
        Me.txtContact.Width = 7.5!
        '
        'lblAmountDue
        '
        Me.lblAmountDue.Height = 0.23!
        Me.lblAmountDue.HyperLink = Nothing
        Me.lblAmountDue.Left = 5.03!
        Me.lblAmountDue.Name = "lblAmountDue"
        Me.lblAmountDue.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vert" &
    "ical-align: middle; ddo-char-set: 0"
        Me.lblAmountDue.Text = "Amount Due:"
        Me.lblAmountDue.Top = 0.175!
        Me.lblAmountDue.Width = 1.375!
        '
        'txtCurrentBalance
        '
        Me.txtCurrentBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCurrentBalance.CanGrow = False
        Me.txtCurrentBalance.Height = 0.23!
        Me.txtCurrentBalance.Left = 6.437!
        Me.txtCurrentBalance.Name = "txtCurrentBalance"
        Me.txtCurrentBalance.OutputFormat = resources.GetString("txtCurrentBalance.OutputFormat")
        Me.txtCurrentBalance.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.txtCurrentBalance.ShrinkToFit = True
        Me.txtCurrentBalance.Style = "background-color: Gainsboro; font-family: Arial; font-size: 9.75pt; font-weight:" &
    " bold; text-align: right; vertical-align: middle; ddo-char-set: 0; ddo-shrink-to" &
    "-fit: true"
        Me.txtCurrentBalance.Text = "99,999,999.00"
        Me.txtCurrentBalance.Top = 0.175!
        Me.txtCurrentBalance.Width = 1.063!
        '
        'txtBalanceFwd
        '
        Me.txtBalanceFwd.CanGrow = False
        Me.txtBalanceFwd.Height = 0.1902778!
        Me.txtBalanceFwd.Left = 2.625!
        Me.txtBalanceFwd.Name = "txtBalanceFwd"
        Me.txtBalanceFwd.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.txtBalanceFwd.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.txtBalanceFwd.Text = "txtBalanceFwd"
        Me.txtBalanceFwd.Top = 0!
        Me.txtBalanceFwd.Width = 3.43675!
        '
        'txtPrevBalance
        '
        Me.txtPrevBalance.CanGrow = False
        Me.txtPrevBalance.Height = 0.2!
        Me.txtPrevBalance.Left = 6.125!
        Me.txtPrevBalance.Name = "txtPrevBalance"
        Me.txtPrevBalance.OutputFormat = resources.GetString("txtPrevBalance.OutputFormat")
        Me.txtPrevBalance.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.txtPrevBalance.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtPrevBalance.Text = "PrevBal"
        Me.txtPrevBalance.Top = 0!
        Me.txtPrevBalance.Width = 1.375!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtPrevBalance, Me.txtBalanceFwd})
        Me.GroupHeader1.Height = 0.3333333!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAmountDue, Me.txtCurrentBalance})
        Me.GroupFooter1.Height = 0.5416667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCompanyInfo, Me.lblStatement, Me.txtCustomerInfo, Me.txtStatementDate, Me.lblDate, Me.lblInvoiceNumber, Me.lblDescription, Me.lblAmount, Me.Line1})
        Me.PageHeader.Height = 3.375695!
        Me.PageHeader.Name = "PageHeader"
        '
        'txtCompanyInfo
        '
        Me.txtCompanyInfo.Height = 0.937!
        Me.txtCompanyInfo.Left = 0!
        Me.txtCompanyInfo.LineSpacing = 2.0!
        Me.txtCompanyInfo.Name = "txtCompanyInfo"
        Me.txtCompanyInfo.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.txtCompanyInfo.Text = "CompanyInfo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CompanyInfo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CompanyInfo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "CompanyInfo" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.txtCompanyInfo.Top = 0!
        Me.txtCompanyInfo.Width = 3.836!
        '
        'lblStatement
        '
        Me.lblStatement.Height = 0.2833333!
        Me.lblStatement.HyperLink = Nothing
        Me.lblStatement.Left = 5.5!
        Me.lblStatement.Name = "lblStatement"
        Me.lblStatement.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.lblStatement.Style = "font-family: Arial; font-size: 14pt; font-weight: normal; text-align: right; ddo-" &
    "char-set: 1"
        Me.lblStatement.Text = "Statement"
        Me.lblStatement.Top = 0!
        Me.lblStatement.Width = 2.000055!
        '
        'txtCustomerInfo
        '
        Me.txtCustomerInfo.Height = 0.8745!
        Me.txtCustomerInfo.Left = 0.5!
        Me.txtCustomerInfo.Name = "txtCustomerInfo"
        Me.txtCustomerInfo.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; ddo-char-set: 1"
        Me.txtCustomerInfo.Text = "CustomerInfo"
        Me.txtCustomerInfo.Top = 1.5!
        Me.txtCustomerInfo.Width = 3.336306!
        '
        'txtStatementDate
        '
        Me.txtStatementDate.CanGrow = False
        Me.txtStatementDate.Height = 0.1972222!
        Me.txtStatementDate.Left = 5.5!
        Me.txtStatementDate.Name = "txtStatementDate"
        Me.txtStatementDate.OutputFormat = resources.GetString("txtStatementDate.OutputFormat")
        Me.txtStatementDate.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.txtStatementDate.Style = "font-family: Arial; font-size: 9.75pt; font-weight: normal; text-align: right; d" &
    "do-char-set: 1"
        Me.txtStatementDate.Text = "StatementDate"
        Me.txtStatementDate.Top = 0.2849999!
        Me.txtStatementDate.Width = 2!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblDate.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 3.0!
        Me.lblDate.Width = 1.185!
        '
        'lblInvoiceNumber
        '
        Me.lblInvoiceNumber.Height = 0.2!
        Me.lblInvoiceNumber.HyperLink = Nothing
        Me.lblInvoiceNumber.Left = 1.185!
        Me.lblInvoiceNumber.Name = "lblInvoiceNumber"
        Me.lblInvoiceNumber.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblInvoiceNumber.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.lblInvoiceNumber.Text = "Inv No"
        Me.lblInvoiceNumber.Top = 3.0!
        Me.lblInvoiceNumber.Width = 1.44!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 2.625!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblDescription.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 3.0!
        Me.lblDescription.Width = 3.500001!
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.2!
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 6.125!
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Padding = New GrapeCity.ActiveReports.PaddingEx(0, 0, 2, 0)
        Me.lblAmount.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; ddo-cha" &
    "r-set: 1"
        Me.lblAmount.Text = "Amount "
        Me.lblAmount.Top = 3.0!
        Me.lblAmount.Width = 1.375!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineColor = System.Drawing.Color.DarkGray
        Me.Line1.LineWeight = 3.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 3.283!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 3.283!
        Me.Line1.Y2 = 3.283!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.infPageNumber})
        Me.PageFooter.Height = 0.2055555!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'infPageNumber
        '
        Me.infPageNumber.CanShrink = True
        Me.infPageNumber.FormatString = "{PageNumber}"
        Me.infPageNumber.Height = 0.2!
        Me.infPageNumber.Left = 5.939!
        Me.infPageNumber.Name = "infPageNumber"
        Me.infPageNumber.Style = "font-size: 8.25pt; text-align: right; vertical-align: middle"
        Me.infPageNumber.Top = 0!
        Me.infPageNumber.Width = 1.561!
        '
        'rptStatementBlank
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.500055!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharges, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage2And3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGSTPSTRegistration, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContact, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmountDue, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceFwd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPrevBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCompanyInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatement, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCustomerInfo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatementDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoiceNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.infPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents infPageNumber As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtMessage1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMessage2And3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGSTPSTRegistration As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line

    ''' <summary>
    ''' This stays Nothing until SetDataFields creates it in ReportStart. Details_Format reads it
    ''' for every row.
    ''' </summary>
    Dim mtxtStatementSection As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Must be set before the report starts, because ReportStart and GroupFooter1_Format read
    ''' members of this object without checking for Nothing.
    ''' </summary>
    WriteOnly Property Customer() As clsGXContacts
        Set(ByVal Value As clsGXContacts)
            ' The setters only store values. The stored values are read while sections format, so
            ' the properties must be set before the report runs.
            mobjCustomer = Value
        End Set
    End Property

    WriteOnly Property PreviousBalance() As Decimal
        Set(ByVal Value As Decimal)
            ' This value is shown only once, in the page 1 group header, through txtPrevBalance.
            mdecPrevBalance = Value
        End Set
    End Property

    WriteOnly Property PreviousDate() As Date
        Set(ByVal Value As Date)
            ' Used only as the date argument of the balance-forward message in GroupHeader_Format.
            mdtePreviousDate = Value
        End Set
    End Property

    WriteOnly Property StatementDate() As Date
        Set(ByVal Value As Date)
            ' Read only on the first PageHeader_Format pass.
            mdteStatementDate = Value
        End Set
    End Property

    ''' <summary>
    ''' The order matters: labels, then the customer block, then the field bindings, then the page
    ''' format. After that the invoice utility fills the footer messages and the letterhead,
    ''' overwriting their design-time placeholder text.
    ''' </summary>
    Private Sub StatementBlankReport_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart
        SetGuiStrings()

        ' ShipTo already holds the formatted customer block, so nothing else writes to this box.
        txtCustomerInfo.Value = mobjCustomer.ShipTo         'customer info sets itself, do not override it
        ' Must run before any Detail row is formatted, because it creates the hidden field that
        ' Details_Format reads.
        SetDataFields()
        SetPages()

        ' The utility is constructed with this report. Its Set methods receive the footer text
        ' boxes and fill them directly. Its Get methods return strings that are assigned here.
        Dim lobjUtility As New MELRAREN.utlInvoice(Me)

        '   This thing is the object that can do everything...
        lobjUtility.SetStatementMessageLine1(txtMessage1)
        lobjUtility.SetStatementMessageLine2and3(txtMessage2And3)

        txtCompanyInfo.Text = lobjUtility.GetStatementLetterhead()
        txtContact.Text = lobjUtility.GetInvoiceContactLine("-")    '  "-" delimited
        txtGSTPSTRegistration.Text = lobjUtility.GetInvoiceTaxRegistrationNumbers("-")   '  "-" delimited
    End Sub

    Private Sub SetPages()

        ' Replaces the design-time "{PageNumber}" format with the localized one.
        infPageNumber.FormatString = utlMsg.GetString(-1803261056, "", "", "")

    End Sub
    ''' <summary>
    ''' Starts False for each instance. Only PageHeader_Format sets it.
    ''' </summary>
    Dim AddedLineByGroupHeader As Boolean
    Private Sub PageHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles PageHeader.Format
        ' The page header formats on every page. This flag makes the statement date text get set
        ' only on the first pass, and later pages keep that text.
        If Not AddedLineByGroupHeader Then
            ' "MMMM" gives the full month name and "d" has no leading zero. The English form
            ' therefore puts the month name first and a comma before the year, and the other form
            ' uses day, month name and year with no comma.
            If prxLanguage.IsEnglish() Then
                ' Statement and balance forward dates use month-first order for English and
                ' day-first order otherwise.
                txtStatementDate.Text = mdteStatementDate.ToString("MMMM d, yyyy")
            Else
                txtStatementDate.Text = mdteStatementDate.ToString("d MMMM yyyy")
            End If
            AddedLineByGroupHeader = True
        End If
    End Sub

    Private Sub GroupHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' The balance forward shows only on page 1. On later pages the group header is collapsed
        ' to zero height and cleared, so no empty band is left above the detail rows.
        If Me.PageNumber = 1 Then
            If prxLanguage.IsEnglish() Then
                ' The previous date uses the same two patterns as the statement date. It is passed
                ' as the first substitution argument of the localized balance-forward message.
                txtBalanceFwd.Text = utlMsg.GetString(-1205899800, mdtePreviousDate.ToString("MMMM d, yyyy"), "", "")
            Else
                txtBalanceFwd.Text = utlMsg.GetString(-1205899800, mdtePreviousDate.ToString("d MMMM yyyy"), "", "")
            End If
            ' It is assigned through Value rather than Text, so the OutputFormat loaded from
            ' resources formats the decimal.
            txtPrevBalance.Value = mdecPrevBalance
        Else
            Me.GroupHeader1.Height = 0
            txtBalanceFwd.Text = String.Empty
            txtPrevBalance.Text = String.Empty
        End If
    End Sub

    Private Sub GroupFooter1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupFooter1.Format
        ' Without a BalanceReport, the amount due box is left empty.
        If mobjCustomer.BalanceReport IsNot Nothing Then
            ' Like the previous balance, this is assigned through Value so the box's OutputFormat
            ' applies.
            txtCurrentBalance.Value = mobjCustomer.BalanceReport.ReceivableBalance
        Else
            txtCurrentBalance.Text = String.Empty
        End If
    End Sub

    Private Sub Details_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        ' Rows with StatementSection 2 are shown as sub-lines of the transaction above them. Their
        ' date, reference and amount are blanked, and their description is indented eight spaces.
        ' CInt fails if the hidden field holds no number.
        If CInt(mtxtStatementSection.Value) = 2 Then
            txtDate.Text = String.Empty
            txtCharges.Text = String.Empty
            txtInvoiceNumber.Text = String.Empty

            ' Text already holds this row's bound description at this point, so the spaces go in
            ' front of it. For example, "Freight" prints as "        Freight".
            txtDescription.Text = "        " & txtDescription.Text
        End If
    End Sub

    ''' <summary>
    ''' Each label's design-time text is replaced with message text fetched by ID. This runs first
    ''' in ReportStart, so the localized text is in place before the page header formats.
    ''' </summary>
    Private Sub SetGuiStrings()
        lblAmount.Text = utlMsg.GetString(532834465, "", "", "")
        lblDate.Text = utlMsg.GetString(1482860233, "", "", "")
        ' GetStringAddColon appends the colon, so the label text matches the "Amount Due:" design
        ' text.
        lblAmountDue.Text = utlMsg.GetStringAddColon(-1671322039, "")
        lblStatement.Text = utlMsg.GetString(816897142, "", "", "")
        lblDescription.Text = utlMsg.GetString(-1203825117, "", "", "")
        lblInvoiceNumber.Text = utlMsg.GetString(-1877401232, "", "", "")


    End Sub

    ''' <summary>
    ''' The detail boxes are bound to statement columns by column enum. The design-time placeholder
    ''' text such as "Date" and "Charges" is then replaced by the bound values for each row.
    ''' </summary>
    Private Sub SetDataFields()

        ' Hidden field bound to StatementSection. It is only read, never printed.
        mtxtStatementSection = utlReport.CreateHiddenField(Detail, clsLinqStatement.menmCols.StatementSection, "")

        utlReport.SetFieldDate(txtDate, clsLinqStatement.menmCols.TransactionDate)
        utlReport.SetFieldDate(txtDate, clsLinqStatement.menmCols.TransactionDate)
        ' The Reference column feeds the invoice-number box, and Description feeds the description
        ' box that Details_Format may indent.
        utlReport.SetField(txtInvoiceNumber, clsLinqStatement.menmCols.Reference, "")
        utlReport.SetField(txtDescription, clsLinqStatement.menmCols.Description, "")
        ' The Balance column is shown in the Charges box with currency formatting. The two True
        ' flags are passed through to SetFieldCurrency as they stand.
        utlReport.SetFieldCurrency(txtCharges, clsLinqStatement.menmCols.Balance, True, True)
    End Sub

End Class
