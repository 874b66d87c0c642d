Partial Class rptQuebecRemittance
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtQPP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtIncomeTax As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtQPIP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents lblTotalQPP As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblNumEmployeesLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblRemittedLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTotalPPIP As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTotalHSF As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblTotalITX As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblNumEmployees As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtQPPSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtIncomeTaxSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtNetPaySum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtIncomeTaxTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtQPPTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHSF As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtQPIPTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtPaymentTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents lblChequeDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblEmployeeName As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblChequeNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblQPP As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblITX As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblPPIP As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents lblTotalGrossPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblHSFRate As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtGrossPayTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtHSFRate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblGrossPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtGrossPay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtGrossPaySum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtNetPay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtQPIPSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblNetPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents lblBusinessLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptQuebecRemittance))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQPP = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtIncomeTax = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQPIP = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtGrossPay = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtNetPay = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.lblBusinessLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNumEmployeesLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblRemittedLabel = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalPPIP = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalHSF = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblTotalITX = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNumEmployees = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtIncomeTaxTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQPPTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtHSF = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQPIPTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtPaymentTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblTotalGrossPay = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblHSFRate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.txtGrossPayTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtHSFRate = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.lblTotalQPP = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.txtQPPSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtIncomeTaxSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtNetPaySum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtGrossPaySum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.txtQPIPSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.lblChequeDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblChequeNumber = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblQPP = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblITX = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPPIP = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line
        Me.lblGrossPay = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblNetPay = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncomeTax, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQPIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBusinessLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumEmployeesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittedLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalPPIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalHSF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncomeTaxTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQPPTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHSF, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQPIPTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalGrossPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHSFRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossPayTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHSFRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotalQPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQPPSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtIncomeTaxSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetPaySum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossPaySum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQPIPSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChequeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChequeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPPIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.txtQPP, Me.txtIncomeTax, Me.txtQPIP, Me.txtGrossPay, Me.txtNetPay})
        Me.Detail.Height = 0.2020833!
        Me.Detail.Name = "Detail"
        '
        'TextBox1
        '
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Style = "font-size: 9.25pt; white-space: nowrap"
        Me.TextBox1.Text = "ChequeDate"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.72!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.2!
        Me.TextBox2.Left = 0.812!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 9.25pt"
        Me.TextBox2.Text = "EmployeeName"
        Me.TextBox2.Top = 0!
        Me.TextBox2.Width = 1.512!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.2!
        Me.TextBox3.Left = 2.441!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 9.25pt"
        Me.TextBox3.Text = "ChequeNumber"
        Me.TextBox3.Top = 0!
        Me.TextBox3.Width = 0.88!
        '
        'txtQPP
        '
        Me.txtQPP.Height = 0.2!
        Me.txtQPP.Left = 5.3575!
        Me.txtQPP.Name = "txtQPP"
        Me.txtQPP.Style = "font-size: 9.25pt; text-align: right"
        Me.txtQPP.Text = Nothing
        Me.txtQPP.Top = 0!
        Me.txtQPP.Width = 0.75!
        '
        'txtIncomeTax
        '
        Me.txtIncomeTax.Height = 0.2!
        Me.txtIncomeTax.Left = 4.53625!
        Me.txtIncomeTax.Name = "txtIncomeTax"
        Me.txtIncomeTax.Style = "font-size: 9.25pt; text-align: right"
        Me.txtIncomeTax.Text = Nothing
        Me.txtIncomeTax.Top = 0!
        Me.txtIncomeTax.Width = 0.75!
        '
        'txtQPIP
        '
        Me.txtQPIP.Height = 0.2!
        Me.txtQPIP.Left = 6.17875!
        Me.txtQPIP.Name = "txtQPIP"
        Me.txtQPIP.Style = "font-size: 9.25pt; text-align: right"
        Me.txtQPIP.Text = Nothing
        Me.txtQPIP.Top = 0!
        Me.txtQPIP.Width = 0.75!
        '
        'txtGrossPay
        '
        Me.txtGrossPay.Height = 0.2!
        Me.txtGrossPay.Left = 3.465!
        Me.txtGrossPay.Name = "txtGrossPay"
        Me.txtGrossPay.Style = "font-size: 9.25pt; text-align: right"
        Me.txtGrossPay.Text = Nothing
        Me.txtGrossPay.Top = 0!
        Me.txtGrossPay.Width = 1.0!
        '
        'txtNetPay
        '
        Me.txtNetPay.Height = 0.2!
        Me.txtNetPay.Left = 7.0!
        Me.txtNetPay.Name = "txtNetPay"
        Me.txtNetPay.Style = "font-size: 9.25pt; text-align: right"
        Me.txtNetPay.Text = Nothing
        Me.txtNetPay.Top = 0!
        Me.txtNetPay.Width = 0.75!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBusinessLabel, Me.lblNumEmployeesLabel, Me.lblRemittedLabel, Me.lblTotalPPIP, Me.lblTotalHSF, Me.lblTotalITX, Me.lblNumEmployees, Me.txtIncomeTaxTotal, Me.txtQPPTotal, Me.txtHSF, Me.txtQPIPTotal, Me.txtPaymentTotal, Me.lblTotalGrossPay, Me.lblHSFRate, Me.txtGrossPayTotal, Me.txtHSFRate, Me.lblTotalQPP, Me.subHeader})
        Me.ReportHeader.Height = 3.333333!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblBusinessLabel
        '
        Me.lblBusinessLabel.Height = 0.8681819!
        Me.lblBusinessLabel.HyperLink = Nothing
        Me.lblBusinessLabel.Left = 0.049!
        Me.lblBusinessLabel.Name = "lblBusinessLabel"
        Me.lblBusinessLabel.Style = "vertical-align: middle"
        Me.lblBusinessLabel.Text = "lblFooterBusinessName2"
        Me.lblBusinessLabel.Top = 1.413!
        Me.lblBusinessLabel.Width = 5.801001!
        '
        'lblNumEmployeesLabel
        '
        Me.lblNumEmployeesLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Height = 0.2!
        Me.lblNumEmployeesLabel.HyperLink = Nothing
        Me.lblNumEmployeesLabel.Left = 0.05!
        Me.lblNumEmployeesLabel.Name = "lblNumEmployeesLabel"
        Me.lblNumEmployeesLabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblNumEmployeesLabel.Text = "Employees"
        Me.lblNumEmployeesLabel.Top = 2.356!
        Me.lblNumEmployeesLabel.Width = 1.1!
        '
        'lblRemittedLabel
        '
        Me.lblRemittedLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedLabel.Height = 0.2!
        Me.lblRemittedLabel.HyperLink = Nothing
        Me.lblRemittedLabel.Left = 6.75!
        Me.lblRemittedLabel.Name = "lblRemittedLabel"
        Me.lblRemittedLabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblRemittedLabel.Text = "Payment"
        Me.lblRemittedLabel.Top = 2.356!
        Me.lblRemittedLabel.Width = 1.0!
        '
        'lblTotalPPIP
        '
        Me.lblTotalPPIP.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalPPIP.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalPPIP.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalPPIP.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalPPIP.Height = 0.2!
        Me.lblTotalPPIP.HyperLink = Nothing
        Me.lblTotalPPIP.Left = 5.85!
        Me.lblTotalPPIP.Name = "lblTotalPPIP"
        Me.lblTotalPPIP.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblTotalPPIP.Text = "QPIP"
        Me.lblTotalPPIP.Top = 2.356!
        Me.lblTotalPPIP.Width = 0.9!
        '
        'lblTotalHSF
        '
        Me.lblTotalHSF.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalHSF.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalHSF.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalHSF.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalHSF.Height = 0.2!
        Me.lblTotalHSF.HyperLink = Nothing
        Me.lblTotalHSF.Left = 4.95!
        Me.lblTotalHSF.Name = "lblTotalHSF"
        Me.lblTotalHSF.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblTotalHSF.Text = "HSF"
        Me.lblTotalHSF.Top = 2.356!
        Me.lblTotalHSF.Width = 0.9!
        '
        'lblTotalITX
        '
        Me.lblTotalITX.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalITX.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalITX.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalITX.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalITX.Height = 0.2!
        Me.lblTotalITX.HyperLink = Nothing
        Me.lblTotalITX.Left = 2.2!
        Me.lblTotalITX.Name = "lblTotalITX"
        Me.lblTotalITX.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblTotalITX.Text = "Income Tax"
        Me.lblTotalITX.Top = 2.356!
        Me.lblTotalITX.Width = 1.0!
        '
        'lblNumEmployees
        '
        Me.lblNumEmployees.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Height = 0.2!
        Me.lblNumEmployees.HyperLink = Nothing
        Me.lblNumEmployees.Left = 0.05!
        Me.lblNumEmployees.Name = "lblNumEmployees"
        Me.lblNumEmployees.Style = "font-size: 9.25pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblNumEmployees.Text = Nothing
        Me.lblNumEmployees.Top = 2.556!
        Me.lblNumEmployees.Width = 1.1!
        '
        'txtIncomeTaxTotal
        '
        Me.txtIncomeTaxTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtIncomeTaxTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtIncomeTaxTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtIncomeTaxTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtIncomeTaxTotal.Height = 0.2!
        Me.txtIncomeTaxTotal.Left = 2.2!
        Me.txtIncomeTaxTotal.Name = "txtIncomeTaxTotal"
        Me.txtIncomeTaxTotal.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtIncomeTaxTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtIncomeTaxTotal.Text = Nothing
        Me.txtIncomeTaxTotal.Top = 2.556!
        Me.txtIncomeTaxTotal.Width = 1.0!
        '
        'txtQPPTotal
        '
        Me.txtQPPTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPPTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPPTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPPTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPPTotal.Height = 0.2!
        Me.txtQPPTotal.Left = 3.2!
        Me.txtQPPTotal.Name = "txtQPPTotal"
        Me.txtQPPTotal.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtQPPTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtQPPTotal.Text = Nothing
        Me.txtQPPTotal.Top = 2.556!
        Me.txtQPPTotal.Width = 0.95!
        '
        'txtHSF
        '
        Me.txtHSF.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSF.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSF.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSF.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSF.Height = 0.2!
        Me.txtHSF.Left = 4.9495!
        Me.txtHSF.Name = "txtHSF"
        Me.txtHSF.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtHSF.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtHSF.Text = Nothing
        Me.txtHSF.Top = 2.556!
        Me.txtHSF.Width = 0.9!
        '
        'txtQPIPTotal
        '
        Me.txtQPIPTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPIPTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPIPTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPIPTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPIPTotal.Height = 0.2!
        Me.txtQPIPTotal.Left = 5.85!
        Me.txtQPIPTotal.Name = "txtQPIPTotal"
        Me.txtQPIPTotal.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtQPIPTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtQPIPTotal.Text = Nothing
        Me.txtQPIPTotal.Top = 2.556!
        Me.txtQPIPTotal.Width = 0.9!
        '
        'txtPaymentTotal
        '
        Me.txtPaymentTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtPaymentTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtPaymentTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtPaymentTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtPaymentTotal.Height = 0.2!
        Me.txtPaymentTotal.Left = 6.75!
        Me.txtPaymentTotal.Name = "txtPaymentTotal"
        Me.txtPaymentTotal.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtPaymentTotal.Text = Nothing
        Me.txtPaymentTotal.Top = 2.556!
        Me.txtPaymentTotal.Width = 1.0!
        '
        'lblTotalGrossPay
        '
        Me.lblTotalGrossPay.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalGrossPay.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalGrossPay.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalGrossPay.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalGrossPay.Height = 0.2!
        Me.lblTotalGrossPay.HyperLink = Nothing
        Me.lblTotalGrossPay.Left = 1.15!
        Me.lblTotalGrossPay.Name = "lblTotalGrossPay"
        Me.lblTotalGrossPay.Style = "font-weight: bold; text-align: center"
        Me.lblTotalGrossPay.Text = "Gross Pay"
        Me.lblTotalGrossPay.Top = 2.356!
        Me.lblTotalGrossPay.Width = 1.05!
        '
        'lblHSFRate
        '
        Me.lblHSFRate.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblHSFRate.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblHSFRate.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblHSFRate.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblHSFRate.Height = 0.2!
        Me.lblHSFRate.HyperLink = Nothing
        Me.lblHSFRate.Left = 4.15!
        Me.lblHSFRate.Name = "lblHSFRate"
        Me.lblHSFRate.Style = "font-weight: bold; text-align: center"
        Me.lblHSFRate.Text = "HSF Rate"
        Me.lblHSFRate.Top = 2.356!
        Me.lblHSFRate.Width = 0.8!
        '
        'txtGrossPayTotal
        '
        Me.txtGrossPayTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGrossPayTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGrossPayTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGrossPayTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGrossPayTotal.Height = 0.2!
        Me.txtGrossPayTotal.Left = 1.15!
        Me.txtGrossPayTotal.Name = "txtGrossPayTotal"
        Me.txtGrossPayTotal.Style = "font-size: 9.25pt; text-align: center"
        Me.txtGrossPayTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGrossPayTotal.Text = Nothing
        Me.txtGrossPayTotal.Top = 2.556!
        Me.txtGrossPayTotal.Width = 1.05!
        '
        'txtHSFRate
        '
        Me.txtHSFRate.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSFRate.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSFRate.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSFRate.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtHSFRate.Height = 0.2!
        Me.txtHSFRate.Left = 4.15!
        Me.txtHSFRate.Name = "txtHSFRate"
        Me.txtHSFRate.Style = "font-size: 9.25pt; text-align: center"
        Me.txtHSFRate.Text = Nothing
        Me.txtHSFRate.Top = 2.556!
        Me.txtHSFRate.Width = 0.8!
        '
        'lblTotalQPP
        '
        Me.lblTotalQPP.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalQPP.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalQPP.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalQPP.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalQPP.Height = 0.2!
        Me.lblTotalQPP.HyperLink = Nothing
        Me.lblTotalQPP.Left = 3.2!
        Me.lblTotalQPP.Name = "lblTotalQPP"
        Me.lblTotalQPP.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblTotalQPP.Text = "QPP"
        Me.lblTotalQPP.Top = 2.356!
        Me.lblTotalQPP.Width = 0.95!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtQPPSum, Me.txtIncomeTaxSum, Me.txtNetPaySum, Me.txtGrossPaySum, Me.txtQPIPSum})
        Me.ReportFooter.Height = 2.885417!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtQPPSum
        '
        Me.txtQPPSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPPSum.Height = 0.2!
        Me.txtQPPSum.Left = 5.3575!
        Me.txtQPPSum.Name = "txtQPPSum"
        Me.txtQPPSum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtQPPSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtQPPSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtQPPSum.Text = Nothing
        Me.txtQPPSum.Top = 0!
        Me.txtQPPSum.Width = 0.75!
        '
        'txtIncomeTaxSum
        '
        Me.txtIncomeTaxSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtIncomeTaxSum.Height = 0.2!
        Me.txtIncomeTaxSum.Left = 4.53625!
        Me.txtIncomeTaxSum.Name = "txtIncomeTaxSum"
        Me.txtIncomeTaxSum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtIncomeTaxSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtIncomeTaxSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtIncomeTaxSum.Text = Nothing
        Me.txtIncomeTaxSum.Top = 0!
        Me.txtIncomeTaxSum.Width = 0.75!
        '
        'txtNetPaySum
        '
        Me.txtNetPaySum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetPaySum.Height = 0.2!
        Me.txtNetPaySum.Left = 7.0!
        Me.txtNetPaySum.Name = "txtNetPaySum"
        Me.txtNetPaySum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtNetPaySum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtNetPaySum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtNetPaySum.Text = Nothing
        Me.txtNetPaySum.Top = 0!
        Me.txtNetPaySum.Width = 0.75!
        '
        'txtGrossPaySum
        '
        Me.txtGrossPaySum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGrossPaySum.Height = 0.2!
        Me.txtGrossPaySum.Left = 3.465!
        Me.txtGrossPaySum.Name = "txtGrossPaySum"
        Me.txtGrossPaySum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtGrossPaySum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtGrossPaySum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGrossPaySum.Text = Nothing
        Me.txtGrossPaySum.Top = 0!
        Me.txtGrossPaySum.Width = 1.0!
        '
        'txtQPIPSum
        '
        Me.txtQPIPSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQPIPSum.Height = 0.2!
        Me.txtQPIPSum.Left = 6.17875!
        Me.txtQPIPSum.Name = "txtQPIPSum"
        Me.txtQPIPSum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: middle; " & _
            "ddo-char-set: 1"
        Me.txtQPIPSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtQPIPSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtQPIPSum.Text = Nothing
        Me.txtQPIPSum.Top = 0!
        Me.txtQPIPSum.Width = 0.75!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblChequeDate, Me.lblEmployeeName, Me.lblChequeNumber, Me.lblQPP, Me.lblITX, Me.lblPPIP, Me.Line1, Me.lblGrossPay, Me.lblNetPay})
        Me.PageHeader.Height = 0.428!
        Me.PageHeader.Name = "PageHeader"
        '
        'lblChequeDate
        '
        Me.lblChequeDate.Height = 0.2!
        Me.lblChequeDate.HyperLink = Nothing
        Me.lblChequeDate.Left = 0!
        Me.lblChequeDate.Name = "lblChequeDate"
        Me.lblChequeDate.Style = "font-size: 9.25pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 1"
        Me.lblChequeDate.Text = "Date"
        Me.lblChequeDate.Top = 0.174!
        Me.lblChequeDate.Width = 0.72!
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.Height = 0.2!
        Me.lblEmployeeName.HyperLink = Nothing
        Me.lblEmployeeName.Left = 0.812!
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Style = "font-size: 9.25pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 1"
        Me.lblEmployeeName.Text = "Employee"
        Me.lblEmployeeName.Top = 0.174!
        Me.lblEmployeeName.Width = 1.512!
        '
        'lblChequeNumber
        '
        Me.lblChequeNumber.Height = 0.2!
        Me.lblChequeNumber.HyperLink = Nothing
        Me.lblChequeNumber.Left = 2.441!
        Me.lblChequeNumber.Name = "lblChequeNumber"
        Me.lblChequeNumber.Style = "font-size: 9.25pt; font-weight: bold; vertical-align: bottom; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.lblChequeNumber.Text = "Reference"
        Me.lblChequeNumber.Top = 0.174!
        Me.lblChequeNumber.Width = 0.88!
        '
        'lblQPP
        '
        Me.lblQPP.Height = 0.2!
        Me.lblQPP.HyperLink = Nothing
        Me.lblQPP.Left = 5.3575!
        Me.lblQPP.Name = "lblQPP"
        Me.lblQPP.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblQPP.Text = "QPP"
        Me.lblQPP.Top = 0.174!
        Me.lblQPP.Width = 0.75!
        '
        'lblITX
        '
        Me.lblITX.Height = 0.2!
        Me.lblITX.HyperLink = Nothing
        Me.lblITX.Left = 4.53625!
        Me.lblITX.Name = "lblITX"
        Me.lblITX.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblITX.Text = "Income Tax"
        Me.lblITX.Top = 0.174!
        Me.lblITX.Width = 0.75!
        '
        'lblPPIP
        '
        Me.lblPPIP.Height = 0.2!
        Me.lblPPIP.HyperLink = Nothing
        Me.lblPPIP.Left = 6.17875!
        Me.lblPPIP.Name = "lblPPIP"
        Me.lblPPIP.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblPPIP.Text = "QPIP"
        Me.lblPPIP.Top = 0.174!
        Me.lblPPIP.Width = 0.75!
        '
        'Line1
        '
        Me.Line1.Height = 0.002000004!
        Me.Line1.Left = 4.768372E-07!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.398!
        Me.Line1.Width = 7.75!
        Me.Line1.X1 = 4.768372E-07!
        Me.Line1.X2 = 7.75!
        Me.Line1.Y1 = 0.398!
        Me.Line1.Y2 = 0.4!
        '
        'lblGrossPay
        '
        Me.lblGrossPay.Height = 0.2!
        Me.lblGrossPay.HyperLink = Nothing
        Me.lblGrossPay.Left = 3.465!
        Me.lblGrossPay.Name = "lblGrossPay"
        Me.lblGrossPay.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblGrossPay.Text = "Gross Pay"
        Me.lblGrossPay.Top = 0.174!
        Me.lblGrossPay.Width = 1.0!
        '
        'lblNetPay
        '
        Me.lblNetPay.Height = 0.2!
        Me.lblNetPay.HyperLink = Nothing
        Me.lblNetPay.Left = 7.0!
        Me.lblNetPay.Name = "lblNetPay"
        Me.lblNetPay.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblNetPay.Text = "Net Pay"
        Me.lblNetPay.Top = 0.174!
        Me.lblNetPay.Width = 0.75!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.261!
        Me.subHeader.Left = 0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.8!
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
        Me.txtReportDate.Left = 0!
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
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'rptQuebecRemittance
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.35!
        Me.PageSettings.Margins.Right = 0.35!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.8!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-siz" & _
                    "e: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncomeTax, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQPIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBusinessLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumEmployeesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittedLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalPPIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalHSF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncomeTaxTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQPPTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHSF, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQPIPTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalGrossPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHSFRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossPayTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHSFRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotalQPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQPPSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtIncomeTaxSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetPaySum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossPaySum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQPIPSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChequeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChequeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPPIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
End Class
