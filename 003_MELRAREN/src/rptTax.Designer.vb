Partial Class rptTax
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
	Private lblHeaderDate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblHeaderDocNumber As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblHeaderDescription As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblHeaderSales As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblHeaderTaxCredit As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblHeaderTaxCollected As GrapeCity.ActiveReports.SectionReportModel.Label
	Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
	Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDetailSales As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDetailTax As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDetailTaxCollected As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lblTotals As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtSalesSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtTaxPaidSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtTaxCollectedSum As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private lneSalesSum As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lneGSTPaidSum As GrapeCity.ActiveReports.SectionReportModel.Line
	Private lneGSTCollectedSum As GrapeCity.ActiveReports.SectionReportModel.Line
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptTax))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtDetailSales = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtDetailTax = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtDetailTaxCollected = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
		Me.lblHeaderDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblHeaderDocNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblHeaderDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblHeaderSales = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblHeaderTaxCredit = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.lblHeaderTaxCollected = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
		Me.lblTotals = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtSalesSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTaxPaidSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtTaxCollectedSum = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lneSalesSum = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lneGSTPaidSum = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.lneGSTCollectedSum = New GrapeCity.ActiveReports.SectionReportModel.Line()
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
		Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
		Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
		CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDetailSales, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDetailTax, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDetailTaxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblHeaderDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblHeaderDocNumber, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblHeaderDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblHeaderSales, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblHeaderTaxCredit, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblHeaderTaxCollected, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSalesSum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTaxPaidSum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTaxCollectedSum, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.txtNumber, Me.txtDescription, Me.txtDetailSales, Me.txtDetailTax, Me.txtDetailTaxCollected})
		Me.Detail.Height = 0.21875!
		Me.Detail.Name = "Detail"
		'
		'txtDate
		'
		Me.txtDate.Height = 0.2!
		Me.txtDate.Left = 0!
		Me.txtDate.Name = "txtDate"
		Me.txtDate.Text = "Date"
		Me.txtDate.Top = 0!
		Me.txtDate.Width = 0.748!
		'
		'txtNumber
		'
		Me.txtNumber.Height = 0.2!
		Me.txtNumber.Left = 0.7870001!
		Me.txtNumber.Name = "txtNumber"
		Me.txtNumber.Text = "Number"
		Me.txtNumber.Top = 0!
		Me.txtNumber.Width = 0.748!
		'
		'txtDescription
		'
		Me.txtDescription.Height = 0.2!
		Me.txtDescription.Left = 1.575!
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Text = "Description"
		Me.txtDescription.Top = 0!
		Me.txtDescription.Width = 2.283!
		'
		'txtDetailSales
		'
		Me.txtDetailSales.Height = 0.2!
		Me.txtDetailSales.Left = 3.898!
		Me.txtDetailSales.Name = "txtDetailSales"
		Me.txtDetailSales.OutputFormat = resources.GetString("txtDetailSales.OutputFormat")
		Me.txtDetailSales.Style = "font-weight: normal; text-align: right"
		Me.txtDetailSales.Text = "txtDetailSales"
		Me.txtDetailSales.Top = 0!
		Me.txtDetailSales.Width = 1.22!
		'
		'txtDetailTax
		'
		Me.txtDetailTax.Height = 0.2!
		Me.txtDetailTax.Left = 5.118!
		Me.txtDetailTax.Name = "txtDetailTax"
		Me.txtDetailTax.OutputFormat = resources.GetString("txtDetailTax.OutputFormat")
		Me.txtDetailTax.Style = "font-weight: normal; text-align: right"
		Me.txtDetailTax.Text = "txtDetailTax"
		Me.txtDetailTax.Top = 0!
		Me.txtDetailTax.Width = 1.181!
		'
		'txtDetailTaxCollected
		'
		Me.txtDetailTaxCollected.Height = 0.2!
		Me.txtDetailTaxCollected.Left = 6.312!
		Me.txtDetailTaxCollected.Name = "txtDetailTaxCollected"
		Me.txtDetailTaxCollected.OutputFormat = resources.GetString("txtDetailTaxCollected.OutputFormat")
		Me.txtDetailTaxCollected.Style = "font-weight: normal; text-align: right"
		Me.txtDetailTaxCollected.Text = "txtDetailTaxCollected"
		Me.txtDetailTaxCollected.Top = 0!
		Me.txtDetailTaxCollected.Width = 1.155!
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblHeaderDate, Me.lblHeaderDocNumber, Me.lblHeaderDescription, Me.lblHeaderSales, Me.lblHeaderTaxCredit, Me.lblHeaderTaxCollected, Me.Line1, Me.subHeader})
		Me.ReportHeader.Height = 1.572222!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'lblHeaderDate
		'
		Me.lblHeaderDate.Height = 0.3937007!
		Me.lblHeaderDate.HyperLink = Nothing
		Me.lblHeaderDate.Left = 0.000197053!
		Me.lblHeaderDate.Name = "lblHeaderDate"
		Me.lblHeaderDate.Style = "font-weight: bold"
		Me.lblHeaderDate.Text = "Date"
		Me.lblHeaderDate.Top = 1.177!
		Me.lblHeaderDate.Width = 0.7480313!
		'
		'lblHeaderDocNumber
		'
		Me.lblHeaderDocNumber.Height = 0.3937008!
		Me.lblHeaderDocNumber.HyperLink = Nothing
		Me.lblHeaderDocNumber.Left = 0.7875984!
		Me.lblHeaderDocNumber.Name = "lblHeaderDocNumber"
		Me.lblHeaderDocNumber.Style = "font-weight: bold"
		Me.lblHeaderDocNumber.Text = "Number"
		Me.lblHeaderDocNumber.Top = 1.177!
		Me.lblHeaderDocNumber.Width = 0.7480313!
		'
		'lblHeaderDescription
		'
		Me.lblHeaderDescription.Height = 0.3937007!
		Me.lblHeaderDescription.HyperLink = Nothing
		Me.lblHeaderDescription.Left = 1.575!
		Me.lblHeaderDescription.Name = "lblHeaderDescription"
		Me.lblHeaderDescription.Style = "font-weight: bold"
		Me.lblHeaderDescription.Text = "Description"
		Me.lblHeaderDescription.Top = 1.177!
		Me.lblHeaderDescription.Width = 2.283465!
		'
		'lblHeaderSales
		'
		Me.lblHeaderSales.Height = 0.3937007!
		Me.lblHeaderSales.HyperLink = Nothing
		Me.lblHeaderSales.Left = 3.897835!
		Me.lblHeaderSales.Name = "lblHeaderSales"
		Me.lblHeaderSales.Style = "font-weight: bold; text-align: right"
		Me.lblHeaderSales.Text = "Sales and Other Revenue"
		Me.lblHeaderSales.Top = 1.177!
		Me.lblHeaderSales.Width = 1.220362!
		'
		'lblHeaderTaxCredit
		'
		Me.lblHeaderTaxCredit.Height = 0.3937007!
		Me.lblHeaderTaxCredit.HyperLink = Nothing
		Me.lblHeaderTaxCredit.Left = 5.118308!
		Me.lblHeaderTaxCredit.Name = "lblHeaderTaxCredit"
		Me.lblHeaderTaxCredit.Style = "font-weight: bold; text-align: right"
		Me.lblHeaderTaxCredit.Text = "Input Tax Credit"
		Me.lblHeaderTaxCredit.Top = 1.177!
		Me.lblHeaderTaxCredit.Width = 1.181102!
		'
		'lblHeaderTaxCollected
		'
		Me.lblHeaderTaxCollected.Height = 0.3937007!
		Me.lblHeaderTaxCollected.HyperLink = Nothing
		Me.lblHeaderTaxCollected.Left = 6.312697!
		Me.lblHeaderTaxCollected.Name = "lblHeaderTaxCollected"
		Me.lblHeaderTaxCollected.ShrinkToFit = True
		Me.lblHeaderTaxCollected.Style = "font-weight: bold; text-align: right; ddo-shrink-to-fit: true"
		Me.lblHeaderTaxCollected.Text = "<TAX> Collected"
		Me.lblHeaderTaxCollected.Top = 1.177!
		Me.lblHeaderTaxCollected.Width = 1.154691!
		'
		'Line1
		'
		Me.Line1.Height = 0.0!
		Me.Line1.Left = 0.000197053!
		Me.Line1.LineWeight = 1.0!
		Me.Line1.Name = "Line1"
		Me.Line1.Top = 1.526956!
		Me.Line1.Width = 7.54593!
		Me.Line1.X1 = 0.000197053!
		Me.Line1.X2 = 7.546127!
		Me.Line1.Y1 = 1.526956!
		Me.Line1.Y2 = 1.526956!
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
		Me.subHeader.Width = 7.521!
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblTotals, Me.txtSalesSum, Me.txtTaxPaidSum, Me.txtTaxCollectedSum, Me.lneSalesSum, Me.lneGSTPaidSum, Me.lneGSTCollectedSum})
		Me.ReportFooter.Height = 0.2597222!
		Me.ReportFooter.Name = "ReportFooter"
		'
		'lblTotals
		'
		Me.lblTotals.Height = 0.2!
		Me.lblTotals.HyperLink = Nothing
		Me.lblTotals.Left = 0!
		Me.lblTotals.Name = "lblTotals"
		Me.lblTotals.Style = "font-weight: bold"
		Me.lblTotals.Text = "Totals for <TAX> Return"
		Me.lblTotals.Top = 0.04374453!
		Me.lblTotals.Width = 3.858!
		'
		'txtSalesSum
		'
		Me.txtSalesSum.Height = 0.2!
		Me.txtSalesSum.Left = 3.898!
		Me.txtSalesSum.Name = "txtSalesSum"
		Me.txtSalesSum.OutputFormat = resources.GetString("txtSalesSum.OutputFormat")
		Me.txtSalesSum.Style = "font-weight: bold; text-align: right"
		Me.txtSalesSum.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
		Me.txtSalesSum.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
		Me.txtSalesSum.Text = "txtSalesSum"
		Me.txtSalesSum.Top = 0.04374453!
		Me.txtSalesSum.Width = 1.22!
		'
		'txtTaxPaidSum
		'
		Me.txtTaxPaidSum.Height = 0.2!
		Me.txtTaxPaidSum.Left = 5.118!
		Me.txtTaxPaidSum.Name = "txtTaxPaidSum"
		Me.txtTaxPaidSum.OutputFormat = resources.GetString("txtTaxPaidSum.OutputFormat")
		Me.txtTaxPaidSum.Style = "font-weight: bold; text-align: right"
		Me.txtTaxPaidSum.Text = "txtTaxPaidSum"
		Me.txtTaxPaidSum.Top = 0.04374453!
		Me.txtTaxPaidSum.Width = 1.181!
		'
		'txtTaxCollectedSum
		'
		Me.txtTaxCollectedSum.Height = 0.2!
		Me.txtTaxCollectedSum.Left = 6.312!
		Me.txtTaxCollectedSum.Name = "txtTaxCollectedSum"
		Me.txtTaxCollectedSum.OutputFormat = resources.GetString("txtTaxCollectedSum.OutputFormat")
		Me.txtTaxCollectedSum.Style = "font-weight: bold; text-align: right"
		Me.txtTaxCollectedSum.Text = "txtTaxCollectedSum"
		Me.txtTaxCollectedSum.Top = 0.04374453!
		Me.txtTaxCollectedSum.Width = 1.155!
		'
		'lneSalesSum
		'
		Me.lneSalesSum.Height = 0.0!
		Me.lneSalesSum.Left = 3.898!
		Me.lneSalesSum.LineWeight = 1.0!
		Me.lneSalesSum.Name = "lneSalesSum"
		Me.lneSalesSum.Top = 0.044!
		Me.lneSalesSum.Width = 1.22!
		Me.lneSalesSum.X1 = 3.898!
		Me.lneSalesSum.X2 = 5.118!
		Me.lneSalesSum.Y1 = 0.044!
		Me.lneSalesSum.Y2 = 0.044!
		'
		'lneGSTPaidSum
		'
		Me.lneGSTPaidSum.Height = 0.0!
		Me.lneGSTPaidSum.Left = 5.118!
		Me.lneGSTPaidSum.LineWeight = 1.0!
		Me.lneGSTPaidSum.Name = "lneGSTPaidSum"
		Me.lneGSTPaidSum.Top = 0.044!
		Me.lneGSTPaidSum.Width = 1.181!
		Me.lneGSTPaidSum.X1 = 5.118!
		Me.lneGSTPaidSum.X2 = 6.299!
		Me.lneGSTPaidSum.Y1 = 0.044!
		Me.lneGSTPaidSum.Y2 = 0.044!
		'
		'lneGSTCollectedSum
		'
		Me.lneGSTCollectedSum.Height = 0.0!
		Me.lneGSTCollectedSum.Left = 6.312!
		Me.lneGSTCollectedSum.LineWeight = 1.0!
		Me.lneGSTCollectedSum.Name = "lneGSTCollectedSum"
		Me.lneGSTCollectedSum.Top = 0.044!
		Me.lneGSTCollectedSum.Width = 1.155!
		Me.lneGSTCollectedSum.X1 = 6.312!
		Me.lneGSTCollectedSum.X2 = 7.467!
		Me.lneGSTCollectedSum.Y1 = 0.044!
		Me.lneGSTCollectedSum.Y2 = 0.044!
		'
		'PageHeader
		'
		Me.PageHeader.Height = 0.0!
		Me.PageHeader.Name = "PageHeader"
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
		Me.PageFooter.Height = 0.379!
		Me.PageFooter.Name = "PageFooter"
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
		'rptTax
		'
		Me.MasterReport = False
		Me.PageSettings.Margins.Bottom = 0.4486111!
		Me.PageSettings.Margins.Left = 0.4881944!
		Me.PageSettings.Margins.Right = 0.4881944!
		Me.PageSettings.Margins.Top = 0.8034722!
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.50446!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" &
						"e: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14" &
						"pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 1" &
						"3pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtNumber, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDetailSales, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDetailTax, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDetailTaxCollected, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblHeaderDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblHeaderDocNumber, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblHeaderDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblHeaderSales, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblHeaderTaxCredit, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblHeaderTaxCollected, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotals, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSalesSum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTaxPaidSum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTaxCollectedSum, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
End Class
