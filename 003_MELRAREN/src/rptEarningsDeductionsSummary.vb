Imports Microsoft.VisualBasic.CompilerServices
Imports MELRAREN.clsLinqEarningsAndDeductions
Imports MELRAREN.Reports.modActiveReportsExtensions
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
''' <summary>
''' Section report of earnings and deductions grouped by employee number, with one detail line per
''' cheque and a subtotal footer per employee. Each column's header label, detail box and footer
''' total share the same Left and Width, so moving a column means moving all three.
''' </summary>
Friend Class rptEarningsDeductionsSummary
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' Prints a summary of pay cheques with one row per cheque, grouped by employee number, and a
    ''' subtotal footer for each employee. When the report starts, FillFrenchCaptions sets the
    ''' captions, SetDataFields binds every box to a column and creates the hidden name fields, and
    ''' FooterSetup_ReportStart wires up the page footer. As each employee group begins,
    ''' GroupHeader1_Format builds the printed name and turns the raw status code into a message.
    ''' ReportHeader_Format gives the header subreport a one-item list holding the as-at title.
    ''' Callers set AsAtDate and agxDataSource, call agxRun, and then read agxDocument.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblChqDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblChqNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayPeriod As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblHours As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGrossPay As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblBenefits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblNonCashBenefits As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDeductions As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEI As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCPP As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblITX As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblStatus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblEmployeeName As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Group header box for the employee number, which is bound to the same column that
    ''' SetGroupHeader uses to split the groups.
    ''' </summary>
    Private TextBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblPPIP As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' TextBox1 through TextBox11, txtEI and txtPPIP make up the detail row; SetDataFields binds
    ''' each one to its column.
    ''' </summary>
    Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtEI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPPIP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblTotals As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' TextBox12 through TextBox20 are the footer subtotals, each placed under the detail column
    ''' whose field it shares.
    ''' </summary>
    Private TextBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private TextBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Line2 through Line10 draw a short rule above each footer total, with X1 and X2 matching that
    ''' column's Left and Left plus Width.
    ''' </summary>
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line7 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line8 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line9 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private TextBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line10 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' InitializeComponent never creates this or mtxtFirstName; both exist only once the report has
    ''' started.
    ''' </summary>
    Private mtxtLastName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The designer leaves Report as Nothing; ReportHeader_Format gives it a fresh header subreport
    ''' each time.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private mtxtFirstName As GrapeCity.ActiveReports.SectionReportModel.TextBox

