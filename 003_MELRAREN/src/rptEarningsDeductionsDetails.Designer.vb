Partial Class rptEarningsDeductionsDetails
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptEarningsDeductionsDetails))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblPayType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBenefit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBenAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNonCashBenefit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNonBenefitAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeduction = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeductionAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCRADeductions = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCRADeductionsAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblEmployee = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChqDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChqNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPayPeriod = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line11 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtFirstName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLastName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line10 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCashBenefit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonBenefitAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductionAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRADeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCRADeductionsAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployee, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChqDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChqNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox9, Me.TextBox15, Me.TextBox16})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 0.0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 8.25pt"
        Me.TextBox1.Text = "PayDesc"
        Me.TextBox1.Top = 0.0!
        Me.TextBox1.Width = 0.948!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.2!
        Me.TextBox2.Left = 1.01!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = resources.GetString("TextBox2.OutputFormat")
        Me.TextBox2.Style = "font-size: 8.25pt; text-align: right"
        Me.TextBox2.Text = "PayQty"
        Me.TextBox2.Top = 0.0!
        Me.TextBox2.Width = 0.442!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.2!
        Me.TextBox3.Left = 1.52!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = resources.GetString("TextBox3.OutputFormat")
        Me.TextBox3.Style = "font-size: 8.25pt; text-align: right"
        Me.TextBox3.Text = "PayAmt"
        Me.TextBox3.Top = 0.0!
        Me.TextBox3.Width = 0.632!
        '
        'TextBox4
        '
        Me.TextBox4.Height = 0.2!
        Me.TextBox4.Left = 2.46!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "font-size: 8.25pt"
        Me.TextBox4.Text = "BenDesc"
        Me.TextBox4.Top = 0.0!
        Me.TextBox4.Width = 0.948!
        '
        'TextBox5
        '
        Me.TextBox5.Height = 0.2!
        Me.TextBox5.Left = 3.51!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = resources.GetString("TextBox5.OutputFormat")
        Me.TextBox5.Style = "font-size: 8.25pt; text-align: right"
        Me.TextBox5.Text = "BenAmt"
        Me.TextBox5.Top = 0.0!
        Me.TextBox5.Width = 0.632!
        '
        'TextBox6
        '
        Me.TextBox6.Height = 0.2!
        Me.TextBox6.Left = 4.1875!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.Style = "font-size: 8.25pt"
        Me.TextBox6.Text = "NonBenDesc"
        Me.TextBox6.Top = 0.0!
        Me.TextBox6.Width = 1.3125!
        '
        'TextBox7
        '
        Me.TextBox7.Height = 0.2!
        Me.TextBox7.Left = 5.5625!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
        Me.TextBox7.Style = "font-size: 8.25pt; text-align: right"
        Me.TextBox7.Text = "NonBenAmt"
        Me.TextBox7.Top = 0.0!
        Me.TextBox7.Width = 0.6870003!
        '
        'TextBox8
        '
        Me.TextBox8.Height = 0.2!
        Me.TextBox8.Left = 6.38!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.Style = "font-size: 8.25pt"
        Me.TextBox8.Text = "DedDesc"
        Me.TextBox8.Top = 0.0!
        Me.TextBox8.Width = 0.948!
        '
        'TextBox9
        '
        Me.TextBox9.Height = 0.2!
        Me.TextBox9.Left = 7.4!
        Me.TextBox9.Name = "TextBox9"
        Me.TextBox9.OutputFormat = resources.GetString("TextBox9.OutputFormat")
        Me.TextBox9.Style = "font-size: 8.25pt; text-align: right"
        Me.TextBox9.Text = "DedAmt"
        Me.TextBox9.Top = 0.0!
        Me.TextBox9.Width = 0.632!
        '
        'TextBox15
        '
        Me.TextBox15.Height = 0.2!
        Me.TextBox15.Left = 8.342!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.Style = "font-size: 8.25pt"
        Me.TextBox15.Text = "RevDesc"
        Me.TextBox15.Top = 0.0!
        Me.TextBox15.Width = 0.94!
        '
        'TextBox16
        '
        Me.TextBox16.Height = 0.2!
        Me.TextBox16.Left = 9.33!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.OutputFormat = resources.GetString("TextBox16.OutputFormat")
        Me.TextBox16.Style = "font-size: 8.25pt; text-align: right"
        Me.TextBox16.Text = "RevAmt"
        Me.TextBox16.Top = 0.0!
        Me.TextBox16.Width = 0.632!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.379!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPayType, Me.lblHours, Me.lblPayAmount, Me.lblBenefit, Me.lblBenAmount, Me.lblNonCashBenefit, Me.lblNonBenefitAmount, Me.lblDeduction, Me.lblDeductionAmount, Me.lblCRADeductions, Me.lblCRADeductionsAmount, Me.Line1, Me.Line3, Me.Line4, Me.Line5, Me.lblEmployee, Me.lblChqDate, Me.TextBox17, Me.TextBox18, Me.lblEmployeeName, Me.lblChqNumber, Me.TextBox19, Me.lblPayPeriod, Me.lblStatus, Me.TextBox20, Me.Line11, Me.txtFirstName, Me.txtLastName})
        Me.GroupHeader2.Height = 0.6354167!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblPayType
        '
        Me.lblPayType.Height = 0.17!
        Me.lblPayType.HyperLink = Nothing
        Me.lblPayType.Left = 0.0!
        Me.lblPayType.Name = "lblPayType"
        Me.lblPayType.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblPayType.Text = "Pay Type"
        Me.lblPayType.Top = 0.45!
        Me.lblPayType.Width = 0.948!
        '
        'lblHours
        '
        Me.lblHours.Height = 0.17!
        Me.lblHours.HyperLink = Nothing
        Me.lblHours.Left = 1.0!
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblHours.Text = "Hours"
        Me.lblHours.Top = 0.45!
        Me.lblHours.Width = 0.442!
        '
        'lblPayAmount
        '
        Me.lblPayAmount.Height = 0.17!
        Me.lblPayAmount.HyperLink = Nothing
        Me.lblPayAmount.Left = 1.5!
        Me.lblPayAmount.Name = "lblPayAmount"
        Me.lblPayAmount.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblPayAmount.Text = "Amount"
        Me.lblPayAmount.Top = 0.45!
        Me.lblPayAmount.Width = 0.632!
        '
        'lblBenefit
        '
        Me.lblBenefit.Height = 0.17!
        Me.lblBenefit.HyperLink = Nothing
        Me.lblBenefit.Left = 2.45!
        Me.lblBenefit.Name = "lblBenefit"
        Me.lblBenefit.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblBenefit.Text = "Benefit"
        Me.lblBenefit.Top = 0.45!
        Me.lblBenefit.Width = 0.948!
        '
        'lblBenAmount
        '
        Me.lblBenAmount.Height = 0.17!
        Me.lblBenAmount.HyperLink = Nothing
        Me.lblBenAmount.Left = 3.5!
        Me.lblBenAmount.Name = "lblBenAmount"
        Me.lblBenAmount.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblBenAmount.Text = "Amount"
        Me.lblBenAmount.Top = 0.45!
        Me.lblBenAmount.Width = 0.632!
        '
        'lblNonCashBenefit
        '
        Me.lblNonCashBenefit.Height = 0.17!
        Me.lblNonCashBenefit.HyperLink = Nothing
        Me.lblNonCashBenefit.Left = 4.18125!
        Me.lblNonCashBenefit.Name = "lblNonCashBenefit"
        Me.lblNonCashBenefit.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblNonCashBenefit.Text = "Non-Cash Benefit"
        Me.lblNonCashBenefit.Top = 0.45!
        Me.lblNonCashBenefit.Width = 1.513!
        '
        'lblNonBenefitAmount
        '
        Me.lblNonBenefitAmount.Height = 0.17!
        Me.lblNonBenefitAmount.HyperLink = Nothing
        Me.lblNonBenefitAmount.Left = 5.550001!
        Me.lblNonBenefitAmount.Name = "lblNonBenefitAmount"
        Me.lblNonBenefitAmount.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblNonBenefitAmount.Text = "Amount"
        Me.lblNonBenefitAmount.Top = 0.45!
        Me.lblNonBenefitAmount.Width = 0.6870003!
        '
        'lblDeduction
        '
        Me.lblDeduction.Height = 0.17!
        Me.lblDeduction.HyperLink = Nothing
        Me.lblDeduction.Left = 6.35!
        Me.lblDeduction.Name = "lblDeduction"
        Me.lblDeduction.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblDeduction.Text = "Deduction"
        Me.lblDeduction.Top = 0.45!
        Me.lblDeduction.Width = 0.948!
        '
        'lblDeductionAmount
        '
        Me.lblDeductionAmount.Height = 0.17!
        Me.lblDeductionAmount.HyperLink = Nothing
        Me.lblDeductionAmount.Left = 7.4!
        Me.lblDeductionAmount.Name = "lblDeductionAmount"
        Me.lblDeductionAmount.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblDeductionAmount.Text = "Amount"
        Me.lblDeductionAmount.Top = 0.45!
        Me.lblDeductionAmount.Width = 0.632!
        '
        'lblCRADeductions
        '
        Me.lblCRADeductions.Height = 0.17!
        Me.lblCRADeductions.HyperLink = Nothing
        Me.lblCRADeductions.Left = 8.33125!
        Me.lblCRADeductions.Name = "lblCRADeductions"
        Me.lblCRADeductions.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblCRADeductions.Text = "CRA Deductions"
        Me.lblCRADeductions.Top = 0.45!
        Me.lblCRADeductions.Width = 0.94!
        '
        'lblCRADeductionsAmount
        '
        Me.lblCRADeductionsAmount.Height = 0.17!
        Me.lblCRADeductionsAmount.HyperLink = Nothing
        Me.lblCRADeductionsAmount.Left = 9.3!
        Me.lblCRADeductionsAmount.Name = "lblCRADeductionsAmount"
        Me.lblCRADeductionsAmount.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblCRADeductionsAmount.Text = "Amount"
        Me.lblCRADeductionsAmount.Top = 0.45!
        Me.lblCRADeductionsAmount.Width = 0.632!
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 2.4!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.6!
        Me.Line1.Width = 1.7!
        Me.Line1.X1 = 2.4!
        Me.Line1.X2 = 4.1!
        Me.Line1.Y1 = 0.6!
        Me.Line1.Y2 = 0.6!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 0.0!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.6!
        Me.Line3.Width = 2.15!
        Me.Line3.X1 = 0.0!
        Me.Line3.X2 = 2.15!
        Me.Line3.Y1 = 0.6!
        Me.Line3.Y2 = 0.6!
        '
        'Line4
        '
        Me.Line4.Height = 0.0!
        Me.Line4.Left = 6.35!
        Me.Line4.LineWeight = 1.0!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.6!
        Me.Line4.Width = 1.7!
        Me.Line4.X1 = 6.35!
        Me.Line4.X2 = 8.05!
        Me.Line4.Y1 = 0.6!
        Me.Line4.Y2 = 0.6!
        '
        'Line5
        '
        Me.Line5.Height = 0.0!
        Me.Line5.Left = 8.35!
        Me.Line5.LineWeight = 1.0!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.6!
        Me.Line5.Width = 1.65!
        Me.Line5.X1 = 8.35!
        Me.Line5.X2 = 10.0!
        Me.Line5.Y1 = 0.6!
        Me.Line5.Y2 = 0.6!
        '
        'lblEmployee
        '
        Me.lblEmployee.Height = 0.2!
        Me.lblEmployee.HyperLink = Nothing
        Me.lblEmployee.Left = 0.0!
        Me.lblEmployee.Name = "lblEmployee"
        Me.lblEmployee.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblEmployee.Text = "Employee:"
        Me.lblEmployee.Top = 0.0!
        Me.lblEmployee.Width = 0.8500001!
        '
        'lblChqDate
        '
        Me.lblChqDate.Height = 0.2!
        Me.lblChqDate.HyperLink = Nothing
        Me.lblChqDate.Left = 0.0!
        Me.lblChqDate.Name = "lblChqDate"
        Me.lblChqDate.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblChqDate.Text = "Date:"
        Me.lblChqDate.Top = 0.2!
        Me.lblChqDate.Width = 0.8500001!
        '
        'TextBox17
        '
        Me.TextBox17.Height = 0.2!
        Me.TextBox17.Left = 0.8791667!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.Style = "font-size: 8.25pt"
        Me.TextBox17.Text = "EmployeeNumber"
        Me.TextBox17.Top = 0.0!
        Me.TextBox17.Width = 0.5000001!
        '
        'TextBox18
        '
        Me.TextBox18.Height = 0.2!
        Me.TextBox18.Left = 0.8791667!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.OutputFormat = resources.GetString("TextBox18.OutputFormat")
        Me.TextBox18.Style = "font-size: 8.25pt"
        Me.TextBox18.Text = "ChequeDate"
        Me.TextBox18.Top = 0.2!
        Me.TextBox18.Width = 0.7500001!
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.Height = 0.2!
        Me.lblEmployeeName.HyperLink = Nothing
        Me.lblEmployeeName.Left = 1.429167!
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Style = "font-size: 8.25pt"
        Me.lblEmployeeName.Text = "lblEmployeeName"
        Me.lblEmployeeName.Top = 0.0!
        Me.lblEmployeeName.Width = 1.75!
        '
        'lblChqNumber
        '
        Me.lblChqNumber.Height = 0.2!
        Me.lblChqNumber.HyperLink = Nothing
        Me.lblChqNumber.Left = 1.66875!
        Me.lblChqNumber.Name = "lblChqNumber"
        Me.lblChqNumber.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblChqNumber.Text = "Reference:"
        Me.lblChqNumber.Top = 0.2!
        Me.lblChqNumber.Width = 0.75!
        '
        'TextBox19
        '
        Me.TextBox19.Height = 0.2!
        Me.TextBox19.Left = 2.439584!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.Style = "font-size: 8.25pt"
        Me.TextBox19.Text = "ChequeNumber"
        Me.TextBox19.Top = 0.2!
        Me.TextBox19.Width = 0.5!
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.Height = 0.1875!
        Me.lblPayPeriod.HyperLink = Nothing
        Me.lblPayPeriod.Left = 2.977083!
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblPayPeriod.Text = "Pay Period Ending:"
        Me.lblPayPeriod.Top = 0.2!
        Me.lblPayPeriod.Width = 1.6875!
        '
        'lblStatus
        '
        Me.lblStatus.Height = 0.2!
        Me.lblStatus.HyperLink = Nothing
        Me.lblStatus.Left = 3.229167!
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Style = "font-size: 8.25pt; text-align: left"
        Me.lblStatus.Text = "lblStatus"
        Me.lblStatus.Top = 0.0!
        Me.lblStatus.Width = 2.320833!
        '
        'TextBox20
        '
        Me.TextBox20.Height = 0.2!
        Me.TextBox20.Left = 4.7!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.Style = "font-size: 8.25pt; font-weight: normal; text-align: left"
        Me.TextBox20.Text = "PeriodText"
        Me.TextBox20.Top = 0.2!
        Me.TextBox20.Width = 0.8500001!
        '
        'Line11
        '
        Me.Line11.Height = 0.0!
        Me.Line11.Left = 4.2!
        Me.Line11.LineWeight = 1.0!
        Me.Line11.Name = "Line11"
        Me.Line11.Top = 0.6!
        Me.Line11.Width = 2.05!
        Me.Line11.X1 = 4.2!
        Me.Line11.X2 = 6.25!
        Me.Line11.Y1 = 0.6!
        Me.Line11.Y2 = 0.6!
        '
        'txtFirstName
        '
        Me.txtFirstName.Height = 0.2!
        Me.txtFirstName.Left = 5.694!
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Text = Nothing
        Me.txtFirstName.Top = 0.0!
        Me.txtFirstName.Visible = False
        Me.txtFirstName.Width = 1.634!
        '
        'txtLastName
        '
        Me.txtLastName.Height = 0.2!
        Me.txtLastName.Left = 7.4!
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Text = Nothing
        Me.txtLastName.Top = 0.0!
        Me.txtLastName.Visible = False
        Me.txtLastName.Width = 1.871001!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox10, Me.TextBox11, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.Line10})
        Me.GroupFooter2.Height = 0.5729167!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'TextBox10
        '
        Me.TextBox10.Height = 0.2!
        Me.TextBox10.Left = 1.52!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.OutputFormat = resources.GetString("TextBox10.OutputFormat")
        Me.TextBox10.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox10.SummaryGroup = "GroupHeader2"
        Me.TextBox10.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox10.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox10.Text = "TextBox10"
        Me.TextBox10.Top = 0.0492126!
        Me.TextBox10.Width = 0.632!
        '
        'TextBox11
        '
        Me.TextBox11.Height = 0.2!
        Me.TextBox11.Left = 3.51!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.OutputFormat = resources.GetString("TextBox11.OutputFormat")
        Me.TextBox11.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox11.SummaryGroup = "GroupHeader2"
        Me.TextBox11.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox11.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox11.Text = "TextBox11"
        Me.TextBox11.Top = 0.04545454!
        Me.TextBox11.Width = 0.632!
        '
        'TextBox12
        '
        Me.TextBox12.Height = 0.2!
        Me.TextBox12.Left = 5.43!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.OutputFormat = resources.GetString("TextBox12.OutputFormat")
        Me.TextBox12.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox12.SummaryGroup = "GroupHeader2"
        Me.TextBox12.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox12.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox12.Text = "TextBox12"
        Me.TextBox12.Top = 0.0492126!
        Me.TextBox12.Width = 0.632!
        '
        'TextBox13
        '
        Me.TextBox13.Height = 0.2!
        Me.TextBox13.Left = 7.4!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.OutputFormat = resources.GetString("TextBox13.OutputFormat")
        Me.TextBox13.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox13.SummaryGroup = "GroupHeader2"
        Me.TextBox13.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox13.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox13.Text = "TextBox13"
        Me.TextBox13.Top = 0.0492126!
        Me.TextBox13.Width = 0.632!
        '
        'TextBox14
        '
        Me.TextBox14.Height = 0.2!
        Me.TextBox14.Left = 9.33!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.OutputFormat = resources.GetString("TextBox14.OutputFormat")
        Me.TextBox14.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox14.SummaryGroup = "GroupHeader2"
        Me.TextBox14.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox14.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox14.Text = "TextBox14"
        Me.TextBox14.Top = 0.04545454!
        Me.TextBox14.Width = 0.632!
        '
        'Line6
        '
        Me.Line6.Height = 0.0!
        Me.Line6.Left = 7.375!
        Me.Line6.LineWeight = 1.0!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.04545454!
        Me.Line6.Width = 0.6875!
        Me.Line6.X1 = 7.375!
        Me.Line6.X2 = 8.0625!
        Me.Line6.Y1 = 0.04545454!
        Me.Line6.Y2 = 0.04545454!
        '
        'Line7
        '
        Me.Line7.Height = 0.0!
        Me.Line7.Left = 1.5!
        Me.Line7.LineWeight = 1.0!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.04545454!
        Me.Line7.Width = 0.6875!
        Me.Line7.X1 = 1.5!
        Me.Line7.X2 = 2.1875!
        Me.Line7.Y1 = 0.04545454!
        Me.Line7.Y2 = 0.04545454!
        '
        'Line8
        '
        Me.Line8.Height = 0.0!
        Me.Line8.Left = 3.5!
        Me.Line8.LineWeight = 1.0!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.04545454!
        Me.Line8.Width = 0.6875!
        Me.Line8.X1 = 3.5!
        Me.Line8.X2 = 4.1875!
        Me.Line8.Y1 = 0.04545454!
        Me.Line8.Y2 = 0.04545454!
        '
        'Line9
        '
        Me.Line9.Height = 0.0!
        Me.Line9.Left = 5.4375!
        Me.Line9.LineWeight = 1.0!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.04545454!
        Me.Line9.Width = 0.625!
        Me.Line9.X1 = 5.4375!
        Me.Line9.X2 = 6.0625!
        Me.Line9.Y1 = 0.04545454!
        Me.Line9.Y2 = 0.04545454!
        '
        'Line10
        '
        Me.Line10.Height = 0.0!
        Me.Line10.Left = 9.3125!
        Me.Line10.LineWeight = 1.0!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0.04545454!
        Me.Line10.Width = 0.6875!
        Me.Line10.X1 = 9.3125!
        Me.Line10.X2 = 10.0!
        Me.Line10.Y1 = 0.04545454!
        Me.Line10.Y2 = 0.04545454!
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
        Me.subHeader.Width = 10.05!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.249!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.191!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.00999999!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.191!
        Me.txtReportDate.Width = 1.0!
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0!)
        Me.rtfFooter.Height = 0.1800001!
        Me.rtfFooter.Left = 0.00999999!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.001!
        Me.rtfFooter.Width = 2.224!
        '
        'rptEarningsDeductionsDetails
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.45!
        Me.PageSettings.Margins.Left = 0.45!
        Me.PageSettings.Margins.Right = 0.45!
        Me.PageSettings.Margins.Top = 0.45!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 10.05!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" &
            " 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayType, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBenefit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBenAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCashBenefit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonBenefitAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeduction, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeductionAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRADeductions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCRADeductionsAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployee, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChqDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChqNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblPayType As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHours As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenefit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBenAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNonCashBenefit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNonBenefitAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeduction As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeductionAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCRADeductions As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCRADeductionsAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblEmployee As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblChqDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblEmployeeName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblChqNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPayPeriod As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStatus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line11 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents txtFirstName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents txtLastName As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
