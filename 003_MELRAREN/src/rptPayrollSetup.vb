Option Explicit On

Imports MELRAREN.Reports
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

''' <summary>
''' This report prints the payroll settings in the report header, then one group each for pay types,
''' benefits and deductions. Labels appear in English or French.
''' </summary>
Friend Class rptPayrollSetup
	Inherits GrapeCity.ActiveReports.SectionReport
	Implements IAEActiveReport

	''' <summary>
	''' Declared WithEvents so the Handles clauses below can attach Format handlers to ReportHeader,
	''' GroupHeader1 and Detail. InitializeComponent adds all seven to Sections, in band order from
	''' ReportHeader down to ReportFooter.
	''' </summary>
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter

	''' <summary>
	''' Line1 and Line2 frame the settings block in the report header. Line1 sits just below the
	''' 0.771-inch header subreport, and Line2 sits under the remittance row.
	''' </summary>
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	''' <summary>
	''' These caption labels and lblRemittanceLabel keep the designer's English text, and
	''' SetGUIStrings overwrites them only for French. ReportHeader_Format2 fills the matching value
	''' labels.
	''' </summary>
	Private lblPayrollAcctLabel As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAdvancesAcctLabel As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblVacationAcctLabel As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPayCycleLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVacationCalculations As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The declaration order differs from the page order. Rate 2 sits between Rate 1 and Rate 3, as
    ''' their Top values in InitializeComponent show.
    ''' </summary>
    Private lblRate1Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRate3Label As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRate2Label As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The designer text of these value labels is only a placeholder. ReportHeader_Format2 replaces
    ''' every one of them from the payroll settings each time the report header formats.
    ''' </summary>
    Private lblPayrollAcct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblVacationAcct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblAdvancesAcct As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPayCycle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRemittance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRate1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRate3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblRate2 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These are the GroupHeader1 column headings, and their designer text is a placeholder.
    ''' GroupHeader1_Format clears and refills them for each record-type group.
    ''' </summary>
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCol8 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblSource As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblCol7 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblT4Box As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblLiabAcctNo As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblAcctNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblTag As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCol9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    ''' <summary>
    ''' These are the Detail row boxes. Some get a DataField in SetDataFields. txtSource, txtCol7,
    ''' txtCol8 and txtCol9 have no binding and get their text only in Detail_Format.
    ''' </summary>
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtT4Box As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTag As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtLiabAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSource As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents lblRemittanceLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' txtROEEarnings starts at the same Left as txtTag (3.85), and Detail_Format moves it for each
    ''' record type.
    ''' </summary>
    Private WithEvents txtRL1Box As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents lblROEHours As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents lblROEEarnings As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents txtROEEarnings As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents txtROEHours As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblRL1Box As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' InitializeComponent does not create this field. SetDataFields makes it with
    ''' utlReport.CreateHiddenField on GroupHeader1. GroupHeader1_Format and Detail_Format both read
    ''' its Value to choose the layout, so it must exist before any section formats.
    ''' </summary>
    Private mtxtGroupRecordType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' FooterSetup_ReportStart hands these three footer controls to utlReport.SetReportFooter
    ''' together with PrintWidth.
    ''' </summary>
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    ''' <summary>
    ''' Its Report stays Nothing from the designer until ReportHeader_Format assigns a new
    ''' rptCommonHeaderSubReport.
    ''' </summary>
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    ''' <summary>
    ''' SetDataFields creates this field on Detail. Detail_Format uses the deduction type code it
    ''' holds to choose the Source text and the CRA source lookup.
    ''' </summary>
    Private mtxtDeductionType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' SetDataFields creates three hidden fields per record type for columns 7 to 9. Each row
    ''' therefore carries all nine values, and Detail_Format reads only the set that belongs to the
    ''' current group.
    ''' </summary>
    Private mtxtCol7PayType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol7Benefit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol8PayType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol8Benefit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol9PayType As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol9Benefit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol7Deduction As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol8Deduction As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtCol9Deduction As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptPayrollSetup))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtROEEarnings = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtT4Box = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTag = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLiabAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSource = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRL1Box = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtROEHours = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblPayrollAcctLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdvancesAcctLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVacationAcctLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayCycleLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemittanceLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVacationCalculations = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRate1Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRate3Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRate2Label = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayrollAcct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblVacationAcct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAdvancesAcct = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayCycle = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRemittance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRate1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRate3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRate2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblLiabAcctNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblROEHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTag = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblROEEarnings = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblRL1Box = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblSource = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblT4Box = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAcctNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCol9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.txtROEEarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtT4Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLiabAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRL1Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtROEHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayrollAcctLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdvancesAcctLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVacationAcctLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayCycleLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittanceLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVacationCalculations, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate1Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate3Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate2Label, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayrollAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblVacationAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAdvancesAcct, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayCycle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRemittance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblLiabAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblROEHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblROEEarnings, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRL1Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblT4Box, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCol9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtROEEarnings, Me.txtDescription, Me.txtT4Box, Me.txtAcctNo, Me.txtTag, Me.txtLiabAcctNo, Me.txtCol7, Me.txtCol8, Me.txtCol9, Me.txtSource, Me.txtRL1Box, Me.txtROEHours})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtROEEarnings
        '
        Me.txtROEEarnings.Height = 0.2!
        Me.txtROEEarnings.Left = 3.85!
        Me.txtROEEarnings.Name = "txtROEEarnings"
        Me.txtROEEarnings.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtROEEarnings.Text = "txtROEEarnings"
        Me.txtROEEarnings.Top = 0.0!
        Me.txtROEEarnings.Width = 0.55!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 0.0!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtDescription.Text = "Name"
        Me.txtDescription.Top = 0.0!
        Me.txtDescription.Width = 1.574803!
        '
        'txtT4Box
        '
        Me.txtT4Box.Height = 0.2!
        Me.txtT4Box.Left = 2.3!
        Me.txtT4Box.Name = "txtT4Box"
        Me.txtT4Box.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtT4Box.Text = "txtCol3"
        Me.txtT4Box.Top = 0.0!
        Me.txtT4Box.Width = 0.3999999!
        '
        'txtAcctNo
        '
        Me.txtAcctNo.Height = 0.2!
        Me.txtAcctNo.Left = 3.2!
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.txtAcctNo.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtAcctNo.Text = "txtCol4"
        Me.txtAcctNo.Top = 0.0!
        Me.txtAcctNo.Width = 0.5499999!
        '
        'txtTag
        '
        Me.txtTag.Height = 0.2!
        Me.txtTag.Left = 3.85!
        Me.txtTag.Name = "txtTag"
        Me.txtTag.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtTag.Text = "txtCol5"
        Me.txtTag.Top = 0.0!
        Me.txtTag.Width = 0.55!
        '
        'txtLiabAcctNo
        '
        Me.txtLiabAcctNo.Height = 0.2!
        Me.txtLiabAcctNo.Left = 4.6!
        Me.txtLiabAcctNo.Name = "txtLiabAcctNo"
        Me.txtLiabAcctNo.OutputFormat = resources.GetString("txtLiabAcctNo.OutputFormat")
        Me.txtLiabAcctNo.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtLiabAcctNo.Text = "txtCol6"
        Me.txtLiabAcctNo.Top = 0.0!
        Me.txtLiabAcctNo.Width = 0.5999999!
        '
        'txtCol7
        '
        Me.txtCol7.Height = 0.2!
        Me.txtCol7.Left = 5.224999!
        Me.txtCol7.Name = "txtCol7"
        Me.txtCol7.OutputFormat = resources.GetString("txtCol7.OutputFormat")
        Me.txtCol7.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.txtCol7.Text = "txtCol7"
        Me.txtCol7.Top = 0.0!
        Me.txtCol7.Width = 0.6800003!
        '
        'txtCol8
        '
        Me.txtCol8.Height = 0.2!
        Me.txtCol8.Left = 5.99!
        Me.txtCol8.Name = "txtCol8"
        Me.txtCol8.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtCol8.Text = "txtCol8"
        Me.txtCol8.Top = 0.0!
        Me.txtCol8.Width = 0.6!
        '
        'txtCol9
        '
        Me.txtCol9.Height = 0.2!
        Me.txtCol9.Left = 6.78!
        Me.txtCol9.Name = "txtCol9"
        Me.txtCol9.OutputFormat = resources.GetString("txtCol9.OutputFormat")
        Me.txtCol9.Style = "font-size: 8pt; text-align: right; ddo-char-set: 1"
        Me.txtCol9.Text = "txtCol9"
        Me.txtCol9.Top = 0.0!
        Me.txtCol9.Width = 0.6200005!
        '
        'txtSource
        '
        Me.txtSource.Height = 0.2!
        Me.txtSource.Left = 1.6!
        Me.txtSource.Name = "txtSource"
        Me.txtSource.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtSource.Text = "txtCol2"
        Me.txtSource.Top = 0.0!
        Me.txtSource.Width = 0.6000001!
        '
        'txtRL1Box
        '
        Me.txtRL1Box.Height = 0.2!
        Me.txtRL1Box.Left = 2.75!
        Me.txtRL1Box.Name = "txtRL1Box"
        Me.txtRL1Box.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtRL1Box.Text = "txtCol3"
        Me.txtRL1Box.Top = 0.0!
        Me.txtRL1Box.Width = 0.3999999!
        '
        'txtROEHours
        '
        Me.txtROEHours.Height = 0.2!
        Me.txtROEHours.Left = 4.65!
        Me.txtROEHours.Name = "txtROEHours"
        Me.txtROEHours.Style = "font-size: 8pt; ddo-char-set: 1"
        Me.txtROEHours.Text = "txtROEHours"
        Me.txtROEHours.Top = 0.0!
        Me.txtROEHours.Width = 0.55!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.Line2, Me.lblPayrollAcctLabel, Me.lblAdvancesAcctLabel, Me.lblVacationAcctLabel, Me.lblPayCycleLabel, Me.lblRemittanceLabel, Me.lblVacationCalculations, Me.lblRate1Label, Me.lblRate3Label, Me.lblRate2Label, Me.lblPayrollAcct, Me.lblVacationAcct, Me.lblAdvancesAcct, Me.lblPayCycle, Me.lblRemittance, Me.lblRate1, Me.lblRate3, Me.lblRate2, Me.subHeader})
        Me.ReportHeader.Height = 2.28125!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Line1
        '
        Me.Line1.Height = 0.0!
        Me.Line1.Left = 0.0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.8858271!
        Me.Line1.Width = 7.480313!
        Me.Line1.X1 = 0.0!
        Me.Line1.X2 = 7.480313!
        Me.Line1.Y1 = 0.8858271!
        Me.Line1.Y2 = 0.8858271!
        '
        'Line2
        '
        Me.Line2.Height = 0.0!
        Me.Line2.Left = 0.0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 2.165354!
        Me.Line2.Width = 7.480313!
        Me.Line2.X1 = 0.0!
        Me.Line2.X2 = 7.480313!
        Me.Line2.Y1 = 2.165354!
        Me.Line2.Y2 = 2.165354!
        '
        'lblPayrollAcctLabel
        '
        Me.lblPayrollAcctLabel.Height = 0.2!
        Me.lblPayrollAcctLabel.HyperLink = Nothing
        Me.lblPayrollAcctLabel.Left = 0.0!
        Me.lblPayrollAcctLabel.Name = "lblPayrollAcctLabel"
        Me.lblPayrollAcctLabel.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 1"
        Me.lblPayrollAcctLabel.Text = "Chequing Account:"
        Me.lblPayrollAcctLabel.Top = 1.033465!
        Me.lblPayrollAcctLabel.Width = 2.5!
        '
        'lblAdvancesAcctLabel
        '
        Me.lblAdvancesAcctLabel.Height = 0.2!
        Me.lblAdvancesAcctLabel.HyperLink = Nothing
        Me.lblAdvancesAcctLabel.Left = 0.0!
        Me.lblAdvancesAcctLabel.Name = "lblAdvancesAcctLabel"
        Me.lblAdvancesAcctLabel.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 1"
        Me.lblAdvancesAcctLabel.Text = "Advances Account:"
        Me.lblAdvancesAcctLabel.Top = 1.230315!
        Me.lblAdvancesAcctLabel.Width = 2.5!
        '
        'lblVacationAcctLabel
        '
        Me.lblVacationAcctLabel.Height = 0.2!
        Me.lblVacationAcctLabel.HyperLink = Nothing
        Me.lblVacationAcctLabel.Left = 0.0!
        Me.lblVacationAcctLabel.Name = "lblVacationAcctLabel"
        Me.lblVacationAcctLabel.Style = "font-size: 9pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblVacationAcctLabel.Text = "Vacation Pay Liablity Account:"
        Me.lblVacationAcctLabel.Top = 1.427165!
        Me.lblVacationAcctLabel.Width = 2.5!
        '
        'lblPayCycleLabel
        '
        Me.lblPayCycleLabel.Height = 0.2!
        Me.lblPayCycleLabel.HyperLink = Nothing
        Me.lblPayCycleLabel.Left = 0.0!
        Me.lblPayCycleLabel.Name = "lblPayCycleLabel"
        Me.lblPayCycleLabel.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 1"
        Me.lblPayCycleLabel.Text = "Preferred Pay Cycle:"
        Me.lblPayCycleLabel.Top = 1.624016!
        Me.lblPayCycleLabel.Width = 2.5!
        '
        'lblRemittanceLabel
        '
        Me.lblRemittanceLabel.Height = 0.2!
        Me.lblRemittanceLabel.HyperLink = Nothing
        Me.lblRemittanceLabel.Left = 0.0!
        Me.lblRemittanceLabel.Name = "lblRemittanceLabel"
        Me.lblRemittanceLabel.Style = "font-size: 9pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblRemittanceLabel.Text = "Remittance Payable Card:"
        Me.lblRemittanceLabel.Top = 1.820866!
        Me.lblRemittanceLabel.Width = 2.5!
        '
        'lblVacationCalculations
        '
        Me.lblVacationCalculations.Height = 0.1875!
        Me.lblVacationCalculations.HyperLink = Nothing
        Me.lblVacationCalculations.Left = 3.96875!
        Me.lblVacationCalculations.Name = "lblVacationCalculations"
        Me.lblVacationCalculations.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 1"
        Me.lblVacationCalculations.Text = "Vacation Pay Calculations:"
        Me.lblVacationCalculations.Top = 1.03125!
        Me.lblVacationCalculations.Width = 3.1875!
        '
        'lblRate1Label
        '
        Me.lblRate1Label.Height = 0.2!
        Me.lblRate1Label.HyperLink = Nothing
        Me.lblRate1Label.Left = 4.15625!
        Me.lblRate1Label.Name = "lblRate1Label"
        Me.lblRate1Label.Style = "font-size: 9pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblRate1Label.Text = "Rate 1:"
        Me.lblRate1Label.Top = 1.23!
        Me.lblRate1Label.Width = 0.511811!
        '
        'lblRate3Label
        '
        Me.lblRate3Label.Height = 0.2!
        Me.lblRate3Label.HyperLink = Nothing
        Me.lblRate3Label.Left = 4.155917!
        Me.lblRate3Label.Name = "lblRate3Label"
        Me.lblRate3Label.Style = "font-size: 9pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblRate3Label.Text = "Rate 3:"
        Me.lblRate3Label.Top = 1.624!
        Me.lblRate3Label.Width = 0.511811!
        '
        'lblRate2Label
        '
        Me.lblRate2Label.Height = 0.2!
        Me.lblRate2Label.HyperLink = Nothing
        Me.lblRate2Label.Left = 4.15625!
        Me.lblRate2Label.Name = "lblRate2Label"
        Me.lblRate2Label.Style = "font-size: 9pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblRate2Label.Text = "Rate 2:"
        Me.lblRate2Label.Top = 1.427083!
        Me.lblRate2Label.Width = 0.511811!
        '
        'lblPayrollAcct
        '
        Me.lblPayrollAcct.Height = 0.2!
        Me.lblPayrollAcct.HyperLink = Nothing
        Me.lblPayrollAcct.Left = 2.563!
        Me.lblPayrollAcct.Name = "lblPayrollAcct"
        Me.lblPayrollAcct.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblPayrollAcct.Text = "lblPayrollAcct"
        Me.lblPayrollAcct.Top = 1.033!
        Me.lblPayrollAcct.Width = 0.5905511!
        '
        'lblVacationAcct
        '
        Me.lblVacationAcct.Height = 0.2!
        Me.lblVacationAcct.HyperLink = Nothing
        Me.lblVacationAcct.Left = 2.563!
        Me.lblVacationAcct.Name = "lblVacationAcct"
        Me.lblVacationAcct.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblVacationAcct.Text = "lblVacationAcct"
        Me.lblVacationAcct.Top = 1.427!
        Me.lblVacationAcct.Width = 0.5905511!
        '
        'lblAdvancesAcct
        '
        Me.lblAdvancesAcct.Height = 0.2!
        Me.lblAdvancesAcct.HyperLink = Nothing
        Me.lblAdvancesAcct.Left = 2.563!
        Me.lblAdvancesAcct.Name = "lblAdvancesAcct"
        Me.lblAdvancesAcct.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblAdvancesAcct.Text = "lblAdvancesAcct"
        Me.lblAdvancesAcct.Top = 1.23!
        Me.lblAdvancesAcct.Width = 0.5905511!
        '
        'lblPayCycle
        '
        Me.lblPayCycle.Height = 0.2!
        Me.lblPayCycle.HyperLink = Nothing
        Me.lblPayCycle.Left = 2.563!
        Me.lblPayCycle.Name = "lblPayCycle"
        Me.lblPayCycle.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblPayCycle.Text = "lblPayCycle"
        Me.lblPayCycle.Top = 1.624!
        Me.lblPayCycle.Width = 1.574803!
        '
        'lblRemittance
        '
        Me.lblRemittance.Height = 0.2!
        Me.lblRemittance.HyperLink = Nothing
        Me.lblRemittance.Left = 2.563!
        Me.lblRemittance.Name = "lblRemittance"
        Me.lblRemittance.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblRemittance.Text = "lblRemittance"
        Me.lblRemittance.Top = 1.821!
        Me.lblRemittance.Width = 4.84744!
        '
        'lblRate1
        '
        Me.lblRate1.Height = 0.2!
        Me.lblRate1.HyperLink = Nothing
        Me.lblRate1.Left = 4.687916!
        Me.lblRate1.Name = "lblRate1"
        Me.lblRate1.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblRate1.Text = "lblRate1"
        Me.lblRate1.Top = 1.23!
        Me.lblRate1.Width = 2.8!
        '
        'lblRate3
        '
        Me.lblRate3.Height = 0.2!
        Me.lblRate3.HyperLink = Nothing
        Me.lblRate3.Left = 4.687916!
        Me.lblRate3.Name = "lblRate3"
        Me.lblRate3.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblRate3.Text = "lblRate3"
        Me.lblRate3.Top = 1.624!
        Me.lblRate3.Width = 2.8!
        '
        'lblRate2
        '
        Me.lblRate2.Height = 0.2!
        Me.lblRate2.HyperLink = Nothing
        Me.lblRate2.Left = 4.687916!
        Me.lblRate2.Name = "lblRate2"
        Me.lblRate2.Style = "font-size: 9pt; font-weight: normal; ddo-char-set: 1"
        Me.lblRate2.Text = "lblRate2"
        Me.lblRate2.Top = 1.427583!
        Me.lblRate2.Width = 2.8!
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 0.771!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 7.488!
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
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblLiabAcctNo, Me.lblROEHours, Me.lblTag, Me.lblROEEarnings, Me.lblRL1Box, Me.lblDescription, Me.lblCol8, Me.lblSource, Me.lblCol7, Me.lblT4Box, Me.lblAcctNo, Me.lblCol9, Me.Line3})
        Me.GroupHeader1.Height = 0.5729167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblLiabAcctNo
        '
        Me.lblLiabAcctNo.Height = 0.4375!
        Me.lblLiabAcctNo.HyperLink = Nothing
        Me.lblLiabAcctNo.Left = 4.6!
        Me.lblLiabAcctNo.Name = "lblLiabAcctNo"
        Me.lblLiabAcctNo.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblLiabAcctNo.Text = "lblLiabAcctNo"
        Me.lblLiabAcctNo.Top = 0.062!
        Me.lblLiabAcctNo.Width = 0.6245003!
        '
        'lblROEHours
        '
        Me.lblROEHours.Height = 0.4375!
        Me.lblROEHours.HyperLink = Nothing
        Me.lblROEHours.Left = 4.65!
        Me.lblROEHours.Name = "lblROEHours"
        Me.lblROEHours.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblROEHours.Text = "lblTag"
        Me.lblROEHours.Top = 0.062!
        Me.lblROEHours.Width = 0.625!
        '
        'lblTag
        '
        Me.lblTag.Height = 0.4375!
        Me.lblTag.HyperLink = Nothing
        Me.lblTag.Left = 3.85!
        Me.lblTag.Name = "lblTag"
        Me.lblTag.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblTag.Text = "lblTag"
        Me.lblTag.Top = 0.062!
        Me.lblTag.Width = 0.625!
        '
        'lblROEEarnings
        '
        Me.lblROEEarnings.Height = 0.4375!
        Me.lblROEEarnings.HyperLink = Nothing
        Me.lblROEEarnings.Left = 3.85!
        Me.lblROEEarnings.Name = "lblROEEarnings"
        Me.lblROEEarnings.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblROEEarnings.Text = "ROE (Earnings)"
        Me.lblROEEarnings.Top = 0.062!
        Me.lblROEEarnings.Width = 0.7999997!
        '
        'lblRL1Box
        '
        Me.lblRL1Box.Height = 0.4375!
        Me.lblRL1Box.HyperLink = Nothing
        Me.lblRL1Box.Left = 2.75!
        Me.lblRL1Box.Name = "lblRL1Box"
        Me.lblRL1Box.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblRL1Box.Text = "lblRL1Box"
        Me.lblRL1Box.Top = 0.0625!
        Me.lblRL1Box.Width = 0.375!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.4375!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.0!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblDescription.Text = "lblDescription"
        Me.lblDescription.Top = 0.0625!
        Me.lblDescription.Width = 1.25!
        '
        'lblCol8
        '
        Me.lblCol8.Height = 0.4375!
        Me.lblCol8.HyperLink = Nothing
        Me.lblCol8.Left = 5.99!
        Me.lblCol8.Name = "lblCol8"
        Me.lblCol8.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblCol8.Text = "lblCol8"
        Me.lblCol8.Top = 0.062!
        Me.lblCol8.Width = 0.6875!
        '
        'lblSource
        '
        Me.lblSource.Height = 0.4375!
        Me.lblSource.HyperLink = Nothing
        Me.lblSource.Left = 1.625!
        Me.lblSource.Name = "lblSource"
        Me.lblSource.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblSource.Text = "lblSource"
        Me.lblSource.Top = 0.0625!
        Me.lblSource.Width = 0.5625!
        '
        'lblCol7
        '
        Me.lblCol7.Height = 0.4375!
        Me.lblCol7.HyperLink = Nothing
        Me.lblCol7.Left = 5.224999!
        Me.lblCol7.Name = "lblCol7"
        Me.lblCol7.Style = "font-size: 8pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-c" &
    "har-set: 1"
        Me.lblCol7.Text = "lblCol7"
        Me.lblCol7.Top = 0.062!
        Me.lblCol7.Width = 0.6850004!
        '
        'lblT4Box
        '
        Me.lblT4Box.Height = 0.4375!
        Me.lblT4Box.HyperLink = Nothing
        Me.lblT4Box.Left = 2.3125!
        Me.lblT4Box.Name = "lblT4Box"
        Me.lblT4Box.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblT4Box.Text = "lblT4Box"
        Me.lblT4Box.Top = 0.0625!
        Me.lblT4Box.Width = 0.375!
        '
        'lblAcctNo
        '
        Me.lblAcctNo.Height = 0.4375!
        Me.lblAcctNo.HyperLink = Nothing
        Me.lblAcctNo.Left = 3.1875!
        Me.lblAcctNo.Name = "lblAcctNo"
        Me.lblAcctNo.Style = "font-size: 8pt; font-weight: bold; white-space: nowrap; ddo-char-set: 1"
        Me.lblAcctNo.Text = "lblAcctNo"
        Me.lblAcctNo.Top = 0.0625!
        Me.lblAcctNo.Width = 0.625!
        '
        'lblCol9
        '
        Me.lblCol9.Height = 0.4375!
        Me.lblCol9.HyperLink = Nothing
        Me.lblCol9.Left = 6.708!
        Me.lblCol9.Name = "lblCol9"
        Me.lblCol9.Style = "font-size: 7pt; font-weight: bold; text-align: right; white-space: nowrap; ddo-c" &
    "har-set: 1; ddo-wrap-mode: nowrap"
        Me.lblCol9.Text = "lblCol9"
        Me.lblCol9.Top = 0.0625!
        Me.lblCol9.Width = 0.7070003!
        '
        'Line3
        '
        Me.Line3.Height = 0.0!
        Me.Line3.Left = 1.173319E-08!
        Me.Line3.LineWeight = 1.0!
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.5366635!
        Me.Line3.Width = 7.414701!
        Me.Line3.X1 = 1.173319E-08!
        Me.Line3.X2 = 7.414701!
        Me.Line3.Y1 = 0.5366635!
        Me.Line3.Y2 = 0.5366635!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.15625!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'rptPayrollSetup
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.495948!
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size" &
            ": 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
            "size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtROEEarnings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtT4Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLiabAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRL1Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtROEHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayrollAcctLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdvancesAcctLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVacationAcctLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayCycleLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittanceLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVacationCalculations, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRate1Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRate3Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRate2Label, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayrollAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblVacationAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAdvancesAcct, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayCycle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRemittance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRate3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRate2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblLiabAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblROEHours, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblROEEarnings, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblRL1Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblT4Box, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCol9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

