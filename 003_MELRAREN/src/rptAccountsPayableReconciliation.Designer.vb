Partial Class rptAccountsPayableReconciliation
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents lblBalanceAsAt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOpeningBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mdecRunningBalance As Decimal

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptAccountsPayableReconciliation))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOrgDocNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCharge = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayment = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTransactionNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDocNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCharge = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Payment = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Balance = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblCardName = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtChargeSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPaymentSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBalanceSummary = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCardNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblBalanceAsAt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOpeningBalance = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOrgDocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTransactionNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCharge, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Payment, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtChargeSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPaymentSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBalanceSummary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCardNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpeningBalance, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.lblOrgDocNo, Me.txtDescription, Me.txtCharge, Me.txtPayment, Me.txtBalance, Me.txtTransactionNo})
        Me.Detail.Height = 0.1979167!
        Me.Detail.Name = "Detail"
        '
        'txtDate
        '
        Me.txtDate.Height = 0.2!
        Me.txtDate.Left = 0!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = resources.GetString("txtDate.OutputFormat")
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0!
        Me.txtDate.Width = 0.822!
        '
        'lblOrgDocNo
        '
        Me.lblOrgDocNo.Height = 0.2!
        Me.lblOrgDocNo.HyperLink = Nothing
        Me.lblOrgDocNo.Left = 0.865!
        Me.lblOrgDocNo.Name = "lblOrgDocNo"
        Me.lblOrgDocNo.Style = ""
        Me.lblOrgDocNo.Text = "Number"
        Me.lblOrgDocNo.Top = 0!
        Me.lblOrgDocNo.Width = 1.365!
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.2!
        Me.txtDescription.Left = 2.271!
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0!
        Me.txtDescription.Width = 2.302!
        '
        'txtCharge
        '
        Me.txtCharge.Height = 0.2!
        Me.txtCharge.Left = 4.6875!
        Me.txtCharge.Name = "txtCharge"
        Me.txtCharge.OutputFormat = resources.GetString("txtCharge.OutputFormat")
        Me.txtCharge.Style = "text-align: right"
        Me.txtCharge.Text = "Charge"
        Me.txtCharge.Top = 0!
        Me.txtCharge.Width = 1.0!
        '
        'txtPayment
        '
        Me.txtPayment.Height = 0.2!
        Me.txtPayment.Left = 5.6875!
        Me.txtPayment.Name = "txtPayment"
        Me.txtPayment.OutputFormat = resources.GetString("txtPayment.OutputFormat")
        Me.txtPayment.Style = "text-align: right"
        Me.txtPayment.Text = "Payment"
        Me.txtPayment.Top = 0!
        Me.txtPayment.Width = 0.97!
        '
        'txtBalance
        '
        Me.txtBalance.Height = 0.2!
        Me.txtBalance.Left = 6.6875!
        Me.txtBalance.Name = "txtBalance"
        Me.txtBalance.OutputFormat = resources.GetString("txtBalance.OutputFormat")
        Me.txtBalance.Style = "text-align: right"
        Me.txtBalance.Text = "Balance"
        Me.txtBalance.Top = 0!
        Me.txtBalance.Width = 0.97!
        '
        'txtTransactionNo
        '
        Me.txtTransactionNo.CanGrow = False
        Me.txtTransactionNo.Height = 0.2!
        Me.txtTransactionNo.Left = 4.502953!
        Me.txtTransactionNo.MultiLine = False
        Me.txtTransactionNo.Name = "txtTransactionNo"
        Me.txtTransactionNo.Style = "white-space: nowrap"
        Me.txtTransactionNo.Text = "txtTransactionNo"
        Me.txtTransactionNo.Top = 0!
        Me.txtTransactionNo.Visible = False
        Me.txtTransactionNo.Width = 0.29!
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Line1, Me.lblDate, Me.lblDocNo, Me.lblDescription, Me.lblCharge, Me.Payment, Me.Balance})
        Me.PageHeader.Height = 0.3020833!
        Me.PageHeader.Name = "PageHeader"
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.2727273!
        Me.Line1.Width = 7.6875!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.6875!
        Me.Line1.Y1 = 0.2727273!
        Me.Line1.Y2 = 0.2727273!
        '
        'lblDate
        '
        Me.lblDate.Height = 0.2!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 0!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-weight: bold"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0.04545454!
        Me.lblDate.Width = 0.442!
        '
        'lblDocNo
        '
        Me.lblDocNo.Height = 0.1875!
        Me.lblDocNo.HyperLink = Nothing
        Me.lblDocNo.Left = 0.875!
        Me.lblDocNo.Name = "lblDocNo"
        Me.lblDocNo.Style = "font-weight: bold"
        Me.lblDocNo.Text = "Reference"
        Me.lblDocNo.Top = 0.05208333!
        Me.lblDocNo.Width = 1.3125!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.2!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 2.271!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-weight: bold"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.04545454!
        Me.lblDescription.Width = 0.822!
        '
        'lblCharge
        '
        Me.lblCharge.Height = 0.2!
        Me.lblCharge.HyperLink = Nothing
        Me.lblCharge.Left = 5.046!
        Me.lblCharge.Name = "lblCharge"
        Me.lblCharge.Style = "font-weight: bold; text-align: right"
        Me.lblCharge.Text = "Charge"
        Me.lblCharge.Top = 0.04545454!
        Me.lblCharge.Width = 0.571!
        '
        'Payment
        '
        Me.Payment.Height = 0.2!
        Me.Payment.HyperLink = Nothing
        Me.Payment.Left = 5.812!
        Me.Payment.Name = "Payment"
        Me.Payment.Style = "font-weight: bold; text-align: right"
        Me.Payment.Text = "Payment"
        Me.Payment.Top = 0.04545454!
        Me.Payment.Width = 0.8339996!
        '
        'Balance
        '
        Me.Balance.Height = 0.2!
        Me.Balance.HyperLink = Nothing
        Me.Balance.Left = 7.0!
        Me.Balance.Name = "Balance"
        Me.Balance.Style = "font-weight: bold; text-align: right"
        Me.Balance.Text = "Balance"
        Me.Balance.Top = 0.04545454!
        Me.Balance.Width = 0.632!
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
        Me.ReportInfo1.Left = 1.23!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.2!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0!
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.2!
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
        Me.rtfFooter.Top = 0.01!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblCardName, Me.lblBalanceAsAt, Me.txtOpeningBalance})
        Me.GroupHeader1.Height = 0.5104167!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblCardName
        '
        Me.lblCardName.Height = 0.2!
        Me.lblCardName.HyperLink = Nothing
        Me.lblCardName.Left = 0!
        Me.lblCardName.Name = "lblCardName"
        Me.lblCardName.Style = "font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.lblCardName.Text = "lblCardName"
        Me.lblCardName.Top = 0.04545454!
        Me.lblCardName.Width = 4.5625!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Height = 0.2291667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Height = 0!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtChargeSummary, Me.txtPaymentSummary, Me.txtBalanceSummary, Me.txtCardNo, Me.Line2})
        Me.GroupFooter2.Height = 0.3!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'txtChargeSummary
        '
        Me.txtChargeSummary.Height = 0.2!
        Me.txtChargeSummary.Left = 4.6875!
        Me.txtChargeSummary.Name = "txtChargeSummary"
        Me.txtChargeSummary.OutputFormat = resources.GetString("txtChargeSummary.OutputFormat")
        Me.txtChargeSummary.Style = "font-weight: bold; text-align: right"
        Me.txtChargeSummary.SummaryGroup = "GroupHeader2"
        Me.txtChargeSummary.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtChargeSummary.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtChargeSummary.Text = "txtChargeSummary"
        Me.txtChargeSummary.Top = 0!
        Me.txtChargeSummary.Width = 1.0!
        '
        'txtPaymentSummary
        '
        Me.txtPaymentSummary.Height = 0.2!
        Me.txtPaymentSummary.Left = 5.6875!
        Me.txtPaymentSummary.Name = "txtPaymentSummary"
        Me.txtPaymentSummary.OutputFormat = resources.GetString("txtPaymentSummary.OutputFormat")
        Me.txtPaymentSummary.Style = "font-weight: bold; text-align: right"
        Me.txtPaymentSummary.SummaryGroup = "GroupHeader2"
        Me.txtPaymentSummary.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtPaymentSummary.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtPaymentSummary.Text = "txtPaymentSummary"
        Me.txtPaymentSummary.Top = 0!
        Me.txtPaymentSummary.Width = 0.97!
        '
        'txtBalanceSummary
        '
        Me.txtBalanceSummary.Height = 0.2!
        Me.txtBalanceSummary.Left = 6.668307!
        Me.txtBalanceSummary.Name = "txtBalanceSummary"
        Me.txtBalanceSummary.OutputFormat = resources.GetString("txtBalanceSummary.OutputFormat")
        Me.txtBalanceSummary.Style = "font-weight: bold; text-align: right"
        Me.txtBalanceSummary.SummaryGroup = "GroupHeader2"
        Me.txtBalanceSummary.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.txtBalanceSummary.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.SubTotal
        Me.txtBalanceSummary.Text = "txtBalanceSummary"
        Me.txtBalanceSummary.Top = 0!
        Me.txtBalanceSummary.Width = 0.9945861!
        '
        'txtCardNo
        '
        Me.txtCardNo.CanGrow = False
        Me.txtCardNo.Height = 0.2!
        Me.txtCardNo.Left = 4.478346!
        Me.txtCardNo.Name = "txtCardNo"
        Me.txtCardNo.Style = "white-space: nowrap"
        Me.txtCardNo.Text = "txtCardNo"
        Me.txtCardNo.Top = 0!
        Me.txtCardNo.Visible = False
        Me.txtCardNo.Width = 0.2706695!
        '
        'Line2
        '
        Me.Line2.Height = 0!
        Me.Line2.Left = 0!
        Me.Line2.LineWeight = 1.0!
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.007874014!
        Me.Line2.Width = 7.7!
        Me.Line2.X1 = 0!
        Me.Line2.X2 = 7.7!
        Me.Line2.Y1 = 0.007874014!
        Me.Line2.Y2 = 0.007874014!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.0!
        Me.subHeader.Left = 0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.657001!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        Me.ReportFooter.Visible = False
        '
        'lblBalanceAsAt
        '
        Me.lblBalanceAsAt.Height = 0.2!
        Me.lblBalanceAsAt.HyperLink = Nothing
        Me.lblBalanceAsAt.Left = 2.008!
        Me.lblBalanceAsAt.Name = "lblBalanceAsAt"
        Me.lblBalanceAsAt.Style = "font-size: 10pt; font-weight: bold; text-align: right; vertical-align: middle; dd" &
    "o-char-set: 1"
        Me.lblBalanceAsAt.Text = "Balance as at"
        Me.lblBalanceAsAt.Top = 0.245!
        Me.lblBalanceAsAt.Width = 3.385!
        '
        'txtOpeningBalance
        '
        Me.txtOpeningBalance.CanShrink = True
        Me.txtOpeningBalance.Height = 0.2!
        Me.txtOpeningBalance.Left = 6.687!
        Me.txtOpeningBalance.Name = "txtOpeningBalance"
        Me.txtOpeningBalance.Style = "font-size: 9.75pt; font-weight: bold; text-align: right; vertical-align: middle; " &
    "ddo-char-set: 1"
        Me.txtOpeningBalance.Text = "txtBalance"
        Me.txtOpeningBalance.Top = 0.245!
        Me.txtOpeningBalance.Width = 0.97!
        '
        'rptAccountsPayableReconciliation
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.1729167!
        Me.PageSettings.Margins.Left = 0.4097222!
        Me.PageSettings.Margins.Right = 0.4097222!
        Me.PageSettings.Margins.Top = 0.4881944!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.677083!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Norma" &
            "l"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size" &
            ": 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Norma" &
            "l"))
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOrgDocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTransactionNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCharge, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Payment, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Balance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCardName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtChargeSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPaymentSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBalanceSummary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCardNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpeningBalance, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
