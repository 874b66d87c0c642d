''' <summary>
''' Produces a payroll remittance report over pay cheque rows, either as a per-cheque listing with
''' column totals or as header totals alone. Callers set ShowDetail, ReportLabel and ReturnNumber,
''' assign the data through agxDataSource, and then call agxRun. These settings are read during
''' ReportStart and header formatting, so they must be set before the run. ReportStart binds every
''' text box to a data column, hides the detail sections in summary mode, and switches captions to
''' French outside English, while a second ReportStart handler sets up the page footer. During the
''' run, header formatting builds a header subreport from the stored label and return number.
''' BeforePrint then fills the business address and a distinct-employee count gathered from the data
''' source and from each fetched row.
''' </summary>
Friend Class rptRemittance
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    ''' <summary>
    ''' The section whose rows hold one cheque each. It is hidden in summary mode.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblChequeDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEmployeeName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblChequeNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEI As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCPP As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblITX As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNetPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblAdvance As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' TextBox1 to TextBox3 show the cheque date, employee name and cheque number. Their designer
    ''' Text values are replaced by the bindings made in SetDataFields.
    ''' </summary>
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCPP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtITX As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetPay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private GrossPay1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bound to the AdvanceRepay column in SetDataFields, not to the column named in its designer
    ''' Text.
    ''' </summary>
    Private txtAdvanceRepay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNumEmployeesLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBusinessLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The footer sum boxes are set up as grand totals with SummaryRunning.All in
    ''' InitializeComponent, and bound in SetDataFields.
    ''' </summary>
    Private txtGrossPaySum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEISum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCPPSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtITXSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetPaySum As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblGrossPayrollLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemittedEILabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNumEmployees As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemittedCPPLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemittedITXLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemittedPaymentLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtSumAdvance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The header total boxes are also grand totals. They sit in the report header, so they print
    ''' above the rows they sum.
    ''' </summary>
    Friend WithEvents txtTotalGrossPay As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTotalEI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTotalCPP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTotalITX As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents txtTotalPayment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Defaults to False, which gives the summary-only layout unless a caller sets ShowDetail.
    ''' </summary>
    Private mblnShowDetail As Boolean
    ''' <summary>
    ''' Its Report is Nothing at design time and is assigned in ReportHeader_Format.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    ''' <summary>
    ''' Distinct employee IDs of the report's cheques. Its Count is the employee figure shown in the
    ''' report header.
    ''' </summary>
    Private msetEmployees As New HashSet(Of String)
    ''' <summary>
    ''' Set only through ReportLabel. If that property is never set, it stays Nothing and the header
    ''' subreport gets a Nothing first line.
    ''' </summary>
    Private mstrReportYear As String
    Private mstrReturnNumber As String

    ''' <summary>
    ''' Only lays out the sections and controls. Data fields are bound later in ReportStart, not
    ''' here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptRemittance))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCPP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtITX = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetPay = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GrossPay1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAdvanceRepay = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.lblBusinessLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumEmployeesLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemittedPaymentLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemittedITXLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemittedCPPLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossPayrollLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNumEmployees = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemittedEILabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtTotalGrossPay = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalEI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalCPP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalITX = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalPayment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtGrossPaySum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEISum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCPPSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtITXSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetPaySum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSumAdvance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblChequeDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChequeNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEI = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCPP = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblITX = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNetPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblAdvance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GrossPay1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAdvanceRepay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBusinessLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumEmployeesLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittedPaymentLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittedITXLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittedCPPLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossPayrollLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumEmployees, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittedEILabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalGrossPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalCPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGrossPaySum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEISum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCPPSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtITXSum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetPaySum, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSumAdvance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChequeDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChequeNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdvance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.txtEI, Me.txtCPP, Me.txtITX, Me.txtNetPay, Me.GrossPay1, Me.txtAdvanceRepay})
        Me.Detail.Height = 0.24!
        Me.Detail.Name = "Detail"
        '
        'TextBox1
        '
        Me.TextBox1.CanGrow = False
        Me.TextBox1.Height = 0.2!
        Me.TextBox1.Left = 0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "font-size: 9.25pt; white-space: nowrap"
        Me.TextBox1.Text = "ChequeDate"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.72!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.2!
        Me.TextBox2.Left = 0.78!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 9.25pt"
        Me.TextBox2.Text = "EmployeeName"
        Me.TextBox2.Top = 0!
        Me.TextBox2.Width = 1.45!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.2!
        Me.TextBox3.Left = 2.29!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 9.25pt"
        Me.TextBox3.Text = "ChequeNumber"
        Me.TextBox3.Top = 0!
        Me.TextBox3.Width = 0.575!
        '
        'txtEI
        '
        Me.txtEI.Height = 0.2!
        Me.txtEI.Left = 6.29!
        Me.txtEI.Name = "txtEI"
        Me.txtEI.Style = "font-size: 9.25pt; text-align: right"
        Me.txtEI.Text = "SumEI"
        Me.txtEI.Top = 0!
        Me.txtEI.Width = 0.58!
        '
        'txtCPP
        '
        Me.txtCPP.Height = 0.2!
        Me.txtCPP.Left = 5.58!
        Me.txtCPP.Name = "txtCPP"
        Me.txtCPP.Style = "font-size: 9.25pt; text-align: right"
        Me.txtCPP.Text = "SumCPP"
        Me.txtCPP.Top = 0!
        Me.txtCPP.Width = 0.6675002!
        '
        'txtITX
        '
        Me.txtITX.Height = 0.2!
        Me.txtITX.Left = 4.77!
        Me.txtITX.Name = "txtITX"
        Me.txtITX.Style = "font-size: 9.25pt; text-align: right"
        Me.txtITX.Text = "SumITX"
        Me.txtITX.Top = 0!
        Me.txtITX.Width = 0.7600002!
        '
        'txtNetPay
        '
        Me.txtNetPay.Height = 0.2!
        Me.txtNetPay.Left = 7!
        Me.txtNetPay.Name = "txtNetPay"
        Me.txtNetPay.Style = "font-size: 9.25pt; text-align: right"
        Me.txtNetPay.Text = "NetPay"
        Me.txtNetPay.Top = 0!
        Me.txtNetPay.Width = 0.75!
        '
        'GrossPay1
        '
        Me.GrossPay1.Height = 0.2!
        Me.GrossPay1.Left = 3.1!
        Me.GrossPay1.Name = "GrossPay1"
        Me.GrossPay1.Style = "font-size: 9.25pt; text-align: right"
        Me.GrossPay1.Text = "GrossPay"
        Me.GrossPay1.Top = 0!
        Me.GrossPay1.Width = 0.75!
        '
        'txtAdvanceRepay
        '
        Me.txtAdvanceRepay.Height = 0.2!
        Me.txtAdvanceRepay.Left = 3.91!
        Me.txtAdvanceRepay.Name = "txtAdvanceRepay"
        Me.txtAdvanceRepay.Style = "font-size: 9.25pt; text-align: right"
        Me.txtAdvanceRepay.Text = "GrossPay"
        Me.txtAdvanceRepay.Top = 0!
        Me.txtAdvanceRepay.Width = 0.795!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBusinessLabel, Me.lblNumEmployeesLabel, Me.lblRemittedPaymentLabel, Me.lblRemittedITXLabel, Me.lblRemittedCPPLabel, Me.lblGrossPayrollLabel, Me.lblNumEmployees, Me.lblRemittedEILabel, _
            Me.txtTotalGrossPay, Me.txtTotalEI, Me.txtTotalCPP, Me.txtTotalITX, Me.txtTotalPayment, Me.subHeader})
        Me.ReportHeader.Height = 3.25!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'lblBusinessLabel
        '
        Me.lblBusinessLabel.Height = 0.8681822!
        Me.lblBusinessLabel.HyperLink = Nothing
        Me.lblBusinessLabel.Left = 0.043!
        Me.lblBusinessLabel.Name = "lblBusinessLabel"
        Me.lblBusinessLabel.Style = "vertical-align: middle"
        Me.lblBusinessLabel.Text = "lblFooterBusinessName2"
        Me.lblBusinessLabel.Top = 1.357!
        Me.lblBusinessLabel.Width = 3.0!
        '
        'lblNumEmployeesLabel
        '
        Me.lblNumEmployeesLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployeesLabel.Height = 0.2!
        Me.lblNumEmployeesLabel.HyperLink = Nothing
        Me.lblNumEmployeesLabel.Left = 6.45!
        Me.lblNumEmployeesLabel.Name = "lblNumEmployeesLabel"
        Me.lblNumEmployeesLabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblNumEmployeesLabel.Text = "Employees"
        Me.lblNumEmployeesLabel.Top = 2.37!
        Me.lblNumEmployeesLabel.Width = 1.0!
        '
        'lblRemittedPaymentLabel
        '
        Me.lblRemittedPaymentLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedPaymentLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedPaymentLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedPaymentLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedPaymentLabel.Height = 0.2!
        Me.lblRemittedPaymentLabel.HyperLink = Nothing
        Me.lblRemittedPaymentLabel.Left = 3.65!
        Me.lblRemittedPaymentLabel.Name = "lblRemittedPaymentLabel"
        Me.lblRemittedPaymentLabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblRemittedPaymentLabel.Text = "Payment"
        Me.lblRemittedPaymentLabel.Top = 2.369818!
        Me.lblRemittedPaymentLabel.Width = 1.5!
        '
        'lblRemittedITXLabel
        '
        Me.lblRemittedITXLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedITXLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedITXLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedITXLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedITXLabel.Height = 0.2!
        Me.lblRemittedITXLabel.HyperLink = Nothing
        Me.lblRemittedITXLabel.Left = 2.35!
        Me.lblRemittedITXLabel.Name = "lblRemittedITXLabel"
        Me.lblRemittedITXLabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblRemittedITXLabel.Text = "Income Tax"
        Me.lblRemittedITXLabel.Top = 2.37!
        Me.lblRemittedITXLabel.Width = 1.3!
        '
        'lblRemittedCPPLabel
        '
        Me.lblRemittedCPPLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedCPPLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedCPPLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedCPPLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedCPPLabel.Height = 0.2!
        Me.lblRemittedCPPLabel.HyperLink = Nothing
        Me.lblRemittedCPPLabel.Left = 0.1500001!
        Me.lblRemittedCPPLabel.Name = "lblRemittedCPPLabel"
        Me.lblRemittedCPPLabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblRemittedCPPLabel.Text = "CPP"
        Me.lblRemittedCPPLabel.Top = 2.37!
        Me.lblRemittedCPPLabel.Width = 1.1!
        '
        'lblGrossPayrollLabel
        '
        Me.lblGrossPayrollLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGrossPayrollLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGrossPayrollLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGrossPayrollLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGrossPayrollLabel.Height = 0.2!
        Me.lblGrossPayrollLabel.HyperLink = Nothing
        Me.lblGrossPayrollLabel.Left = 5.15!
        Me.lblGrossPayrollLabel.Name = "lblGrossPayrollLabel"
        Me.lblGrossPayrollLabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblGrossPayrollLabel.Text = "Gross Pay"
        Me.lblGrossPayrollLabel.Top = 2.37!
        Me.lblGrossPayrollLabel.Width = 1.3!
        '
        'lblNumEmployees
        '
        Me.lblNumEmployees.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblNumEmployees.Height = 0.2!
        Me.lblNumEmployees.HyperLink = Nothing
        Me.lblNumEmployees.Left = 6.45!
        Me.lblNumEmployees.Name = "lblNumEmployees"
        Me.lblNumEmployees.Style = "font-size: 9.25pt; text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.lblNumEmployees.Text = "lblNumEmployees"
        Me.lblNumEmployees.Top = 2.570182!
        Me.lblNumEmployees.Width = 1.0!
        '
        'lblRemittedEILabel
        '
        Me.lblRemittedEILabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedEILabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedEILabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedEILabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRemittedEILabel.Height = 0.2!
        Me.lblRemittedEILabel.HyperLink = Nothing
        Me.lblRemittedEILabel.Left = 1.25!
        Me.lblRemittedEILabel.Name = "lblRemittedEILabel"
        Me.lblRemittedEILabel.Style = "font-size: 9.25pt; font-weight: bold; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.lblRemittedEILabel.Text = "EI"
        Me.lblRemittedEILabel.Top = 2.37!
        Me.lblRemittedEILabel.Width = 1.1!
        '
        'txtTotalGrossPay
        '
        Me.txtTotalGrossPay.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalGrossPay.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalGrossPay.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalGrossPay.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalGrossPay.Height = 0.2!
        Me.txtTotalGrossPay.Left = 5.15!
        Me.txtTotalGrossPay.Name = "txtTotalGrossPay"
        Me.txtTotalGrossPay.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.txtTotalGrossPay.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotalGrossPay.Text = "GrossPay"
        Me.txtTotalGrossPay.Top = 2.57!
        Me.txtTotalGrossPay.Width = 1.3!
        '
        'txtTotalEI
        '
        Me.txtTotalEI.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalEI.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalEI.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalEI.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalEI.Height = 0.2!
        Me.txtTotalEI.Left = 1.25!
        Me.txtTotalEI.Name = "txtTotalEI"
        Me.txtTotalEI.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.txtTotalEI.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotalEI.Text = "SumEI"
        Me.txtTotalEI.Top = 2.57!
        Me.txtTotalEI.Width = 1.1!
        '
        'txtTotalCPP
        '
        Me.txtTotalCPP.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalCPP.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalCPP.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalCPP.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalCPP.Height = 0.2!
        Me.txtTotalCPP.Left = 0.1500001!
        Me.txtTotalCPP.Name = "txtTotalCPP"
        Me.txtTotalCPP.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.txtTotalCPP.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotalCPP.Text = "SumCPP"
        Me.txtTotalCPP.Top = 2.57!
        Me.txtTotalCPP.Width = 1.1!
        '
        'txtTotalITX
        '
        Me.txtTotalITX.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalITX.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalITX.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalITX.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalITX.Height = 0.2!
        Me.txtTotalITX.Left = 2.35!
        Me.txtTotalITX.Name = "txtTotalITX"
        Me.txtTotalITX.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.txtTotalITX.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotalITX.Text = "SumITX"
        Me.txtTotalITX.Top = 2.57!
        Me.txtTotalITX.Width = 1.3!
        '
        'txtTotalPayment
        '
        Me.txtTotalPayment.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalPayment.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalPayment.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalPayment.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtTotalPayment.Height = 0.2!
        Me.txtTotalPayment.Left = 3.65!
        Me.txtTotalPayment.Name = "txtTotalPayment"
        Me.txtTotalPayment.Style = "font-size: 9pt; font-weight: normal; text-align: center; vertical-align: middle;" & _
            " ddo-char-set: 1"
        Me.txtTotalPayment.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtTotalPayment.Text = "Payment"
        Me.txtTotalPayment.Top = 2.57!
        Me.txtTotalPayment.Width = 1.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGrossPaySum, Me.txtEISum, Me.txtCPPSum, Me.txtITXSum, Me.txtNetPaySum, Me.txtSumAdvance})
        Me.ReportFooter.Height = 0.5210832!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtGrossPaySum
        '
        Me.txtGrossPaySum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGrossPaySum.Height = 0.2!
        Me.txtGrossPaySum.Left = 3.1!
        Me.txtGrossPaySum.Name = "txtGrossPaySum"
        Me.txtGrossPaySum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.txtGrossPaySum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtGrossPaySum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtGrossPaySum.Text = "txtGrossPaySum"
        Me.txtGrossPaySum.Top = 0!
        Me.txtGrossPaySum.Width = 0.75!
        '
        'txtEISum
        '
        Me.txtEISum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtEISum.Height = 0.2!
        Me.txtEISum.Left = 6.29!
        Me.txtEISum.Name = "txtEISum"
        Me.txtEISum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.txtEISum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtEISum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtEISum.Text = "txtEISum"
        Me.txtEISum.Top = 0!
        Me.txtEISum.Width = 0.5799999!
        '
        'txtCPPSum
        '
        Me.txtCPPSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtCPPSum.Height = 0.2!
        Me.txtCPPSum.Left = 5.58!
        Me.txtCPPSum.Name = "txtCPPSum"
        Me.txtCPPSum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.txtCPPSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtCPPSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtCPPSum.Text = "txtCPPSum"
        Me.txtCPPSum.Top = 0!
        Me.txtCPPSum.Width = 0.667!
        '
        'txtITXSum
        '
        Me.txtITXSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtITXSum.Height = 0.2!
        Me.txtITXSum.Left = 4.77!
        Me.txtITXSum.Name = "txtITXSum"
        Me.txtITXSum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.txtITXSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtITXSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtITXSum.Text = "txtITXSum"
        Me.txtITXSum.Top = 0!
        Me.txtITXSum.Width = 0.7600002!
        '
        'txtNetPaySum
        '
        Me.txtNetPaySum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetPaySum.Height = 0.2!
        Me.txtNetPaySum.Left = 7!
        Me.txtNetPaySum.Name = "txtNetPaySum"
        Me.txtNetPaySum.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.txtNetPaySum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtNetPaySum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtNetPaySum.Text = "txtNetPaySum"
        Me.txtNetPaySum.Top = 0!
        Me.txtNetPaySum.Width = 0.75!
        '
        'txtSumAdvance
        '
        Me.txtSumAdvance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtSumAdvance.Height = 0.2!
        Me.txtSumAdvance.Left = 3.91!
        Me.txtSumAdvance.Name = "txtSumAdvance"
        Me.txtSumAdvance.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.txtSumAdvance.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtSumAdvance.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtSumAdvance.Text = "txtSumAdvance"
        Me.txtSumAdvance.Top = 0!
        Me.txtSumAdvance.Width = 0.795!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblChequeDate, Me.lblEmployeeName, Me.lblChequeNumber, Me.lblGrossPay, Me.lblEI, Me.lblCPP, Me.lblITX, Me.lblNetPay, Me.Line1, Me.lblAdvance})
        Me.PageHeader.Height = 0.4895833!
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
        Me.lblChequeDate.Top = 0.244!
        Me.lblChequeDate.Width = 0.72!
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.Height = 0.2!
        Me.lblEmployeeName.HyperLink = Nothing
        Me.lblEmployeeName.Left = 0.78!
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Style = "font-size: 9.25pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 1"
        Me.lblEmployeeName.Text = "Employee"
        Me.lblEmployeeName.Top = 0.244!
        Me.lblEmployeeName.Width = 1.45!
        '
        'lblChequeNumber
        '
        Me.lblChequeNumber.Height = 0.2!
        Me.lblChequeNumber.HyperLink = Nothing
        Me.lblChequeNumber.Left = 2.29!
        Me.lblChequeNumber.Name = "lblChequeNumber"
        Me.lblChequeNumber.Style = "font-size: 9.25pt; font-weight: bold; vertical-align: bottom; white-space: nowrap" & _
            "; ddo-char-set: 1"
        Me.lblChequeNumber.Text = "Reference"
        Me.lblChequeNumber.Top = 0.244!
        Me.lblChequeNumber.Width = 0.75!
        '
        'lblGrossPay
        '
        Me.lblGrossPay.Height = 0.2!
        Me.lblGrossPay.HyperLink = Nothing
        Me.lblGrossPay.Left = 3.1!
        Me.lblGrossPay.Name = "lblGrossPay"
        Me.lblGrossPay.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblGrossPay.Text = "Gross Pay"
        Me.lblGrossPay.Top = 0.244!
        Me.lblGrossPay.Width = 0.75!
        '
        'lblEI
        '
        Me.lblEI.Height = 0.2!
        Me.lblEI.HyperLink = Nothing
        Me.lblEI.Left = 6.29!
        Me.lblEI.Name = "lblEI"
        Me.lblEI.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblEI.Text = "EI"
        Me.lblEI.Top = 0.244!
        Me.lblEI.Width = 0.65!
        '
        'lblCPP
        '
        Me.lblCPP.Height = 0.2!
        Me.lblCPP.HyperLink = Nothing
        Me.lblCPP.Left = 5.58!
        Me.lblCPP.Name = "lblCPP"
        Me.lblCPP.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblCPP.Text = "CPP"
        Me.lblCPP.Top = 0.244!
        Me.lblCPP.Width = 0.65!
        '
        'lblITX
        '
        Me.lblITX.Height = 0.2!
        Me.lblITX.HyperLink = Nothing
        Me.lblITX.Left = 4.77!
        Me.lblITX.Name = "lblITX"
        Me.lblITX.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblITX.Text = "Income Tax"
        Me.lblITX.Top = 0.244!
        Me.lblITX.Width = 0.75!
        '
        'lblNetPay
        '
        Me.lblNetPay.Height = 0.2!
        Me.lblNetPay.HyperLink = Nothing
        Me.lblNetPay.Left = 7!
        Me.lblNetPay.Name = "lblNetPay"
        Me.lblNetPay.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; d" & _
            "do-char-set: 1"
        Me.lblNetPay.Text = "Net Pay"
        Me.lblNetPay.Top = 0.244!
        Me.lblNetPay.Width = 0.75!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.469!
        Me.Line1.Width = 7.75!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.75!
        Me.Line1.Y1 = 0.469!
        Me.Line1.Y2 = 0.469!
        '
        'lblAdvance
        '
        Me.lblAdvance.Height = 0.313!
        Me.lblAdvance.HyperLink = Nothing
        Me.lblAdvance.Left = 3.91!
        Me.lblAdvance.Name = "lblAdvance"
        Me.lblAdvance.Style = "font-size: 9.25pt; font-weight: bold; text-align: right; vertical-align: bottom; w" & _
            "hite-space: inherit; ddo-char-set: 1"
        Me.lblAdvance.Text = "Advance Repay"
        Me.lblAdvance.Top = 0.1315!
        Me.lblAdvance.Width = 0.8!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.379!
        Me.PageFooter.Name = "PageFooter"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.198!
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
        Me.ReportInfo1.Top = 0.191!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0!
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
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.001!
        Me.rtfFooter.Width = 2.224!
        '
        'rptRemittance
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.4981944!
        Me.PageSettings.Margins.Left = 0.34!
        Me.PageSettings.Margins.Right = 0.34!
        Me.PageSettings.Margins.Top = 0.4981944!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.8!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" & _
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-s" & _
            "ize: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" & _
            "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GrossPay1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAdvanceRepay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBusinessLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumEmployeesLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittedPaymentLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittedITXLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittedCPPLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossPayrollLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumEmployees, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittedEILabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalGrossPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalCPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGrossPaySum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEISum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCPPSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtITXSum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetPaySum, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSumAdvance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChequeDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChequeNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdvance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Read once in ReportStart, so a change made after the run has started does not alter the
    ''' layout.
    ''' </summary>
    Public Property ShowDetail As Boolean
        Get
            Return mblnShowDetail
        End Get
        Set(value As Boolean)
            mblnShowDetail = value
        End Set
    End Property
    ''' <summary>
    ''' The value becomes the first line of the header subreport.
    ''' </summary>
    Public WriteOnly Property ReportLabel As String
        Set(strValue As String)
            mstrReportYear = strValue
        End Set
    End Property
    Public WriteOnly Property ReturnNumber As Integer
        Set(intValue As Integer)
            ' Stores the return number as a message-table prefix, a space and the number. For
            ' example, 5 becomes the prefix followed by " 5". The field stays Nothing until this
            ' property is set.
            mstrReturnNumber = utlMsg.GetString(-1092276246, "", "", "") & " " & CStr(intValue)
        End Set
    End Property

    ''' <summary>
    ''' Fills the employee count when the header prints. The header prints before the rows of
    ''' later pages are fetched, so every cheque's employee ID is added from the data source first.
    ''' </summary>
    Private Sub ReportHeader_Format2(sender As Object, e As EventArgs) Handles ReportHeader.BeforePrint
        ' Replaces the designer placeholder with the business address text each time the header
        ' prints.
        lblBusinessLabel.Text = mgrGXBusinessInformation.Settings().AddressLabelRemit()
        ' The cast needs the data source to be an IEnumerable(Of clsGXPayCheques); any other type
        ' throws InvalidCastException, and a Nothing source makes Select throw
        ' ArgumentNullException. IDs already added by FetchData are left unchanged, so cheques for
        ' A, A and B still give 2.
        msetEmployees.UnionWith(DirectCast(DataSource, IEnumerable(Of clsGXPayCheques)).Select(Function(c) c.EmployeeID))
        lblNumEmployees.Text = CStr(msetEmployees.Count)
    End Sub
    ''' <summary>
    ''' The field is looked up by the text of the EmployeeID enum member, so the rows must expose a
    ''' field with that exact name.
    ''' </summary>
    Private Sub RemittanceReport_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Adds each cheque's employee ID to a set, so an employee with several cheques is counted
        ' once. For example, three cheques for two employees give a count of 2.
        msetEmployees.Add(CStr(Fields(clsGXPayCheques.menmFields.EmployeeID.ToString()).Value))
    End Sub
    Private Sub RemittanceReport_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Binds the data fields in ReportStart, before any rows are fetched.
        SetDataFields()

        ' In summary mode only the report header, with its totals and employee count, and the page
        ' footer stay visible.
        If Not mblnShowDetail Then
            PageHeader.Visible = False
            Detail.Visible = False
            ReportFooter.Visible = False

            ' The footer sum boxes are hidden one by one as well as through their section.
            txtGrossPaySum.Visible = False
            txtSumAdvance.Visible = False
            txtEISum.Visible = False
            txtCPPSum.Visible = False
            txtITXSum.Visible = False
            txtNetPaySum.Visible = False
        End If

        ' Runs after binding and changes caption text only. The English captions set in
        ' InitializeComponent stay as they are when the language is English.
        FillFrenchCaptions()
    End Sub
    ''' <summary>
    ''' Any language other than English gets the French captions. Only the static labels change; the
    ''' bound text boxes and the business label keep their values.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        If Not prxLanguage.IsEnglish() Then
            lblITX.Text = "ISR"
            lblRemittedPaymentLabel.Text = "Paiement"
            lblRemittedITXLabel.Text = "ISR"
            lblRemittedCPPLabel.Text = "RPC"
            lblRemittedEILabel.Text = "AE"
            lblGrossPayrollLabel.Text = "Paye brute"
            lblNumEmployeesLabel.Text = "Nbre employés"
            lblNetPay.Text = "Salaire net"
            lblCPP.Text = "RPC"
            lblEI.Text = "AE"
            lblGrossPay.Text = "Salaire brut"
            lblChequeNumber.Text = "Référence"
            lblEmployeeName.Text = "Nom de l'employé"
            lblChequeDate.Text = "Date"
            lblAdvance.Text = "Rem avance"
        End If
    End Sub
    ''' <summary>
    ''' Each detail box passes True, True to SetFieldCurrency, and each total box passes True,
    ''' False.
    ''' </summary>
    Private Sub SetDataFields()

        ' ChequeDate, ChequeNumber and NetAmount come from the clsGXPayCheques field enum, and the
        ' other columns from the clsGXPayChequeWithRemittance column enum, so each row must supply
        ' both sets of names.
        utlReport.SetFieldDate(TextBox1, clsGXPayCheques.menmFields.ChequeDate)
        utlReport.SetField(TextBox2, clsGXPayChequeWithRemittance.menmCols.EmployeeName, "")
        utlReport.SetField(TextBox3, clsGXPayCheques.menmFields.ChequeNumber, "")
        utlReport.SetFieldCurrency(txtEI, clsGXPayChequeWithRemittance.menmCols.SumEI, True, True)
        utlReport.SetFieldCurrency(txtCPP, clsGXPayChequeWithRemittance.menmCols.SumCPP, True, True)
        utlReport.SetFieldCurrency(txtITX, clsGXPayChequeWithRemittance.menmCols.SumITX, True, True)
        utlReport.SetFieldCurrency(txtNetPay, clsGXPayCheques.menmFields.NetAmount, True, True)
        utlReport.SetFieldCurrency(GrossPay1, clsGXPayChequeWithRemittance.menmCols.GrossPay, True, True)
        utlReport.SetFieldCurrency(txtAdvanceRepay, clsGXPayChequeWithRemittance.menmCols.AdvanceRepay, True, True)

        ' The footer sums bind the same columns as the detail boxes above, so each footer box is
        ' the grand total of its column over every row.
        utlReport.SetFieldCurrency(txtGrossPaySum, clsGXPayChequeWithRemittance.menmCols.GrossPay, True, False)
        utlReport.SetFieldCurrency(txtEISum, clsGXPayChequeWithRemittance.menmCols.SumEI, True, False)
        utlReport.SetFieldCurrency(txtCPPSum, clsGXPayChequeWithRemittance.menmCols.SumCPP, True, False)
        utlReport.SetFieldCurrency(txtITXSum, clsGXPayChequeWithRemittance.menmCols.SumITX, True, False)
        utlReport.SetFieldCurrency(txtNetPaySum, clsGXPayCheques.menmFields.NetAmount, True, False)
        utlReport.SetFieldCurrency(txtSumAdvance, clsGXPayChequeWithRemittance.menmCols.AdvanceRepay, True, False)

        ' Gross pay and income tax bind the same columns as the detail rows. EI, CPP and payment
        ' bind TotalEI, TotalCPP and Payment instead, so these header boxes can show different
        ' figures from the footer sums of the detail columns.
        utlReport.SetFieldCurrency(txtTotalGrossPay, clsGXPayChequeWithRemittance.menmCols.GrossPay, True, False)
        utlReport.SetFieldCurrency(txtTotalEI, clsGXPayChequeWithRemittance.menmCols.TotalEI, True, False)
        utlReport.SetFieldCurrency(txtTotalCPP, clsGXPayChequeWithRemittance.menmCols.TotalCPP, True, False)
        utlReport.SetFieldCurrency(txtTotalITX, clsGXPayChequeWithRemittance.menmCols.SumITX, True, False)
        utlReport.SetFieldCurrency(txtTotalPayment, clsGXPayChequeWithRemittance.menmCols.Payment, True, False)
    End Sub

#Region "IAEActiveReport"
    ''' <summary>
    ''' MemberwiseClone is shallow. The clone shares the controls, sections and employee set with
    ''' this instance.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' Value fields such as mblnShowDetail are copied, so a later ShowDetail change on one
        ' object does not reach the other.
        Return CType(MemberwiseClone(), rptRemittance)
    End Function

    Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            ' Holds the rendered pages once agxRun has processed the report.
            Return Document
        End Get
    End Property
    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Starts processing, which raises the ReportStart, FetchData and section events handled in
        ' this class.
        Run()
    End Sub

    Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            Return State
        End Get
    End Property

    ''' <summary>
    ''' Whatever is assigned here must be a sequence of clsGXPayCheques, because the header
    ''' BeforePrint handler casts it to that type.
    ''' </summary>
    Public Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return DataSource
        End Get
        Set(value As Object)
            DataSource = value
        End Set
    End Property
