Partial Class rptGeneralLedger
    Inherits GrapeCity.ActiveReports.SectionReport

    'Note: the following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptGeneralLedger))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtJournalDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDebit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCredit = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAuditNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblQuantityLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtReference = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Credit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuantity = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDocNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.txtAccountDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAcctNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblBalanceAsAt = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginBalDebit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginBalCredit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBeginQty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBBQtyUnit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.lblAccountTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDebitGroupTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCreditGroupTotal = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuantityTotalLabel = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtQuantityGroupTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtJournalDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAuditNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantityLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReference, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Credit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginBalDebit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginBalCredit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBeginQty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBBQtyUnit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDebitGroupTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCreditGroupTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantityTotalLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityGroupTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDate, Me.txtJournalDescription, Me.txtDebit, Me.txtCredit, Me.txtAuditNo, Me.txtQuantity, Me.lblQuantityLabel, Me.txtReference, Me.TextBox1})
        Me.Detail.Height = 0.2!
        Me.Detail.Name = "Detail"
        '
        'txtDate
        '
        Me.txtDate.DataField = "tmpGJ.TransactionDate"
        Me.txtDate.Height = 0.172!
        Me.txtDate.Left = 1.075!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.OutputFormat = resources.GetString("txtDate.OutputFormat")
        Me.txtDate.Style = "font-size: 8.25pt"
        Me.txtDate.Text = "Date"
        Me.txtDate.Top = 0!
        Me.txtDate.Width = 0.629!
        '
        'txtJournalDescription
        '
        Me.txtJournalDescription.DataField = "tmpGJ.Description"
        Me.txtJournalDescription.Height = 0.172!
        Me.txtJournalDescription.Left = 1.704!
        Me.txtJournalDescription.Name = "txtJournalDescription"
        Me.txtJournalDescription.Style = "font-size: 8.25pt"
        Me.txtJournalDescription.Text = "tmpGJ.Description"
        Me.txtJournalDescription.Top = 0!
        Me.txtJournalDescription.Width = 2.0!
        '
        'txtDebit
        '
        Me.txtDebit.DataField = "Debit"
        Me.txtDebit.Height = 0.172!
        Me.txtDebit.Left = 4.935!
        Me.txtDebit.Name = "txtDebit"
        Me.txtDebit.OutputFormat = resources.GetString("txtDebit.OutputFormat")
        Me.txtDebit.Style = "font-size: 8.25pt; text-align: right"
        Me.txtDebit.Text = "Debit"
        Me.txtDebit.Top = 0!
        Me.txtDebit.Width = 0.8550003!
        '
        'txtCredit
        '
        Me.txtCredit.DataField = "Credit"
        Me.txtCredit.Height = 0.172!
        Me.txtCredit.Left = 5.79!
        Me.txtCredit.Name = "txtCredit"
        Me.txtCredit.OutputFormat = resources.GetString("txtCredit.OutputFormat")
        Me.txtCredit.Style = "font-size: 8.25pt; text-align: right"
        Me.txtCredit.Text = "Credit"
        Me.txtCredit.Top = 0!
        Me.txtCredit.Width = 0.8549998!
        '
        'txtAuditNo
        '
        Me.txtAuditNo.DataField = "TransactionNo"
        Me.txtAuditNo.Height = 0.172!
        Me.txtAuditNo.Left = 0!
        Me.txtAuditNo.Name = "txtAuditNo"
        Me.txtAuditNo.Style = "font-size: 8.25pt"
        Me.txtAuditNo.Text = "#88888"
        Me.txtAuditNo.Top = 0!
        Me.txtAuditNo.Width = 0.42!
        '
        'txtQuantity
        '
        Me.txtQuantity.DataField = "Quantity"
        Me.txtQuantity.Height = 0.172!
        Me.txtQuantity.Left = 3.704!
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.OutputFormat = resources.GetString("txtQuantity.OutputFormat")
        Me.txtQuantity.Style = "font-size: 8.25pt; text-align: right"
        Me.txtQuantity.Text = "Quantity"
        Me.txtQuantity.Top = 0!
        Me.txtQuantity.Width = 0.7490002!
        '
        'lblQuantityLabel
        '
        Me.lblQuantityLabel.Height = 0.172!
        Me.lblQuantityLabel.HyperLink = Nothing
        Me.lblQuantityLabel.Left = 4.453!
        Me.lblQuantityLabel.Name = "lblQuantityLabel"
        Me.lblQuantityLabel.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblQuantityLabel.Style = "font-size: 8.25pt"
        Me.lblQuantityLabel.Text = "lblQuantityLabel"
        Me.lblQuantityLabel.Top = 0!
        Me.lblQuantityLabel.Width = 0.4980001!
        '
        'txtReference
        '
        Me.txtReference.Height = 0.172!
        Me.txtReference.Left = 0.417!
        Me.txtReference.Name = "txtReference"
        Me.txtReference.Style = "font-size: 8.25pt"
        Me.txtReference.Text = "Reference"
        Me.txtReference.Top = 0!
        Me.txtReference.Width = 0.644!
        '
        'TextBox1
        '
        Me.TextBox1.Height = 0.172!
        Me.TextBox1.Left = 6.645!
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.OutputFormat = resources.GetString("TextBox1.OutputFormat")
        Me.TextBox1.Style = "font-size: 8.25pt; text-align: right"
        Me.TextBox1.Text = "RunBal"
        Me.TextBox1.Top = 0!
        Me.TextBox1.Width = 0.8550003!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.104167!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.501!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDate, Me.lblDescription, Me.lblDebit, Me.Credit, Me.Line1, Me.Label1, Me.lblQuantity, Me.lblDocNo, Me.Label2})
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDate
        '
        Me.lblDate.Height = 0.17!
        Me.lblDate.HyperLink = Nothing
        Me.lblDate.Left = 1.075!
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblDate.Text = "Date"
        Me.lblDate.Top = 0!
        Me.lblDate.Width = 0.6289999!
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.17!
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 1.704!
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0!
        Me.lblDescription.Width = 2.0!
        '
        'lblDebit
        '
        Me.lblDebit.Height = 0.17!
        Me.lblDebit.HyperLink = Nothing
        Me.lblDebit.Left = 4.935!
        Me.lblDebit.Name = "lblDebit"
        Me.lblDebit.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblDebit.Text = "Debit"
        Me.lblDebit.Top = 0!
        Me.lblDebit.Width = 0.855!
        '
        'Credit
        '
        Me.Credit.Height = 0.17!
        Me.Credit.HyperLink = Nothing
        Me.Credit.Left = 5.79!
        Me.Credit.Name = "Credit"
        Me.Credit.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Credit.Text = "Credit"
        Me.Credit.Top = 0!
        Me.Credit.Width = 0.855!
        '
        'Line1
        '
        Me.Line1.Height = 0!
        Me.Line1.Left = 0!
        Me.Line1.LineWeight = 1.0!
        Me.Line1.Name = "Line1"
        Me.Line1.Top = 0.1875!
        Me.Line1.Width = 7.5!
        Me.Line1.X1 = 0!
        Me.Line1.X2 = 7.5!
        Me.Line1.Y1 = 0.1875!
        Me.Line1.Y2 = 0.1875!
        '
        'Label1
        '
        Me.Label1.Height = 0.17!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 8.25pt; font-weight: bold"
        Me.Label1.Text = "#"
        Me.Label1.Top = 0!
        Me.Label1.Width = 0.375!
        '
        'lblQuantity
        '
        Me.lblQuantity.Height = 0.17!
        Me.lblQuantity.HyperLink = Nothing
        Me.lblQuantity.Left = 3.704!
        Me.lblQuantity.Name = "lblQuantity"
        Me.lblQuantity.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblQuantity.Text = "Quantity"
        Me.lblQuantity.Top = 0!
        Me.lblQuantity.Width = 1.231!
        '
        'lblDocNo
        '
        Me.lblDocNo.Height = 0.17!
        Me.lblDocNo.HyperLink = Nothing
        Me.lblDocNo.Left = 0.375!
        Me.lblDocNo.Name = "lblDocNo"
        Me.lblDocNo.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblDocNo.Text = "Reference"
        Me.lblDocNo.Top = 0!
        Me.lblDocNo.Width = 0.7!
        '
        'Label2
        '
        Me.Label2.Height = 0.17!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 6.645!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Label2.Text = "Balance"
        Me.Label2.Top = 0!
        Me.Label2.Width = 0.855!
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
        Me.ReportInfo1.Left = 1.239!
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
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtAccountDescription, Me.txtAcctNo, Me.lblBalanceAsAt, Me.lblBeginBalDebit, Me.lblBeginBalCredit, Me.Label3, Me.lblBeginQty, Me.lblBBQtyUnit})
        Me.GroupHeader1.Height = 0.46875!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'txtAccountDescription
        '
        Me.txtAccountDescription.DataField = "Accounts.Description"
        Me.txtAccountDescription.Height = 0.2!
        Me.txtAccountDescription.Left = 0.85!
        Me.txtAccountDescription.Name = "txtAccountDescription"
        Me.txtAccountDescription.Style = "font-size: 8.25pt; font-weight: bold"
        Me.txtAccountDescription.Text = "Accounts.Description"
        Me.txtAccountDescription.Top = 0!
        Me.txtAccountDescription.Width = 3.4!
        '
        'txtAcctNo
        '
        Me.txtAcctNo.Height = 0.2!
        Me.txtAcctNo.Left = 0!
        Me.txtAcctNo.Name = "txtAcctNo"
        Me.txtAcctNo.Style = "font-size: 8.25pt; font-weight: bold"
        Me.txtAcctNo.Text = "AcctNo"
        Me.txtAcctNo.Top = 0!
        Me.txtAcctNo.Width = 0.85!
        '
        'lblBalanceAsAt
        '
        Me.lblBalanceAsAt.Height = 0.2!
        Me.lblBalanceAsAt.HyperLink = Nothing
        Me.lblBalanceAsAt.Left = 1.704!
        Me.lblBalanceAsAt.Name = "lblBalanceAsAt"
        Me.lblBalanceAsAt.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblBalanceAsAt.Text = "Balance as at"
        Me.lblBalanceAsAt.Top = 0.25!
        Me.lblBalanceAsAt.Width = 1.903001!
        '
        'lblBeginBalDebit
        '
        Me.lblBeginBalDebit.Height = 0.2!
        Me.lblBeginBalDebit.HyperLink = Nothing
        Me.lblBeginBalDebit.Left = 4.935!
        Me.lblBeginBalDebit.Name = "lblBeginBalDebit"
        Me.lblBeginBalDebit.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblBeginBalDebit.Text = "BBDebit"
        Me.lblBeginBalDebit.Top = 0.25!
        Me.lblBeginBalDebit.Width = 0.8550003!
        '
        'lblBeginBalCredit
        '
        Me.lblBeginBalCredit.Height = 0.2!
        Me.lblBeginBalCredit.HyperLink = Nothing
        Me.lblBeginBalCredit.Left = 5.79!
        Me.lblBeginBalCredit.Name = "lblBeginBalCredit"
        Me.lblBeginBalCredit.Style = "font-size: 8.25pt; font-weight: bold; text-align: right; vertical-align: top"
        Me.lblBeginBalCredit.Text = "BBCred"
        Me.lblBeginBalCredit.Top = 0.25!
        Me.lblBeginBalCredit.Width = 0.8549998!
        '
        'Label3
        '
        Me.Label3.Height = 0.2!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 6.645!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 8.25pt; font-weight: bold; text-align: right; vertical-align: top"
        Me.Label3.Text = "BBRun"
        Me.Label3.Top = 0.25!
        Me.Label3.Width = 0.8550003!
        '
        'lblBeginQty
        '
        Me.lblBeginQty.Height = 0.2!
        Me.lblBeginQty.HyperLink = Nothing
        Me.lblBeginQty.Left = 3.704!
        Me.lblBeginQty.Name = "lblBeginQty"
        Me.lblBeginQty.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblBeginQty.Text = "BBQty"
        Me.lblBeginQty.Top = 0.25!
        Me.lblBeginQty.Width = 0.7490003!
        '
        'lblBBQtyUnit
        '
        Me.lblBBQtyUnit.Height = 0.2!
        Me.lblBBQtyUnit.HyperLink = Nothing
        Me.lblBBQtyUnit.Left = 4.453!
        Me.lblBBQtyUnit.Name = "lblBBQtyUnit"
        Me.lblBBQtyUnit.Style = "font-size: 8.25pt; font-weight: bold; text-align: left"
        Me.lblBBQtyUnit.Text = "BBQty"
        Me.lblBBQtyUnit.Top = 0.25!
        Me.lblBBQtyUnit.Width = 0.4980001!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountTotal, Me.lblDebitGroupTotal, Me.lblCreditGroupTotal, Me.lblQuantityTotalLabel, Me.txtQuantityGroupTotal, Me.Label4})
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblAccountTotal
        '
        Me.lblAccountTotal.Height = 0.171875!
        Me.lblAccountTotal.HyperLink = Nothing
        Me.lblAccountTotal.Left = 0!
        Me.lblAccountTotal.Name = "lblAccountTotal"
        Me.lblAccountTotal.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblAccountTotal.Text = "Account Total:"
        Me.lblAccountTotal.Top = 0.02!
        Me.lblAccountTotal.Width = 1.1875!
        '
        'lblDebitGroupTotal
        '
        Me.lblDebitGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDebitGroupTotal.Height = 0.172!
        Me.lblDebitGroupTotal.HyperLink = Nothing
        Me.lblDebitGroupTotal.Left = 4.935!
        Me.lblDebitGroupTotal.Name = "lblDebitGroupTotal"
        Me.lblDebitGroupTotal.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblDebitGroupTotal.Text = "lblDebitGroupTotal"
        Me.lblDebitGroupTotal.Top = 0.02!
        Me.lblDebitGroupTotal.Width = 0.8550003!
        '
        'lblCreditGroupTotal
        '
        Me.lblCreditGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblCreditGroupTotal.Height = 0.172!
        Me.lblCreditGroupTotal.HyperLink = Nothing
        Me.lblCreditGroupTotal.Left = 5.79!
        Me.lblCreditGroupTotal.Name = "lblCreditGroupTotal"
        Me.lblCreditGroupTotal.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.lblCreditGroupTotal.Text = "lblCreditGroupTotal"
        Me.lblCreditGroupTotal.Top = 0.02!
        Me.lblCreditGroupTotal.Width = 0.8549998!
        '
        'lblQuantityTotalLabel
        '
        Me.lblQuantityTotalLabel.Height = 0.172!
        Me.lblQuantityTotalLabel.HyperLink = Nothing
        Me.lblQuantityTotalLabel.Left = 4.453!
        Me.lblQuantityTotalLabel.Name = "lblQuantityTotalLabel"
        Me.lblQuantityTotalLabel.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblQuantityTotalLabel.Style = "font-size: 8.25pt; font-weight: bold"
        Me.lblQuantityTotalLabel.Text = "lblQuantityTotalLabel"
        Me.lblQuantityTotalLabel.Top = 0.02!
        Me.lblQuantityTotalLabel.Width = 0.482!
        '
        'txtQuantityGroupTotal
        '
        Me.txtQuantityGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtQuantityGroupTotal.DataField = "Quantity"
        Me.txtQuantityGroupTotal.Height = 0.172!
        Me.txtQuantityGroupTotal.Left = 3.704!
        Me.txtQuantityGroupTotal.Name = "txtQuantityGroupTotal"
        Me.txtQuantityGroupTotal.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.txtQuantityGroupTotal.SummaryGroup = "GroupHeader1"
        Me.txtQuantityGroupTotal.Text = "txtQuantityGroupTotal"
        Me.txtQuantityGroupTotal.Top = 0.02!
        Me.txtQuantityGroupTotal.Width = 0.7485005!
        '
        'Label4
        '
        Me.Label4.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.Label4.Height = 0.172!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 6.645!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 8.25pt; font-weight: bold; text-align: right"
        Me.Label4.Text = "lblRunBalGroupTotal"
        Me.Label4.Top = 0.02!
        Me.Label4.Width = 0.8550003!
        '
        'rptGeneralLedger
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.4881944!
        Me.PageSettings.Margins.Left = 0.5!
        Me.PageSettings.Margins.Right = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.501!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
                    "d; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
                    "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bol" &
                    "d; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtJournalDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAuditNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantityLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReference, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Credit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDocNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAcctNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBalanceAsAt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginBalDebit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginBalCredit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBeginQty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBBQtyUnit, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDebitGroupTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCreditGroupTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantityTotalLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityGroupTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Credit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtAccountDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtJournalDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDebit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCredit As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtAuditNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAccountTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDebitGroupTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCreditGroupTotal As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblQuantity As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblQuantityLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblQuantityTotalLabel As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtQuantityGroupTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblDocNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtReference As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAcctNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblBalanceAsAt As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBeginBalDebit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBeginBalCredit As GrapeCity.ActiveReports.SectionReportModel.Label
    Private mtxtColumn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtAccountID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtTransactionID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtBeginningBalanceAsAt As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtBeginningBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtBeginningBalanceDefaultColumn As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtHideBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtBeginningQty As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private mtxtBeginningQtyLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
