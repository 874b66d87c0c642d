Partial Class rptEmployeeYearToDate
	Inherits GrapeCity.ActiveReports.SectionReport

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private lblEmployee As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPayType As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblHours As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPayYTD As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBenefit As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBenYTD As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblRevCan As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblRevCanYTD As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTN As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDeduction As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBA As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDeductionYTD As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtStatus As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox25 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblTotals As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPayYTD As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYTD As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYTD As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtRevYTD As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtAccruedAdvances As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtAccruedVacation As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtGrossAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtNetIncome As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblAccruedAdvances As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAccruedVacation As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblGrossAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblNetIncome As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents txtBenYTDCash As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptEmployeeYearToDate))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox25 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayYTD = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEmployee = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBenefit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBenYTD = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRevCan = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRevCanYTD = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTN = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeduction = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBA = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeductionYTD = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtStatus = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPayYTD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYTD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYTD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRevYTD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAccruedAdvances = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAccruedVacation = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtGrossAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetIncome = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAccruedAdvances = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccruedVacation = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNetIncome = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBenYTDCash = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRevCan, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRevCanYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBA, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductionYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRevYTD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccruedAdvances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccruedVacation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccruedAdvances, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccruedVacation, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYTDCash, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox18, Me.TextBox19, Me.TextBox21, Me.TextBox22, Me.TextBox23, Me.TextBox24, Me.TextBox25, Me.TextBox26, Me.TextBox27, Me.TextBox28, Me.TextBox1})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'TextBox18
        '
        Me.TextBox18.Height = 0.1875!
        Me.TextBox18.Left = 0.0!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Style = "font-size: 8pt; vertical-align: middle"
        Me.TextBox18.Text = "PayDesc"
        Me.TextBox18.Top = 0.0!
        Me.TextBox18.Width = 0.75!
        '
        'TextBox19
        '
        Me.TextBox19.CanGrow = False
        Me.TextBox19.Height = 0.1875!
        Me.TextBox19.Left = 0.75!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.OutputFormat = resources.GetString("TextBox19.OutputFormat")
        Me.TextBox19.Style = "font-size: 8pt; text-align: right; vertical-align: middle"
        Me.TextBox19.Text = "PayQty"
        Me.TextBox19.Top = 0.0!
        Me.TextBox19.Width = 0.5!
        '
        'TextBox21
        '
        Me.TextBox21.Height = 0.188!
        Me.TextBox21.Left = 2.1875!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-size: 8pt; vertical-align: middle"
        Me.TextBox21.Text = Nothing
        Me.TextBox21.Top = 0.0!
        Me.TextBox21.Width = 0.75!
        '
        'TextBox22
        '
        Me.TextBox22.Height = 0.1875!
        Me.TextBox22.Left = 3.0!
        Me.TextBox22.Name = "TextBox22"
        Me.TextBox22.Style = "font-size: 8pt; vertical-align: middle"
        Me.TextBox22.Text = Nothing
        Me.TextBox22.Top = 0.0!
        Me.TextBox22.Width = 0.1875!
        '
        'TextBox23
        '
        Me.TextBox23.Height = 0.1875!
        Me.TextBox23.Left = 3.1875!
        Me.TextBox23.Name = "TextBox23"
        Me.TextBox23.OutputFormat = resources.GetString("TextBox23.OutputFormat")
        Me.TextBox23.Style = "font-size: 8pt; text-align: right; vertical-align: middle"
        Me.TextBox23.Text = "BenYTD"
        Me.TextBox23.Top = 0.0!
        Me.TextBox23.Width = 0.5625!
        '
        'TextBox24
        '
        Me.TextBox24.Height = 0.1875!
        Me.TextBox24.Left = 3.8125!
        Me.TextBox24.Name = "TextBox24"
        Me.TextBox24.Style = "font-size: 8pt; vertical-align: middle"
        Me.TextBox24.Text = "DedDesc"
        Me.TextBox24.Top = 0.0!
        Me.TextBox24.Width = 0.875!
        '
        'TextBox25
        '
        Me.TextBox25.Height = 0.1875!
        Me.TextBox25.Left = 4.75!
        Me.TextBox25.Name = "TextBox25"
        Me.TextBox25.Style = "font-size: 8pt; vertical-align: middle"
        Me.TextBox25.Text = "DedTaxCode"
        Me.TextBox25.Top = 0.0!
        Me.TextBox25.Visible = False
        Me.TextBox25.Width = 0.1875!
        '
        'TextBox26
        '
        Me.TextBox26.Height = 0.1875!
        Me.TextBox26.Left = 4.9375!
        Me.TextBox26.Name = "TextBox26"
        Me.TextBox26.OutputFormat = resources.GetString("TextBox26.OutputFormat")
        Me.TextBox26.Style = "font-size: 8pt; text-align: right; vertical-align: middle"
        Me.TextBox26.Text = "DedYTD"
        Me.TextBox26.Top = 0.0!
        Me.TextBox26.Width = 0.625!
        '
        'TextBox27
        '
        Me.TextBox27.Height = 0.1875!
        Me.TextBox27.Left = 5.625!
        Me.TextBox27.Name = "TextBox27"
        Me.TextBox27.Style = "font-size: 8pt; vertical-align: middle"
        Me.TextBox27.Text = "RevDesc"
        Me.TextBox27.Top = 0.0!
        Me.TextBox27.Width = 1.25!
        '
        'TextBox28
        '
        Me.TextBox28.Height = 0.188!
        Me.TextBox28.Left = 6.9!
        Me.TextBox28.Name = "TextBox28"
        Me.TextBox28.OutputFormat = resources.GetString("TextBox28.OutputFormat")
        Me.TextBox28.Style = "font-size: 8pt; text-align: right; vertical-align: middle"
        Me.TextBox28.Text = "RevYTD"
        Me.TextBox28.Top = 0.0!
        Me.TextBox28.Width = 0.58!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.1875!
        Me.TextBox1.Left = 1.25!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "font-size: 8pt; text-align: right; vertical-align: middle; ddo-char-set: 1"
        Me.TextBox1.Text = "PayYTD"
        Me.TextBox1.Top = 0.0!
        Me.TextBox1.Width = 0.875!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 7.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.224!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.0!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.19!
        Me.txtReportDate.Width = 1.0!
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfFooter.Height = 0.1800001!
        Me.rtfFooter.Left = 0.0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.lblPayYTD, Me.lblEmployee, Me.lblPayType, Me.lblHours, Me.lblBenefit, Me.lblBenYTD, Me.lblRevCan, Me.lblRevCanYTD, Me.lblTN, Me.lblDeduction, Me.lblBA, Me.lblDeductionYTD, Me.txtName, Me.txtStatus, Me.TextBox35})
        Me.GroupHeader1.Height = 0.4895833!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "background-color: Gainsboro"
        Me.Label1.Text = ""
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 7.5!
        '
        'lblPayYTD
        '
        Me.lblPayYTD.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayYTD.Height = 0.1875!
        Me.lblPayYTD.HyperLink = Nothing
        Me.lblPayYTD.Left = 1.1875!
        Me.lblPayYTD.Name = "lblPayYTD"
        Me.lblPayYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblPayYTD.Text = "YTD"
        Me.lblPayYTD.Top = 0.25!
        Me.lblPayYTD.Width = 0.9375!
        '
        'lblEmployee
        '
        Me.lblEmployee.Height = 0.1875!
        Me.lblEmployee.HyperLink = Nothing
        Me.lblEmployee.Left = 0.0!
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; vertical-align: middle"
        Me.lblEmployee.Text = "Employee:"
        Me.lblEmployee.Top = 0.0!
        Me.lblEmployee.Width = 0.6875!
        '
        'lblPayType
        '
        Me.lblPayType.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayType.Height = 0.1875!
        Me.lblPayType.HyperLink = Nothing
        Me.lblPayType.Left = 0.0!
        Me.lblPayType.Name = "lblPayType"
        Me.lblPayType.Style = "font-size: 8pt; font-weight: bold; vertical-align: middle"
        Me.lblPayType.Text = "Pay Type"
        Me.lblPayType.Top = 0.25!
        Me.lblPayType.Width = 0.75!
        '
        'lblHours
        '
        Me.lblHours.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblHours.Height = 0.188!
        Me.lblHours.HyperLink = Nothing
        Me.lblHours.Left = 0.7395833!
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblHours.Text = "Hours"
        Me.lblHours.Top = 0.25!
        Me.lblHours.Width = 0.468!
        '
        'lblBenefit
        '
        Me.lblBenefit.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenefit.Height = 0.188!
        Me.lblBenefit.HyperLink = Nothing
        Me.lblBenefit.Left = 2.1875!
        Me.lblBenefit.Name = "lblBenefit"
        Me.lblBenefit.Style = "font-size: 8pt; font-weight: bold; vertical-align: middle"
        Me.lblBenefit.Text = "Benefit"
        Me.lblBenefit.Top = 0.25!
        Me.lblBenefit.Width = 0.75!
        '
        'lblBenYTD
        '
        Me.lblBenYTD.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenYTD.Height = 0.1875!
        Me.lblBenYTD.HyperLink = Nothing
        Me.lblBenYTD.Left = 3.25!
        Me.lblBenYTD.Name = "lblBenYTD"
        Me.lblBenYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblBenYTD.Text = "YTD"
        Me.lblBenYTD.Top = 0.25!
        Me.lblBenYTD.Width = 0.5!
        '
        'lblRevCan
        '
        Me.lblRevCan.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRevCan.Height = 0.1875!
        Me.lblRevCan.HyperLink = Nothing
        Me.lblRevCan.Left = 5.625!
        Me.lblRevCan.Name = "lblRevCan"
        Me.lblRevCan.Style = "font-size: 8pt; font-weight: bold; vertical-align: middle"
        Me.lblRevCan.Text = "CRA"
        Me.lblRevCan.Top = 0.25!
        Me.lblRevCan.Width = 1.1875!
        '
        'lblRevCanYTD
        '
        Me.lblRevCanYTD.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRevCanYTD.Height = 0.1875!
        Me.lblRevCanYTD.HyperLink = Nothing
        Me.lblRevCanYTD.Left = 6.8125!
        Me.lblRevCanYTD.Name = "lblRevCanYTD"
        Me.lblRevCanYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblRevCanYTD.Text = "YTD"
        Me.lblRevCanYTD.Top = 0.25!
        Me.lblRevCanYTD.Width = 0.6875!
        '
        'lblTN
        '
        Me.lblTN.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTN.Height = 0.1875!
        Me.lblTN.HyperLink = Nothing
        Me.lblTN.Left = 2.9375!
        Me.lblTN.Name = "lblTN"
        Me.lblTN.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblTN.Text = "T/N"
        Me.lblTN.Top = 0.25!
        Me.lblTN.Width = 0.3125!
        '
        'lblDeduction
        '
        Me.lblDeduction.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeduction.Height = 0.1875!
        Me.lblDeduction.HyperLink = Nothing
        Me.lblDeduction.Left = 3.8125!
        Me.lblDeduction.Name = "lblDeduction"
        Me.lblDeduction.Style = "font-size: 8pt; font-weight: bold; vertical-align: middle"
        Me.lblDeduction.Text = "Deduction"
        Me.lblDeduction.Top = 0.25!
        Me.lblDeduction.Width = 0.875!
        '
        'lblBA
        '
        Me.lblBA.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBA.Height = 0.1875!
        Me.lblBA.HyperLink = Nothing
        Me.lblBA.Left = 4.6875!
        Me.lblBA.Name = "lblBA"
        Me.lblBA.Style = "font-size: 8pt; font-weight: bold; text-align: center; vertical-align: middle; w" &
    "hite-space: nowrap"
        Me.lblBA.Text = ""
        Me.lblBA.Top = 0.25!
        Me.lblBA.Width = 0.375!
        '
        'lblDeductionYTD
        '
        Me.lblDeductionYTD.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeductionYTD.Height = 0.1875!
        Me.lblDeductionYTD.HyperLink = Nothing
        Me.lblDeductionYTD.Left = 5.0!
        Me.lblDeductionYTD.Name = "lblDeductionYTD"
        Me.lblDeductionYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.lblDeductionYTD.Text = "YTD"
        Me.lblDeductionYTD.Top = 0.25!
        Me.lblDeductionYTD.Width = 0.5625!
        '
        'txtName
        '
        Me.txtName.Height = 0.1875!
        Me.txtName.Left = 1.375!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; vertical-align: middle"
        Me.txtName.Text = "Name"
        Me.txtName.Top = 0.0!
        Me.txtName.Width = 2.5625!
        '
        'txtStatus
        '
        Me.txtStatus.Height = 0.1875!
        Me.txtStatus.Left = 4.0!
        Me.txtStatus.Name = "txtStatus"
        Me.txtStatus.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; vertical-align: middle"
        Me.txtStatus.Text = "Status"
        Me.txtStatus.Top = 0.0!
        Me.txtStatus.Visible = False
        Me.txtStatus.Width = 1.375!
        '
        'TextBox35
        '
        Me.TextBox35.Height = 0.1875!
        Me.TextBox35.Left = 0.75!
        Me.TextBox35.Name = "TextBox35"
        Me.TextBox35.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; vertical-align: middle"
        Me.TextBox35.Text = "EmpNo"
        Me.TextBox35.Top = 0.0!
        Me.TextBox35.Width = 0.5625!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotals, Me.txtPayYTD, Me.txtBenYTD, Me.txtDedYTD, Me.txtRevYTD, Me.txtAccruedAdvances, Me.txtAccruedVacation, Me.txtGrossAmount, Me.txtNetIncome, Me.lblAccruedAdvances, Me.lblAccruedVacation, Me.lblGrossAmount, Me.lblNetIncome, Me.txtBenYTDCash})
        Me.GroupFooter1.Height = 1.354167!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTotals
        '
        Me.lblTotals.Height = 0.1875!
        Me.lblTotals.HyperLink = Nothing
        Me.lblTotals.Left = 0.0!
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Style = "font-size: 8pt; font-weight: bold; vertical-align: middle"
        Me.lblTotals.Text = "TOTALS"
        Me.lblTotals.Top = 0.0!
        Me.lblTotals.Width = 0.875!
        '
        'txtPayYTD
        '
        Me.txtPayYTD.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtPayYTD.Height = 0.1875!
        Me.txtPayYTD.Left = 1.25!
        Me.txtPayYTD.Name = "txtPayYTD"
        Me.txtPayYTD.OutputFormat = resources.GetString("txtPayYTD.OutputFormat")
        Me.txtPayYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtPayYTD.SummaryGroup = "GroupHeader1"
        Me.txtPayYTD.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPayYTD.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPayYTD.Text = "PayYTD"
        Me.txtPayYTD.Top = 0.0!
        Me.txtPayYTD.Width = 0.6875!
        '
        'txtBenYTD
        '
        Me.txtBenYTD.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBenYTD.Height = 0.1875!
        Me.txtBenYTD.Left = 3.125!
        Me.txtBenYTD.Name = "txtBenYTD"
        Me.txtBenYTD.OutputFormat = resources.GetString("txtBenYTD.OutputFormat")
        Me.txtBenYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtBenYTD.SummaryGroup = "GroupHeader1"
        Me.txtBenYTD.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtBenYTD.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtBenYTD.Text = "BenYTD"
        Me.txtBenYTD.Top = 0.0!
        Me.txtBenYTD.Width = 0.625!
        '
        'txtDedYTD
        '
        Me.txtDedYTD.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtDedYTD.Height = 0.1875!
        Me.txtDedYTD.Left = 4.875!
        Me.txtDedYTD.Name = "txtDedYTD"
        Me.txtDedYTD.OutputFormat = resources.GetString("txtDedYTD.OutputFormat")
        Me.txtDedYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtDedYTD.SummaryGroup = "GroupHeader1"
        Me.txtDedYTD.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtDedYTD.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtDedYTD.Text = "DedYTD"
        Me.txtDedYTD.Top = 0.0!
        Me.txtDedYTD.Width = 0.625!
        '
        'txtRevYTD
        '
        Me.txtRevYTD.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtRevYTD.Height = 0.1875!
        Me.txtRevYTD.Left = 6.9375!
        Me.txtRevYTD.Name = "txtRevYTD"
        Me.txtRevYTD.OutputFormat = resources.GetString("txtRevYTD.OutputFormat")
        Me.txtRevYTD.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: middle"
        Me.txtRevYTD.SummaryGroup = "GroupHeader1"
        Me.txtRevYTD.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtRevYTD.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtRevYTD.Text = "RevYTD"
        Me.txtRevYTD.Top = 0.0!
        Me.txtRevYTD.Width = 0.5625!
        '
        'txtAccruedAdvances
        '
        Me.txtAccruedAdvances.Height = 0.1875!
        Me.txtAccruedAdvances.Left = 2.0!
        Me.txtAccruedAdvances.Name = "txtAccruedAdvances"
        Me.txtAccruedAdvances.OutputFormat = resources.GetString("txtAccruedAdvances.OutputFormat")
        Me.txtAccruedAdvances.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: bottom"
        Me.txtAccruedAdvances.Text = "txtAccruedAdvances"
        Me.txtAccruedAdvances.Top = 0.3125!
        Me.txtAccruedAdvances.Width = 0.75!
        '
        'txtAccruedVacation
        '
        Me.txtAccruedVacation.Height = 0.1875!
        Me.txtAccruedVacation.Left = 2.0!
        Me.txtAccruedVacation.Name = "txtAccruedVacation"
        Me.txtAccruedVacation.OutputFormat = resources.GetString("txtAccruedVacation.OutputFormat")
        Me.txtAccruedVacation.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: bottom"
        Me.txtAccruedVacation.Text = "txtAccruedVacation"
        Me.txtAccruedVacation.Top = 0.5!
        Me.txtAccruedVacation.Width = 0.75!
        '
        'txtGrossAmount
        '
        Me.txtGrossAmount.Height = 0.1875!
        Me.txtGrossAmount.Left = 2.0!
        Me.txtGrossAmount.Name = "txtGrossAmount"
        Me.txtGrossAmount.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: bottom"
        Me.txtGrossAmount.Text = "txtGrossAmount"
        Me.txtGrossAmount.Top = 0.6875!
        Me.txtGrossAmount.Width = 0.75!
        '
        'txtNetIncome
        '
        Me.txtNetIncome.Height = 0.1875!
        Me.txtNetIncome.Left = 2.0!
        Me.txtNetIncome.Name = "txtNetIncome"
        Me.txtNetIncome.Style = "font-size: 8pt; font-weight: bold; text-align: right; vertical-align: bottom"
        Me.txtNetIncome.Text = "txtNetIncome"
        Me.txtNetIncome.Top = 0.875!
        Me.txtNetIncome.Width = 0.75!
        '
        'lblAccruedAdvances
        '
        Me.lblAccruedAdvances.Height = 0.1875!
        Me.lblAccruedAdvances.HyperLink = Nothing
        Me.lblAccruedAdvances.Left = 0.0!
        Me.lblAccruedAdvances.Name = "lblAccruedAdvances"
        Me.lblAccruedAdvances.Style = "font-size: 8pt; font-weight: bold; text-align: justify; vertical-align: bottom"
        Me.lblAccruedAdvances.Text = "Accrued Advances:"
        Me.lblAccruedAdvances.Top = 0.3125!
        Me.lblAccruedAdvances.Width = 2.0!
        '
        'lblAccruedVacation
        '
        Me.lblAccruedVacation.Height = 0.1875!
        Me.lblAccruedVacation.HyperLink = Nothing
        Me.lblAccruedVacation.Left = 0.0!
        Me.lblAccruedVacation.Name = "lblAccruedVacation"
        Me.lblAccruedVacation.Style = "font-size: 8pt; font-weight: bold; text-align: justify; vertical-align: bottom"
        Me.lblAccruedVacation.Text = "Accrued Vacation:"
        Me.lblAccruedVacation.Top = 0.5!
        Me.lblAccruedVacation.Width = 2.0!
        '
        'lblGrossAmount
        '
        Me.lblGrossAmount.Height = 0.1875!
        Me.lblGrossAmount.HyperLink = Nothing
        Me.lblGrossAmount.Left = 0.0!
        Me.lblGrossAmount.Name = "lblGrossAmount"
        Me.lblGrossAmount.Style = "font-size: 8pt; font-weight: bold; text-align: justify; vertical-align: bottom"
        Me.lblGrossAmount.Text = "Gross Amount:"
        Me.lblGrossAmount.Top = 0.6875!
        Me.lblGrossAmount.Width = 2.0!
        '
        'lblNetIncome
        '
        Me.lblNetIncome.Height = 0.1875!
        Me.lblNetIncome.HyperLink = Nothing
        Me.lblNetIncome.Left = 0.0!
        Me.lblNetIncome.Name = "lblNetIncome"
        Me.lblNetIncome.Style = "font-size: 8pt; font-weight: bold; text-align: justify; vertical-align: bottom"
        Me.lblNetIncome.Text = "Net Income:"
        Me.lblNetIncome.Top = 0.875!
        Me.lblNetIncome.Width = 2.0!
        '
        'txtBenYTDCash
        '
        Me.txtBenYTDCash.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtBenYTDCash.DataField = ""
        Me.txtBenYTDCash.DistinctField = ""
        Me.txtBenYTDCash.Height = 0.1875!
        Me.txtBenYTDCash.Left = 3.125!
        Me.txtBenYTDCash.Name = "txtBenYTDCash"
        Me.txtBenYTDCash.OutputFormat = resources.GetString("txtBenYTDCash.OutputFormat")
        Me.txtBenYTDCash.Style = "color: Black; font-size: 8pt; font-weight: bold; text-align: right; vertical-alig" &
    "n: middle"
        Me.txtBenYTDCash.SummaryGroup = "GroupHeader1"
        Me.txtBenYTDCash.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtBenYTDCash.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtBenYTDCash.Text = "txtBenYTDCash"
        Me.txtBenYTDCash.Top = 0.312!
        Me.txtBenYTDCash.Visible = False
        Me.txtBenYTDCash.Width = 0.6249998!
        '
        'rptEmployeeYearToDate
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = false
        Me.PageSettings.Margins.Bottom = 0.4881944!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.4881944!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.5!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" &
            " 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBenefit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBenYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRevCan, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRevCanYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBA, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeductionYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBenYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDedYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRevYTD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccruedAdvances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccruedVacation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccruedAdvances, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccruedVacation, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBenYTDCash, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
	Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
	Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
End Class