#Region "Private Variables"
    ''' <summary>
    ''' Title text for the common header; it stays Nothing unless AsAtDate is set.
    ''' </summary>
    Private mstrTitleAsAt As String
#End Region

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptEarningsDeductionsSummary))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPPIP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblPayPeriod = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChqDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblChqNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGrossPay = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblBenefits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblNonCashBenefits = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeductions = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEI = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCPP = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblITX = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblStatus = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblPPIP = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line7 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line8 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line9 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.TextBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPPIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayPeriod, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChqDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblChqNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGrossPay, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNonCashBenefits, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblITX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPPIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5, Me.TextBox6, Me.TextBox7, Me.TextBox8, Me.TextBox10, Me.TextBox11, Me.txtEI, Me.txtPPIP})
        Me.Detail.Height = 0.1868056!
        Me.Detail.Name = "Detail"
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.16!
        Me.TextBox1.Left = 0!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "font-size: 8pt"
        Me.TextBox1.Text = "ChequeDate"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.625!
        '
        'TextBox2
        '
        Me.TextBox2.Height = 0.16!
        Me.TextBox2.Left = 0.625!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.TextBox2.Text = "ChequeNumber"
        Me.TextBox2.Top = 0!
        Me.TextBox2.Width = 0.562!
        '
        'TextBox3
        '
        Me.TextBox3.Height = 0.16!
        Me.TextBox3.Left = 1.2!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.TextBox3.Text = "PayPeriod"
        Me.TextBox3.Top = 0!
        Me.TextBox3.Width = 0.6750001!
        '
        'TextBox4
        '
        Me.TextBox4.Height = 0.16!
        Me.TextBox4.Left = 1.875!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.OutputFormat = resources.GetString("TextBox4.OutputFormat")
        Me.TextBox4.Style = "font-size: 8pt; text-align: right"
        Me.TextBox4.Text = "Hours"
        Me.TextBox4.Top = 0!
        Me.TextBox4.Width = 0.486!
        '
        'TextBox5
        '
        Me.TextBox5.Height = 0.16!
        Me.TextBox5.Left = 2.375!
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.OutputFormat = resources.GetString("TextBox5.OutputFormat")
        Me.TextBox5.Style = "font-size: 8pt; text-align: right"
        Me.TextBox5.Text = "Pay"
        Me.TextBox5.Top = 0!
        Me.TextBox5.Width = 0.6569998!
        '
        'TextBox6
        '
        Me.TextBox6.Height = 0.16!
        Me.TextBox6.Left = 3.062!
        Me.TextBox6.Name = "TextBox6"
        Me.TextBox6.OutputFormat = resources.GetString("TextBox6.OutputFormat")
        Me.TextBox6.Style = "font-size: 8pt; text-align: right"
        Me.TextBox6.Text = "Benefits"
        Me.TextBox6.Top = 0!
        Me.TextBox6.Width = 0.7!
        '
        'TextBox7
        '
        Me.TextBox7.Height = 0.16!
        Me.TextBox7.Left = 4.5495!
        Me.TextBox7.Name = "TextBox7"
        Me.TextBox7.OutputFormat = resources.GetString("TextBox7.OutputFormat")
        Me.TextBox7.Style = "font-size: 8pt; text-align: right"
        Me.TextBox7.Text = "Deductions"
        Me.TextBox7.Top = 0!
        Me.TextBox7.Width = 0.7!
        '
        'TextBox8
        '
        Me.TextBox8.Height = 0.16!
        Me.TextBox8.Left = 3.812!
        Me.TextBox8.Name = "TextBox8"
        Me.TextBox8.OutputFormat = resources.GetString("TextBox8.OutputFormat")
        Me.TextBox8.Style = "font-size: 8pt; text-align: right"
        Me.TextBox8.Text = "NoncashBenefits"
        Me.TextBox8.Top = 0!
        Me.TextBox8.Width = 0.7!
        '
        'TextBox10
        '
        Me.TextBox10.Height = 0.16!
        Me.TextBox10.Left = 6.219814!
        Me.TextBox10.Name = "TextBox10"
        Me.TextBox10.OutputFormat = resources.GetString("TextBox10.OutputFormat")
        Me.TextBox10.Style = "font-size: 8pt; text-align: right"
        Me.TextBox10.Text = "CPP"
        Me.TextBox10.Top = 0!
        Me.TextBox10.Width = 0.5393701!
        '
        'TextBox11
        '
        Me.TextBox11.Height = 0.16!
        Me.TextBox11.Left = 6.81!
        Me.TextBox11.Name = "TextBox11"
        Me.TextBox11.OutputFormat = resources.GetString("TextBox11.OutputFormat")
        Me.TextBox11.Style = "font-size: 8pt; text-align: right"
        Me.TextBox11.Text = "ITX"
        Me.TextBox11.Top = 0!
        Me.TextBox11.Width = 0.6999998!
        '
        'txtEI
        '
        Me.txtEI.Height = 0.1614173!
        Me.txtEI.Left = 5.3!
        Me.txtEI.Name = "txtEI"
        Me.txtEI.OutputFormat = resources.GetString("txtEI.OutputFormat")
        Me.txtEI.Style = "font-size: 8pt; text-align: right"
        Me.txtEI.Text = "EI"
        Me.txtEI.Top = 0!
        Me.txtEI.Width = 0.3937007!
        '
        'txtPPIP
        '
        Me.txtPPIP.Height = 0.1614173!
        Me.txtPPIP.Left = 5.76328!
        Me.txtPPIP.Name = "txtPPIP"
        Me.txtPPIP.OutputFormat = resources.GetString("txtPPIP.OutputFormat")
        Me.txtPPIP.Style = "font-size: 8pt; text-align: right"
        Me.txtPPIP.Text = "PPIP"
        Me.txtPPIP.Top = 0!
        Me.txtPPIP.Width = 0.3937007!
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
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPayPeriod, Me.lblChqDate, Me.lblChqNo, Me.lblHours, Me.lblGrossPay, Me.Line1, Me.lblBenefits, Me.lblNonCashBenefits, Me.lblDeductions, Me.lblEI, Me.lblCPP, Me.lblITX, Me.lblStatus, Me.lblEmployeeName, Me.TextBox21, Me.lblPPIP})
        Me.GroupHeader1.Height = 0.6034722!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblPayPeriod
        '
        Me.lblPayPeriod.Height = 0.2830001!
        Me.lblPayPeriod.HyperLink = Nothing
        Me.lblPayPeriod.Left = 1.2!
        Me.lblPayPeriod.Name = "lblPayPeriod"
        Me.lblPayPeriod.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblPayPeriod.Text = "Pay Period"
        Me.lblPayPeriod.Top = 0.25!
        Me.lblPayPeriod.Width = 0.6750001!
        '
        'lblChqDate
        '
        Me.lblChqDate.Height = 0.2830001!
        Me.lblChqDate.HyperLink = Nothing
        Me.lblChqDate.Left = 0!
        Me.lblChqDate.Name = "lblChqDate"
        Me.lblChqDate.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblChqDate.Text = "Date"
        Me.lblChqDate.Top = 0.25!
        Me.lblChqDate.Width = 0.625!
        '
        'lblChqNo
        '
        Me.lblChqNo.Height = 0.2830001!
        Me.lblChqNo.HyperLink = Nothing
        Me.lblChqNo.Left = 0.625!
        Me.lblChqNo.Name = "lblChqNo"
        Me.lblChqNo.Style = "font-size: 7.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblChqNo.Text = "Reference"
        Me.lblChqNo.Top = 0.25!
        Me.lblChqNo.Width = 0.562!
        '
        'lblHours
        '
        Me.lblHours.Height = 0.2830001!
        Me.lblHours.HyperLink = Nothing
        Me.lblHours.Left = 1.875!
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblHours.Text = "Hours"
        Me.lblHours.Top = 0.25!
        Me.lblHours.Width = 0.486!
        '
        'lblGrossPay
        '
        Me.lblGrossPay.Height = 0.2830001!
        Me.lblGrossPay.HyperLink = Nothing
        Me.lblGrossPay.Left = 2.375!
        Me.lblGrossPay.Name = "lblGrossPay"
        Me.lblGrossPay.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblGrossPay.Text = "Gross Earnings"
        Me.lblGrossPay.Top = 0.25!
        Me.lblGrossPay.Width = 0.6569998!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.573!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 0.573!
        Me.Line1.Y2 = 0.573!
        '
        'lblBenefits
        '
        Me.lblBenefits.Height = 0.2830001!
        Me.lblBenefits.HyperLink = Nothing
        Me.lblBenefits.Left = 3.062!
        Me.lblBenefits.Name = "lblBenefits"
        Me.lblBenefits.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblBenefits.Text = "Benefits"
        Me.lblBenefits.Top = 0.25!
        Me.lblBenefits.Width = 0.7!
        '
        'lblNonCashBenefits
        '
        Me.lblNonCashBenefits.Height = 0.2830001!
        Me.lblNonCashBenefits.HyperLink = Nothing
        Me.lblNonCashBenefits.Left = 3.812!
        Me.lblNonCashBenefits.Name = "lblNonCashBenefits"
        Me.lblNonCashBenefits.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblNonCashBenefits.Text = "NC Benefits"
        Me.lblNonCashBenefits.Top = 0.25!
        Me.lblNonCashBenefits.Width = 0.7!
        '
        'lblDeductions
        '
        Me.lblDeductions.Height = 0.2830001!
        Me.lblDeductions.HyperLink = Nothing
        Me.lblDeductions.Left = 4.5495!
        Me.lblDeductions.Name = "lblDeductions"
        Me.lblDeductions.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblDeductions.Text = "Deductions"
        Me.lblDeductions.Top = 0.25!
        Me.lblDeductions.Width = 0.7!
        '
        'lblEI
        '
        Me.lblEI.Height = 0.2830001!
        Me.lblEI.HyperLink = Nothing
        Me.lblEI.Left = 5.3!
        Me.lblEI.Name = "lblEI"
        Me.lblEI.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblEI.Text = "EI"
        Me.lblEI.Top = 0.25!
        Me.lblEI.Width = 0.3937007!
        '
        'lblCPP
        '
        Me.lblCPP.Height = 0.2830001!
        Me.lblCPP.HyperLink = Nothing
        Me.lblCPP.Left = 6.219342!
        Me.lblCPP.Name = "lblCPP"
        Me.lblCPP.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblCPP.Text = "CPP"
        Me.lblCPP.Top = 0.25!
        Me.lblCPP.Width = 0.5393701!
        '
        'lblITX
        '
        Me.lblITX.Height = 0.2830001!
        Me.lblITX.HyperLink = Nothing
        Me.lblITX.Left = 6.81!
        Me.lblITX.Name = "lblITX"
        Me.lblITX.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblITX.Text = "ITX"
        Me.lblITX.Top = 0.25!
        Me.lblITX.Width = 0.6999998!
        '
        'lblStatus
        '
        Me.lblStatus.Height = 0.2!
        Me.lblStatus.HyperLink = Nothing
        Me.lblStatus.Left = 2.271!
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblStatus.Text = "lblStatus"
        Me.lblStatus.Top = 0.023!
        Me.lblStatus.Width = 2.219!
        '
        'lblEmployeeName
        '
        Me.lblEmployeeName.Height = 0.2!
        Me.lblEmployeeName.HyperLink = Nothing
        Me.lblEmployeeName.Left = 0.625!
        Me.lblEmployeeName.Name = "lblEmployeeName"
        Me.lblEmployeeName.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblEmployeeName.Text = "lblEmployeeName"
        Me.lblEmployeeName.Top = 0.023!
        Me.lblEmployeeName.Width = 1.6475!
        '
        'TextBox21
        '
        Me.TextBox21.Height = 0.2!
        Me.TextBox21.Left = 0!
        Me.TextBox21.Name = "TextBox21"
        Me.TextBox21.Style = "font-size: 8.25pt; font-weight: bold"
        Me.TextBox21.Text = "EmployeeNumber"
        Me.TextBox21.Top = 0.023!
        Me.TextBox21.Width = 0.625!
        '
        'lblPPIP
        '
        Me.lblPPIP.Height = 0.2830001!
        Me.lblPPIP.HyperLink = Nothing
        Me.lblPPIP.Left = 5.76328!
        Me.lblPPIP.Name = "lblPPIP"
        Me.lblPPIP.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblPPIP.Text = "PPIP"
        Me.lblPPIP.Top = 0.25!
        Me.lblPPIP.Width = 0.3937007!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotals, Me.TextBox12, Me.TextBox13, Me.TextBox14, Me.TextBox15, Me.TextBox16, Me.TextBox17, Me.TextBox18, Me.TextBox19, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6, Me.Line7, Me.Line8, Me.Line9, Me.TextBox20, Me.Line10})
        Me.GroupFooter1.Height = 0.3534722!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblTotals
        '
        Me.lblTotals.Height = 0.2!
        Me.lblTotals.HyperLink = Nothing
        Me.lblTotals.Left = 0!
        Me.lblTotals.Name = "lblTotals"
        Me.lblTotals.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblTotals.Text = "Totals"
        Me.lblTotals.Top = 0.062!
        Me.lblTotals.Width = 1.0!
        '
        'TextBox12
        '
        Me.TextBox12.Height = 0.2!
        Me.TextBox12.Left = 1.875!
        Me.TextBox12.Name = "TextBox12"
        Me.TextBox12.OutputFormat = resources.GetString("TextBox12.OutputFormat")
        Me.TextBox12.Style = "font-size: 8pt; font-weight: bold; text-align: right; ddo-char-set: 1"
        Me.TextBox12.SummaryGroup = "GroupHeader1"
        Me.TextBox12.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox12.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox12.Text = "TextBox12"
        Me.TextBox12.Top = 0.062!
        Me.TextBox12.Width = 0.486!
        '
        'TextBox13
        '
        Me.TextBox13.Height = 0.2!
        Me.TextBox13.Left = 2.375!
        Me.TextBox13.Name = "TextBox13"
        Me.TextBox13.OutputFormat = resources.GetString("TextBox13.OutputFormat")
        Me.TextBox13.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox13.SummaryGroup = "GroupHeader1"
        Me.TextBox13.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox13.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox13.Text = "TextBox13"
        Me.TextBox13.Top = 0.062!
        Me.TextBox13.Width = 0.6569998!
        '
        'TextBox14
        '
        Me.TextBox14.Height = 0.2!
        Me.TextBox14.Left = 3.062!
        Me.TextBox14.Name = "TextBox14"
        Me.TextBox14.OutputFormat = resources.GetString("TextBox14.OutputFormat")
        Me.TextBox14.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox14.SummaryGroup = "GroupHeader1"
        Me.TextBox14.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox14.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox14.Text = "TextBox14"
        Me.TextBox14.Top = 0.062!
        Me.TextBox14.Width = 0.7!
        '
        'TextBox15
        '
        Me.TextBox15.Height = 0.2!
        Me.TextBox15.Left = 3.812!
        Me.TextBox15.Name = "TextBox15"
        Me.TextBox15.OutputFormat = resources.GetString("TextBox15.OutputFormat")
        Me.TextBox15.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox15.SummaryGroup = "GroupHeader1"
        Me.TextBox15.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox15.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox15.Text = "TextBox15"
        Me.TextBox15.Top = 0.062!
        Me.TextBox15.Width = 0.7!
        '
        'TextBox16
        '
        Me.TextBox16.Height = 0.2!
        Me.TextBox16.Left = 4.55!
        Me.TextBox16.Name = "TextBox16"
        Me.TextBox16.OutputFormat = resources.GetString("TextBox16.OutputFormat")
        Me.TextBox16.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox16.SummaryGroup = "GroupHeader1"
        Me.TextBox16.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox16.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox16.Text = "TextBox16"
        Me.TextBox16.Top = 0.062!
        Me.TextBox16.Width = 0.7!
        '
        'TextBox17
        '
        Me.TextBox17.Height = 0.2!
        Me.TextBox17.Left = 5.3!
        Me.TextBox17.Name = "TextBox17"
        Me.TextBox17.OutputFormat = resources.GetString("TextBox17.OutputFormat")
        Me.TextBox17.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox17.SummaryGroup = "GroupHeader1"
        Me.TextBox17.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox17.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox17.Text = "TextBox17"
        Me.TextBox17.Top = 0.062!
        Me.TextBox17.Width = 0.3937007!
        '
        'TextBox18
        '
        Me.TextBox18.Height = 0.2!
        Me.TextBox18.Left = 6.22!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.OutputFormat = resources.GetString("TextBox18.OutputFormat")
        Me.TextBox18.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox18.SummaryGroup = "GroupHeader1"
        Me.TextBox18.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox18.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox18.Text = "TextBox18"
        Me.TextBox18.Top = 0.062!
        Me.TextBox18.Width = 0.5393701!
        '
        'TextBox19
        '
        Me.TextBox19.Height = 0.2!
        Me.TextBox19.Left = 6.81!
        Me.TextBox19.Name = "TextBox19"
        Me.TextBox19.OutputFormat = resources.GetString("TextBox19.OutputFormat")
        Me.TextBox19.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox19.SummaryGroup = "GroupHeader1"
        Me.TextBox19.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox19.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox19.Text = "TextBox19"
        Me.TextBox19.Top = 0.062!
        Me.TextBox19.Width = 0.6999998!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 1.875!
        Me.Line2.LineWeight = 1!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.031!
        Me.Line2.Width = 0.4860001!
        Me.Line2.X1 = 1.875!
        Me.Line2.X2 = 2.361!
        Me.Line2.Y1 = 0.031!
        Me.Line2.Y2 = 0.031!
        '
        'Line3
        '
        Me.Line3.Height = 0!
        Me.Line3.Left = 2.375!
        Me.Line3.LineWeight = 1!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.031!
        Me.Line3.Width = 0.6570001!
        Me.Line3.X1 = 2.375!
        Me.Line3.X2 = 3.032!
        Me.Line3.Y1 = 0.031!
        Me.Line3.Y2 = 0.031!
        '
        'Line4
        '
        Me.Line4.Height = 0!
        Me.Line4.Left = 3.062!
        Me.Line4.LineWeight = 1!
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.031!
        Me.Line4.Width = 0.7!
        Me.Line4.X1 = 3.062!
        Me.Line4.X2 = 3.762!
        Me.Line4.Y1 = 0.031!
        Me.Line4.Y2 = 0.031!
        '
        'Line5
        '
        Me.Line5.Height = 0!
        Me.Line5.Left = 3.812!
        Me.Line5.LineWeight = 1!
        Me.Line5.Name = "Line5"
        Me.Line5.Top = 0.031!
        Me.Line5.Width = 0.7!
        Me.Line5.X1 = 3.812!
        Me.Line5.X2 = 4.512!
        Me.Line5.Y1 = 0.031!
        Me.Line5.Y2 = 0.031!
        '
        'Line6
        '
        Me.Line6.Height = 0!
        Me.Line6.Left = 4.55!
        Me.Line6.LineWeight = 1!
        Me.Line6.Name = "Line6"
        Me.Line6.Top = 0.031!
        Me.Line6.Width = 0.6999998!
        Me.Line6.X1 = 4.55!
        Me.Line6.X2 = 5.25!
        Me.Line6.Y1 = 0.031!
        Me.Line6.Y2 = 0.031!
        '
        'Line7
        '
        Me.Line7.Height = 0!
        Me.Line7.Left = 5.3!
        Me.Line7.LineWeight = 1!
        Me.Line7.Name = "Line7"
        Me.Line7.Top = 0.031!
        Me.Line7.Width = 0.3937006!
        Me.Line7.X1 = 5.3!
        Me.Line7.X2 = 5.693701!
        Me.Line7.Y1 = 0.031!
        Me.Line7.Y2 = 0.031!
        '
        'Line8
        '
        Me.Line8.Height = 0!
        Me.Line8.Left = 6.219!
        Me.Line8.LineWeight = 1!
        Me.Line8.Name = "Line8"
        Me.Line8.Top = 0.031!
        Me.Line8.Width = 0.5393701!
        Me.Line8.X1 = 6.219!
        Me.Line8.X2 = 6.75837!
        Me.Line8.Y1 = 0.031!
        Me.Line8.Y2 = 0.031!
        '
        'Line9
        '
        Me.Line9.Height = 0!
        Me.Line9.Left = 6.81!
        Me.Line9.LineWeight = 1!
        Me.Line9.Name = "Line9"
        Me.Line9.Top = 0.031!
        Me.Line9.Width = 0.7000003!
        Me.Line9.X1 = 6.81!
        Me.Line9.X2 = 7.51!
        Me.Line9.Y1 = 0.031!
        Me.Line9.Y2 = 0.031!
        '
        'TextBox20
        '
        Me.TextBox20.Height = 0.2!
        Me.TextBox20.Left = 5.763!
        Me.TextBox20.Name = "TextBox20"
        Me.TextBox20.OutputFormat = resources.GetString("TextBox20.OutputFormat")
        Me.TextBox20.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.TextBox20.SummaryGroup = "GroupHeader1"
        Me.TextBox20.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox20.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.TextBox20.Text = "TextBox20"
        Me.TextBox20.Top = 0.062!
        Me.TextBox20.Width = 0.3937007!
        '
        'Line10
        '
        Me.Line10.Height = 0!
        Me.Line10.Left = 5.763!
        Me.Line10.LineWeight = 1!
        Me.Line10.Name = "Line10"
        Me.Line10.Top = 0.031!
        Me.Line10.Width = 0.3937011!
        Me.Line10.X1 = 5.763!
        Me.Line10.X2 = 6.156701!
        Me.Line10.Y1 = 0.031!
        Me.Line10.Y2 = 0.031!
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.01549983!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.501!
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.254!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0.0150001!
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
        Me.rtfFooter.Left = 0.0150001!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'rptEarningsDeductionsSummary
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.4722222!
        Me.PageSettings.Margins.Left = 0.4722222!
        Me.PageSettings.Margins.Right = 0.4722222!
        Me.PageSettings.Margins.Top = 0.4881944!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.532!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weigh" &
                        "t: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bo" &
                        "ld; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weigh" &
                        "t: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPPIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayPeriod, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChqDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblChqNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGrossPay, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNonCashBenefits, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDeductions, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblITX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblStatus, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPPIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' Must be set before the report runs, because the report header reads it while formatting.
    ''' </summary>
    Public WriteOnly Property AsAtDate As String
        Set
            ' The text is stored as given, with no parsing or checking here, and is later wrapped
            ' in the header's data list.
            mstrTitleAsAt = Value
        End Set
    End Property

    ''' <summary>
    ''' The constructor only builds the layout; fields are bound when the report starts, so a data
    ''' source can be assigned to a new instance first.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        ' This call is required by the ActiveReports Designer.
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Runs once when Run begins, before any section formats, so the bindings exist before the
    ''' first group header reads them.
    ''' </summary>
    Private Sub EarningsDeductionsSummaryReport_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart

        ' Fill in French captions when applicable. This must happen first.
        FillFrenchCaptions()

        ' Set data fields and hidden fields
        SetDataFields()

    End Sub

    ''' <summary>
    ''' Runs once per employee group, when the name and status fields hold that group's values.
    ''' </summary>
    Private Sub GroupHeader1_Format(sender As Object, e As System.EventArgs) Handles GroupHeader1.Format
        ' For example, last name "Doe" and first name "Jane" print as "Doe, Jane", while "Doe"
        ' with an empty first name prints as just "Doe".
        Dim lastName = mtxtLastName.AsString
        Dim firstName = mtxtFirstName.AsString

        ' An empty or missing first name prints the last name alone, with no trailing comma.
        If Not firstName Is Nothing AndAlso firstName.Length > 0 Then
            Me.lblEmployeeName.Value = lastName + ", " + firstName
        Else
            Me.lblEmployeeName.Value = lastName
        End If

        ' lblStatus arrives holding the raw status code. "A", "L" and every other code, including
        ' an empty one, are each replaced by a message text before printing.
        Select Case CStr(lblStatus.Value)
            Case "A"
                lblStatus.Text = utlMsg.GetString(1331537199, "", "", "")
            Case "L"
                lblStatus.Text = utlMsg.GetString(-1694014562, "", "", "")
            Case Else
                lblStatus.Text = utlMsg.GetString(572646334, "", "", "")
        End Select

    End Sub