#Region "Windows Form Designer generated code "
	''' <summary>
	''' The constructor only builds the designer layout. Translated labels and data bindings are
	''' applied later, at ReportStart.
	''' </summary>
	Public Sub New()
		MyBase.New()
		'This call is required by the Windows Form Designer.
		InitializeComponent()
	End Sub
#End Region

	''' <summary>
	''' English text comes from the designer settings. Only French replaces the header labels.
	''' </summary>
	Private Sub SetGUIStrings()

		'*** FRENCH Strings ***
		'
		If Not prxLanguage.IsEnglish() Then
            ' The test is Not IsEnglish, so any language other than English gets these French
            ' literals. These strings are written inline, while the rest of the report reads its
            ' text through utlMsg.GetString.
            lblAdvancesAcctLabel.Text = "No de cpte Avances : "
            lblRate1Label.Text = "Taux 1 :"
            lblRate2Label.Text = "Taux 2 : "
            lblRate3Label.Text = "Taux 3 : "
            lblVacationCalculations.Text = "Calculs des indemnités de vacances : "
            lblRemittanceLabel.Text = "Carte des versements à effectuer : "
			lblVacationAcctLabel.Text = "No de cpte Indemnités de vacances : "
			lblPayrollAcctLabel.Text = "No de cpte bancaire Paye : "
			lblPayCycleLabel.Text = "Période de paye préférée :"
		End If

	End Sub

	''' <summary>
	''' Controls are bound by name. Each DataField is the enum member's name from ToString, so the
	''' data source must expose fields with exactly those names. The hidden fields from
	''' CreateHiddenField also have their DataField set again below.
	''' </summary>
	Private Sub SetDataFields()

		' The group breaks each time RecordType changes, which starts a new header for pay types,
		' benefits and deductions. The hidden field lets the Format handlers read the current
		' group's value.
		GroupHeader1.DataField = clsLinqPayrollSetup.enmCols.RecordType.ToString
		mtxtGroupRecordType = utlReport.CreateHiddenField(GroupHeader1, clsLinqPayrollSetup.enmCols.RecordType, "")

		' These boxes are bound straight to the data. Detail_Format later reformats txtAcctNo with
		' AsAccountNumberString. For deductions that have a CRA source, it also overwrites the T4
		' and RL-1 box text.
		txtDescription.DataField = clsLinqPayrollSetup.enmCols.Description.ToString
		txtAcctNo.DataField = clsLinqPayrollSetup.enmCols.AcctNo.ToString
        txtT4Box.DataField = clsLinqPayrollSetup.enmCols.T4Box.ToString
        txtRL1Box.DataField = clsLinqPayrollSetup.enmCols.RL1Box.ToString

		' The deduction type drives the Source column and the lookup of the T4 and RL-1 boxes in
		' Detail_Format.
		mtxtDeductionType = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.DeductionType, "")

		' Detail_Format rewrites most of these per record type, as Yes/No text, a formatted
		' account number or blank. Deduction rows keep the bound txtTag value unchanged.
		txtTag.DataField = clsLinqPayrollSetup.enmCols.Tag.ToString
		txtLiabAcctNo.DataField = clsLinqPayrollSetup.enmCols.LiabAcctNo.ToString
        txtROEEarnings.DataField = clsLinqPayrollSetup.enmCols.ROEEarnings.ToString
        txtROEHours.DataField = clsLinqPayrollSetup.enmCols.ROEHours.ToString

		' Columns 7 to 9 show different data per record type. Pay types and benefits both bind
		' HSF, WCB and Vacationable, while deductions bind the employer share rate, expense
		' account and annual maximum.
		mtxtCol7PayType = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.HSF, "")
		mtxtCol8PayType = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.WCB, "")
		mtxtCol9PayType = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.Vacationable, "")

		mtxtCol7Benefit = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.HSF, "")
		mtxtCol8Benefit = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.WCB, "")
		mtxtCol9Benefit = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.Vacationable, "")

		' Deduction columns print these as numbers or account text rather than as Yes/No flags.
		mtxtCol7Deduction = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.EmpShareRate, "")
		mtxtCol8Deduction = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.EmpExpAcctNo, "")
		mtxtCol9Deduction = utlReport.CreateHiddenField(Detail, clsLinqPayrollSetup.enmCols.MaxAnnual, "")

        mtxtCol7PayType.DataField = clsLinqPayrollSetup.enmCols.HSF.ToString
		mtxtCol8PayType.DataField = clsLinqPayrollSetup.enmCols.WCB.ToString
		mtxtCol9PayType.DataField = clsLinqPayrollSetup.enmCols.Vacationable.ToString

        mtxtCol7Benefit.DataField = clsLinqPayrollSetup.enmCols.HSF.ToString
		mtxtCol8Benefit.DataField = clsLinqPayrollSetup.enmCols.WCB.ToString
		mtxtCol9Benefit.DataField = clsLinqPayrollSetup.enmCols.Vacationable.ToString

        mtxtCol7Deduction.DataField = clsLinqPayrollSetup.enmCols.EmpShareRate.ToString
        mtxtCol8Deduction.DataField = clsLinqPayrollSetup.enmCols.EmpExpAcctNo.ToString
        mtxtCol9Deduction.DataField = clsLinqPayrollSetup.enmCols.MaxAnnual.ToString

	End Sub

	''' <summary>
	''' Labels must be translated and data fields bound before the first section formats, so this
	''' runs at ReportStart.
	''' </summary>
	Private Sub PayrollSetupDetails_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

		' Set GUI strings
		SetGUIStrings()

		' Set Data Fields
		SetDataFields()

	End Sub

	Private Sub GroupHeader1_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles GroupHeader1.Format
        ' The hidden field's Object value is converted to this enum type at run time, since only
        ' Option Explicit is set in this file.
        Dim recordType As clsLinqPayrollSetup.enmRecordType

        ' Label text stays in force between groups, so every header label is cleared first. Each
        ' record type then fills only the columns it uses, and the rest print blank.
        lblDescription.Text = String.Empty
		lblSource.Text = String.Empty
		lblAcctNo.Text = String.Empty
		lblTag.Text = String.Empty
		lblLiabAcctNo.Text = String.Empty
		lblCol7.Text = String.Empty
		lblCol8.Text = String.Empty
        lblCol9.Text = String.Empty
        lblROEEarnings.Text = String.Empty
		lblROEHours.Text = String.Empty

		' Set some standard non-grouped text
        lblCol9.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)

        ' This runs for every group before the Select, so the T4 and RL-1 headings print in all
        ' three groups. The lblCol9 font is reset to 8pt just above because the pay-type branch
        ' may shrink it.
        If prxLanguage.IsEnglish() Then
            ' English puts the first header word on top. French reverses the order of the two
            ' lines, and the RL-1 label reuses the second T4 header string.
            lblT4Box.Text = utlMsg.GetString(utlMsgBase.Reports.RptT4, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.rptPayrollSetup.T4Header2, "", "", "")
            lblRL1Box.Text = utlMsg.GetString(utlMsgBase.Reports.RptRL1, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.rptPayrollSetup.T4Header2, "", "", "")
        Else
            lblT4Box.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.T4Header2, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.Reports.RptT4, "", "", "")
            lblRL1Box.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.T4Header2, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.Reports.RptRL1, "", "", "")
        End If

        ' The hidden field bound to RecordType carries the current group's type. A type not listed
        ' below gets only the cleared labels plus the T4 and RL-1 headers.
        recordType = mtxtGroupRecordType.Value
        ' Each group break fires this handler once, with the new group's type already in the
        ' hidden field.
        Select Case recordType
            ' Pay types leave lblTag and lblLiabAcctNo blank because the ROE earnings and hours
            ' headings move over those columns.
            Case clsLinqPayrollSetup.enmRecordType.PayType
                lblDescription.Text = utlMsg.GetString(utlMsgBase.Reports.RptPayType, "", "", "")
                lblAcctNo.Text = utlMsg.GetString(utlMsgBase.Reports.RptAcctNo, "", "", "")
                lblROEEarnings.Text = utlMsg.GetString(utlMsgBase.Reports.rptROEEarnings1, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.Reports.rptROEEarnings2, "", "", "")
                lblROEHours.Text = utlMsg.GetString(utlMsgBase.Reports.rptROEHours1, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.Reports.rptROEHours2, "", "", "")


                ' For pay types the ROE earnings and hours headers sit over the tag and liability
                ' account columns. Detail_Format moves the values to the same places.
                lblROEEarnings.Left = lblTag.Left
                lblROEHours.Left = lblLiabAcctNo.Left

                ' Only this branch sets lblROEEarnings.Font. In French, the smaller size therefore
                ' stays in force for any group that formats afterward.
                If Not prxLanguage.IsEnglish() Then
                    lblROEEarnings.Font = New System.Drawing.Font("Arial", 7.5, FontStyle.Bold)
                End If

                lblCol7.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.Col7Header1, "", "", "")

                ' The WCB column heading is the province-specific name taken from the business's
                ' province setting.
                lblCol8.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)

                ' Only pay types fill the column 9 heading from Col9Header1. Benefits clear it,
                ' and deductions use Col9Header2.
                lblCol9.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.Col9Header1, "", "", "")


                ' The English 8pt font repeats the reset made before the Select. French drops to
                ' 7pt in this 0.707-inch-wide heading.
                If prxLanguage.IsEnglish() Then
                    lblCol9.Font = New System.Drawing.Font("Arial", 8, FontStyle.Bold)
                Else
                    lblCol9.Font = New System.Drawing.Font("Arial", 7, FontStyle.Bold)
                End If
                ' Alignment persists between groups just as text does, so every branch sets all
                ' three columns. Pay types and benefits left-align columns 7 and 8, and deductions
                ' center them.
                lblCol7.Alignment = TextAlignment.Left
                lblCol8.Alignment = TextAlignment.Left
                lblCol9.Alignment = TextAlignment.Center

            ' Benefits show a Tag heading but no ROE hours heading, so lblROEHours keeps the empty
            ' text set at the top of this handler.
            Case clsLinqPayrollSetup.enmRecordType.Benefit

                lblDescription.Text = utlMsg.GetString(utlMsgBase.Reports.RptBenefit, "", "", "")
                lblAcctNo.Text = utlMsg.GetString(utlMsgBase.Reports.RptAcctNo, "", "", "")
                lblTag.Text = utlMsg.GetString(utlMsgBase.Reports.RptTag, "", "", "")
                lblROEEarnings.Text = utlMsg.GetString(utlMsgBase.Reports.rptROEEarnings1, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.Reports.rptROEEarnings2, "", "", "")

                ' Benefits have no ROE hours column, so ROE earnings takes the liability account
                ' column position.
                lblROEEarnings.Left = lblLiabAcctNo.Left

                lblCol7.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.Col7Header1, "", "", "")
                lblCol8.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.WCBName, mgrGXBusinessInformation.Settings.Province)
                ' This stays empty to match Detail_Format, which blanks txtCol9 on benefit rows.
                lblCol9.Text = String.Empty

                lblCol7.Alignment = TextAlignment.Left
                lblCol8.Alignment = TextAlignment.Left
                lblCol9.Alignment = TextAlignment.Center

            ' Deductions give the AcctNo, Tag and LiabAcctNo columns their own credit-account and
            ' tag headings, and only this group gets a Source heading. The ROE headings stay
            ' cleared.
            Case clsLinqPayrollSetup.enmRecordType.Deduction

                lblDescription.Text = utlMsg.GetString(utlMsgBase.Reports.RptDeduction, "", "", "")
                lblSource.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.SourceLabel, "", "", "")

                lblAcctNo.Text = utlMsg.GetString(utlMsgBase.Reports.RptLiabilityCrAccount, "", "", "")
                lblTag.Text = utlMsg.GetString(utlMsgBase.Reports.RptDeductionCrTag, "", "", "")
                lblLiabAcctNo.Text = utlMsg.GetString(utlMsgBase.Reports.RptExpenseCrAccount, "", "", "")

                ' The detail column under the two-line column 8 heading holds the employer expense
                ' account number.
                lblCol7.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.Col7Header2, "", "", "")
                ' French reverses the two header lines, as with the T4 and RL-1 headers.
                If prxLanguage.IsEnglish() Then
                    lblCol8.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.YourN, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.Reports.RptAcctNo, "", "", "")
                Else
                    lblCol8.Text = utlMsg.GetString(utlMsgBase.Reports.RptAcctNo, "", "", "") + vbCrLf + utlMsg.GetString(utlMsgBase.rptPayrollSetup.YourN, "", "", "")
                End If
                lblCol9.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.Col9Header2, "", "", "")

                lblCol7.Alignment = TextAlignment.Center
                lblCol8.Alignment = TextAlignment.Center
                lblCol9.Alignment = TextAlignment.Center

        End Select

    End Sub

    ''' <summary>
    ''' ReportHeader_Format also handles this event and builds the common header subreport. This
    ''' handler only fills in the payroll settings values.
    ''' </summary>
    Private Sub ReportHeader_Format2(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        Dim lSettings As clsGXPayrollSettings
        Dim lMultiplier As Decimal
        Dim lTypeText, lNumber As String

        ' Settings are read once per header format, and every value label below comes from this
        ' one object.
        lSettings = mgrGXPayrollSettings.Settings

        ' Each account is fetched from the settings and shown through its AccountNumberString.
        lblPayrollAcct.Text = lSettings.GetChequingAccount.AccountNumberString
        lblAdvancesAcct.Text = lSettings.GetAdvancesAccount.AccountNumberString
        lblVacationAcct.Text = lSettings.GetVacationPayLiabilityAccount.AccountNumberString
        ' The remittance line shows the cheque display name of the CRA remittance contact.
        lblRemittance.Text = lSettings.GetCRARemittanceContact.ChequeDisplayName
        ' The stored pay cycle code is turned into display text through the static text table.
        lblPayCycle.Text = mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayCycle, lSettings.PreferredPayCycle)
        ' A "W" display type shows each rate as weeks of pay, so the stored rate is multiplied by
        ' 52 and rounded to whole weeks. For example, 0.04 × 52 = 2.08 prints as "2". Any other
        ' type shows a percentage, where 0.04 × 100 prints as "4.00".
        If lSettings.VacationDisplayType = "W" Then
            lMultiplier = 52
            lTypeText = utlMsg.GetString(utlMsgBase.Reports.RptWeeks, "", "", "")
            lNumber = "0"
        Else
            lMultiplier = 100
            lTypeText = utlMsg.GetString(utlMsgBase.Reports.RptPercent, "", "", "")
            lNumber = "0.00"
        End If
        ' A zero rate prints the no-vacation-pay text instead of the start year and rate. Each of
        ' the three rates is tested on its own.
        If lSettings.VacationRate1 <> 0 Then
            ' For example, with display type W, VacationStart1 = 5 and VacationRate1 = 0.06, the
            ' text is the RptAfter text, then 5, then the PayVacationRate text, then 3 (0.06 × 52
            ' = 3.12 formatted with "0"), then the weeks text and a period.
            lblRate1.Text = utlMsg.GetString(utlMsgBase.Reports.RptAfter, "", "", "") + " " + CStr(lSettings.VacationStart1) + " " + utlMsg.GetString(utlMsgBase.rptPayrollSetup.PayVacationRate, "", "", "") + " " + (lSettings.VacationRate1 * lMultiplier).ToString(lNumber) + " " + lTypeText + "."
        Else
            lblRate1.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.NoVacationPay, "", "", "")
        End If

        ' Rate 2 and Rate 3 follow the Rate 1 pattern with their own start and rate. All three
        ' share the multiplier, number format and unit text chosen above.
        If lSettings.VacationRate2 <> 0 Then
            lblRate2.Text = utlMsg.GetString(utlMsgBase.Reports.RptAfter, "", "", "") + " " + CStr(lSettings.VacationStart2) + " " + utlMsg.GetString(utlMsgBase.rptPayrollSetup.PayVacationRate, "", "", "") + " " + (lSettings.VacationRate2 * lMultiplier).ToString(lNumber) + " " + lTypeText + "."
        Else
            lblRate2.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.NoVacationPay, "", "", "")
        End If

        If lSettings.VacationRate3 <> 0 Then
            lblRate3.Text = utlMsg.GetString(utlMsgBase.Reports.RptAfter, "", "", "") + " " + CStr(lSettings.VacationStart3) + " " + utlMsg.GetString(utlMsgBase.rptPayrollSetup.PayVacationRate, "", "", "") + " " + (lSettings.VacationRate3 * lMultiplier).ToString(lNumber) + " " + lTypeText + "."
        Else
            lblRate3.Text = utlMsg.GetString(utlMsgBase.rptPayrollSetup.NoVacationPay, "", "", "")
        End If

        ' Clearing this local reference does not change mgrGXPayrollSettings.Settings, which the
        ' next header format reads again.
        lSettings = Nothing

    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles Detail.Format
        Dim lDeductionType As String
		Dim lDeductionSource As clsGXCRASource
        ' These are nullable so that AsDecimal can report a missing value apart from zero. Both
        ' cases print blank.
        Dim lCol7, lCol9 As Decimal?

        ' Only deduction rows with a deduction type get a Yes/No source. Type "N" keeps the bound
        ' T4 and RL-1 box values. Any other type replaces them with the boxes of the matching CRA
        ' source.
        If mtxtGroupRecordType.Value = clsLinqPayrollSetup.enmRecordType.Deduction AndAlso Not mtxtDeductionType.Value Is Nothing Then
            ' The hidden field's Value is converted to String implicitly. The comparison with "N"
            ' is case-sensitive under the default Option Compare Binary.
            lDeductionType = mtxtDeductionType.Value

			If lDeductionType = "N" Then
                txtSource.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            Else
                txtSource.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
                ' The code is looked up in the static CRA source table. Its T4 and RL-1 box
                ' numbers replace the bound txtT4Box and txtRL1Box text.
                lDeductionSource = mgrGXStatic.StCRASource(lDeductionType)
                txtT4Box.Text = lDeductionSource.T4BoxNo
                txtRL1Box.Text = lDeductionSource.RL1BoxNo
                lDeductionSource = Nothing
            End If
        Else
            ' Pay type rows, benefit rows and deductions with no type all print an empty Source
            ' column.
            txtSource.Text = String.Empty
        End If

        ' This runs for every record type before the benefit branch, so the length test there sees
        ' the formatted account number.
        txtAcctNo.Text = txtAcctNo.AsAccountNumberString()

        ' The record type decides the layout. This branch handles deductions and exits, and
        ' benefits and every other type follow below.
        If mtxtGroupRecordType.Value = clsLinqPayrollSetup.enmRecordType.Deduction Then

			' Only deductions format this column as an account number. The benefit and pay type
			' branches blank it.
			txtLiabAcctNo.Text = txtLiabAcctNo.AsAccountNumberString()

			lCol7 = AsDecimal(mtxtCol7Deduction)
			' A missing or zero share rate prints blank. Otherwise it prints three decimals, with
			' negatives in parentheses, so -1.25 shows as "(1.250)".
			If lCol7 Is Nothing OrElse lCol7 = 0 Then
                txtCol7.Text = String.Empty
            Else
                ' A positive 0.5 prints "0.500". The first section of the format string covers
                ' positive values and the second covers negatives.
                txtCol7.Text = lCol7.Value.ToString("##0.000;(##0.000)")
            End If

            ' For deductions, column 8 shows the employer expense account number rather than a
            ' Yes/No flag.
            txtCol8.Text = mtxtCol8Deduction.AsAccountNumberString()

            ' The annual maximum follows the same blank rule as column 7, so Nothing or 0 leaves
            ' the cell empty.
            lCol9 = AsDecimal(mtxtCol9Deduction)
            If lCol9 Is Nothing OrElse lCol9 = 0 Then
                txtCol9.Text = String.Empty
            Else
                ' A missing or zero annual maximum prints blank. Otherwise 12345.6 shows as
                ' "12,345.60".
                txtCol9.Text = lCol9.Value.ToString("##,###,##0.00;(##,###,##0.00)")
            End If


            ' Deductions carry no ROE flags, so the bound ROE values are cleared instead of being
            ' turned into Yes/No.
            txtROEEarnings.Text = String.Empty
            txtROEHours.Text = String.Empty
            ' Alignment also carries over between rows, so every branch sets all three columns.
            txtCol7.Alignment = TextAlignment.Center
            txtCol8.Alignment = TextAlignment.Center
            txtCol9.Alignment = TextAlignment.Center
            ' Leaving here keeps the benefit and pay type branches below from overwriting the
            ' deduction columns just filled in.
            Exit Sub
        End If

        ' This branch handles benefit rows. Any type that is neither a deduction nor a benefit
        ' falls to the Else branch and is laid out as a pay type.
        If mtxtGroupRecordType.Value = clsLinqPayrollSetup.enmRecordType.Benefit Then
            ' The benefit tag column is Yes whenever the benefit has an account number, and No
            ' when the formatted number is empty.
            If txtAcctNo.Text.Length > 0 Then
                txtTag.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtTag.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If

            ' The bound text is read as a Boolean here and then replaced by the Yes/No text. A row
            ' therefore never keeps the raw bound value.
            If txtROEEarnings.Text Then
                txtROEEarnings.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtROEEarnings.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If

            ' The hidden Value is read as a Boolean by implicit conversion, so HSF true gives Yes
            ' and false gives No.
            If mtxtCol7Benefit.Value Then
                txtCol7.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtCol7.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If

            ' For benefits, column 8 is the WCB flag, whose heading is the province's WCB name
            ' from GroupHeader1_Format.
            If mtxtCol8Benefit.Value Then
                txtCol8.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtCol8.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If

            ' Control positions stay in force from one row to the next. So each record-type branch
            ' sets the ROE columns' Left itself, matching the header layout in
            ' GroupHeader1_Format.
            txtROEEarnings.Left = lblLiabAcctNo.Left
            ' Benefits have no liability account, ROE hours or column 9 value, so those cells are
            ' emptied. txtROEHours keeps the Left it last had, but it prints nothing here.
            txtLiabAcctNo.Text = String.Empty
            txtROEHours.Text = String.Empty
            txtCol9.Text = String.Empty
            txtCol7.Alignment = TextAlignment.Left
            txtCol8.Alignment = TextAlignment.Left
            txtCol9.Alignment = TextAlignment.Center

        Else
            ' Pay type rows have no tag, liability account or deduction values, so those columns
            ' are blanked before the flags are written.
            txtTag.Text = String.Empty
            txtLiabAcctNo.Text = String.Empty
            txtCol7.Text = String.Empty
            txtCol8.Text = String.Empty
            txtCol9.Text = String.Empty
            txtCol7.Alignment = TextAlignment.Left
            txtCol8.Alignment = TextAlignment.Left
            txtCol9.Alignment = TextAlignment.Center

            ' For pay types both ROE earnings and ROE hours show as Yes/No flags.
            If txtROEEarnings.Text Then
                txtROEEarnings.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtROEEarnings.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If
            ' Pay types convert ROE hours as well as ROE earnings. The ROE hours heading is set
            ' only in the pay-type branch of GroupHeader1_Format.
            If txtROEHours.Text Then
                txtROEHours.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtROEHours.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If

            ' These positions match the pay-type headings, with earnings under lblTag at 3.85 and
            ' hours under lblLiabAcctNo at 4.6.
            txtROEEarnings.Left = lblTag.Left
            txtROEHours.Left = lblLiabAcctNo.Left
            ' Pay types print all three flags as Yes/No, with HSF in column 7, WCB in column 8 and
            ' Vacationable in column 9.
            If mtxtCol7PayType.Value Then
                txtCol7.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtCol7.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If
            If mtxtCol8PayType.Value Then
                txtCol8.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtCol8.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If
            If mtxtCol9PayType.Value Then
                txtCol9.Text = utlMsg.GetString(utlMsgBase.Reports.RptYes, "", "", "")
            Else
                txtCol9.Text = utlMsg.GetString(utlMsgBase.Reports.RptNo, "", "", "")
            End If

        End If

	End Sub

