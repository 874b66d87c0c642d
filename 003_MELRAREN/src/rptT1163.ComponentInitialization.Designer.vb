Partial Friend Class rptT1163
	Inherits GrapeCity.ActiveReports.SectionReport

	'''<summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	'''</summary>
	Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptT1163))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
		Me.txtCol1Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtTypeCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSection = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtLineCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
		Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
		Me.lblGrossFarmingIncome = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblMinusExpenses = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblNetIncomeBeforeAdj = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblMinus1 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblMinus2 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblLine9959 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblLine9968 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Line13 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.Line14 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.Line15 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.Line16 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.lblSubTotal1 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.txtAllowableExpensesLine1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAllowableExpensesLine2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAllowableExpensesLine3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount9959 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount9968 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount9969 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSubTotal1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label170 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Label171 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblMinus3 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblOtherDeductions = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Line17 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.lblSubTotal2 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Line18 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label175 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.txtAmount9940 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.lblOptInvAdj = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblAdd1 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblMandInvAdj = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Line19 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.Line20 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.Line21 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.lblTotal1 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount9941 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount9942 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSubtotal3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label183 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Label184 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.txtSubtotal4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSubtotalA = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label185 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Label186 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Label187 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblPartnershipInfo = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblYourShare = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Line22 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.Line23 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.TextBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label191 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblNetIncomeOrLoss = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblOr1 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblAfterAdjA = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblAfterAdjB = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Line24 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.TextBox11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label196 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.txtAmount9944 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.lblAdd2 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblAdjustmentT1175 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.Line25 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.TextBox13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount9934 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmount9946 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label200 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.TextBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Line26 = New GrapeCity.ActiveReports.SectionReportModel.Line
		Me.lblEnterAmount141 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblSeeNote = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.lblNetFarmingIncomeOrLoss = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.txtSubtotal2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.Label188 = New GrapeCity.ActiveReports.SectionReportModel.Label
		Me.txtSummaryIncomeAndExpense = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
		Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
		Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
		Me.txtGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.GroupFooter4 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
		Me.txtSummaryOfFooter = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryTotalTitle1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryAmount1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryTotalTitle2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryAmount2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryTotalText1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryAmount3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryTotalTitle3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryAmount4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSummaryTotalText2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader
		Me.txtSectionTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtLineCodeTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtAmountTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter
		Me.txtSectionTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSubTotalTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.txtSubTotalCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport
		Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo
		Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox
		Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox
		CType(Me.txtCol1Total, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtTypeCode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSection, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtLineCode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblGrossFarmingIncome, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblMinusExpenses, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblNetIncomeBeforeAdj, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblMinus1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblMinus2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblLine9959, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblLine9968, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSubTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAllowableExpensesLine1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAllowableExpensesLine2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAllowableExpensesLine3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9959, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9968, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9969, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSubTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label170, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label171, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblMinus3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOtherDeductions, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSubTotal2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label175, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9940, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOptInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAdd1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblMandInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9941, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9942, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSubtotal3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label183, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label184, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSubtotal4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSubtotalA, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label185, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label186, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label187, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblPartnershipInfo, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblYourShare, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label191, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblNetIncomeOrLoss, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblOr1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAfterAdjA, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAfterAdjB, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label196, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9944, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAdd2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAdjustmentT1175, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9934, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmount9946, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label200, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblEnterAmount141, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblSeeNote, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblNetFarmingIncomeOrLoss, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSubtotal2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.Label188, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryIncomeAndExpense, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtGroupTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryOfFooter, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryTotalTitle1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryAmount1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryTotalTitle2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryAmount2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryTotalText1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryAmount3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryTotalTitle3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryAmount4, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSummaryTotalText2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSectionTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtLineCodeTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtAmountTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSectionTotal, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSubTotalTitle, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSubTotalCode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol1Total, Me.txtAmount, Me.txtDescription, Me.txtTypeCode, Me.txtSection, Me.txtLineCode})
		Me.Detail.Height = 0.2112862!
		Me.Detail.Name = "Detail"
		'
		'txtCol1Total
		'
		Me.txtCol1Total.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.txtCol1Total.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtCol1Total.CanGrow = False
		Me.txtCol1Total.Height = 0.1597222!
		Me.txtCol1Total.Left = 5.812!
		Me.txtCol1Total.Name = "txtCol1Total"
		Me.txtCol1Total.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
		Me.txtCol1Total.Text = "txtCol1Total"
		Me.txtCol1Total.Top = 0.05!
		Me.txtCol1Total.Visible = False
		Me.txtCol1Total.Width = 1.481667!
		'
		'txtAmount
		'
		Me.txtAmount.CanGrow = False
		Me.txtAmount.Height = 0.1895833!
		Me.txtAmount.Left = 5.812!
		Me.txtAmount.Name = "txtAmount"
		Me.txtAmount.OutputFormat = resources.GetString("txtAmount.OutputFormat")
		Me.txtAmount.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; ddo-char-set: 0"
		Me.txtAmount.SummaryGroup = "GroupHeader1"
		Me.txtAmount.Text = "Amount"
		Me.txtAmount.Top = 0.02222222!
		Me.txtAmount.Width = 1.480354!
		'
		'txtDescription
		'
		Me.txtDescription.CanGrow = False
		Me.txtDescription.Height = 0.1889764!
		Me.txtDescription.Left = 0.096!
		Me.txtDescription.Name = "txtDescription"
		Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
		Me.txtDescription.Text = "txtDescription"
		Me.txtDescription.Top = 0.01!
		Me.txtDescription.Width = 3.976!
		'
		'txtTypeCode
		'
		Me.txtTypeCode.CanGrow = False
		Me.txtTypeCode.Height = 0.119822!
		Me.txtTypeCode.Left = 2.928!
		Me.txtTypeCode.Name = "txtTypeCode"
		Me.txtTypeCode.Style = "white-space: nowrap"
		Me.txtTypeCode.Text = "txtTypeCode"
		Me.txtTypeCode.Top = 0.01!
		Me.txtTypeCode.Visible = False
		Me.txtTypeCode.Width = 0.4586616!
		'
		'txtSection
		'
		Me.txtSection.CanGrow = False
		Me.txtSection.Height = 0.119822!
		Me.txtSection.Left = 2.469001!
		Me.txtSection.Name = "txtSection"
		Me.txtSection.Style = "white-space: nowrap"
		Me.txtSection.Text = "txtSection"
		Me.txtSection.Top = 0.05!
		Me.txtSection.Visible = False
		Me.txtSection.Width = 0.4586616!
		'
		'txtLineCode
		'
		Me.txtLineCode.CanGrow = False
		Me.txtLineCode.Height = 0.202!
		Me.txtLineCode.Left = 4.132!
		Me.txtLineCode.Name = "txtLineCode"
		Me.txtLineCode.Style = "font-family: Arial; font-size: 9.75pt; ddo-char-set: 0"
		Me.txtLineCode.Text = "txtLineCode"
		Me.txtLineCode.Top = 0.01!
		Me.txtLineCode.Width = 1.426!
		'
		'ReportHeader
		'
		Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
		Me.ReportHeader.Height = 1.042!
		Me.ReportHeader.Name = "ReportHeader"
		'
		'ReportFooter
		'
		Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGrossFarmingIncome, Me.lblMinusExpenses, Me.lblNetIncomeBeforeAdj, Me.lblMinus1, Me.lblMinus2, Me.lblLine9959, Me.lblLine9968, Me.Line13, Me.Line14, Me.Line15, Me.Line16, Me.lblSubTotal1, Me.txtAllowableExpensesLine1, Me.txtAllowableExpensesLine2, Me.txtAllowableExpensesLine3, Me.txtAmount9959, Me.txtAmount9968, Me.txtAmount9969, Me.txtSubTotal1, Me.Label170, Me.Label171, Me.lblMinus3, Me.lblOtherDeductions, Me.Line17, Me.lblSubTotal2, Me.Line18, Me.TextBox1, Me.Label175, Me.txtAmount9940, Me.lblOptInvAdj, Me.lblAdd1, Me.lblMandInvAdj, Me.Line19, Me.Line20, Me.Line21, Me.lblTotal1, Me.TextBox3, Me.TextBox4, Me.txtAmount9941, Me.txtAmount9942, Me.txtSubtotal3, Me.Label183, Me.Label184, Me.txtSubtotal4, Me.txtSubtotalA, Me.Label185, Me.Label186, Me.Label187, Me.lblPartnershipInfo, Me.lblYourShare, Me.Line22, Me.Line23, Me.TextBox10, Me.Label191, Me.lblNetIncomeOrLoss, Me.lblOr1, Me.lblAfterAdjA, Me.lblAfterAdjB, Me.Line24, Me.TextBox11, Me.Label196, Me.txtAmount9944, Me.lblAdd2, Me.lblAdjustmentT1175, Me.Line25, Me.TextBox13, Me.txtAmount9934, Me.txtAmount9946, Me.Label200, Me.TextBox16, Me.Line26, Me.lblEnterAmount141, Me.lblSeeNote, Me.lblNetFarmingIncomeOrLoss, Me.txtSubtotal2, Me.Label188, Me.txtSummaryIncomeAndExpense, Me.txtMessage})
		Me.ReportFooter.Height = 4.911667!
		Me.ReportFooter.KeepTogether = True
		Me.ReportFooter.Name = "ReportFooter"
		'
		'lblGrossFarmingIncome
		'
		Me.lblGrossFarmingIncome.Height = 0.16!
		Me.lblGrossFarmingIncome.HyperLink = Nothing
		Me.lblGrossFarmingIncome.Left = 0.0625!
		Me.lblGrossFarmingIncome.Name = "lblGrossFarmingIncome"
		Me.lblGrossFarmingIncome.Style = "font-size: 8pt; font-weight: normal"
		Me.lblGrossFarmingIncome.Text = "Gross farming income (enter total from ""Summary of income"" on page 2)"
		Me.lblGrossFarmingIncome.Top = 0.5975!
		Me.lblGrossFarmingIncome.Width = 3.625!
		'
		'lblMinusExpenses
		'
		Me.lblMinusExpenses.Height = 0.16!
		Me.lblMinusExpenses.HyperLink = Nothing
		Me.lblMinusExpenses.Left = 0.4375!
		Me.lblMinusExpenses.Name = "lblMinusExpenses"
		Me.lblMinusExpenses.Style = "font-size: 8pt; font-weight: normal"
		Me.lblMinusExpenses.Text = "- Expenses (enter total from ""Summary of expenses"" on page 3)"
		Me.lblMinusExpenses.Top = 0.785!
		Me.lblMinusExpenses.Width = 3.1875!
		'
		'lblNetIncomeBeforeAdj
		'
		Me.lblNetIncomeBeforeAdj.Height = 0.16!
		Me.lblNetIncomeBeforeAdj.HyperLink = Nothing
		Me.lblNetIncomeBeforeAdj.Left = 0.0625!
		Me.lblNetIncomeBeforeAdj.Name = "lblNetIncomeBeforeAdj"
		Me.lblNetIncomeBeforeAdj.Style = "font-size: 8pt; font-weight: bold"
		Me.lblNetIncomeBeforeAdj.Text = "Net income or (loss) before adjustments"
		Me.lblNetIncomeBeforeAdj.Top = 0.9725!
		Me.lblNetIncomeBeforeAdj.Width = 2.1875!
		'
		'lblMinus1
		'
		Me.lblMinus1.Height = 0.16!
		Me.lblMinus1.HyperLink = Nothing
		Me.lblMinus1.Left = 0.0625!
		Me.lblMinus1.Name = "lblMinus1"
		Me.lblMinus1.Style = "font-size: 8pt; font-weight: bold"
		Me.lblMinus1.Text = "Minus"
		Me.lblMinus1.Top = 0.785!
		Me.lblMinus1.Width = 0.375!
		'
		'lblMinus2
		'
		Me.lblMinus2.Height = 0.16!
		Me.lblMinus2.HyperLink = Nothing
		Me.lblMinus2.Left = 2.775!
		Me.lblMinus2.Name = "lblMinus2"
		Me.lblMinus2.Style = "font-size: 8pt; font-weight: bold"
		Me.lblMinus2.Text = "minus"
		Me.lblMinus2.Top = 0.9725!
		Me.lblMinus2.Width = 0.375!
		'
		'lblLine9959
		'
		Me.lblLine9959.Height = 0.16!
		Me.lblLine9959.HyperLink = Nothing
		Me.lblLine9959.Left = 2.25!
		Me.lblLine9959.Name = "lblLine9959"
		Me.lblLine9959.Style = "font-size: 8pt; font-weight: normal"
		Me.lblLine9959.Text = "(line 9959"
		Me.lblLine9959.Top = 0.9725!
		Me.lblLine9959.Width = 0.5625!
		'
		'lblLine9968
		'
		Me.lblLine9968.Height = 0.16!
		Me.lblLine9968.HyperLink = Nothing
		Me.lblLine9968.Left = 3.1875!
		Me.lblLine9968.Name = "lblLine9968"
		Me.lblLine9968.Style = "font-size: 8pt; font-weight: normal"
		Me.lblLine9968.Text = "line 9968)"
		Me.lblLine9968.Top = 0.9725!
		Me.lblLine9968.Width = 0.5625!
		'
		'Line13
		'
		Me.Line13.Height = 0!
		Me.Line13.Left = 0!
		Me.Line13.LineWeight = 1!
		Me.Line13.Name = "Line13"
		Me.Line13.Top = 0.7625!
		Me.Line13.Width = 5.65625!
		Me.Line13.X1 = 0!
		Me.Line13.X2 = 5.65625!
		Me.Line13.Y1 = 0.7625!
		Me.Line13.Y2 = 0.7625!
		'
		'Line14
		'
		Me.Line14.Height = 0!
		Me.Line14.Left = 0!
		Me.Line14.LineWeight = 1!
		Me.Line14.Name = "Line14"
		Me.Line14.Top = 0.95!
		Me.Line14.Width = 5.65625!
		Me.Line14.X1 = 0!
		Me.Line14.X2 = 5.65625!
		Me.Line14.Y1 = 0.95!
		Me.Line14.Y2 = 0.95!
		'
		'Line15
		'
		Me.Line15.Height = 0!
		Me.Line15.Left = 0!
		Me.Line15.LineWeight = 1!
		Me.Line15.Name = "Line15"
		Me.Line15.Top = 1.1375!
		Me.Line15.Width = 5.65625!
		Me.Line15.X1 = 0!
		Me.Line15.X2 = 5.65625!
		Me.Line15.Y1 = 1.1375!
		Me.Line15.Y2 = 1.1375!
		'
		'Line16
		'
		Me.Line16.Height = 0!
		Me.Line16.Left = 3.9375!
		Me.Line16.LineWeight = 1!
		Me.Line16.Name = "Line16"
		Me.Line16.Top = 1.325!
		Me.Line16.Width = 1.71875!
		Me.Line16.X1 = 3.9375!
		Me.Line16.X2 = 5.65625!
		Me.Line16.Y1 = 1.325!
		Me.Line16.Y2 = 1.325!
		'
		'lblSubTotal1
		'
		Me.lblSubTotal1.Height = 0.16!
		Me.lblSubTotal1.HyperLink = Nothing
		Me.lblSubTotal1.Left = 5.240001!
		Me.lblSubTotal1.Name = "lblSubTotal1"
		Me.lblSubTotal1.Style = "font-size: 8pt; font-weight: normal; text-align: right"
		Me.lblSubTotal1.Text = "Subtotal"
		Me.lblSubTotal1.Top = 1.16!
		Me.lblSubTotal1.Width = 0.4375!
		'
		'txtAllowableExpensesLine1
		'
		Me.txtAllowableExpensesLine1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine1.Height = 0.19!
		Me.txtAllowableExpensesLine1.Left = 5.83!
		Me.txtAllowableExpensesLine1.Name = "txtAllowableExpensesLine1"
		Me.txtAllowableExpensesLine1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.txtAllowableExpensesLine1.Text = "9959"
		Me.txtAllowableExpensesLine1.Top = 0.577!
		Me.txtAllowableExpensesLine1.Width = 0.4375!
		'
		'txtAllowableExpensesLine2
		'
		Me.txtAllowableExpensesLine2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine2.Height = 0.19!
		Me.txtAllowableExpensesLine2.Left = 5.83!
		Me.txtAllowableExpensesLine2.Name = "txtAllowableExpensesLine2"
		Me.txtAllowableExpensesLine2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.txtAllowableExpensesLine2.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Avg
		Me.txtAllowableExpensesLine2.Text = "9968"
		Me.txtAllowableExpensesLine2.Top = 0.767!
		Me.txtAllowableExpensesLine2.Width = 0.4375!
		'
		'txtAllowableExpensesLine3
		'
		Me.txtAllowableExpensesLine3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAllowableExpensesLine3.Height = 0.19!
		Me.txtAllowableExpensesLine3.Left = 5.83!
		Me.txtAllowableExpensesLine3.Name = "txtAllowableExpensesLine3"
		Me.txtAllowableExpensesLine3.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.txtAllowableExpensesLine3.Text = "9969"
		Me.txtAllowableExpensesLine3.Top = 0.9470001!
		Me.txtAllowableExpensesLine3.Width = 0.4375!
		'
		'txtAmount9959
		'
		Me.txtAmount9959.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9959.CanGrow = False
		Me.txtAmount9959.Height = 0.18!
		Me.txtAmount9959.Left = 6.455!
		Me.txtAmount9959.MultiLine = False
		Me.txtAmount9959.Name = "txtAmount9959"
		Me.txtAmount9959.OutputFormat = resources.GetString("txtAmount9959.OutputFormat")
		Me.txtAmount9959.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9959.Text = Nothing
		Me.txtAmount9959.Top = 0.5745!
		Me.txtAmount9959.Width = 1!
		'
		'txtAmount9968
		'
		Me.txtAmount9968.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9968.CanGrow = False
		Me.txtAmount9968.Height = 0.18!
		Me.txtAmount9968.Left = 6.455!
		Me.txtAmount9968.MultiLine = False
		Me.txtAmount9968.Name = "txtAmount9968"
		Me.txtAmount9968.OutputFormat = resources.GetString("txtAmount9968.OutputFormat")
		Me.txtAmount9968.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9968.Text = Nothing
		Me.txtAmount9968.Top = 0.7564999!
		Me.txtAmount9968.Width = 1!
		'
		'txtAmount9969
		'
		Me.txtAmount9969.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9969.CanGrow = False
		Me.txtAmount9969.Height = 0.18!
		Me.txtAmount9969.Left = 6.455!
		Me.txtAmount9969.MultiLine = False
		Me.txtAmount9969.Name = "txtAmount9969"
		Me.txtAmount9969.OutputFormat = resources.GetString("txtAmount9969.OutputFormat")
		Me.txtAmount9969.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9969.Text = Nothing
		Me.txtAmount9969.Top = 0.9440008!
		Me.txtAmount9969.Width = 1!
		'
		'txtSubTotal1
		'
		Me.txtSubTotal1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtSubTotal1.CanGrow = False
		Me.txtSubTotal1.Height = 0.19!
		Me.txtSubTotal1.Left = 6.455!
		Me.txtSubTotal1.MultiLine = False
		Me.txtSubTotal1.Name = "txtSubTotal1"
		Me.txtSubTotal1.OutputFormat = resources.GetString("txtSubTotal1.OutputFormat")
		Me.txtSubTotal1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: right; ve" & _
				"rtical-align: middle"
		Me.txtSubTotal1.Text = Nothing
		Me.txtSubTotal1.Top = 1.1365!
		Me.txtSubTotal1.Width = 1!
		'
		'Label170
		'
		Me.Label170.Height = 0.2225!
		Me.Label170.HyperLink = Nothing
		Me.Label170.Left = 6.27!
		Me.Label170.Name = "Label170"
		Me.Label170.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: top"
		Me.Label170.Text = "_"
		Me.Label170.Top = 0.6595001!
		Me.Label170.Width = 0.125!
		'
		'Label171
		'
		Me.Label171.Height = 0.16!
		Me.Label171.HyperLink = Nothing
		Me.Label171.Left = 6.27!
		Me.Label171.Name = "Label171"
		Me.Label171.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.Label171.Text = "="
		Me.Label171.Top = 0.9720001!
		Me.Label171.Width = 0.125!
		'
		'lblMinus3
		'
		Me.lblMinus3.Height = 0.16!
		Me.lblMinus3.HyperLink = Nothing
		Me.lblMinus3.Left = 0.0625!
		Me.lblMinus3.Name = "lblMinus3"
		Me.lblMinus3.Style = "font-size: 8pt; font-weight: bold"
		Me.lblMinus3.Text = "Minus :"
		Me.lblMinus3.Top = 1.7225!
		Me.lblMinus3.Width = 0.4375!
		'
		'lblOtherDeductions
		'
		Me.lblOtherDeductions.Height = 0.16!
		Me.lblOtherDeductions.HyperLink = Nothing
		Me.lblOtherDeductions.Left = 0.625!
		Me.lblOtherDeductions.Name = "lblOtherDeductions"
		Me.lblOtherDeductions.Style = "font-size: 8pt; font-weight: normal"
		Me.lblOtherDeductions.Text = "Other deductions (see line 9940 in the guide)"
		Me.lblOtherDeductions.Top = 1.7225!
		Me.lblOtherDeductions.Width = 2.3125!
		'
		'Line17
		'
		Me.Line17.Height = 0!
		Me.Line17.Left = 0.5!
		Me.Line17.LineWeight = 1!
		Me.Line17.Name = "Line17"
		Me.Line17.Top = 1.8875!
		Me.Line17.Width = 5.15625!
		Me.Line17.X1 = 0.5!
		Me.Line17.X2 = 5.65625!
		Me.Line17.Y1 = 1.8875!
		Me.Line17.Y2 = 1.8875!
		'
		'lblSubTotal2
		'
		Me.lblSubTotal2.Height = 0.16!
		Me.lblSubTotal2.HyperLink = Nothing
		Me.lblSubTotal2.Left = 5.24!
		Me.lblSubTotal2.Name = "lblSubTotal2"
		Me.lblSubTotal2.Style = "font-size: 8pt; font-weight: normal; text-align: right"
		Me.lblSubTotal2.Text = "Subtotal"
		Me.lblSubTotal2.Top = 1.906!
		Me.lblSubTotal2.Width = 0.4375!
		'
		'Line18
		'
		Me.Line18.Height = 0!
		Me.Line18.Left = 3.9375!
		Me.Line18.LineWeight = 1!
		Me.Line18.Name = "Line18"
		Me.Line18.Top = 2.075!
		Me.Line18.Width = 1.71875!
		Me.Line18.X1 = 3.9375!
		Me.Line18.X2 = 5.65625!
		Me.Line18.Y1 = 2.075!
		Me.Line18.Y2 = 2.075!
		'
		'TextBox1
		'
		Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox1.Height = 0.19!
		Me.TextBox1.Left = 5.83!
		Me.TextBox1.Name = "TextBox1"
		Me.TextBox1.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.TextBox1.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Avg
		Me.TextBox1.Text = "9940"
		Me.TextBox1.Top = 1.7045!
		Me.TextBox1.Width = 0.4375!
		'
		'Label175
		'
		Me.Label175.Height = 0.2225!
		Me.Label175.HyperLink = Nothing
		Me.Label175.Left = 6.27!
		Me.Label175.Name = "Label175"
		Me.Label175.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: top"
		Me.Label175.Text = "_"
		Me.Label175.Top = 1.597!
		Me.Label175.Width = 0.125!
		'
		'txtAmount9940
		'
		Me.txtAmount9940.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9940.CanGrow = False
		Me.txtAmount9940.Height = 0.19!
		Me.txtAmount9940.Left = 6.455!
		Me.txtAmount9940.MultiLine = False
		Me.txtAmount9940.Name = "txtAmount9940"
		Me.txtAmount9940.OutputFormat = resources.GetString("txtAmount9940.OutputFormat")
		Me.txtAmount9940.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9940.Text = Nothing
		Me.txtAmount9940.Top = 1.702!
		Me.txtAmount9940.Width = 1!
		'
		'lblOptInvAdj
		'
		Me.lblOptInvAdj.Height = 0.16!
		Me.lblOptInvAdj.HyperLink = Nothing
		Me.lblOptInvAdj.Left = 0.625!
		Me.lblOptInvAdj.Name = "lblOptInvAdj"
		Me.lblOptInvAdj.Style = "font-size: 8pt; font-weight: normal"
		Me.lblOptInvAdj.Text = "Optional inventory adjustment - current year (if applicable)"
		Me.lblOptInvAdj.Top = 2.285!
		Me.lblOptInvAdj.Width = 2.9375!
		'
		'lblAdd1
		'
		Me.lblAdd1.Height = 0.16!
		Me.lblAdd1.HyperLink = Nothing
		Me.lblAdd1.Left = 0.0625!
		Me.lblAdd1.Name = "lblAdd1"
		Me.lblAdd1.Style = "font-size: 8pt; font-weight: bold"
		Me.lblAdd1.Text = "Add :"
		Me.lblAdd1.Top = 2.285!
		Me.lblAdd1.Width = 0.375!
		'
		'lblMandInvAdj
		'
		Me.lblMandInvAdj.Height = 0.16!
		Me.lblMandInvAdj.HyperLink = Nothing
		Me.lblMandInvAdj.Left = 0.625!
		Me.lblMandInvAdj.Name = "lblMandInvAdj"
		Me.lblMandInvAdj.Style = "font-size: 8pt; font-weight: normal"
		Me.lblMandInvAdj.Text = "Mandatory inventory adjustment - current year (if applicable)"
		Me.lblMandInvAdj.Top = 2.469!
		Me.lblMandInvAdj.Width = 3.0625!
		'
		'Line19
		'
		Me.Line19.Height = 0!
		Me.Line19.Left = 0.5!
		Me.Line19.LineWeight = 1!
		Me.Line19.Name = "Line19"
		Me.Line19.Top = 2.45!
		Me.Line19.Width = 3.15625!
		Me.Line19.X1 = 0.5!
		Me.Line19.X2 = 3.65625!
		Me.Line19.Y1 = 2.45!
		Me.Line19.Y2 = 2.45!
		'
		'Line20
		'
		Me.Line20.Height = 0!
		Me.Line20.Left = 0.5!
		Me.Line20.LineWeight = 1!
		Me.Line20.Name = "Line20"
		Me.Line20.Top = 2.6375!
		Me.Line20.Width = 3.15625!
		Me.Line20.X1 = 0.5!
		Me.Line20.X2 = 3.65625!
		Me.Line20.Y1 = 2.6375!
		Me.Line20.Y2 = 2.6375!
		'
		'Line21
		'
		Me.Line21.Height = 0!
		Me.Line21.Left = 0.5!
		Me.Line21.LineWeight = 1!
		Me.Line21.Name = "Line21"
		Me.Line21.Top = 2.825!
		Me.Line21.Width = 3.15625!
		Me.Line21.X1 = 0.5!
		Me.Line21.X2 = 3.65625!
		Me.Line21.Y1 = 2.825!
		Me.Line21.Y2 = 2.825!
		'
		'lblTotal1
		'
		Me.lblTotal1.Height = 0.16!
		Me.lblTotal1.HyperLink = Nothing
		Me.lblTotal1.Left = 3.3125!
		Me.lblTotal1.Name = "lblTotal1"
		Me.lblTotal1.Style = "font-size: 8pt; font-weight: normal; text-align: right"
		Me.lblTotal1.Text = "Total"
		Me.lblTotal1.Top = 2.66!
		Me.lblTotal1.Width = 0.3125!
		'
		'TextBox3
		'
		Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox3.Height = 0.19!
		Me.TextBox3.Left = 3.875!
		Me.TextBox3.Name = "TextBox3"
		Me.TextBox3.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.TextBox3.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Avg
		Me.TextBox3.Text = "9941"
		Me.TextBox3.Top = 2.2675!
		Me.TextBox3.Width = 0.4375!
		'
		'TextBox4
		'
		Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox4.Height = 0.19!
		Me.TextBox4.Left = 3.875!
		Me.TextBox4.Name = "TextBox4"
		Me.TextBox4.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.TextBox4.Text = "9942"
		Me.TextBox4.Top = 2.4475!
		Me.TextBox4.Width = 0.4375!
		'
		'txtAmount9941
		'
		Me.txtAmount9941.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9941.CanGrow = False
		Me.txtAmount9941.Height = 0.18!
		Me.txtAmount9941.Left = 4.5!
		Me.txtAmount9941.MultiLine = False
		Me.txtAmount9941.Name = "txtAmount9941"
		Me.txtAmount9941.OutputFormat = resources.GetString("txtAmount9941.OutputFormat")
		Me.txtAmount9941.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9941.Text = Nothing
		Me.txtAmount9941.Top = 2.257!
		Me.txtAmount9941.Width = 1.1875!
		'
		'txtAmount9942
		'
		Me.txtAmount9942.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9942.CanGrow = False
		Me.txtAmount9942.Height = 0.18!
		Me.txtAmount9942.Left = 4.5!
		Me.txtAmount9942.MultiLine = False
		Me.txtAmount9942.Name = "txtAmount9942"
		Me.txtAmount9942.OutputFormat = resources.GetString("txtAmount9942.OutputFormat")
		Me.txtAmount9942.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9942.Text = Nothing
		Me.txtAmount9942.Top = 2.444501!
		Me.txtAmount9942.Width = 1.1875!
		'
		'txtSubtotal3
		'
		Me.txtSubtotal3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.txtSubtotal3.CanGrow = False
		Me.txtSubtotal3.Height = 0.19!
		Me.txtSubtotal3.Left = 4.5!
		Me.txtSubtotal3.MultiLine = False
		Me.txtSubtotal3.Name = "txtSubtotal3"
		Me.txtSubtotal3.OutputFormat = resources.GetString("txtSubtotal3.OutputFormat")
		Me.txtSubtotal3.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: right; ve" & _
				"rtical-align: middle"
		Me.txtSubtotal3.Text = Nothing
		Me.txtSubtotal3.Top = 2.64!
		Me.txtSubtotal3.Width = 1.1875!
		'
		'Label183
		'
		Me.Label183.Height = 0.16!
		Me.Label183.HyperLink = Nothing
		Me.Label183.Left = 4.33!
		Me.Label183.Name = "Label183"
		Me.Label183.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.Label183.Text = "="
		Me.Label183.Top = 2.66!
		Me.Label183.Width = 0.125!
		'
		'Label184
		'
		Me.Label184.Height = 0.16!
		Me.Label184.HyperLink = Nothing
		Me.Label184.Left = 4.33!
		Me.Label184.Name = "Label184"
		Me.Label184.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: top"
		Me.Label184.Text = "+"
		Me.Label184.Top = 2.41!
		Me.Label184.Width = 0.125!
		'
		'txtSubtotal4
		'
		Me.txtSubtotal4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtSubtotal4.CanGrow = False
		Me.txtSubtotal4.Height = 0.19!
		Me.txtSubtotal4.Left = 6.455!
		Me.txtSubtotal4.MultiLine = False
		Me.txtSubtotal4.Name = "txtSubtotal4"
		Me.txtSubtotal4.OutputFormat = resources.GetString("txtSubtotal4.OutputFormat")
		Me.txtSubtotal4.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtSubtotal4.Text = Nothing
		Me.txtSubtotal4.Top = 2.6295!
		Me.txtSubtotal4.Width = 1!
		'
		'txtSubtotalA
		'
		Me.txtSubtotalA.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.txtSubtotalA.CanGrow = False
		Me.txtSubtotalA.Height = 0.19!
		Me.txtSubtotalA.Left = 6.455!
		Me.txtSubtotalA.MultiLine = False
		Me.txtSubtotalA.Name = "txtSubtotalA"
		Me.txtSubtotalA.OutputFormat = resources.GetString("txtSubtotalA.OutputFormat")
		Me.txtSubtotalA.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: right; ve" & _
				"rtical-align: middle"
		Me.txtSubtotalA.Text = Nothing
		Me.txtSubtotalA.Top = 2.827002!
		Me.txtSubtotalA.Width = 1!
		'
		'Label185
		'
		Me.Label185.Height = 0.16!
		Me.Label185.HyperLink = Nothing
		Me.Label185.Left = 6.27!
		Me.Label185.Name = "Label185"
		Me.Label185.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.Label185.Text = "="
		Me.Label185.Top = 2.847!
		Me.Label185.Width = 0.125!
		'
		'Label186
		'
		Me.Label186.Height = 0.16!
		Me.Label186.HyperLink = Nothing
		Me.Label186.Left = 6.27!
		Me.Label186.Name = "Label186"
		Me.Label186.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: top"
		Me.Label186.Text = "+"
		Me.Label186.Top = 2.6595!
		Me.Label186.Width = 0.125!
		'
		'Label187
		'
		Me.Label187.Height = 0.2225!
		Me.Label187.HyperLink = Nothing
		Me.Label187.Left = 7.455!
		Me.Label187.Name = "Label187"
		Me.Label187.Style = "font-size: 8pt; font-weight: normal; text-align: right; vertical-align: bottom"
		Me.Label187.Text = "a"
		Me.Label187.Top = 2.7845!
		Me.Label187.Width = 0.1!
		'
		'lblPartnershipInfo
		'
		Me.lblPartnershipInfo.Height = 0.16!
		Me.lblPartnershipInfo.HyperLink = Nothing
		Me.lblPartnershipInfo.Left = 0.0625!
		Me.lblPartnershipInfo.Name = "lblPartnershipInfo"
		Me.lblPartnershipInfo.Style = "font-size: 8pt; font-weight: bold"
		Me.lblPartnershipInfo.Text = "Partnership information (if applicable)"
		Me.lblPartnershipInfo.Top = 3.16!
		Me.lblPartnershipInfo.Width = 2.0625!
		'
		'lblYourShare
		'
		Me.lblYourShare.Height = 0.16!
		Me.lblYourShare.HyperLink = Nothing
		Me.lblYourShare.Left = 0.0625!
		Me.lblYourShare.Name = "lblYourShare"
		Me.lblYourShare.Style = "font-size: 8pt; font-weight: normal"
		Me.lblYourShare.Text = "Your share of line a (enter the dollar amount)"
		Me.lblYourShare.Top = 3.3475!
		Me.lblYourShare.Width = 2.25!
		'
		'Line22
		'
		Me.Line22.Height = 0!
		Me.Line22.Left = 0!
		Me.Line22.LineWeight = 1!
		Me.Line22.Name = "Line22"
		Me.Line22.Top = 3.325!
		Me.Line22.Width = 2.46875!
		Me.Line22.X1 = 0!
		Me.Line22.X2 = 2.46875!
		Me.Line22.Y1 = 3.325!
		Me.Line22.Y2 = 3.325!
		'
		'Line23
		'
		Me.Line23.Height = 0!
		Me.Line23.Left = 0!
		Me.Line23.LineWeight = 1!
		Me.Line23.Name = "Line23"
		Me.Line23.Top = 3.5125!
		Me.Line23.Width = 3.65625!
		Me.Line23.X1 = 0!
		Me.Line23.X2 = 3.65625!
		Me.Line23.Y1 = 3.5125!
		Me.Line23.Y2 = 3.5125!
		'
		'TextBox10
		'
		Me.TextBox10.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox10.CanGrow = False
		Me.TextBox10.Height = 0.19!
		Me.TextBox10.Left = 4.5!
		Me.TextBox10.MultiLine = False
		Me.TextBox10.Name = "TextBox10"
		Me.TextBox10.OutputFormat = resources.GetString("TextBox10.OutputFormat")
		Me.TextBox10.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.TextBox10.Text = Nothing
		Me.TextBox10.Top = 3.327502!
		Me.TextBox10.Width = 1.1875!
		'
		'Label191
		'
		Me.Label191.Height = 0.2225!
		Me.Label191.HyperLink = Nothing
		Me.Label191.Left = 5.6875!
		Me.Label191.Name = "Label191"
		Me.Label191.Style = "font-size: 8pt; font-weight: normal; text-align: right; vertical-align: bottom"
		Me.Label191.Text = "b"
		Me.Label191.Top = 3.285!
		Me.Label191.Width = 0.12!
		'
		'lblNetIncomeOrLoss
		'
		Me.lblNetIncomeOrLoss.Height = 0.16!
		Me.lblNetIncomeOrLoss.HyperLink = Nothing
		Me.lblNetIncomeOrLoss.Left = 0.0625!
		Me.lblNetIncomeOrLoss.Name = "lblNetIncomeOrLoss"
		Me.lblNetIncomeOrLoss.Style = "font-size: 8pt; font-weight: bold"
		Me.lblNetIncomeOrLoss.Text = "Net income or (loss)"
		Me.lblNetIncomeOrLoss.Top = 3.7225!
		Me.lblNetIncomeOrLoss.Width = 1.125!
		'
		'lblOr1
		'
		Me.lblOr1.Height = 0.16!
		Me.lblOr1.HyperLink = Nothing
		Me.lblOr1.Left = 2.97!
		Me.lblOr1.Name = "lblOr1"
		Me.lblOr1.Style = "font-size: 8pt; font-weight: bold; text-align: justify"
		Me.lblOr1.Text = "or"
		Me.lblOr1.Top = 3.7225!
		Me.lblOr1.Width = 0.1875!
		'
		'lblAfterAdjA
		'
		Me.lblAfterAdjA.Height = 0.16!
		Me.lblAfterAdjA.HyperLink = Nothing
		Me.lblAfterAdjA.Left = 1.22!
		Me.lblAfterAdjA.Name = "lblAfterAdjA"
		Me.lblAfterAdjA.Style = "font-size: 8pt; font-weight: normal"
		Me.lblAfterAdjA.Text = "after adjustments (enter amount a"
		Me.lblAfterAdjA.Top = 3.722!
		Me.lblAfterAdjA.Width = 1.75!
		'
		'lblAfterAdjB
		'
		Me.lblAfterAdjB.Height = 0.16!
		Me.lblAfterAdjB.HyperLink = Nothing
		Me.lblAfterAdjB.Left = 3.125!
		Me.lblAfterAdjB.Name = "lblAfterAdjB"
		Me.lblAfterAdjB.Style = "font-size: 8pt; font-weight: normal"
		Me.lblAfterAdjB.Text = "amount b, whichever applies)"
		Me.lblAfterAdjB.Top = 3.7225!
		Me.lblAfterAdjB.Width = 1.5!
		'
		'Line24
		'
		Me.Line24.Height = 0!
		Me.Line24.Left = 0!
		Me.Line24.LineWeight = 1!
		Me.Line24.Name = "Line24"
		Me.Line24.Top = 3.8875!
		Me.Line24.Width = 5.65625!
		Me.Line24.X1 = 0!
		Me.Line24.X2 = 5.65625!
		Me.Line24.Y1 = 3.8875!
		Me.Line24.Y2 = 3.8875!
		'
		'TextBox11
		'
		Me.TextBox11.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox11.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox11.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox11.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox11.Height = 0.19!
		Me.TextBox11.Left = 5.83!
		Me.TextBox11.Name = "TextBox11"
		Me.TextBox11.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.TextBox11.Text = "9944"
		Me.TextBox11.Top = 3.697!
		Me.TextBox11.Width = 0.4375!
		'
		'Label196
		'
		Me.Label196.Height = 0.16!
		Me.Label196.HyperLink = Nothing
		Me.Label196.Left = 6.27!
		Me.Label196.Name = "Label196"
		Me.Label196.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.Label196.Text = "+"
		Me.Label196.Top = 4.0345!
		Me.Label196.Width = 0.125!
		'
		'txtAmount9944
		'
		Me.txtAmount9944.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9944.CanGrow = False
		Me.txtAmount9944.Height = 0.19!
		Me.txtAmount9944.Left = 6.455!
		Me.txtAmount9944.MultiLine = False
		Me.txtAmount9944.Name = "txtAmount9944"
		Me.txtAmount9944.OutputFormat = resources.GetString("txtAmount9944.OutputFormat")
		Me.txtAmount9944.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9944.Text = Nothing
		Me.txtAmount9944.Top = 3.697!
		Me.txtAmount9944.Width = 1!
		'
		'lblAdd2
		'
		Me.lblAdd2.Height = 0.16!
		Me.lblAdd2.HyperLink = Nothing
		Me.lblAdd2.Left = 0.0625!
		Me.lblAdd2.Name = "lblAdd2"
		Me.lblAdd2.Style = "font-size: 8pt; font-weight: bold"
		Me.lblAdd2.Text = "Add :"
		Me.lblAdd2.Top = 4.035!
		Me.lblAdd2.Width = 1.125!
		'
		'lblAdjustmentT1175
		'
		Me.lblAdjustmentT1175.Height = 0.16!
		Me.lblAdjustmentT1175.HyperLink = Nothing
		Me.lblAdjustmentT1175.Left = 0.562!
		Me.lblAdjustmentT1175.Name = "lblAdjustmentT1175"
		Me.lblAdjustmentT1175.Style = "font-size: 8pt; font-weight: normal"
		Me.lblAdjustmentT1175.Text = "Adjustment to business-use-of-home expenses (from Area B on Form T1175, if it app" & _
			"lies)"
		Me.lblAdjustmentT1175.Top = 4.035!
		Me.lblAdjustmentT1175.Width = 4.4375!
		'
		'Line25
		'
		Me.Line25.Height = 0!
		Me.Line25.Left = 0.5!
		Me.Line25.LineWeight = 1!
		Me.Line25.Name = "Line25"
		Me.Line25.Top = 4.2!
		Me.Line25.Width = 5.15625!
		Me.Line25.X1 = 0.5!
		Me.Line25.X2 = 5.65625!
		Me.Line25.Y1 = 4.2!
		Me.Line25.Y2 = 4.2!
		'
		'TextBox13
		'
		Me.TextBox13.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox13.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox13.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox13.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox13.Height = 0.19!
		Me.TextBox13.Left = 5.83!
		Me.TextBox13.Name = "TextBox13"
		Me.TextBox13.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.TextBox13.Text = "9934"
		Me.TextBox13.Top = 4.009499!
		Me.TextBox13.Width = 0.4375!
		'
		'txtAmount9934
		'
		Me.txtAmount9934.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtAmount9934.CanGrow = False
		Me.txtAmount9934.Height = 0.19!
		Me.txtAmount9934.Left = 6.455!
		Me.txtAmount9934.MultiLine = False
		Me.txtAmount9934.Name = "txtAmount9934"
		Me.txtAmount9934.OutputFormat = resources.GetString("txtAmount9934.OutputFormat")
		Me.txtAmount9934.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " & _
				"vertical-align: middle"
		Me.txtAmount9934.Text = Nothing
		Me.txtAmount9934.Top = 4.009499!
		Me.txtAmount9934.Width = 1!
		'
		'txtAmount9946
		'
		Me.txtAmount9946.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
		Me.txtAmount9946.CanGrow = False
		Me.txtAmount9946.Height = 0.19!
		Me.txtAmount9946.Left = 6.455!
		Me.txtAmount9946.MultiLine = False
		Me.txtAmount9946.Name = "txtAmount9946"
		Me.txtAmount9946.OutputFormat = resources.GetString("txtAmount9946.OutputFormat")
		Me.txtAmount9946.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: right; ve" & _
				"rtical-align: middle"
		Me.txtAmount9946.Text = Nothing
		Me.txtAmount9946.Top = 4.322!
		Me.txtAmount9946.Width = 1!
		'
		'Label200
		'
		Me.Label200.Height = 0.16!
		Me.Label200.HyperLink = Nothing
		Me.Label200.Left = 6.27!
		Me.Label200.Name = "Label200"
		Me.Label200.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
		Me.Label200.Text = "="
		Me.Label200.Top = 4.347!
		Me.Label200.Width = 0.125!
		'
		'TextBox16
		'
		Me.TextBox16.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox16.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox16.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox16.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.TextBox16.Height = 0.19!
		Me.TextBox16.Left = 5.83!
		Me.TextBox16.Name = "TextBox16"
		Me.TextBox16.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; v" & _
				"ertical-align: middle"
		Me.TextBox16.Text = "9946"
		Me.TextBox16.Top = 4.322!
		Me.TextBox16.Width = 0.4375!
		'
		'Line26
		'
		Me.Line26.Height = 0!
		Me.Line26.Left = 0!
		Me.Line26.LineWeight = 1!
		Me.Line26.Name = "Line26"
		Me.Line26.Top = 4.5125!
		Me.Line26.Width = 5.65625!
		Me.Line26.X1 = 0!
		Me.Line26.X2 = 5.65625!
		Me.Line26.Y1 = 4.5125!
		Me.Line26.Y2 = 4.5125!
		'
		'lblEnterAmount141
		'
		Me.lblEnterAmount141.Height = 0.16!
		Me.lblEnterAmount141.HyperLink = Nothing
		Me.lblEnterAmount141.Left = 2.4625!
		Me.lblEnterAmount141.Name = "lblEnterAmount141"
		Me.lblEnterAmount141.Style = "font-size: 8pt; font-weight: bold"
		Me.lblEnterAmount141.Text = "(Enter this amount on line 141 of your income tax return.)"
		Me.lblEnterAmount141.Top = 4.3475!
		Me.lblEnterAmount141.Width = 3.0625!
		'
		'lblSeeNote
		'
		Me.lblSeeNote.Height = 0.16!
		Me.lblSeeNote.HyperLink = Nothing
		Me.lblSeeNote.Left = 1.625!
		Me.lblSeeNote.Name = "lblSeeNote"
		Me.lblSeeNote.Style = "font-size: 8pt; font-weight: normal"
		Me.lblSeeNote.Text = "See note below."
		Me.lblSeeNote.Top = 4.3475!
		Me.lblSeeNote.Width = 0.875!
		'
		'lblNetFarmingIncomeOrLoss
		'
		Me.lblNetFarmingIncomeOrLoss.Height = 0.16!
		Me.lblNetFarmingIncomeOrLoss.HyperLink = Nothing
		Me.lblNetFarmingIncomeOrLoss.Left = 0.0625!
		Me.lblNetFarmingIncomeOrLoss.Name = "lblNetFarmingIncomeOrLoss"
		Me.lblNetFarmingIncomeOrLoss.Style = "font-size: 8pt; font-weight: bold"
		Me.lblNetFarmingIncomeOrLoss.Text = "Net farming income or (loss)"
		Me.lblNetFarmingIncomeOrLoss.Top = 4.3475!
		Me.lblNetFarmingIncomeOrLoss.Width = 1.5625!
		'
		'txtSubtotal2
		'
		Me.txtSubtotal2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtSubtotal2.CanGrow = False
		Me.txtSubtotal2.Height = 0.19!
		Me.txtSubtotal2.Left = 6.455!
		Me.txtSubtotal2.MultiLine = False
		Me.txtSubtotal2.Name = "txtSubtotal2"
		Me.txtSubtotal2.OutputFormat = resources.GetString("txtSubtotal2.OutputFormat")
		Me.txtSubtotal2.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: right; ve" & _
				"rtical-align: middle"
		Me.txtSubtotal2.Text = Nothing
		Me.txtSubtotal2.Top = 1.9065!
		Me.txtSubtotal2.Width = 1!
		'
		'Label188
		'
		Me.Label188.Height = 0.285!
		Me.Label188.HyperLink = Nothing
		Me.Label188.Left = 5.8925!
		Me.Label188.Name = "Label188"
		Me.Label188.Style = "font-size: 27.75pt; font-weight: normal; text-align: right; vertical-align: middl" & _
			"e"
		Me.Label188.Text = ">"
		Me.Label188.Top = 2.5975!
		Me.Label188.Width = 0.25!
		'
		'txtSummaryIncomeAndExpense
		'
		Me.txtSummaryIncomeAndExpense.CanGrow = False
		Me.txtSummaryIncomeAndExpense.Height = 0.24!
		Me.txtSummaryIncomeAndExpense.Left = 0!
		Me.txtSummaryIncomeAndExpense.Name = "txtSummaryIncomeAndExpense"
		Me.txtSummaryIncomeAndExpense.Style = "background-color: #E0E0E0; font-family: Arial; font-size: 9.75pt; font-weight: bo" & _
				"ld; vertical-align: middle; ddo-char-set: 0"
		Me.txtSummaryIncomeAndExpense.Text = " Summary of income and expenses"
		Me.txtSummaryIncomeAndExpense.Top = 0.06!
		Me.txtSummaryIncomeAndExpense.Width = 7.552001!
		'
		'txtMessage
		'
		Me.txtMessage.CanGrow = False
		Me.txtMessage.Height = 0.137!
		Me.txtMessage.Left = 0!
		Me.txtMessage.MultiLine = False
		Me.txtMessage.Name = "txtMessage"
		Me.txtMessage.Style = "font-size: 6pt; font-weight: bold; text-align: left; vertical-align: middle"
		Me.txtMessage.Text = "FORM FACSIMILE GENERATED BY SYTATO MANAGEMENT SOFTWARE"
		Me.txtMessage.Top = 4.762!
		Me.txtMessage.Width = 5.0!
		'
		'PageHeader
		'
		Me.PageHeader.Height = 0.03125!
		Me.PageHeader.Name = "PageHeader"
		Me.PageHeader.Visible = False
		'
		'PageFooter
		'
		Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
		Me.PageFooter.Height = 0.378!
		Me.PageFooter.Name = "PageFooter"
		'
		'GroupHeader2
		'
		Me.GroupHeader2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
		Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroupTitle})
		Me.GroupHeader2.Height = 0.3020833!
		Me.GroupHeader2.Name = "GroupHeader2"
		'
		'txtGroupTitle
		'
		Me.txtGroupTitle.CanGrow = False
		Me.txtGroupTitle.Height = 0.188!
		Me.txtGroupTitle.Left = 0.02!
		Me.txtGroupTitle.Name = "txtGroupTitle"
		Me.txtGroupTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
		Me.txtGroupTitle.Text = "txtGroupTitle"
		Me.txtGroupTitle.Top = 0.053!
		Me.txtGroupTitle.Width = 2.844!
		'
		'GroupFooter4
		'
		Me.GroupFooter4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSummaryOfFooter, Me.txtSummaryTotalTitle1, Me.txtSummaryAmount1, Me.txtSummaryTotalTitle2, Me.txtSummaryAmount2, Me.txtSummaryTotalText1, Me.txtSummaryAmount3, Me.txtSummaryTotalTitle3, Me.txtSummaryAmount4, Me.txtSummaryTotalText2})
		Me.GroupFooter4.Height = 1.422667!
		Me.GroupFooter4.Name = "GroupFooter4"
		'
		'txtSummaryOfFooter
		'
		Me.txtSummaryOfFooter.CanGrow = False
		Me.txtSummaryOfFooter.Height = 0.229!
		Me.txtSummaryOfFooter.Left = 0!
		Me.txtSummaryOfFooter.Name = "txtSummaryOfFooter"
		Me.txtSummaryOfFooter.Style = "background-color: #F2F2F2; font-family: Arial; font-size: 9.75pt; font-weight: bo" & _
				"ld; vertical-align: middle; ddo-char-set: 0"
		Me.txtSummaryOfFooter.Text = "Summary of ?"
		Me.txtSummaryOfFooter.Top = 0.04!
		Me.txtSummaryOfFooter.Width = 7.552001!
		'
		'txtSummaryTotalTitle1
		'
		Me.txtSummaryTotalTitle1.CanGrow = False
		Me.txtSummaryTotalTitle1.Height = 0.1875!
		Me.txtSummaryTotalTitle1.Left = 2.69!
		Me.txtSummaryTotalTitle1.Name = "txtSummaryTotalTitle1"
		Me.txtSummaryTotalTitle1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
		Me.txtSummaryTotalTitle1.Text = "Total A                    +"
		Me.txtSummaryTotalTitle1.Top = 0.352!
		Me.txtSummaryTotalTitle1.Width = 1.362!
		'
		'txtSummaryAmount1
		'
		Me.txtSummaryAmount1.CanGrow = False
		Me.txtSummaryAmount1.Height = 0.1875!
		Me.txtSummaryAmount1.Left = 6.021!
		Me.txtSummaryAmount1.Name = "txtSummaryAmount1"
		Me.txtSummaryAmount1.OutputFormat = resources.GetString("txtSummaryAmount1.OutputFormat")
		Me.txtSummaryAmount1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" & _
				"char-set: 0"
		Me.txtSummaryAmount1.Text = "0"
		Me.txtSummaryAmount1.Top = 0.352!
		Me.txtSummaryAmount1.Width = 1.271!
		'
		'txtSummaryTotalTitle2
		'
		Me.txtSummaryTotalTitle2.CanGrow = False
		Me.txtSummaryTotalTitle2.Height = 0.1875!
		Me.txtSummaryTotalTitle2.Left = 2.69!
		Me.txtSummaryTotalTitle2.Name = "txtSummaryTotalTitle2"
		Me.txtSummaryTotalTitle2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
		Me.txtSummaryTotalTitle2.Text = "Total B                    ="
		Me.txtSummaryTotalTitle2.Top = 0.572!
		Me.txtSummaryTotalTitle2.Width = 1.362!
		'
		'txtSummaryAmount2
		'
		Me.txtSummaryAmount2.CanGrow = False
		Me.txtSummaryAmount2.Height = 0.1875!
		Me.txtSummaryAmount2.Left = 6.021001!
		Me.txtSummaryAmount2.Name = "txtSummaryAmount2"
		Me.txtSummaryAmount2.OutputFormat = resources.GetString("txtSummaryAmount2.OutputFormat")
		Me.txtSummaryAmount2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" & _
				"char-set: 0"
		Me.txtSummaryAmount2.Text = "0"
		Me.txtSummaryAmount2.Top = 0.572!
		Me.txtSummaryAmount2.Width = 1.271!
		'
		'txtSummaryTotalText1
		'
		Me.txtSummaryTotalText1.CanGrow = False
		Me.txtSummaryTotalText1.Height = 0.497!
		Me.txtSummaryTotalText1.Left = 2.69!
		Me.txtSummaryTotalText1.Name = "txtSummaryTotalText1"
		Me.txtSummaryTotalText1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: justify; dd" & _
				"o-char-set: 0"
		Me.txtSummaryTotalText1.Text = "Gross farming income (enter on line 9959 in your T1163 form and on line 168 of yo" & _
			"ur income tax return). (See note below)."
		Me.txtSummaryTotalText1.Top = 0.7920001!
		Me.txtSummaryTotalText1.Width = 3.205!
		'
		'txtSummaryAmount3
		'
		Me.txtSummaryAmount3.CanGrow = False
		Me.txtSummaryAmount3.Height = 0.1875!
		Me.txtSummaryAmount3.Left = 6.021001!
		Me.txtSummaryAmount3.Name = "txtSummaryAmount3"
		Me.txtSummaryAmount3.OutputFormat = resources.GetString("txtSummaryAmount3.OutputFormat")
		Me.txtSummaryAmount3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" & _
				"char-set: 0"
		Me.txtSummaryAmount3.Text = "0"
		Me.txtSummaryAmount3.Top = 0.7920001!
		Me.txtSummaryAmount3.Width = 1.271!
		'
		'txtSummaryTotalTitle3
		'
		Me.txtSummaryTotalTitle3.CanGrow = False
		Me.txtSummaryTotalTitle3.Height = 0.1875!
		Me.txtSummaryTotalTitle3.Left = 2.69!
		Me.txtSummaryTotalTitle3.Name = "txtSummaryTotalTitle3"
		Me.txtSummaryTotalTitle3.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
		Me.txtSummaryTotalTitle3.Text = "Total B                    ="
		Me.txtSummaryTotalTitle3.Top = 0.7920001!
		Me.txtSummaryTotalTitle3.Width = 1.362!
		'
		'txtSummaryAmount4
		'
		Me.txtSummaryAmount4.CanGrow = False
		Me.txtSummaryAmount4.Height = 0.1875!
		Me.txtSummaryAmount4.Left = 6.021001!
		Me.txtSummaryAmount4.Name = "txtSummaryAmount4"
		Me.txtSummaryAmount4.OutputFormat = resources.GetString("txtSummaryAmount4.OutputFormat")
		Me.txtSummaryAmount4.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" & _
				"char-set: 0"
		Me.txtSummaryAmount4.Text = "0"
		Me.txtSummaryAmount4.Top = 1.012!
		Me.txtSummaryAmount4.Width = 1.271!
		'
		'txtSummaryTotalText2
		'
		Me.txtSummaryTotalText2.CanGrow = False
		Me.txtSummaryTotalText2.Height = 0.351!
		Me.txtSummaryTotalText2.Left = 2.69!
		Me.txtSummaryTotalText2.Name = "txtSummaryTotalText2"
		Me.txtSummaryTotalText2.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: justify; dd" & _
				"o-char-set: 0"
		Me.txtSummaryTotalText2.Text = "Total expenses (enter on line 9968 on your T1163 form."
		Me.txtSummaryTotalText2.Top = 1.012!
		Me.txtSummaryTotalText2.Width = 3.205!
		'
		'GroupHeader1
		'
		Me.GroupHeader1.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
		Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSectionTitle, Me.txtLineCodeTitle, Me.txtAmountTitle})
		Me.GroupHeader1.Height = 0.2633695!
		Me.GroupHeader1.Name = "GroupHeader1"
		'
		'txtSectionTitle
		'
		Me.txtSectionTitle.CanGrow = False
		Me.txtSectionTitle.Height = 0.1889764!
		Me.txtSectionTitle.Left = 0.02!
		Me.txtSectionTitle.Name = "txtSectionTitle"
		Me.txtSectionTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
		Me.txtSectionTitle.Text = "txtSectionTitle"
		Me.txtSectionTitle.Top = 0.03!
		Me.txtSectionTitle.Width = 4.052!
		'
		'txtLineCodeTitle
		'
		Me.txtLineCodeTitle.CanGrow = False
		Me.txtLineCodeTitle.Height = 0.1889764!
		Me.txtLineCodeTitle.Left = 4.132!
		Me.txtLineCodeTitle.Name = "txtLineCodeTitle"
		Me.txtLineCodeTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
		Me.txtLineCodeTitle.Text = "txtLineCodeTitle"
		Me.txtLineCodeTitle.Top = 0.03!
		Me.txtLineCodeTitle.Width = 1.426!
		'
		'txtAmountTitle
		'
		Me.txtAmountTitle.CanGrow = False
		Me.txtAmountTitle.Height = 0.1889764!
		Me.txtAmountTitle.Left = 5.812!
		Me.txtAmountTitle.Name = "txtAmountTitle"
		Me.txtAmountTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-c" & _
				"har-set: 0"
		Me.txtAmountTitle.Text = "txtAmountTitle"
		Me.txtAmountTitle.Top = 0.03!
		Me.txtAmountTitle.Width = 1.48!
		'
		'GroupFooter1
		'
		Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtSectionTotal, Me.txtSubTotalTitle, Me.txtSubTotalCode})
		Me.GroupFooter1.Height = 0.28125!
		Me.GroupFooter1.Name = "GroupFooter1"
		'
		'txtSectionTotal
		'
		Me.txtSectionTotal.Border.TopColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
		Me.txtSectionTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.txtSectionTotal.CanGrow = False
		Me.txtSectionTotal.Height = 0.189!
		Me.txtSectionTotal.Left = 6.023!
		Me.txtSectionTotal.Name = "txtSectionTotal"
		Me.txtSectionTotal.OutputFormat = resources.GetString("txtSectionTotal.OutputFormat")
		Me.txtSectionTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-" & _
				"char-set: 0"
		Me.txtSectionTotal.SummaryGroup = "GroupHeader1"
		Me.txtSectionTotal.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
		Me.txtSectionTotal.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
		Me.txtSectionTotal.Text = "txtSectionTotal"
		Me.txtSectionTotal.Top = 0.04!
		Me.txtSectionTotal.Width = 1.270334!
		'
		'txtSubTotalTitle
		'
		Me.txtSubTotalTitle.CanGrow = False
		Me.txtSubTotalTitle.Height = 0.1889764!
		Me.txtSubTotalTitle.Left = 2.69!
		Me.txtSubTotalTitle.Name = "txtSubTotalTitle"
		Me.txtSubTotalTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: left; ddo-c" & _
				"har-set: 0"
		Me.txtSubTotalTitle.Text = "txtSubTotalTitle"
		Me.txtSubTotalTitle.Top = 0.04!
		Me.txtSubTotalTitle.Width = 1.382!
		'
		'txtSubTotalCode
		'
		Me.txtSubTotalCode.CanGrow = False
		Me.txtSubTotalCode.Height = 0.202!
		Me.txtSubTotalCode.Left = 4.132!
		Me.txtSubTotalCode.Name = "txtSubTotalCode"
		Me.txtSubTotalCode.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
		Me.txtSubTotalCode.Text = "txtSubTotalCode"
		Me.txtSubTotalCode.Top = 0.04!
		Me.txtSubTotalCode.Width = 1.426!
		'
		'subHeader
		'
		Me.subHeader.CloseBorder = False
		Me.subHeader.Height = 1.042!
		Me.subHeader.Left = 0.004999999!
		Me.subHeader.Name = "subHeader"
		Me.subHeader.Report = Nothing
		Me.subHeader.ReportName = "SubReport1"
		Me.subHeader.Top = 0!
		Me.subHeader.Width = 7.55!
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
		'rptT1163
		'
		Me.MasterReport = False
		Me.PageSettings.DefaultPaperSize = False
		Me.PageSettings.Margins.Bottom = 0.4!
		Me.PageSettings.Margins.Left = 0.4!
		Me.PageSettings.Margins.Right = 0.4!
		Me.PageSettings.Margins.Top = 0.4!
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.552083!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.GroupHeader2)
		Me.Sections.Add(Me.GroupHeader1)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.GroupFooter1)
		Me.Sections.Add(Me.GroupFooter4)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
						"nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" & _
						" 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" & _
						"nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.txtCol1Total, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtTypeCode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSection, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtLineCode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblGrossFarmingIncome, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblMinusExpenses, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblNetIncomeBeforeAdj, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblMinus1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblMinus2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblLine9959, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblLine9968, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSubTotal1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAllowableExpensesLine1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAllowableExpensesLine2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAllowableExpensesLine3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9959, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9968, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9969, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSubTotal1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label170, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label171, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblMinus3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOtherDeductions, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSubTotal2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label175, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9940, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOptInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAdd1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblMandInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9941, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9942, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSubtotal3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label183, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label184, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSubtotal4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSubtotalA, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label185, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label186, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label187, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblPartnershipInfo, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblYourShare, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox10, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label191, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblNetIncomeOrLoss, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblOr1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAfterAdjA, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAfterAdjB, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox11, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label196, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9944, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAdd2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAdjustmentT1175, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox13, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9934, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmount9946, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label200, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.TextBox16, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblEnterAmount141, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblSeeNote, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblNetFarmingIncomeOrLoss, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSubtotal2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.Label188, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryIncomeAndExpense, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtGroupTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryOfFooter, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryTotalTitle1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryAmount1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryTotalTitle2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryAmount2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryTotalText1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryAmount3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryTotalTitle3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryAmount4, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSummaryTotalText2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSectionTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtLineCodeTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtAmountTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSectionTotal, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSubTotalTitle, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSubTotalCode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
End Class
