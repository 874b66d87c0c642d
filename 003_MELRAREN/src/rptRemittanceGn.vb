''' <summary>
''' Payroll remittance report: one detail row per cheque, then grand totals of the employee and
''' employer columns and their combined payment.
''' </summary>
Class rptRemittanceGn
	Inherits GrapeCity.ActiveReports.SectionReport
	Implements IAEActiveReport

#Region " ÜÜÜÜÜÜÜ Designer generated code ÜÜÜÜÜÜÜÜ"

	Public Sub New()
		MyBase.New()
		InitializeComponent()
	End Sub

	''' <summary>
	''' Declared WithEvents so that the Handles clauses further down can attach ReportHeader_Format
	''' and ReportFooter_Format to these sections.
	''' </summary>
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private lblChequeDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEmployeeName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblChequeNo As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEmployeeDeduction As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblEmployerShare As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	''' <summary>
	''' The five detail boxes show cheque date, employee name, cheque number, employee amount and
	''' employer amount, in that order; SetDataFields binds them at ReportStart.
	''' </summary>
	Private TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private TextBox5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	''' <summary>
	''' Both sums are GrandTotal summaries running over the whole report, and they print only in the
	''' report footer.
	''' </summary>
	Private txtEmployeeAmountSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtEmployerAmountSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblTotalRemittance As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
	Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
	Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
	''' <summary>
	''' Not bound to any field; ReportFooter_Format writes its text from the two sums.
	''' </summary>
	Private txtTotalRemittance As GrapeCity.ActiveReports.SectionReportModel.TextBox
	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptRemittanceGn))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.TextBox5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.txtEmployeeAmountSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployerAmountSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblTotalRemittance = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtTotalRemittance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.lblChequeDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblChequeNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEmployeeDeduction = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblEmployerShare = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
		Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
		Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployeeAmountSum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployerAmountSum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotalRemittance, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotalRemittance, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblChequeDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblChequeNo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEmployeeDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEmployerShare, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.TextBox1, Me.TextBox2, Me.TextBox3, Me.TextBox4, Me.TextBox5})
		Me.Detail.Height = 0.1979167!
		Me.Detail.Name = "Detail"
		'
		'TextBox1
		'
		Me.TextBox1.Height = 0.2!
		Me.TextBox1.Left = 0!
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
		Me.TextBox1.Text = "ChequeDate"
		Me.TextBox1.Top = 0!
		Me.TextBox1.Width = 0.76!
		'
		'TextBox2
		'
		Me.TextBox2.Height = 0.2!
		Me.TextBox2.Left = 0.8200001!
		Me.TextBox2.Name = "TextBox2"
		Me.TextBox2.Text = "EmployeeName"
		Me.TextBox2.Top = 0!
		Me.TextBox2.Width = 1.58!
		'
		'TextBox3
		'
		Me.TextBox3.Height = 0.2!
		Me.TextBox3.Left = 2.47!
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Text = "ChequeNumber"
		Me.TextBox3.Top = 0!
		Me.TextBox3.Width = 0.625!
		'
		'TextBox4
		'
		Me.TextBox4.Height = 0.2!
		Me.TextBox4.Left = 4.205!
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.OutputFormat = resources.GetString("TextBox4.OutputFormat")
		Me.TextBox4.Style = "text-align: right"
		Me.TextBox4.Text = "EmployeeAmount"
		Me.TextBox4.Top = 0!
		Me.TextBox4.Width = 1.565236!
		'
		'TextBox5
		'
		Me.TextBox5.Height = 0.2!
		Me.TextBox5.Left = 6.139!
		Me.TextBox5.Name = "TextBox5"
		Me.TextBox5.OutputFormat = resources.GetString("TextBox5.OutputFormat")
		Me.TextBox5.Style = "text-align: right"
		Me.TextBox5.Text = "EmployerAmount"
		Me.TextBox5.Top = 0!
		Me.TextBox5.Width = 1.361!
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
		Me.ReportHeader.Height = 1.072222!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtEmployeeAmountSum, Me.txtEmployerAmountSum, Me.lblTotalRemittance, Me.txtTotalRemittance})
		Me.ReportFooter.Height = 0.6666667!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'txtEmployeeAmountSum
		'
		Me.txtEmployeeAmountSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtEmployeeAmountSum.Height = 0.2!
		Me.txtEmployeeAmountSum.Left = 4.205!
		Me.txtEmployeeAmountSum.Name = "txtEmployeeAmountSum"
		Me.txtEmployeeAmountSum.OutputFormat = resources.GetString("txtEmployeeAmountSum.OutputFormat")
		Me.txtEmployeeAmountSum.Style = "font-weight: bold; text-align: right"
		Me.txtEmployeeAmountSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtEmployeeAmountSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtEmployeeAmountSum.Text = "txtEmployeeAmountSum"
		Me.txtEmployeeAmountSum.Top = 0.09842521!
		Me.txtEmployeeAmountSum.Width = 1.565236!
		'
		'txtEmployerAmountSum
		'
		Me.txtEmployerAmountSum.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtEmployerAmountSum.Height = 0.2!
		Me.txtEmployerAmountSum.Left = 6.139!
		Me.txtEmployerAmountSum.Name = "txtEmployerAmountSum"
		Me.txtEmployerAmountSum.OutputFormat = resources.GetString("txtEmployerAmountSum.OutputFormat")
		Me.txtEmployerAmountSum.Style = "font-weight: bold; text-align: right"
		Me.txtEmployerAmountSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtEmployerAmountSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtEmployerAmountSum.Text = "txtEmployerAmountSum"
		Me.txtEmployerAmountSum.Top = 0.09842521!
		Me.txtEmployerAmountSum.Width = 1.361!
		'
		'lblTotalRemittance
		'
		Me.lblTotalRemittance.Height = 0.2!
		Me.lblTotalRemittance.HyperLink = Nothing
		Me.lblTotalRemittance.Left = 4.205!
		Me.lblTotalRemittance.Name = "lblTotalRemittance"
		Me.lblTotalRemittance.Style = "font-weight: bold; text-align: right"
		Me.lblTotalRemittance.Text = "Payment:"
		Me.lblTotalRemittance.Top = 0.4545455!
		Me.lblTotalRemittance.Width = 1.565236!
		'
		'txtTotalRemittance
		'
		Me.txtTotalRemittance.Height = 0.2!
		Me.txtTotalRemittance.Left = 6.1875!
		Me.txtTotalRemittance.Name = "txtTotalRemittance"
		Me.txtTotalRemittance.Style = "font-weight: bold; text-align: right"
		Me.txtTotalRemittance.Text = "txtTotalRemittance"
		Me.txtTotalRemittance.Top = 0.4429134!
		Me.txtTotalRemittance.Width = 1.3125!
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblChequeDate, Me.lblEmployeeName, Me.lblChequeNo, Me.lblEmployeeDeduction, Me.lblEmployerShare, Me.Line1})
		Me.PageHeader.Name = "PageHeader"
		'
		'lblChequeDate
		'
		Me.lblChequeDate.Height = 0.2!
		Me.lblChequeDate.HyperLink = Nothing
		Me.lblChequeDate.Left = 0!
		Me.lblChequeDate.Name = "lblChequeDate"
		Me.lblChequeDate.Style = "font-weight: bold"
		Me.lblChequeDate.Text = "Date"
		Me.lblChequeDate.Top = 0.00375805!
		Me.lblChequeDate.Width = 0.667!
		'
		'lblEmployeeName
		'
		Me.lblEmployeeName.Height = 0.2!
		Me.lblEmployeeName.HyperLink = Nothing
		Me.lblEmployeeName.Left = 0.822!
		Me.lblEmployeeName.Name = "lblEmployeeName"
		Me.lblEmployeeName.Style = "font-weight: bold"
		Me.lblEmployeeName.Text = "Employee"
		Me.lblEmployeeName.Top = 0.00375805!
		Me.lblEmployeeName.Width = 1.54!
		'
		'lblChequeNo
		'
		Me.lblChequeNo.Height = 0.2!
		Me.lblChequeNo.HyperLink = Nothing
		Me.lblChequeNo.Left = 2.46!
		Me.lblChequeNo.Name = "lblChequeNo"
		Me.lblChequeNo.Style = "font-weight: bold"
		Me.lblChequeNo.Text = "Reference"
		Me.lblChequeNo.Top = 0.00375805!
		Me.lblChequeNo.Width = 1.132519!
		'
		'lblEmployeeDeduction
		'
		Me.lblEmployeeDeduction.Height = 0.2!
		Me.lblEmployeeDeduction.HyperLink = Nothing
		Me.lblEmployeeDeduction.Left = 4.205!
		Me.lblEmployeeDeduction.Name = "lblEmployeeDeduction"
		Me.lblEmployeeDeduction.Style = "font-weight: bold; text-align: right"
		Me.lblEmployeeDeduction.Text = "Employee Share"
		Me.lblEmployeeDeduction.Top = 0!
		Me.lblEmployeeDeduction.Width = 1.565236!
		'
		'lblEmployerShare
		'
		Me.lblEmployerShare.Height = 0.2!
		Me.lblEmployerShare.HyperLink = Nothing
		Me.lblEmployerShare.Left = 5.993001!
		Me.lblEmployerShare.Name = "lblEmployerShare"
		Me.lblEmployerShare.Style = "font-weight: bold; text-align: right"
		Me.lblEmployerShare.Text = "Employer Share"
		Me.lblEmployerShare.Top = 0!
		Me.lblEmployerShare.Width = 1.506999!
		'
		'Line1
		'
		Me.Line1.Height = 0!
		Me.Line1.Left = 0!
		Me.Line1.LineWeight = 1!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0.1818182!
		Me.Line1.Width = 7.5!
		Me.Line1.X1 = 0!
		Me.Line1.X2 = 7.5!
		Me.Line1.Y1 = 0.1818182!
		Me.Line1.Y2 = 0.1818182!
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
		Me.subHeader.Height = 1.042!
		Me.subHeader.Left = 0!
		Me.subHeader.Name = "subHeader"
		Me.subHeader.Report = Nothing
		Me.subHeader.ReportName = "SubReport1"
		Me.subHeader.Top = 0!
		Me.subHeader.Width = 7.7!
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
		Me.rtfFooter.Top = -1.97906E-09!
		Me.rtfFooter.Width = 2.224!
		'
		'rptRemittanceGn
		'
		Me.MasterReport = False
		Me.PageSettings.DefaultPaperSize = False
		Me.PageSettings.Margins.Bottom = 0.5!
		Me.PageSettings.Margins.Left = 0.4!
		Me.PageSettings.Margins.Right = 0.4!
		Me.PageSettings.Margins.Top = 0.5!
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.7!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
				"ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14" &
				"pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13" &
				"pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox5, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployeeAmountSum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployerAmountSum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotalRemittance, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotalRemittance, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblChequeDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblChequeNo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEmployeeDeduction, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEmployerShare, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub


#End Region

#Region " Properties "

	''' <summary>
	''' Kept only for the header subreport, which shows it as its first row; it must be set before
	''' Run.
	''' </summary>
	Public WriteOnly Property DateRange As String

		Set(value As String)
			mstrDateRange = value
		End Set

	End Property


	''' <summary>
	''' Shown as the third and last row of the header subreport.
	''' </summary>
	Public WriteOnly Property TagString As String

		Set(value As String)
			mstrTagString = value
		End Set

	End Property


	Public WriteOnly Property ReturnNumber As Int32

		Set(value As Int32)
			' Stored with its localized caption in front, e.g. 12 becomes "<caption> 12". Set it
			' before Run, because the header reads it when it formats.
			mstrReturnNumber = utlMsg.GetString(-1092276246, "", "", "") & " " & value
		End Set

	End Property