#End Region

    ''' <summary>
    ''' Builds a fresh header subreport each time the header is formatted. Its data source is three
    ''' lines in this order: report label, return number, and the payroll account line.
    ''' </summary>
    Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format
        ' A new subreport is built on each format pass, so any earlier one held by subHeader is
        ' replaced, not reused.
        Dim sub1 As New rptCommonHeaderSubReport

        ' The subreport's name comes from the message table rather than from a fixed string.
        sub1.ReportName = utlMsg.GetString(-1141130812, "", "", "")
        ' Matches this report's print width so the subreport spans the full header.
        sub1.PrintWidth = PrintWidth

        ' The lines are given by position. If ReturnNumber was never set, the second line is
        ' Nothing. The third line joins a message-table caption, ": " and the payroll account
        ' number.
        sub1.agxDataSource = New clsLinqStringList() {
                                   New clsLinqStringList(mstrReportYear),
                                   New clsLinqStringList(mstrReturnNumber),
                                   New clsLinqStringList(utlMsg.GetString(2143285748, "", "", "") _
                                                         & ": " & mgrGXPayrollSettings.Settings().AccountNumber)
                                   }
        ' Assigned during Format, so the subreport is in place before the header section is
        ' printed.
        subHeader.Report = sub1
    End Sub

    ''' <summary>
    ''' A second ReportStart handler that only sets up the page footer. It does not depend on
    ''' ShowDetail, so the footer shows in both layouts.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Passes PrintWidth, 7.8 inches, so the page number, date and footer text are laid out
        ' across the same width as the body.
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, PrintWidth)
    End Sub
End Class