#Region "Helpers"
    ''' <summary>
    ''' Only the captions of header labels and lblTotals are changed; detail and footer values come
    ''' from the data and are left alone.
    ''' </summary>
    Private Sub FillFrenchCaptions()
        ' English keeps the designer captions; only non-English runs overwrite them.
        If Not prxLanguage.IsEnglish Then
            lblDeductions.Text = "Retenues"
            lblTotals.Text = "Totaux"
            lblITX.Text = "ISR"
            lblEI.Text = "AE"
            lblBenefits.Text = "Avantages sociaux"
            lblGrossPay.Text = "Salaire brut"
            lblHours.Text = "Heures"
            lblPayPeriod.Text = "PP"
            lblChqNo.Text = "Référence"
            lblChqDate.Text = "Date"
            lblNonCashBenefits.Text = "Avantages sociaux HT"
            lblPPIP.Text = "RPAP"
        End If
        ' The CPP caption is set for every language and depends on the province setting, with
        ' Quebec taking the "D" text. IIf evaluates both StText calls before choosing one.
        lblCPP.Text = CType( _
            IIf(mgrGXBusinessInformation.Settings.Province = "QC", _
                mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource, "D"), _
                mgrGXStatic.StText(mgrGXStatic.genmSStatic.CRASource, "C")), _
            String)
    End Sub

    ''' <summary>
    ''' Each SetField call ties a control to a menmCols column, and every call passes an empty
    ''' string as its third argument.
    ''' </summary>
    Private Sub SetDataFields()
        ' The hidden name fields are created here, at report start. Until then these references
        ' are Nothing, so GroupHeader1_Format depends on SetDataFields having run first.
        mtxtLastName = utlReport.CreateHiddenField(Me.GroupHeader1, menmCols.LastName, "")
        mtxtFirstName = utlReport.CreateHiddenField(Me.GroupHeader1, menmCols.FirstName, "")

        ' Binding order does not follow column order on the page; for example, TextBox7
        ' (Deductions, Left 4.5495) sits to the right of TextBox8 (NonCashBenefits, Left 3.812).
        utlReport.SetField(Me.TextBox1, menmCols.ChequeDate, "")
        utlReport.SetField(Me.TextBox2, menmCols.ChequeNumber, "")
        utlReport.SetField(Me.TextBox3, menmCols.PayPeriodEndDate, "")
        utlReport.SetField(Me.TextBox4, menmCols.Hours, "")
        utlReport.SetField(Me.TextBox5, menmCols.Pay, "")
        utlReport.SetField(Me.TextBox6, menmCols.Benefits, "")
        utlReport.SetField(Me.TextBox7, menmCols.Deductions, "")
        utlReport.SetField(Me.TextBox8, menmCols.NonCashBenefits, "")
        utlReport.SetField(Me.TextBox10, menmCols.CPP, "")
        utlReport.SetField(Me.TextBox11, menmCols.ITX, "")
        utlReport.SetField(Me.txtEI, menmCols.EI, "")
        utlReport.SetField(Me.txtPPIP, menmCols.PPIP, "")
        ' Because TextBox21 sits in the group header, it shows the employee number once per group
        ' rather than on each cheque row.
        utlReport.SetField(Me.TextBox21, menmCols.EmployeeNumber, "")
        ' The footer boxes reuse the detail columns. Their SubTotal summaries are scoped to
        ' GroupHeader1 and restart for each employee, so two cheques of 40 and 37.5 hours print
        ' 77.5 in the footer.
        utlReport.SetField(Me.TextBox12, menmCols.Hours, "")
        utlReport.SetField(Me.TextBox13, menmCols.Pay, "")
        utlReport.SetField(Me.TextBox14, menmCols.Benefits, "")
        utlReport.SetField(Me.TextBox15, menmCols.NonCashBenefits, "")
        utlReport.SetField(Me.TextBox16, menmCols.Deductions, "")
        utlReport.SetField(Me.TextBox17, menmCols.EI, "")
        utlReport.SetField(Me.TextBox18, menmCols.CPP, "")
        utlReport.SetField(Me.TextBox19, menmCols.ITX, "")
        utlReport.SetField(Me.TextBox20, menmCols.PPIP, "")
        ' Binding the status to lblStatus is what puts the raw code into lblStatus.Value before
        ' GroupHeader1_Format replaces the text.
        utlReport.SetField(Me.lblStatus, menmCols.Status, "")

        ' A new group starts whenever the employee number changes. Rows must arrive sorted by
        ' employee number, or one employee is split across several groups with separate totals.
        utlReport.SetGroupHeader(Me.GroupHeader1, menmCols.EmployeeNumber)

    End Sub

