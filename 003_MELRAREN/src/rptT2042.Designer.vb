Partial Class rptT2042
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptT2042))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtCol1Total = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTypeCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLineCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblNetIncomeBeforeAdj = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txt9899Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOptInvAdj = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblMandInvAdj = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount9941 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount9942 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount9946 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txt9946Title = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetFarmingIncomeOrLoss = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtSummaryIncomeAndExpense = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmount9899 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtAccountTypeTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtLineCodeTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAmountTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtSectionTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSubTotalTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSubTotalCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me.txtCol1Total, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTypeCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLineCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetIncomeBeforeAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt9899Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOptInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMandInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount9941, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount9942, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount9946, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txt9946Title, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetFarmingIncomeOrLoss, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSummaryIncomeAndExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount9899, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountTypeTitle, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtCol1Total, Me.txtAmount, Me.txtDescription, Me.txtTypeCode, Me.txtLineCode})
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
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblNetIncomeBeforeAdj, Me.txt9899Title, Me.lblOptInvAdj, Me.lblMandInvAdj, Me.TextBox3, Me.TextBox4, Me.txtAmount9941, Me.txtAmount9942, Me.txtAmount9946, Me.txt9946Title, Me.lblNetFarmingIncomeOrLoss, Me.txtSummaryIncomeAndExpense, Me.txtAmount9899})
        Me.ReportFooter.Height = 4.3075!
        Me.ReportFooter.KeepTogether = True
        Me.ReportFooter.Name = "ReportFooter"
        '
        'lblNetIncomeBeforeAdj
        '
        Me.lblNetIncomeBeforeAdj.Height = 0.201!
        Me.lblNetIncomeBeforeAdj.HyperLink = Nothing
        Me.lblNetIncomeBeforeAdj.Left = 0.0625!
        Me.lblNetIncomeBeforeAdj.Name = "lblNetIncomeBeforeAdj"
        Me.lblNetIncomeBeforeAdj.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblNetIncomeBeforeAdj.Text = "Net income or (loss) before adjustments"
        Me.lblNetIncomeBeforeAdj.Top = 0.482!
        Me.lblNetIncomeBeforeAdj.Width = 5.4625!
        '
        'txt9899Title
        '
        Me.txt9899Title.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9899Title.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9899Title.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9899Title.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9899Title.Height = 0.201!
        Me.txt9899Title.Left = 5.83!
        Me.txt9899Title.Name = "txt9899Title"
        Me.txt9899Title.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; ve" &
    "rtical-align: middle"
        Me.txt9899Title.Text = "9899"
        Me.txt9899Title.Top = 0.482!
        Me.txt9899Title.Width = 0.4375!
        '
        'lblOptInvAdj
        '
        Me.lblOptInvAdj.Height = 0.19!
        Me.lblOptInvAdj.HyperLink = Nothing
        Me.lblOptInvAdj.Left = 0.062!
        Me.lblOptInvAdj.Name = "lblOptInvAdj"
        Me.lblOptInvAdj.Style = "font-size: 9.75pt; font-weight: normal; ddo-char-set: 1"
        Me.lblOptInvAdj.Text = "Optional inventory adjustment - current year (if applicable)"
        Me.lblOptInvAdj.Top = 0.723!
        Me.lblOptInvAdj.Width = 5.463!
        '
        'lblMandInvAdj
        '
        Me.lblMandInvAdj.Height = 0.1869999!
        Me.lblMandInvAdj.HyperLink = Nothing
        Me.lblMandInvAdj.Left = 0.062!
        Me.lblMandInvAdj.Name = "lblMandInvAdj"
        Me.lblMandInvAdj.Style = "font-size: 9.75pt; font-weight: normal; ddo-char-set: 1"
        Me.lblMandInvAdj.Text = "Mandatory inventory adjustment - current year (if applicable)"
        Me.lblMandInvAdj.Top = 0.9530001!
        Me.lblMandInvAdj.Width = 5.463!
        '
        'TextBox3
        '
        Me.TextBox3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox3.Height = 0.19!
        Me.TextBox3.Left = 5.83!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; ve" &
    "rtical-align: middle"
        Me.TextBox3.SummaryFunc = GrapeCity.ActiveReports.SectionReportModel.SummaryFunc.Avg
        Me.TextBox3.Text = "9941"
        Me.TextBox3.Top = 0.723!
        Me.TextBox3.Width = 0.4369998!
        '
        'TextBox4
        '
        Me.TextBox4.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.TextBox4.Height = 0.19!
        Me.TextBox4.Left = 5.829!
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; ve" &
    "rtical-align: middle"
        Me.TextBox4.Text = "9942"
        Me.TextBox4.Top = 0.95!
        Me.TextBox4.Width = 0.4375!
        '
        'txtAmount9941
        '
        Me.txtAmount9941.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAmount9941.CanGrow = False
        Me.txtAmount9941.Height = 0.18!
        Me.txtAmount9941.Left = 6.455!
        Me.txtAmount9941.MultiLine = False
        Me.txtAmount9941.Name = "txtAmount9941"
        Me.txtAmount9941.OutputFormat = resources.GetString("txtAmount9941.OutputFormat")
        Me.txtAmount9941.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " &
    "vertical-align: middle"
        Me.txtAmount9941.Text = Nothing
        Me.txtAmount9941.Top = 0.733!
        Me.txtAmount9941.Width = 0.9994998!
        '
        'txtAmount9942
        '
        Me.txtAmount9942.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAmount9942.CanGrow = False
        Me.txtAmount9942.Height = 0.1800001!
        Me.txtAmount9942.Left = 6.456!
        Me.txtAmount9942.MultiLine = False
        Me.txtAmount9942.Name = "txtAmount9942"
        Me.txtAmount9942.OutputFormat = resources.GetString("txtAmount9942.OutputFormat")
        Me.txtAmount9942.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " &
    "vertical-align: middle"
        Me.txtAmount9942.Text = Nothing
        Me.txtAmount9942.Top = 0.96!
        Me.txtAmount9942.Width = 0.9994998!
        '
        'txtAmount9946
        '
        Me.txtAmount9946.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Double
        Me.txtAmount9946.CanGrow = False
        Me.txtAmount9946.Height = 0.19!
        Me.txtAmount9946.Left = 6.454!
        Me.txtAmount9946.MultiLine = False
        Me.txtAmount9946.Name = "txtAmount9946"
        Me.txtAmount9946.OutputFormat = resources.GetString("txtAmount9946.OutputFormat")
        Me.txtAmount9946.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: right; ve" &
    "rtical-align: middle"
        Me.txtAmount9946.Text = Nothing
        Me.txtAmount9946.Top = 1.334!
        Me.txtAmount9946.Width = 1.0!
        '
        'txt9946Title
        '
        Me.txt9946Title.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9946Title.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9946Title.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9946Title.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txt9946Title.Height = 0.19!
        Me.txt9946Title.Left = 5.829!
        Me.txt9946Title.Name = "txt9946Title"
        Me.txt9946Title.Style = "background-color: White; font-size: 9pt; font-weight: bold; text-align: center; ve" &
    "rtical-align: middle"
        Me.txt9946Title.Text = "9946"
        Me.txt9946Title.Top = 1.334!
        Me.txt9946Title.Width = 0.4375!
        '
        'lblNetFarmingIncomeOrLoss
        '
        Me.lblNetFarmingIncomeOrLoss.Height = 0.222!
        Me.lblNetFarmingIncomeOrLoss.HyperLink = Nothing
        Me.lblNetFarmingIncomeOrLoss.Left = 0.06150027!
        Me.lblNetFarmingIncomeOrLoss.Name = "lblNetFarmingIncomeOrLoss"
        Me.lblNetFarmingIncomeOrLoss.Style = "font-size: 9.75pt; font-weight: bold; ddo-char-set: 1"
        Me.lblNetFarmingIncomeOrLoss.Text = "Your net income (loss)"
        Me.lblNetFarmingIncomeOrLoss.Top = 1.3595!
        Me.lblNetFarmingIncomeOrLoss.Width = 2.1875!
        '
        'txtSummaryIncomeAndExpense
        '
        Me.txtSummaryIncomeAndExpense.CanGrow = False
        Me.txtSummaryIncomeAndExpense.Height = 0.24!
        Me.txtSummaryIncomeAndExpense.Left = 0.0!
        Me.txtSummaryIncomeAndExpense.Name = "txtSummaryIncomeAndExpense"
        Me.txtSummaryIncomeAndExpense.Style = "background-color: #E0E0E0; font-family: Arial; font-size: 9.75pt; font-weight: bol" &
    "d; vertical-align: middle; ddo-char-set: 0"
        Me.txtSummaryIncomeAndExpense.Text = " Summary of income and expenses"
        Me.txtSummaryIncomeAndExpense.Top = 0.06!
        Me.txtSummaryIncomeAndExpense.Width = 7.552001!
        '
        'txtAmount9899
        '
        Me.txtAmount9899.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtAmount9899.CanGrow = False
        Me.txtAmount9899.Height = 0.18!
        Me.txtAmount9899.Left = 6.455!
        Me.txtAmount9899.MultiLine = False
        Me.txtAmount9899.Name = "txtAmount9899"
        Me.txtAmount9899.OutputFormat = resources.GetString("txtAmount9899.OutputFormat")
        Me.txtAmount9899.Style = "background-color: White; font-size: 9pt; font-weight: normal; text-align: right; " &
    "vertical-align: middle"
        Me.txtAmount9899.Text = Nothing
        Me.txtAmount9899.Top = 0.503!
        Me.txtAmount9899.Width = 1.0!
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
        'GroupHeader1
        '
        Me.GroupHeader1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAccountTypeTitle, Me.txtLineCodeTitle, Me.txtAmountTitle})
        Me.GroupHeader1.Height = 0.2633695!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtAccountTypeTitle
        '
        Me.txtAccountTypeTitle.CanGrow = False
        Me.txtAccountTypeTitle.Height = 0.1889764!
        Me.txtAccountTypeTitle.Left = 0.02!
        Me.txtAccountTypeTitle.Name = "txtAccountTypeTitle"
        Me.txtAccountTypeTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.txtAccountTypeTitle.Text = "txtAccountTypeTitle"
        Me.txtAccountTypeTitle.Top = 0.03!
        Me.txtAccountTypeTitle.Width = 4.052!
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
        Me.txtAmountTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-c" &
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
        Me.txtSectionTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-c" &
    "har-set: 0"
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
        Me.txtSubTotalTitle.Left = 0.09599996!
        Me.txtSubTotalTitle.Name = "txtSubTotalTitle"
        Me.txtSubTotalTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: left; ddo-c" &
    "har-set: 0"
        Me.txtSubTotalTitle.Text = "txtSubTotalTitle"
        Me.txtSubTotalTitle.Top = 0.04!
        Me.txtSubTotalTitle.Width = 3.101!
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
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.00000001490116!
        Me.rtfFooter.Width = 2.224!
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.001041412!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 7.552!
        '
        'rptT2042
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
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtCol1Total, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTypeCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetIncomeBeforeAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt9899Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOptInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMandInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount9941, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount9942, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount9946, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txt9946Title, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetFarmingIncomeOrLoss, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSummaryIncomeAndExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount9899, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountTypeTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLineCodeTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmountTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSectionTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotalTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSubTotalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTypeCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCol1Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLineCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAccountTypeTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLineCodeTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmountTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSectionTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubTotalTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubTotalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblNetIncomeBeforeAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txt9899Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9899 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblOptInvAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblMandInvAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9941 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9942 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9946 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txt9946Title As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblNetFarmingIncomeOrLoss As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtSummaryIncomeAndExpense As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
End Class