#Region " IAEActiveReport "
	''' <summary>
	''' MemberwiseClone is a shallow copy, so the clone shares its sections, controls and data
	''' source with this report.
	''' </summary>
	Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
		Return CType(MemberwiseClone(), rptPayrollSetup)
	End Function

	Public ReadOnly Property agxDocument() As SectionDocument Implements IAEActiveReport.agxDocument
		Get
			' Document is the SectionDocument filled when the report runs, and callers read it
			' through the interface after agxRun.
			Return Document
		End Get
	End Property

	Sub agxRun() Implements IAEActiveReport.agxRun
		' Run processes the bound data through the section events above, starting with both
		' ReportStart handlers.
		Run()
	End Sub

	Public ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
		Get
			' This lets callers check the report's processing state through the interface.
			Return State
		End Get
	End Property

	''' <summary>
	''' The object set here becomes the DataSource whose fields SetDataFields binds by name.
	''' </summary>
	Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
		Get
			Return Me.DataSource
		End Get
		Set(ByVal value As Object)
			Me.DataSource = value
		End Set
	End Property

#End Region

	''' <summary>
	''' A new header subreport is built each time the report header formats.
	''' </summary>
	Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format

		' Both ReportHeader.Format handlers fire for the same event. This one writes only
		' subHeader and the other writes only the settings labels, so neither depends on which
		' runs first.
		Dim lSubReport As New rptCommonHeaderSubReport

		' Set the subreports data source
		lSubReport.ReportName = utlMsg.GetString(utlMsgBase.rptPayrollSetup.ReportTitle, "", "", "")
		' Giving the subreport this report's print width lines its header up with the rest of the
		' page.
		lSubReport.PrintWidth = Me.PrintWidth
		' A one-element list gives the subreport a single record, so the header prints once.
		lSubReport.agxDataSource = {New clsLinqStringList("")}
		' Assign the subreport to the subreport object on the RTF Page
		Me.subHeader.Report = lSubReport
	End Sub

	''' <summary>
	''' This is a second ReportStart handler, alongside PayrollSetupDetails_ReportStart. It sets up
	''' the page footer with the page number, report date and footer text.
	''' </summary>
	Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.ReportStart

        ' Setup Report footer
        '
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, Me.PrintWidth)

    End Sub

End Class