#End Region

#Region " Event "

	Private Sub ReportFooter_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportFooter.Format

		' Parses the formatted summary texts back to decimals, so their output formats must stay
		' parseable by CDec. For example, 1,234.50 + 617.25 prints "1,851.75", and a negative sum
		' prints in parentheses.
		txtTotalRemittance.Text = _
			Format(CDec(txtEmployeeAmountSum.Text) + CDec(txtEmployerAmountSum.Text), "#,##0.00;(#,##0.00)")

	End Sub

	''' <summary>
	''' ReportStart fires inside Run before any section formats, so the bindings and captions are in
	''' place for the first detail row.
	''' </summary>
	Private Sub RemittanceGnReport_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart

		SetDataFields()

		FillFrenchCaptions()

	End Sub

#End Region

#Region " Private Properties "

	''' <summary>
	''' Each field stays Nothing until its write-only property is set.
	''' </summary>
	Private mstrDateRange, mstrTagString, mstrReturnNumber As String

#End Region

#Region " Private Methods "

	Private Sub FillFrenchCaptions()
		' The designer captions are English; they are replaced only when the language is not
		' English.
		If Not prxLanguage.IsEnglish() Then
			lblEmployeeDeduction.Text = "Quote-part employé"
			lblEmployerShare.Text = "Quote-part employeur"
			lblEmployeeName.Text = "Nom de l'employé"
			lblChequeDate.Text = "Date"
			lblChequeNo.Text = "Référence"
			lblTotalRemittance.Text = "Paiement :"
		End If
	End Sub

	''' <summary>
	''' Cheque date and cheque number come from the clsGXPayCheques field enum, while name and both
	''' amounts come from clsGXPayChequeWithRemittance, so the data source must expose all five
	''' columns.
	''' </summary>
	Private Sub SetDataFields()

		utlReport.SetField(
			TextBox1, clsGXPayCheques.menmFields.ChequeDate, "")
		utlReport.SetField(
			TextBox2, clsGXPayChequeWithRemittance.menmCols.EmployeeName, "")
		utlReport.SetField(
			TextBox3, clsGXPayCheques.menmFields.ChequeNumber, "")
		utlReport.SetField(
			TextBox4, clsGXPayChequeWithRemittance.menmCols.EmployeeAmount, "")
		utlReport.SetField(
			TextBox5, clsGXPayChequeWithRemittance.menmCols.EmployerAmount, "")
		' The summary boxes bind to the same fields as the detail amounts, so their grand totals
		' add up exactly those columns.
		utlReport.SetField(
			txtEmployeeAmountSum, clsGXPayChequeWithRemittance.menmCols.EmployeeAmount, "")
		utlReport.SetField(
			txtEmployerAmountSum, clsGXPayChequeWithRemittance.menmCols.EmployerAmount, "")

	End Sub