#End Region

#Region "IAEActiveReport"
    ''' <summary>
    ''' A copy made after the report has run shares the same Document, so running either object
    ''' affects what the other returns.
    ''' </summary>
    Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone makes a shallow copy, so the clone shares its sections, controls and
        ' data source with this instance.
        Return DirectCast(MemberwiseClone(), rptEarningsDeductionsSummary)
    End Function

    ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            ' Holds the rendered pages once agxRun has completed.
            Return Me.Document
        End Get
    End Property

    Public Sub agxRun() Implements IAEActiveReport.agxRun
        ' Run raises ReportStart, which reaches both ReportStart handlers, and then the section
        ' Format events that fill Document.
        Run()
    End Sub

    ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            ' Lets callers tell whether the report is still running or has finished without
            ' reaching into SectionReport directly.
            Return Me.State
        End Get
    End Property

    Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return Me.DataSource
        End Get
        Set(ByVal Value As Object)
            ' Must be assigned before agxRun, sorted by employee number so that each employee
            ' forms a single group.
            Me.DataSource = Value
        End Set
    End Property
#End Region

    Private Sub ReportHeader_Format(sender As Object, e As System.EventArgs) Handles ReportHeader.Format
        ' A new header subreport is built each time the report header formats.
        Dim sub1 As New rptCommonHeaderSubReport()
        ' The subreport's name comes from a message text instead of a fixed string.
        sub1.ReportName = utlMsg.GetString(-511577293, "", "", "")

        ' Matches the parent print width so the header spans the same width as the columns below.
        sub1.PrintWidth = PrintWidth
        ' The header's data is a one-item list holding the as-at title.
        sub1.agxDataSource = New clsLinqStringList() {New clsLinqStringList(mstrTitleAsAt)}
        ' The header subreport renders inside subHeader's 1.042-inch height, which matches the
        ' ReportHeader height.
        subHeader.Report = sub1

    End Sub

    ''' <summary>
    ''' A second ReportStart handler that only wires up the page footer controls.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(sender As Object, e As EventArgs) Handles MyBase.ReportStart

        ' Passing PrintWidth (7.532 inches) lets the footer helper size the page number, report
        ' date and rich-text footer against the same width as the columns.
        utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, PrintWidth)

    End Sub

End Class
