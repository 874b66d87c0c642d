Partial Class ProductionUnitCostingAccountReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAccountingMethod As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantityTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGroupBy As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtCurrentPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPageOf As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtTotalPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPrintDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtNetIncomeLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalanceMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalanceMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalanceMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBalanceMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNBalanceMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNBalanceMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNBalanceMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNBalanceMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGroupLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtGBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGBalanceMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGBalanceMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGBalanceMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtGBalanceMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtQuantityLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtEnterprise As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYearMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ProductionUnitCostingAccountReport))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtEnterprise = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtNetIncomeLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNBalanceMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNBalanceMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNBalanceMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNBalanceMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAccountingMethod = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantityTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtCurrentPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPageOf = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPrintDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtGroupBy = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYearMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantityLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtGroupLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtGBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGBalanceMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGBalanceMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGBalanceMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGBalanceMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtEnterprise, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetIncomeLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNBalanceMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNBalanceMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNBalanceMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNBalanceMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountingMethod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupBy, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGBalanceMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGBalanceMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGBalanceMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGBalanceMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.ColumnSpacing = 0.0F
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtEnterprise, Me.txtAcctNo, Me.txtDescription, Me.txtBalance, Me.txtBalanceMinus1, Me.txtBalanceMinus2, Me.txtBalanceMinus3, Me.txtBalanceMinus4})
        Me.Detail.Height = 0.2083333F
        Me.Detail.Name = "Detail"
        '
        'txtEnterprise
        '
        Me.txtEnterprise.Height = 0.2F
        Me.txtEnterprise.Left = 0.0F
        Me.txtEnterprise.Name = "txtEnterprise"
        Me.txtEnterprise.Style = "font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEnterprise.Text = "EnterpriseName"
        Me.txtEnterprise.Top = 0.0F
        Me.txtEnterprise.Width = 4.1F
        '
        'txtAcctNo
        '
        Me.txtAcctNo.Height = 0.2F
        Me.txtAcctNo.Left = 0.0F
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.txtAcctNo.Style = "font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtAcctNo.Text = "AccountDescription"
        Me.txtAcctNo.Top = 0.0F
        Me.txtAcctNo.Width = 0.5F
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2F
        Me.txtDescription.Left = 0.55F
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 10pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtDescription.Text = "AccountDescription"
        Me.txtDescription.Top = 0.0F
        Me.txtDescription.Width = 3.55F
        '
        'txtBalance
        '
        Me.txtBalance.CanGrow = False
        Me.txtBalance.Height = 0.2F
        Me.txtBalance.Left = 8.95F
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.OutputFormat = resources.GetString("txtBalance.OutputFormat")
        Me.txtBalance.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtBalance.Text = Nothing
        Me.txtBalance.Top = 0.0F
        Me.txtBalance.Width = 1.0F
        '
        'txtBalanceMinus1
        '
        Me.txtBalanceMinus1.CanGrow = False
        Me.txtBalanceMinus1.Height = 0.2F
        Me.txtBalanceMinus1.Left = 7.9F
        Me.txtBalanceMinus1.Name = "txtBalanceMinus1"
        Me.txtBalanceMinus1.OutputFormat = resources.GetString("txtBalanceMinus1.OutputFormat")
        Me.txtBalanceMinus1.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus1.Text = Nothing
        Me.txtBalanceMinus1.Top = 0.0F
        Me.txtBalanceMinus1.Width = 1.0F
        '
        'txtBalanceMinus2
        '
        Me.txtBalanceMinus2.CanGrow = False
        Me.txtBalanceMinus2.Height = 0.2F
        Me.txtBalanceMinus2.Left = 6.85F
        Me.txtBalanceMinus2.Name = "txtBalanceMinus2"
        Me.txtBalanceMinus2.OutputFormat = resources.GetString("txtBalanceMinus2.OutputFormat")
        Me.txtBalanceMinus2.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus2.Text = Nothing
        Me.txtBalanceMinus2.Top = 0.0F
        Me.txtBalanceMinus2.Width = 1.0F
        '
        'txtBalanceMinus3
        '
        Me.txtBalanceMinus3.CanGrow = False
        Me.txtBalanceMinus3.Height = 0.2F
        Me.txtBalanceMinus3.Left = 5.800001F
        Me.txtBalanceMinus3.Name = "txtBalanceMinus3"
        Me.txtBalanceMinus3.OutputFormat = resources.GetString("txtBalanceMinus3.OutputFormat")
        Me.txtBalanceMinus3.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus3.Text = Nothing
        Me.txtBalanceMinus3.Top = 0.0F
        Me.txtBalanceMinus3.Width = 1.0F
        '
        'txtBalanceMinus4
        '
        Me.txtBalanceMinus4.CanGrow = False
        Me.txtBalanceMinus4.Height = 0.2F
        Me.txtBalanceMinus4.Left = 4.75F
        Me.txtBalanceMinus4.Name = "txtBalanceMinus4"
        Me.txtBalanceMinus4.OutputFormat = resources.GetString("txtBalanceMinus4.OutputFormat")
        Me.txtBalanceMinus4.Style = "font-family: Arial; font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.txtBalanceMinus4.Text = Nothing
        Me.txtBalanceMinus4.Top = 0.0F
        Me.txtBalanceMinus4.Width = 1.0F
        '
        'ReportHeader
        '
        Me.ReportHeader.Height = 0.0F
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtNetIncomeLabel, Me.txtNBalance, Me.txtNBalanceMinus1, Me.txtNBalanceMinus2, Me.txtNBalanceMinus3, Me.txtNBalanceMinus4})
        Me.ReportFooter.Height = 0.3020833F
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtNetIncomeLabel
        '
        Me.txtNetIncomeLabel.Height = 0.2F
        Me.txtNetIncomeLabel.HyperLink = Nothing
        Me.txtNetIncomeLabel.Left = 2.2F
        Me.txtNetIncomeLabel.Name = "txtNetIncomeLabel"
        Me.txtNetIncomeLabel.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtNetIncomeLabel.Text = "Net income per "
        Me.txtNetIncomeLabel.Top = 0.05F
        Me.txtNetIncomeLabel.Width = 2.5F
        '
        'txtNBalance
        '
        Me.txtNBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNBalance.CanGrow = False
        Me.txtNBalance.Height = 0.2F
        Me.txtNBalance.Left = 8.95F
        Me.txtNBalance.Name = "txtNBalance"
        Me.txtNBalance.OutputFormat = resources.GetString("txtNBalance.OutputFormat")
        Me.txtNBalance.Style = "background-color: Gainsboro; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtNBalance.Text = Nothing
        Me.txtNBalance.Top = 0.05F
        Me.txtNBalance.Width = 1.0F
        '
        'txtNBalanceMinus1
        '
        Me.txtNBalanceMinus1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNBalanceMinus1.CanGrow = False
        Me.txtNBalanceMinus1.Height = 0.2F
        Me.txtNBalanceMinus1.Left = 7.9F
        Me.txtNBalanceMinus1.Name = "txtNBalanceMinus1"
        Me.txtNBalanceMinus1.OutputFormat = resources.GetString("txtNBalanceMinus1.OutputFormat")
        Me.txtNBalanceMinus1.Style = "background-color: Gainsboro; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtNBalanceMinus1.Text = Nothing
        Me.txtNBalanceMinus1.Top = 0.05F
        Me.txtNBalanceMinus1.Width = 1.0F
        '
        'txtNBalanceMinus2
        '
        Me.txtNBalanceMinus2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNBalanceMinus2.CanGrow = False
        Me.txtNBalanceMinus2.Height = 0.2F
        Me.txtNBalanceMinus2.Left = 6.85F
        Me.txtNBalanceMinus2.Name = "txtNBalanceMinus2"
        Me.txtNBalanceMinus2.OutputFormat = resources.GetString("txtNBalanceMinus2.OutputFormat")
        Me.txtNBalanceMinus2.Style = "background-color: Gainsboro; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtNBalanceMinus2.Text = Nothing
        Me.txtNBalanceMinus2.Top = 0.05F
        Me.txtNBalanceMinus2.Width = 1.0F
        '
        'txtNBalanceMinus3
        '
        Me.txtNBalanceMinus3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNBalanceMinus3.CanGrow = False
        Me.txtNBalanceMinus3.Height = 0.2F
        Me.txtNBalanceMinus3.Left = 5.800001F
        Me.txtNBalanceMinus3.Name = "txtNBalanceMinus3"
        Me.txtNBalanceMinus3.OutputFormat = resources.GetString("txtNBalanceMinus3.OutputFormat")
        Me.txtNBalanceMinus3.Style = "background-color: Gainsboro; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtNBalanceMinus3.Text = Nothing
        Me.txtNBalanceMinus3.Top = 0.05F
        Me.txtNBalanceMinus3.Width = 1.0F
        '
        'txtNBalanceMinus4
        '
        Me.txtNBalanceMinus4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNBalanceMinus4.CanGrow = False
        Me.txtNBalanceMinus4.Height = 0.2F
        Me.txtNBalanceMinus4.Left = 4.75F
        Me.txtNBalanceMinus4.Name = "txtNBalanceMinus4"
        Me.txtNBalanceMinus4.OutputFormat = resources.GetString("txtNBalanceMinus4.OutputFormat")
        Me.txtNBalanceMinus4.Style = "background-color: Gainsboro; font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtNBalanceMinus4.Text = Nothing
        Me.txtNBalanceMinus4.Top = 0.05F
        Me.txtNBalanceMinus4.Width = 1.0F
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.lblTitle, Me.txtAccountingMethod, Me.txtQuantityTitle})
        Me.PageHeader.Height = 1.135417F
        Me.PageHeader.Name = "PageHeader"
        '
        'txtName
        '
        Me.txtName.CanGrow = False
        Me.txtName.Height = 0.25F
        Me.txtName.Left = 0.0F
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 0"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 0.0F
        Me.txtName.Width = 9.95F
        '
        'lblTitle
        '
        Me.lblTitle.Height = 0.3F
        Me.lblTitle.HyperLink = Nothing
        Me.lblTitle.Left = 0.0F
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Style = "font-family: Arial; font-size: 18pt; font-weight: bold; text-align: center; ddo-char-set: 0"
        Me.lblTitle.Text = "Production Unit Costing By Account"
        Me.lblTitle.Top = 0.25F
        Me.lblTitle.Width = 9.95F
        '
        'txtAccountingMethod
        '
        Me.txtAccountingMethod.CanGrow = False
        Me.txtAccountingMethod.Height = 0.2F
        Me.txtAccountingMethod.Left = 0.0F
        Me.txtAccountingMethod.Name = "txtAccountingMethod"
        Me.txtAccountingMethod.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.txtAccountingMethod.Text = "AccountingMethod"
        Me.txtAccountingMethod.Top = 0.6F
        Me.txtAccountingMethod.Width = 9.95F
        '
        'txtQuantityTitle
        '
        Me.txtQuantityTitle.CanGrow = False
        Me.txtQuantityTitle.Height = 0.2F
        Me.txtQuantityTitle.Left = 0.0F
        Me.txtQuantityTitle.Name = "txtQuantityTitle"
        Me.txtQuantityTitle.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.txtQuantityTitle.Text = "QuantityLine"
        Me.txtQuantityTitle.Top = 0.8500001F
        Me.txtQuantityTitle.Width = 9.95F
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPage, Me.txtCurrentPage, Me.lblPageOf, Me.txtTotalPages, Me.lblPrintDateTime})
        Me.PageFooter.Height = 0.3847222F
        Me.PageFooter.Name = "PageFooter"
        '
        'lblPage
        '
        Me.lblPage.Height = 0.2F
        Me.lblPage.HyperLink = Nothing
        Me.lblPage.Left = 8.750001F
        Me.lblPage.Name = "lblPage"
        Me.lblPage.Style = "text-align: right"
        Me.lblPage.Text = "Page"
        Me.lblPage.Top = 0.15F
        Me.lblPage.Width = 0.4375F
        '
        'txtCurrentPage
        '
        Me.txtCurrentPage.Height = 0.2F
        Me.txtCurrentPage.Left = 9.250001F
        Me.txtCurrentPage.Name = "txtCurrentPage"
        Me.txtCurrentPage.Style = "text-align: center"
        Me.txtCurrentPage.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtCurrentPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtCurrentPage.Text = Nothing
        Me.txtCurrentPage.Top = 0.15F
        Me.txtCurrentPage.Width = 0.25F
        '
        'lblPageOf
        '
        Me.lblPageOf.Height = 0.2F
        Me.lblPageOf.HyperLink = Nothing
        Me.lblPageOf.Left = 9.500001F
        Me.lblPageOf.Name = "lblPageOf"
        Me.lblPageOf.Text = "of"
        Me.lblPageOf.Top = 0.15F
        Me.lblPageOf.Width = 0.1875F
        '
        'txtTotalPages
        '
        Me.txtTotalPages.Height = 0.2F
        Me.txtTotalPages.Left = 9.7F
        Me.txtTotalPages.Name = "txtTotalPages"
        Me.txtTotalPages.Style = "text-align: center"
        Me.txtTotalPages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
        Me.txtTotalPages.Text = Nothing
        Me.txtTotalPages.Top = 0.15F
        Me.txtTotalPages.Width = 0.2556195F
        '
        'lblPrintDateTime
        '
        Me.lblPrintDateTime.Height = 0.2F
        Me.lblPrintDateTime.HyperLink = Nothing
        Me.lblPrintDateTime.Left = 0.0F
        Me.lblPrintDateTime.Name = "lblPrintDateTime"
        Me.lblPrintDateTime.Top = 0.1510417F
        Me.lblPrintDateTime.Width = 1.984375F
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroupBy, Me.txtYear, Me.txtYearMinus1, Me.txtYearMinus2, Me.txtYearMinus3, Me.txtYearMinus4, Me.txtQuantityLabel, Me.Line1})
        Me.GroupHeader1.Height = 0.75F
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtGroupBy
        '
        Me.txtGroupBy.Height = 0.2F
        Me.txtGroupBy.Left = 0.0F
        Me.txtGroupBy.Name = "txtGroupBy"
        Me.txtGroupBy.Style = "font-size: 11pt; font-weight: bold; vertical-align: middle"
        Me.txtGroupBy.Text = " "
        Me.txtGroupBy.Top = 0.45F
        Me.txtGroupBy.Width = 2.65F
        '
        'txtYear
        '
        Me.txtYear.CanGrow = False
        Me.txtYear.Height = 0.2F
        Me.txtYear.Left = 8.95F
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtYear.Text = Nothing
        Me.txtYear.Top = 0.45F
        Me.txtYear.Width = 1.0F
        '
        'txtYearMinus1
        '
        Me.txtYearMinus1.CanGrow = False
        Me.txtYearMinus1.Height = 0.2F
        Me.txtYearMinus1.Left = 7.9F
        Me.txtYearMinus1.Name = "txtYearMinus1"
        Me.txtYearMinus1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus1.Text = Nothing
        Me.txtYearMinus1.Top = 0.45F
        Me.txtYearMinus1.Width = 1.0F
        '
        'txtYearMinus2
        '
        Me.txtYearMinus2.CanGrow = False
        Me.txtYearMinus2.Height = 0.2F
        Me.txtYearMinus2.Left = 6.85F
        Me.txtYearMinus2.Name = "txtYearMinus2"
        Me.txtYearMinus2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus2.Text = Nothing
        Me.txtYearMinus2.Top = 0.45F
        Me.txtYearMinus2.Width = 1.0F
        '
        'txtYearMinus3
        '
        Me.txtYearMinus3.CanGrow = False
        Me.txtYearMinus3.Height = 0.2F
        Me.txtYearMinus3.Left = 5.800001F
        Me.txtYearMinus3.Name = "txtYearMinus3"
        Me.txtYearMinus3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus3.Text = Nothing
        Me.txtYearMinus3.Top = 0.45F
        Me.txtYearMinus3.Width = 1.0F
        '
        'txtYearMinus4
        '
        Me.txtYearMinus4.CanGrow = False
        Me.txtYearMinus4.Height = 0.2F
        Me.txtYearMinus4.Left = 4.75F
        Me.txtYearMinus4.Name = "txtYearMinus4"
        Me.txtYearMinus4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtYearMinus4.Text = Nothing
        Me.txtYearMinus4.Top = 0.45F
        Me.txtYearMinus4.Width = 1.0F
        '
        'txtQuantityLabel
        '
        Me.txtQuantityLabel.Height = 0.2F
        Me.txtQuantityLabel.Left = 6.85F
        Me.txtQuantityLabel.Name = "txtQuantityLabel"
        Me.txtQuantityLabel.Style = "font-size: 11pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtQuantityLabel.Text = " "
        Me.txtQuantityLabel.Top = 0.2F
        Me.txtQuantityLabel.Width = 3.1F
        '
        'Line1
        '
        Me.Line1.Height = 0.0F
        Me.Line1.Left = 0.0F
        Me.Line1.LineWeight = 1.0F
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.7F
        Me.Line1.Width = 9.95F
        Me.Line1.X1 = 0.0F
        Me.Line1.X2 = 9.95F
        Me.Line1.Y1 = 0.7F
        Me.Line1.Y2 = 0.7F
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroupLabel, Me.txtGBalance, Me.txtGBalanceMinus1, Me.txtGBalanceMinus2, Me.txtGBalanceMinus3, Me.txtGBalanceMinus4})
        Me.GroupFooter1.Height = 0.2916667F
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'txtGroupLabel
        '
        Me.txtGroupLabel.Height = 0.2F
        Me.txtGroupLabel.HyperLink = Nothing
        Me.txtGroupLabel.Left = 2.2F
        Me.txtGroupLabel.Name = "txtGroupLabel"
        Me.txtGroupLabel.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtGroupLabel.Text = "Income per "
        Me.txtGroupLabel.Top = 0.05F
        Me.txtGroupLabel.Width = 2.5F
        '
        'txtGBalance
        '
        Me.txtGBalance.CanGrow = False
        Me.txtGBalance.Height = 0.2F
        Me.txtGBalance.Left = 8.95F
        Me.txtGBalance.Name = "txtGBalance"
        Me.txtGBalance.OutputFormat = resources.GetString("txtGBalance.OutputFormat")
        Me.txtGBalance.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtGBalance.SummaryGroup = "GroupHeader1"
        Me.txtGBalance.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtGBalance.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtGBalance.Text = Nothing
        Me.txtGBalance.Top = 0.05F
        Me.txtGBalance.Width = 1.0F
        '
        'txtGBalanceMinus1
        '
        Me.txtGBalanceMinus1.CanGrow = False
        Me.txtGBalanceMinus1.Height = 0.2F
        Me.txtGBalanceMinus1.Left = 7.9F
        Me.txtGBalanceMinus1.Name = "txtGBalanceMinus1"
        Me.txtGBalanceMinus1.OutputFormat = resources.GetString("txtGBalanceMinus1.OutputFormat")
        Me.txtGBalanceMinus1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtGBalanceMinus1.SummaryGroup = "GroupHeader1"
        Me.txtGBalanceMinus1.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtGBalanceMinus1.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtGBalanceMinus1.Text = Nothing
        Me.txtGBalanceMinus1.Top = 0.05F
        Me.txtGBalanceMinus1.Width = 1.0F
        '
        'txtGBalanceMinus2
        '
        Me.txtGBalanceMinus2.CanGrow = False
        Me.txtGBalanceMinus2.Height = 0.2F
        Me.txtGBalanceMinus2.Left = 6.85F
        Me.txtGBalanceMinus2.Name = "txtGBalanceMinus2"
        Me.txtGBalanceMinus2.OutputFormat = resources.GetString("txtGBalanceMinus2.OutputFormat")
        Me.txtGBalanceMinus2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtGBalanceMinus2.SummaryGroup = "GroupHeader1"
        Me.txtGBalanceMinus2.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtGBalanceMinus2.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtGBalanceMinus2.Text = Nothing
        Me.txtGBalanceMinus2.Top = 0.05F
        Me.txtGBalanceMinus2.Width = 1.0F
        '
        'txtGBalanceMinus3
        '
        Me.txtGBalanceMinus3.CanGrow = False
        Me.txtGBalanceMinus3.Height = 0.2F
        Me.txtGBalanceMinus3.Left = 5.800001F
        Me.txtGBalanceMinus3.Name = "txtGBalanceMinus3"
        Me.txtGBalanceMinus3.OutputFormat = resources.GetString("txtGBalanceMinus3.OutputFormat")
        Me.txtGBalanceMinus3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtGBalanceMinus3.SummaryGroup = "GroupHeader1"
        Me.txtGBalanceMinus3.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtGBalanceMinus3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtGBalanceMinus3.Text = Nothing
        Me.txtGBalanceMinus3.Top = 0.05F
        Me.txtGBalanceMinus3.Width = 1.0F
        '
        'txtGBalanceMinus4
        '
        Me.txtGBalanceMinus4.CanGrow = False
        Me.txtGBalanceMinus4.Height = 0.2F
        Me.txtGBalanceMinus4.Left = 4.75F
        Me.txtGBalanceMinus4.Name = "txtGBalanceMinus4"
        Me.txtGBalanceMinus4.OutputFormat = resources.GetString("txtGBalanceMinus4.OutputFormat")
        Me.txtGBalanceMinus4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtGBalanceMinus4.SummaryGroup = "GroupHeader1"
        Me.txtGBalanceMinus4.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtGBalanceMinus4.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtGBalanceMinus4.Text = Nothing
        Me.txtGBalanceMinus4.Top = 0.05F
        Me.txtGBalanceMinus4.Width = 1.0F
        '
        'ProductionUnitCostingAccountReport
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5F
        Me.PageSettings.Margins.Left = 0.5F
        Me.PageSettings.Margins.Right = 0.5F
        Me.PageSettings.Margins.Top = 0.5F
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0F
        Me.PageSettings.PaperWidth = 8.5F
        Me.PrintWidth = 9.989583F
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtEnterprise, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetIncomeLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNBalanceMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNBalanceMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNBalanceMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNBalanceMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountingMethod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupBy, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGBalanceMinus1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGBalanceMinus2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGBalanceMinus3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGBalanceMinus4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