#End Region

#Region " IAEActiveReports "

	Public Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
		' A shallow copy, so the clone shares this report's sections, controls and data source.
		Return Me.MemberwiseClone()
	End Function

	''' <summary>
	''' Exposes the pages produced by agxRun.
	''' </summary>
	Public ReadOnly Property agxDocument As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
		Get
			Return Me.Document
		End Get
	End Property

	''' <summary>
	''' Run raises both ReportStart handlers, so DateRange, ReturnNumber, TagString and
	''' agxDataSource must be set before calling it.
	''' </summary>
	Public Sub agxRun() Implements IAEActiveReport.agxRun
		Me.Run()
	End Sub

	Public ReadOnly Property agxState As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
		Get
			Return Me.State
		End Get
	End Property

	''' <summary>
	''' Passes straight through to the report's own DataSource, which the bindings from
	''' SetDataFields read from.
	''' </summary>
	Public Property agxDataSource As Object Implements IAEActiveReport.agxDataSource
		Get
			Return Me.DataSource
		End Get
		Set(value As Object)
			Me.DataSource = value
		End Set
	End Property

#End Region

	''' <summary>
	''' A fresh header subreport is built each time the report header formats, so it always picks up
	''' the current values of the three header fields.
	''' </summary>
	Private Sub ReportHeader_Format(sender As Object, e As EventArgs) Handles ReportHeader.Format

		Dim rptSubheader As New rptCommonHeaderSubReport

		' The header title comes from a localized message rather than from this report's own name.
		rptSubheader.ReportName = utlMsg.GetString(-2042185425, "", "", "")
		' Keeps the shared header the same width as this report, so its layout lines up with the
		' columns.
		rptSubheader.PrintWidth = Me.PrintWidth
		' Rows print in this order: date range, return number, tag string. Any property not set
		' before Run passes Nothing.
		rptSubheader.agxDataSource =
			New clsLinqStringList() {New clsLinqStringList(mstrDateRange),
									 New clsLinqStringList(mstrReturnNumber),
									 New clsLinqStringList(mstrTagString)}

		' The designer leaves subHeader.Report as Nothing, so the header shows content only after
		' this assignment.
		Me.subHeader.Report = rptSubheader

	End Sub

	''' <summary>
	''' A second ReportStart handler that hands the page-number box, date box and rich-text footer
	''' to the shared footer setup, together with this report's print width.
	''' </summary>
	Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
		utlReport.SetReportFooter(Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter, Me.PrintWidth)
	End Sub

End Class
