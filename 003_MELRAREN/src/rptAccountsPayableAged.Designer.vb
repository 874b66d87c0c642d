Partial Class rptAccountsPayableAged
    Inherits GrapeCity.ActiveReports.SectionReport

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountsPayableAged))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.txtCurrentAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt30Days = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt60Days = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txt90Days = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtOver90 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblCardName = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.txtTotal30Days = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotal60Days = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotal90Days = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotalOver90 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTotalAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line5 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.Line6 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.lblSupplier = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lbl30Days = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lbl60Days = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lbl90Days = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblOver90 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
		Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
		CType(Me.txtCurrentAmount, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txt30Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txt60Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txt90Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtOver90, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtTotal30Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtTotal60Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtTotal90Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtTotalOver90, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtTotalAmount, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblSupplier, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lbl30Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lbl60Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lbl90Days, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.lblOver90, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit
		CType(Me,System.ComponentModel.ISupportInitialize).BeginInit
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCurrentAmount, Me.txt30Days, Me.txt60Days, Me.txt90Days, Me.txtOver90, Me.lblCardName})
		Me.Detail.Height = 0.2076389!
		Me.Detail.Name = "Detail"
		'
		'txtCurrentAmount
		'
		Me.txtCurrentAmount.Height = 0.2!
		Me.txtCurrentAmount.Left = 2.188!
		Me.txtCurrentAmount.Name = "txtCurrentAmount"
		Me.txtCurrentAmount.Style = "text-align: right"
		Me.txtCurrentAmount.Text = "txtCurrentAmount"
		Me.txtCurrentAmount.Top = 0!
		Me.txtCurrentAmount.Width = 1!
		'
		'txt30Days
		'
		Me.txt30Days.Height = 0.2!
		Me.txt30Days.Left = 3.313!
		Me.txt30Days.Name = "txt30Days"
		Me.txt30Days.Style = "text-align: right"
		Me.txt30Days.Text = "txt30Days"
		Me.txt30Days.Top = 0!
		Me.txt30Days.Width = 1!
		'
		'txt60Days
		'
		Me.txt60Days.Height = 0.2!
		Me.txt60Days.Left = 4.438!
		Me.txt60Days.Name = "txt60Days"
		Me.txt60Days.Style = "text-align: right"
		Me.txt60Days.Text = "txt60Days"
		Me.txt60Days.Top = 0!
		Me.txt60Days.Width = 1!
		'
		'txt90Days
		'
		Me.txt90Days.Height = 0.2!
		Me.txt90Days.Left = 5.628!
		Me.txt90Days.Name = "txt90Days"
		Me.txt90Days.Style = "text-align: right"
		Me.txt90Days.Text = "txt90Days"
		Me.txt90Days.Top = 0!
		Me.txt90Days.Width = 1!
		'
		'txtOver90
		'
		Me.txtOver90.Height = 0.2!
		Me.txtOver90.Left = 6.6875!
		Me.txtOver90.Name = "txtOver90"
		Me.txtOver90.Style = "text-align: right"
		Me.txtOver90.Text = "txtOver90"
		Me.txtOver90.Top = 0!
		Me.txtOver90.Width = 1!
		'
		'lblCardName
		'
		Me.lblCardName.Height = 0.2!
		Me.lblCardName.HyperLink = Nothing
		Me.lblCardName.Left = 0!
		Me.lblCardName.Name = "lblCardName"
		Me.lblCardName.Style = ""
		Me.lblCardName.Text = "lblCardName"
		Me.lblCardName.Top = 0!
		Me.lblCardName.Width = 2.125!
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
		Me.ReportHeader.Height = 1!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'subHeader
		'
		Me.subHeader.CloseBorder = false
		Me.subHeader.Height = 1!
		Me.subHeader.Left = 0.00999999!
		Me.subHeader.Name = "subHeader"
		Me.subHeader.Report = Nothing
		Me.subHeader.ReportName = "SubReport1"
		Me.subHeader.Top = 0!
		Me.subHeader.Width = 7.677!
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotal30Days, Me.txtTotal60Days, Me.txtTotal90Days, Me.txtTotalOver90, Me.txtTotalAmount, Me.Line2, Me.Line3, Me.Line4, Me.Line5, Me.Line6})
		Me.ReportFooter.Height = 0.2909722!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'txtTotal30Days
		'
		Me.txtTotal30Days.Height = 0.2!
		Me.txtTotal30Days.Left = 3.313!
		Me.txtTotal30Days.Name = "txtTotal30Days"
		Me.txtTotal30Days.Style = "font-weight: bold; text-align: right"
		Me.txtTotal30Days.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtTotal30Days.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotal30Days.Text = "txtTotal30Days"
		Me.txtTotal30Days.Top = 0.04545454!
		Me.txtTotal30Days.Width = 1!
		'
		'txtTotal60Days
		'
		Me.txtTotal60Days.Height = 0.2!
		Me.txtTotal60Days.Left = 4.438!
		Me.txtTotal60Days.Name = "txtTotal60Days"
		Me.txtTotal60Days.Style = "font-weight: bold; text-align: right"
		Me.txtTotal60Days.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtTotal60Days.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotal60Days.Text = "txtTotal60Days"
		Me.txtTotal60Days.Top = 0.04545454!
		Me.txtTotal60Days.Width = 1!
		'
		'txtTotal90Days
		'
		Me.txtTotal90Days.Height = 0.2!
		Me.txtTotal90Days.Left = 5.628!
		Me.txtTotal90Days.Name = "txtTotal90Days"
		Me.txtTotal90Days.Style = "font-weight: bold; text-align: right"
		Me.txtTotal90Days.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtTotal90Days.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotal90Days.Text = "txtTotal90Days"
		Me.txtTotal90Days.Top = 0.04545454!
		Me.txtTotal90Days.Width = 1!
		'
		'txtTotalOver90
		'
		Me.txtTotalOver90.Height = 0.2!
		Me.txtTotalOver90.Left = 6.75!
		Me.txtTotalOver90.Name = "txtTotalOver90"
		Me.txtTotalOver90.Style = "font-weight: bold; text-align: right"
		Me.txtTotalOver90.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtTotalOver90.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotalOver90.Text = "txtTotalOver90"
		Me.txtTotalOver90.Top = 0.04545454!
		Me.txtTotalOver90.Width = 0.9375!
		'
		'txtTotalAmount
		'
		Me.txtTotalAmount.Height = 0.2!
		Me.txtTotalAmount.Left = 2.1875!
		Me.txtTotalAmount.Name = "txtTotalAmount"
		Me.txtTotalAmount.Style = "font-weight: bold; text-align: right"
		Me.txtTotalAmount.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtTotalAmount.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtTotalAmount.Text = "txtTotalAmount"
		Me.txtTotalAmount.Top = 0.04545454!
		Me.txtTotalAmount.Width = 1!
		'
		'Line2
		'
		Me.Line2.Height = 0!
		Me.Line2.Left = 2.1875!
		Me.Line2.LineWeight = 1!
		Me.Line2.Name = "Line2"
		Me.Line2.Top = 0.04545454!
		Me.Line2.Width = 1!
		Me.Line2.X1 = 2.1875!
		Me.Line2.X2 = 3.1875!
		Me.Line2.Y1 = 0.04545454!
		Me.Line2.Y2 = 0.04545454!
		'
		'Line3
		'
		Me.Line3.Height = 0!
		Me.Line3.Left = 3.3125!
		Me.Line3.LineWeight = 1!
		Me.Line3.Name = "Line3"
		Me.Line3.Top = 0.04545454!
		Me.Line3.Width = 1!
		Me.Line3.X1 = 3.3125!
		Me.Line3.X2 = 4.3125!
		Me.Line3.Y1 = 0.04545454!
		Me.Line3.Y2 = 0.04545454!
		'
		'Line4
		'
		Me.Line4.Height = 0!
		Me.Line4.Left = 4.4375!
		Me.Line4.LineWeight = 1!
		Me.Line4.Name = "Line4"
		Me.Line4.Top = 0.04545454!
		Me.Line4.Width = 1!
		Me.Line4.X1 = 4.4375!
		Me.Line4.X2 = 5.4375!
		Me.Line4.Y1 = 0.04545454!
		Me.Line4.Y2 = 0.04545454!
		'
		'Line5
		'
		Me.Line5.Height = 0!
		Me.Line5.Left = 5.625!
		Me.Line5.LineWeight = 1!
		Me.Line5.Name = "Line5"
		Me.Line5.Top = 0.04545454!
		Me.Line5.Width = 1!
		Me.Line5.X1 = 5.625!
		Me.Line5.X2 = 6.625!
		Me.Line5.Y1 = 0.04545454!
		Me.Line5.Y2 = 0.04545454!
		'
		'Line6
		'
		Me.Line6.Height = 0!
		Me.Line6.Left = 6.75!
		Me.Line6.LineWeight = 1!
		Me.Line6.Name = "Line6"
		Me.Line6.Top = 0.04545454!
		Me.Line6.Width = 0.9375!
		Me.Line6.X1 = 6.75!
		Me.Line6.X2 = 7.6875!
		Me.Line6.Y1 = 0.04545454!
		Me.Line6.Y2 = 0.04545454!
		'
		'PageHeader
		'
		Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSupplier, Me.lblTotal, Me.lbl30Days, Me.lbl60Days, Me.lbl90Days, Me.lblOver90, Me.Line1})
		Me.PageHeader.Height = 0.2076389!
		Me.PageHeader.Name = "PageHeader"
		'
		'lblSupplier
		'
		Me.lblSupplier.Height = 0.2!
		Me.lblSupplier.HyperLink = Nothing
		Me.lblSupplier.Left = 0.01041663!
		Me.lblSupplier.Name = "lblSupplier"
		Me.lblSupplier.Style = "font-weight: bold"
		Me.lblSupplier.Text = "Supplier"
		Me.lblSupplier.Top = 0!
		Me.lblSupplier.Width = 2.114583!
		'
		'lblTotal
		'
		Me.lblTotal.Height = 0.2!
		Me.lblTotal.HyperLink = Nothing
		Me.lblTotal.Left = 2.188!
		Me.lblTotal.Name = "lblTotal"
		Me.lblTotal.Style = "font-weight: bold; text-align: right"
		Me.lblTotal.Text = "Total"
		Me.lblTotal.Top = 0!
		Me.lblTotal.Width = 1!
		'
		'lbl30Days
		'
		Me.lbl30Days.Height = 0.2!
		Me.lbl30Days.HyperLink = Nothing
		Me.lbl30Days.Left = 3.313!
		Me.lbl30Days.Name = "lbl30Days"
		Me.lbl30Days.Style = "font-weight: bold; text-align: right"
		Me.lbl30Days.Text = "0 - 30 Days"
		Me.lbl30Days.Top = 0!
		Me.lbl30Days.Width = 1!
		'
		'lbl60Days
		'
		Me.lbl60Days.Height = 0.2!
		Me.lbl60Days.HyperLink = Nothing
		Me.lbl60Days.Left = 4.438!
		Me.lbl60Days.Name = "lbl60Days"
		Me.lbl60Days.Style = "font-weight: bold; text-align: right"
		Me.lbl60Days.Text = "31 - 60 Days"
		Me.lbl60Days.Top = 0!
		Me.lbl60Days.Width = 1!
		'
		'lbl90Days
		'
		Me.lbl90Days.Height = 0.2!
		Me.lbl90Days.HyperLink = Nothing
		Me.lbl90Days.Left = 5.628!
		Me.lbl90Days.Name = "lbl90Days"
		Me.lbl90Days.Style = "font-weight: bold; text-align: right"
		Me.lbl90Days.Text = "61 - 90 Days"
		Me.lbl90Days.Top = 0!
		Me.lbl90Days.Width = 1!
		'
		'lblOver90
		'
		Me.lblOver90.Height = 0.2!
		Me.lblOver90.HyperLink = Nothing
		Me.lblOver90.Left = 6.6875!
		Me.lblOver90.Name = "lblOver90"
		Me.lblOver90.Style = "font-weight: bold; text-align: right"
		Me.lblOver90.Text = "Over 90"
		Me.lblOver90.Top = 0!
		Me.lblOver90.Width = 1!
		'
		'Line1
		'
		Me.Line1.Height = 0!
		Me.Line1.Left = 0!
		Me.Line1.LineWeight = 1!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 0.1818182!
		Me.Line1.Width = 7.6875!
		Me.Line1.X1 = 0!
		Me.Line1.X2 = 7.6875!
		Me.Line1.Y1 = 0.1818182!
		Me.Line1.Y2 = 0.1818182!
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
		Me.PageFooter.Height = 0.388!
		Me.PageFooter.Name = "PageFooter"
		'
		'ReportInfo1
		'
		Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
		Me.ReportInfo1.Height = 0.188!
		Me.ReportInfo1.Left = 1.234!
		Me.ReportInfo1.Name = "ReportInfo1"
		Me.ReportInfo1.Style = "font-size: 9pt"
		Me.ReportInfo1.Top = 0.2!
		Me.ReportInfo1.Width = 1!
		'
		'txtReportDate
		'
		Me.txtReportDate.Height = 0.1875!
		Me.txtReportDate.Left = 0.00999999!
		Me.txtReportDate.Name = "txtReportDate"
		Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
		Me.txtReportDate.Text = "Date"
		Me.txtReportDate.Top = 0.2!
		Me.txtReportDate.Width = 1!
		'
		'rtfFooter
		'
		Me.rtfFooter.AutoReplaceFields = true
		Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10!)
		Me.rtfFooter.Height = 0.1800001!
		Me.rtfFooter.Left = 0.00999999!
		Me.rtfFooter.Name = "rtfFooter"
		Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
		Me.rtfFooter.Top = 0.01!
		Me.rtfFooter.Width = 2.224!
		'
		'rptAccountsPayableAged
		'
		Me.MasterReport = false
		Me.PageSettings.DefaultPaperSize = false
		Me.PageSettings.Margins.Bottom = 0.1729167!
		Me.PageSettings.Margins.Left = 0.39375!
		Me.PageSettings.Margins.Right = 0.4097222!
		Me.PageSettings.Margins.Top = 0.4881944!
		Me.PageSettings.PaperHeight = 11!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.677083!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon"& _ 
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-s"& _ 
            "ize: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon"& _ 
            "t-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.txtCurrentAmount, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txt30Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txt60Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txt90Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtOver90, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal30Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal60Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal90Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotalOver90, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotalAmount, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblSupplier, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTotal, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lbl30Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lbl60Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lbl90Days, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblOver90, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit
		CType(Me,System.ComponentModel.ISupportInitialize).EndInit

End Sub
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
	Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
	Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private lblSupplier As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblTotal As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lbl30Days As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lbl60Days As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lbl90Days As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblOver90 As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private txtCurrentAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txt30Days As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txt60Days As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txt90Days As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtOver90 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblCardName As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtTotal30Days As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtTotal60Days As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtTotal90Days As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtTotalOver90 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtTotalAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line5 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Line6 As GrapeCity.ActiveReports.SectionReportModel.Line
End Class
