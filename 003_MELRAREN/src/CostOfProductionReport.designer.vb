<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CostOfProductionReport
	Inherits GrapeCity.ActiveReports.SectionReport

	Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
		MyBase.Dispose(disposing)
	End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> _
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CostOfProductionReport))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtDetailLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.picChart = New GrapeCity.ActiveReports.SectionReportModel.Picture()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtCategory = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtYearMinus1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtYearMinus2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtYearMinus3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtYearMinus4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblCategory = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.txtOptions = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtCurrentPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblPageOf = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtTotalPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblPrintDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus4Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus3Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus2Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceMinus1Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBalanceTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDetailLabel, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCategory, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtOptions, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus4Total, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus3Total, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus2Total, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceMinus1Total, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBalanceTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.ColumnSpacing = 0.0!
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBalance, Me.txtBalanceMinus1, Me.txtBalanceMinus2, Me.txtBalanceMinus3, Me.txtBalanceMinus4, Me.txtDetailLabel})
		Me.Detail.Height = 0.2083333!
		Me.Detail.Name = "Detail"
		'
		'txtBalance
		'
		Me.txtBalance.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalance.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalance.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalance.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalance.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalance.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalance.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalance.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalance.CanGrow = False
		Me.txtBalance.DataField = "Expense"
		Me.txtBalance.Height = 0.2!
		Me.txtBalance.Left = 6.491667!
		Me.txtBalance.Name = "txtBalance"
		Me.txtBalance.OutputFormat = resources.GetString("txtBalance.OutputFormat")
		Me.txtBalance.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 10pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalance.Text = Nothing
		Me.txtBalance.Top = 0.0!
		Me.txtBalance.Width = 1.0!
		'
		'txtBalanceMinus1
		'
		Me.txtBalanceMinus1.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1.CanGrow = False
		Me.txtBalanceMinus1.DataField = "ExpenseMinus1"
		Me.txtBalanceMinus1.Height = 0.2!
		Me.txtBalanceMinus1.Left = 5.45!
		Me.txtBalanceMinus1.Name = "txtBalanceMinus1"
		Me.txtBalanceMinus1.OutputFormat = resources.GetString("txtBalanceMinus1.OutputFormat")
		Me.txtBalanceMinus1.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 10pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus1.Text = Nothing
		Me.txtBalanceMinus1.Top = 0.0!
		Me.txtBalanceMinus1.Width = 1.0!
		'
		'txtBalanceMinus2
		'
		Me.txtBalanceMinus2.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2.CanGrow = False
		Me.txtBalanceMinus2.DataField = "ExpenseMinus2"
		Me.txtBalanceMinus2.Height = 0.2!
		Me.txtBalanceMinus2.Left = 4.4!
		Me.txtBalanceMinus2.Name = "txtBalanceMinus2"
		Me.txtBalanceMinus2.OutputFormat = resources.GetString("txtBalanceMinus2.OutputFormat")
		Me.txtBalanceMinus2.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 10pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus2.Text = Nothing
		Me.txtBalanceMinus2.Top = 0.0!
		Me.txtBalanceMinus2.Width = 1.0!
		'
		'txtBalanceMinus3
		'
		Me.txtBalanceMinus3.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3.CanGrow = False
		Me.txtBalanceMinus3.DataField = "ExpenseMinus3"
		Me.txtBalanceMinus3.Height = 0.2!
		Me.txtBalanceMinus3.Left = 3.35!
		Me.txtBalanceMinus3.Name = "txtBalanceMinus3"
		Me.txtBalanceMinus3.OutputFormat = resources.GetString("txtBalanceMinus3.OutputFormat")
		Me.txtBalanceMinus3.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 10pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus3.Text = Nothing
		Me.txtBalanceMinus3.Top = 0.0!
		Me.txtBalanceMinus3.Width = 1.0!
		'
		'txtBalanceMinus4
		'
		Me.txtBalanceMinus4.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4.CanGrow = False
		Me.txtBalanceMinus4.DataField = "ExpenseMinus4"
		Me.txtBalanceMinus4.Height = 0.2!
		Me.txtBalanceMinus4.Left = 2.3!
		Me.txtBalanceMinus4.Name = "txtBalanceMinus4"
		Me.txtBalanceMinus4.OutputFormat = resources.GetString("txtBalanceMinus4.OutputFormat")
		Me.txtBalanceMinus4.Style = "ddo-char-set: 1; text-align: right; font-weight: normal; font-size: 10pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus4.Text = Nothing
		Me.txtBalanceMinus4.Top = 0.0!
		Me.txtBalanceMinus4.Width = 1.0!
		'
		'txtDetailLabel
		'
		Me.txtDetailLabel.Border.BottomColor = System.Drawing.Color.Black
		Me.txtDetailLabel.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDetailLabel.Border.LeftColor = System.Drawing.Color.Black
		Me.txtDetailLabel.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDetailLabel.Border.RightColor = System.Drawing.Color.Black
		Me.txtDetailLabel.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDetailLabel.Border.TopColor = System.Drawing.Color.Black
		Me.txtDetailLabel.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtDetailLabel.DataField = "Category"
		Me.txtDetailLabel.Height = 0.2!
		Me.txtDetailLabel.Left = 0.0!
		Me.txtDetailLabel.Name = "txtDetailLabel"
		Me.txtDetailLabel.Style = ""
		Me.txtDetailLabel.Text = Nothing
		Me.txtDetailLabel.Top = 0.0!
		Me.txtDetailLabel.Width = 2.25!
		'
		'ReportHeader
		'
		Me.ReportHeader.Height = 0.0!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picChart, Me.txtTotal, Me.txtBalanceMinus4Total, Me.txtBalanceMinus3Total, Me.txtBalanceMinus2Total, Me.txtBalanceMinus1Total, Me.txtBalanceTotal})
		Me.ReportFooter.Height = 4.125!
		Me.ReportFooter.KeepTogether = True
		Me.ReportFooter.Name = "ReportFooter"
		'
		'picChart
		'
		Me.picChart.Border.BottomColor = System.Drawing.Color.Black
		Me.picChart.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.picChart.Border.LeftColor = System.Drawing.Color.Black
		Me.picChart.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.picChart.Border.RightColor = System.Drawing.Color.Black
		Me.picChart.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.picChart.Border.TopColor = System.Drawing.Color.Black
		Me.picChart.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.picChart.Height = 3.7!
		Me.picChart.Image = Nothing
		Me.picChart.ImageData = Nothing
		Me.picChart.Left = 0.05!
		Me.picChart.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.picChart.LineWeight = 0.0!
		Me.picChart.Name = "picChart"
		Me.picChart.Top = 0.35!
		Me.picChart.Width = 7.4!
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.lblTitle, Me.txtCategory, Me.txtYear, Me.txtYearMinus1, Me.txtYearMinus2, Me.txtYearMinus3, Me.txtYearMinus4, Me.lblCategory, Me.Line1, Me.txtOptions})
		Me.PageHeader.Height = 1.552083!
		Me.PageHeader.Name = "PageHeader"
		'
		'txtName
		'
		Me.txtName.Border.BottomColor = System.Drawing.Color.Black
		Me.txtName.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtName.Border.LeftColor = System.Drawing.Color.Black
		Me.txtName.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtName.Border.RightColor = System.Drawing.Color.Black
		Me.txtName.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtName.Border.TopColor = System.Drawing.Color.Black
		Me.txtName.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtName.CanGrow = False
		Me.txtName.Height = 0.2356463!
		Me.txtName.Left = 0.0!
		Me.txtName.Name = "txtName"
		Me.txtName.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; font-fam" &
	"ily: Arial; "
		Me.txtName.Text = "Name"
		Me.txtName.Top = 0.01041667!
		Me.txtName.Width = 7.478472!
		'
		'lblTitle
		'
		Me.lblTitle.Border.BottomColor = System.Drawing.Color.Black
		Me.lblTitle.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Border.LeftColor = System.Drawing.Color.Black
		Me.lblTitle.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Border.RightColor = System.Drawing.Color.Black
		Me.lblTitle.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Border.TopColor = System.Drawing.Color.Black
		Me.lblTitle.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblTitle.Height = 0.3!
		Me.lblTitle.HyperLink = Nothing
		Me.lblTitle.Left = 0.0!
		Me.lblTitle.Name = "lblTitle"
		Me.lblTitle.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 18pt; font-fam" &
	"ily: Arial; "
		Me.lblTitle.Text = "Cost of Production Report"
		Me.lblTitle.Top = 0.2583334!
		Me.lblTitle.Width = 7.5!
		'
		'txtCategory
		'
		Me.txtCategory.Border.BottomColor = System.Drawing.Color.Black
		Me.txtCategory.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCategory.Border.LeftColor = System.Drawing.Color.Black
		Me.txtCategory.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCategory.Border.RightColor = System.Drawing.Color.Black
		Me.txtCategory.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCategory.Border.TopColor = System.Drawing.Color.Black
		Me.txtCategory.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCategory.CanGrow = False
		Me.txtCategory.Height = 0.211!
		Me.txtCategory.Left = 0.0!
		Me.txtCategory.Name = "txtCategory"
		Me.txtCategory.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; font-fam" &
	"ily: Arial; vertical-align: middle; "
		Me.txtCategory.Text = "Category"
		Me.txtCategory.Top = 0.5885417!
		Me.txtCategory.Width = 7.478!
		'
		'txtYear
		'
		Me.txtYear.Border.BottomColor = System.Drawing.Color.Black
		Me.txtYear.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYear.Border.LeftColor = System.Drawing.Color.Black
		Me.txtYear.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYear.Border.RightColor = System.Drawing.Color.Black
		Me.txtYear.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYear.Border.TopColor = System.Drawing.Color.Black
		Me.txtYear.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYear.CanGrow = False
		Me.txtYear.Height = 0.35!
		Me.txtYear.Left = 6.5!
		Me.txtYear.Name = "txtYear"
		Me.txtYear.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-fa" &
	"mily: Arial; vertical-align: bottom; "
		Me.txtYear.Text = Nothing
		Me.txtYear.Top = 1.102083!
		Me.txtYear.Width = 1.0!
		'
		'txtYearMinus1
		'
		Me.txtYearMinus1.Border.BottomColor = System.Drawing.Color.Black
		Me.txtYearMinus1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus1.Border.LeftColor = System.Drawing.Color.Black
		Me.txtYearMinus1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus1.Border.RightColor = System.Drawing.Color.Black
		Me.txtYearMinus1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus1.Border.TopColor = System.Drawing.Color.Black
		Me.txtYearMinus1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus1.CanGrow = False
		Me.txtYearMinus1.Height = 0.35!
		Me.txtYearMinus1.Left = 5.449999!
		Me.txtYearMinus1.Name = "txtYearMinus1"
		Me.txtYearMinus1.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-fa" &
	"mily: Arial; vertical-align: bottom; "
		Me.txtYearMinus1.Text = Nothing
		Me.txtYearMinus1.Top = 1.102083!
		Me.txtYearMinus1.Width = 1.0!
		'
		'txtYearMinus2
		'
		Me.txtYearMinus2.Border.BottomColor = System.Drawing.Color.Black
		Me.txtYearMinus2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus2.Border.LeftColor = System.Drawing.Color.Black
		Me.txtYearMinus2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus2.Border.RightColor = System.Drawing.Color.Black
		Me.txtYearMinus2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus2.Border.TopColor = System.Drawing.Color.Black
		Me.txtYearMinus2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus2.CanGrow = False
		Me.txtYearMinus2.Height = 0.35!
		Me.txtYearMinus2.Left = 4.4!
		Me.txtYearMinus2.Name = "txtYearMinus2"
		Me.txtYearMinus2.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-fa" &
	"mily: Arial; vertical-align: bottom; "
		Me.txtYearMinus2.Text = Nothing
		Me.txtYearMinus2.Top = 1.102083!
		Me.txtYearMinus2.Width = 1.0!
		'
		'txtYearMinus3
		'
		Me.txtYearMinus3.Border.BottomColor = System.Drawing.Color.Black
		Me.txtYearMinus3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus3.Border.LeftColor = System.Drawing.Color.Black
		Me.txtYearMinus3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus3.Border.RightColor = System.Drawing.Color.Black
		Me.txtYearMinus3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus3.Border.TopColor = System.Drawing.Color.Black
		Me.txtYearMinus3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus3.CanGrow = False
		Me.txtYearMinus3.Height = 0.35!
		Me.txtYearMinus3.Left = 3.35!
		Me.txtYearMinus3.Name = "txtYearMinus3"
		Me.txtYearMinus3.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-fa" &
	"mily: Arial; vertical-align: bottom; "
		Me.txtYearMinus3.Text = Nothing
		Me.txtYearMinus3.Top = 1.102083!
		Me.txtYearMinus3.Width = 1.0!
		'
		'txtYearMinus4
		'
		Me.txtYearMinus4.Border.BottomColor = System.Drawing.Color.Black
		Me.txtYearMinus4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus4.Border.LeftColor = System.Drawing.Color.Black
		Me.txtYearMinus4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus4.Border.RightColor = System.Drawing.Color.Black
		Me.txtYearMinus4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus4.Border.TopColor = System.Drawing.Color.Black
		Me.txtYearMinus4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtYearMinus4.CanGrow = False
		Me.txtYearMinus4.Height = 0.35!
		Me.txtYearMinus4.Left = 2.3!
		Me.txtYearMinus4.Name = "txtYearMinus4"
		Me.txtYearMinus4.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-fa" &
	"mily: Arial; vertical-align: bottom; "
		Me.txtYearMinus4.Text = Nothing
		Me.txtYearMinus4.Top = 1.102083!
		Me.txtYearMinus4.Width = 1.0!
		'
		'lblCategory
		'
		Me.lblCategory.Border.BottomColor = System.Drawing.Color.Black
		Me.lblCategory.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCategory.Border.LeftColor = System.Drawing.Color.Black
		Me.lblCategory.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCategory.Border.RightColor = System.Drawing.Color.Black
		Me.lblCategory.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCategory.Border.TopColor = System.Drawing.Color.Black
		Me.lblCategory.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblCategory.Height = 0.35!
		Me.lblCategory.HyperLink = Nothing
		Me.lblCategory.Left = 0.0!
		Me.lblCategory.Name = "lblCategory"
		Me.lblCategory.Style = "ddo-char-set: 0; font-weight: bold; font-size: 9.75pt; font-family: Arial; vertica" &
	"l-align: bottom; "
		Me.lblCategory.Text = "Category"
		Me.lblCategory.Top = 1.102083!
		Me.lblCategory.Width = 2.25!
		'
		'Line1
		'
		Me.Line1.Border.BottomColor = System.Drawing.Color.Black
		Me.Line1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.Line1.Border.LeftColor = System.Drawing.Color.Black
		Me.Line1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.Line1.Border.RightColor = System.Drawing.Color.Black
		Me.Line1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.Line1.Border.TopColor = System.Drawing.Color.Black
		Me.Line1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.Line1.Height = 0.0!
		Me.Line1.Left = 0.0!
		Me.Line1.LineWeight = 1.0!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 1.502083!
		Me.Line1.Width = 7.5!
		Me.Line1.X1 = 0.0!
		Me.Line1.X2 = 7.5!
		Me.Line1.Y1 = 1.502083!
		Me.Line1.Y2 = 1.502083!
		'
		'txtOptions
		'
		Me.txtOptions.Border.BottomColor = System.Drawing.Color.Black
		Me.txtOptions.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtOptions.Border.LeftColor = System.Drawing.Color.Black
		Me.txtOptions.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtOptions.Border.RightColor = System.Drawing.Color.Black
		Me.txtOptions.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtOptions.Border.TopColor = System.Drawing.Color.Black
		Me.txtOptions.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtOptions.CanGrow = False
		Me.txtOptions.Height = 0.211!
		Me.txtOptions.Left = 0.0!
		Me.txtOptions.Name = "txtOptions"
		Me.txtOptions.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; font-fam" &
	"ily: Arial; vertical-align: middle; "
		Me.txtOptions.Text = "Options"
		Me.txtOptions.Top = 0.8!
		Me.txtOptions.Width = 7.478!
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblPage, Me.txtCurrentPage, Me.lblPageOf, Me.txtTotalPages, Me.lblPrintDateTime})
		Me.PageFooter.Height = 0.3215278!
		Me.PageFooter.Name = "PageFooter"
		'
		'lblPage
		'
		Me.lblPage.Border.BottomColor = System.Drawing.Color.Black
		Me.lblPage.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPage.Border.LeftColor = System.Drawing.Color.Black
		Me.lblPage.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPage.Border.RightColor = System.Drawing.Color.Black
		Me.lblPage.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPage.Border.TopColor = System.Drawing.Color.Black
		Me.lblPage.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPage.Height = 0.2!
		Me.lblPage.HyperLink = Nothing
		Me.lblPage.Left = 6.3125!
		Me.lblPage.Name = "lblPage"
		Me.lblPage.Style = ""
		Me.lblPage.Text = "Page"
		Me.lblPage.Top = 0.0625!
		Me.lblPage.Width = 0.375!
		'
		'txtCurrentPage
		'
		Me.txtCurrentPage.Border.BottomColor = System.Drawing.Color.Black
		Me.txtCurrentPage.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCurrentPage.Border.LeftColor = System.Drawing.Color.Black
		Me.txtCurrentPage.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCurrentPage.Border.RightColor = System.Drawing.Color.Black
		Me.txtCurrentPage.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCurrentPage.Border.TopColor = System.Drawing.Color.Black
		Me.txtCurrentPage.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtCurrentPage.Height = 0.2!
		Me.txtCurrentPage.Left = 6.71875!
		Me.txtCurrentPage.Name = "txtCurrentPage"
		Me.txtCurrentPage.Style = "text-align: center; "
		Me.txtCurrentPage.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtCurrentPage.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
		Me.txtCurrentPage.Text = Nothing
		Me.txtCurrentPage.Top = 0.0625!
		Me.txtCurrentPage.Width = 0.25!
		'
		'lblPageOf
		'
		Me.lblPageOf.Border.BottomColor = System.Drawing.Color.Black
		Me.lblPageOf.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageOf.Border.LeftColor = System.Drawing.Color.Black
		Me.lblPageOf.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageOf.Border.RightColor = System.Drawing.Color.Black
		Me.lblPageOf.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageOf.Border.TopColor = System.Drawing.Color.Black
		Me.lblPageOf.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPageOf.Height = 0.2!
		Me.lblPageOf.HyperLink = Nothing
		Me.lblPageOf.Left = 7.0!
		Me.lblPageOf.Name = "lblPageOf"
		Me.lblPageOf.Style = ""
		Me.lblPageOf.Text = "of"
		Me.lblPageOf.Top = 0.0625!
		Me.lblPageOf.Width = 0.1875!
		'
		'txtTotalPages
		'
		Me.txtTotalPages.Border.BottomColor = System.Drawing.Color.Black
		Me.txtTotalPages.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotalPages.Border.LeftColor = System.Drawing.Color.Black
		Me.txtTotalPages.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotalPages.Border.RightColor = System.Drawing.Color.Black
		Me.txtTotalPages.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotalPages.Border.TopColor = System.Drawing.Color.Black
		Me.txtTotalPages.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotalPages.Height = 0.2!
		Me.txtTotalPages.Left = 7.21875!
		Me.txtTotalPages.Name = "txtTotalPages"
		Me.txtTotalPages.Style = "text-align: center; "
		Me.txtTotalPages.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.PageCount
		Me.txtTotalPages.Text = Nothing
		Me.txtTotalPages.Top = 0.0625!
		Me.txtTotalPages.Width = 0.2556195!
		'
		'lblPrintDateTime
		'
		Me.lblPrintDateTime.Border.BottomColor = System.Drawing.Color.Black
		Me.lblPrintDateTime.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPrintDateTime.Border.LeftColor = System.Drawing.Color.Black
		Me.lblPrintDateTime.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPrintDateTime.Border.RightColor = System.Drawing.Color.Black
		Me.lblPrintDateTime.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPrintDateTime.Border.TopColor = System.Drawing.Color.Black
		Me.lblPrintDateTime.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.lblPrintDateTime.Height = 0.2!
		Me.lblPrintDateTime.HyperLink = Nothing
		Me.lblPrintDateTime.Left = 0.0!
		Me.lblPrintDateTime.Name = "lblPrintDateTime"
		Me.lblPrintDateTime.Style = ""
		Me.lblPrintDateTime.Text = ""
		Me.lblPrintDateTime.Top = 0.0625!
		Me.lblPrintDateTime.Width = 1.984375!
		'
		'txtTotal
		'
		Me.txtTotal.Border.BottomColor = System.Drawing.Color.Black
		Me.txtTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotal.Border.LeftColor = System.Drawing.Color.Black
		Me.txtTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotal.Border.RightColor = System.Drawing.Color.Black
		Me.txtTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotal.Border.TopColor = System.Drawing.Color.Black
		Me.txtTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtTotal.Height = 0.2!
		Me.txtTotal.Left = 0.0!
		Me.txtTotal.Name = "txtTotal"
		Me.txtTotal.Style = "font-weight: bold; font-size: 9.75pt; "
		Me.txtTotal.Text = "Total"
		Me.txtTotal.Top = 0.0!
		Me.txtTotal.Width = 2.25!
		'
		'txtBalanceMinus4Total
		'
		Me.txtBalanceMinus4Total.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4Total.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4Total.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4Total.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus4Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus4Total.CanGrow = False
		Me.txtBalanceMinus4Total.DataField = "ExpenseMinus4"
		Me.txtBalanceMinus4Total.Height = 0.2!
		Me.txtBalanceMinus4Total.Left = 2.3!
		Me.txtBalanceMinus4Total.Name = "txtBalanceMinus4Total"
		Me.txtBalanceMinus4Total.OutputFormat = resources.GetString("txtBalanceMinus4Total.OutputFormat")
		Me.txtBalanceMinus4Total.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus4Total.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtBalanceMinus4Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtBalanceMinus4Total.Text = Nothing
		Me.txtBalanceMinus4Total.Top = 0.0!
		Me.txtBalanceMinus4Total.Width = 1.0!
		'
		'txtBalanceMinus3Total
		'
		Me.txtBalanceMinus3Total.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3Total.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3Total.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3Total.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus3Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus3Total.CanGrow = False
		Me.txtBalanceMinus3Total.DataField = "ExpenseMinus3"
		Me.txtBalanceMinus3Total.Height = 0.2!
		Me.txtBalanceMinus3Total.Left = 3.35!
		Me.txtBalanceMinus3Total.Name = "txtBalanceMinus3Total"
		Me.txtBalanceMinus3Total.OutputFormat = resources.GetString("txtBalanceMinus3Total.OutputFormat")
		Me.txtBalanceMinus3Total.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus3Total.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtBalanceMinus3Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtBalanceMinus3Total.Text = Nothing
		Me.txtBalanceMinus3Total.Top = 0.0!
		Me.txtBalanceMinus3Total.Width = 1.0!
		'
		'txtBalanceMinus2Total
		'
		Me.txtBalanceMinus2Total.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2Total.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2Total.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2Total.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus2Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus2Total.CanGrow = False
		Me.txtBalanceMinus2Total.DataField = "ExpenseMinus2"
		Me.txtBalanceMinus2Total.Height = 0.2!
		Me.txtBalanceMinus2Total.Left = 4.4!
		Me.txtBalanceMinus2Total.Name = "txtBalanceMinus2Total"
		Me.txtBalanceMinus2Total.OutputFormat = resources.GetString("txtBalanceMinus2Total.OutputFormat")
		Me.txtBalanceMinus2Total.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus2Total.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtBalanceMinus2Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtBalanceMinus2Total.Text = Nothing
		Me.txtBalanceMinus2Total.Top = 0.0!
		Me.txtBalanceMinus2Total.Width = 1.0!
		'
		'txtBalanceMinus1Total
		'
		Me.txtBalanceMinus1Total.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1Total.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1Total.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1Total.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1Total.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1Total.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1Total.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceMinus1Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceMinus1Total.CanGrow = False
		Me.txtBalanceMinus1Total.DataField = "ExpenseMinus1"
		Me.txtBalanceMinus1Total.Height = 0.2!
		Me.txtBalanceMinus1Total.Left = 5.45!
		Me.txtBalanceMinus1Total.Name = "txtBalanceMinus1Total"
		Me.txtBalanceMinus1Total.OutputFormat = resources.GetString("txtBalanceMinus1Total.OutputFormat")
		Me.txtBalanceMinus1Total.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-f" &
	"amily: Arial; vertical-align: middle; "
		Me.txtBalanceMinus1Total.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtBalanceMinus1Total.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtBalanceMinus1Total.Text = Nothing
		Me.txtBalanceMinus1Total.Top = 0.0!
		Me.txtBalanceMinus1Total.Width = 1.0!
		'
		'txtBalanceTotal
		'
		Me.txtBalanceTotal.Border.BottomColor = System.Drawing.Color.Black
		Me.txtBalanceTotal.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceTotal.Border.LeftColor = System.Drawing.Color.Black
		Me.txtBalanceTotal.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceTotal.Border.RightColor = System.Drawing.Color.Black
		Me.txtBalanceTotal.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceTotal.Border.TopColor = System.Drawing.Color.Black
		Me.txtBalanceTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
		Me.txtBalanceTotal.CanGrow = False
		Me.txtBalanceTotal.DataField = "Expense"
		Me.txtBalanceTotal.Height = 0.2!
		Me.txtBalanceTotal.Left = 6.491667!
		Me.txtBalanceTotal.Name = "txtBalanceTotal"
		Me.txtBalanceTotal.OutputFormat = resources.GetString("txtBalanceTotal.OutputFormat")
		Me.txtBalanceTotal.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 9.75pt; font-fa" &
	"mily: Arial; vertical-align: middle; "
		Me.txtBalanceTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtBalanceTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtBalanceTotal.Text = Nothing
		Me.txtBalanceTotal.Top = 0.0!
		Me.txtBalanceTotal.Width = 1.0!
		'
		'CostOfProductionReport
		'
		Me.MasterReport = False
		Me.PageSettings.Margins.Bottom = 0.5!
		Me.PageSettings.Margins.Left = 0.5!
		Me.PageSettings.Margins.Right = 0.5!
		Me.PageSettings.Margins.Top = 0.5!
		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.5!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-siz" &
            "e: 14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
		CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDetailLabel, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCategory, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtYearMinus1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtYearMinus2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtYearMinus3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtYearMinus4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblCategory, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtOptions, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus4Total, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus3Total, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus2Total, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceMinus1Total, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBalanceTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
	Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Friend WithEvents txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Friend WithEvents txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtCategory As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtYearMinus1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtYearMinus2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtYearMinus3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtYearMinus4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents lblCategory As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtCurrentPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents lblPageOf As GrapeCity.ActiveReports.SectionReportModel.Label
	Friend WithEvents txtTotalPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents lblPrintDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
	Private WithEvents picChart As GrapeCity.ActiveReports.SectionReportModel.Picture
	Friend WithEvents txtOptions As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtDetailLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus4Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus3Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus2Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceMinus1Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Friend WithEvents txtBalanceTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
