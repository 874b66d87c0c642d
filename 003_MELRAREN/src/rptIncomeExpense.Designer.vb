Partial Class rptIncomeExpense
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter4 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQuantityTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAmount As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblGroupTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalExpense As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTotalIncome As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantityLabel As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtQuantity As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCol2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lneCol1Total As GrapeCity.ActiveReports.SectionReportModel.Line
    Private txtAccountNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblGroupFooter As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtGroupTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtRpfTotalIncome As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtRpfTotalExpense As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Text6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtNetBeforeAdj As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNetBeforeAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblDepExp10_1Str As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDepExp10_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblDepreciationExpStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDepreciationExp As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNetAfterDepStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetAfterDep As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCapitalGainIncStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCapitalGainInc As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblCapitalLossExpStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCapitalLossExp As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblInventoryAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtInventoryAdj As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblOptCurInvAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOptCurInvAdj As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblOptPrvInvAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtOptPrvInvAdj As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblMandCurInvAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMandCurInvAdj As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblMandPrvInvAdjStr As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtMandPrvInvAdj As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblNetCashIncome As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtNetCashIncome As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblWarningMsg1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private Line4 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblEmpty As GrapeCity.ActiveReports.SectionReportModel.Label

    Public Sub New()
        InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptIncomeExpense))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtTotalExpense = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtTotalIncome = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantityLabel = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtQuantity = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDescription = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCol2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lneCol1Total = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.txtAccountNo = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.txtRpfTotalIncome = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtRpfTotalExpense = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Text6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtNetBeforeAdj = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetBeforeAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDepExp10_1Str = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDepExp10_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblDepreciationExpStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDepreciationExp = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetAfterDepStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetAfterDep = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCapitalGainIncStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCapitalGainInc = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCapitalLossExpStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCapitalLossExp = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblInventoryAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtInventoryAdj = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOptCurInvAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOptCurInvAdj = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOptPrvInvAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOptPrvInvAdj = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblMandCurInvAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMandCurInvAdj = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblMandPrvInvAdjStr = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtMandPrvInvAdj = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNetCashIncome = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtNetCashIncome = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblWarningMsg1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.Line4 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.lblEmpty = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblDescription = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuantityTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblGroupTitle = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.GroupFooter4 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.txtGroupTotal = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblGroupFooter = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.txtTotalExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtTotalIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRpfTotalIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRpfTotalExpense, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetBeforeAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetBeforeAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDepExp10_1Str, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepExp10_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDepreciationExpStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDepreciationExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetAfterDepStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetAfterDep, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCapitalGainIncStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCapitalGainInc, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCapitalLossExpStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCapitalLossExp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInventoryAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtInventoryAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOptCurInvAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptCurInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOptPrvInvAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOptPrvInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMandCurInvAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandCurInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblMandPrvInvAdjStr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMandPrvInvAdj, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNetCashIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtNetCashIncome, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblWarningMsg1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblEmpty, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuantityTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGroupTotal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtTotalExpense, Me.txtTotalIncome, Me.txtQuantityLabel, Me.txtQuantity, Me.txtDescription, Me.txtCol1, Me.txtCol2, Me.lneCol1Total, Me.txtAccountNo})
        Me.Detail.Height = 0.2006944F
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'txtTotalExpense
        '
        Me.txtTotalExpense.CanGrow = False
        Me.txtTotalExpense.Height = 0.1875F
        Me.txtTotalExpense.Left = 0.01041667F
        Me.txtTotalExpense.Name = "txtTotalExpense"
        Me.txtTotalExpense.OutputFormat = resources.GetString("txtTotalExpense.OutputFormat")
        Me.txtTotalExpense.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtTotalExpense.Text = "txtTotalExpense"
        Me.txtTotalExpense.Top = 0.0F
        Me.txtTotalExpense.Visible = False
        Me.txtTotalExpense.Width = 0.0625F
        '
        'txtTotalIncome
        '
        Me.txtTotalIncome.CanGrow = False
        Me.txtTotalIncome.Height = 0.1875F
        Me.txtTotalIncome.Left = 0.04166667F
        Me.txtTotalIncome.Name = "txtTotalIncome"
        Me.txtTotalIncome.OutputFormat = resources.GetString("txtTotalIncome.OutputFormat")
        Me.txtTotalIncome.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtTotalIncome.Text = "TotalIncome"
        Me.txtTotalIncome.Top = 0.0F
        Me.txtTotalIncome.Visible = False
        Me.txtTotalIncome.Width = 0.0625F
        '
        'txtQuantityLabel
        '
        Me.txtQuantityLabel.CanGrow = False
        Me.txtQuantityLabel.DataField = "QuantityLabel"
        Me.txtQuantityLabel.Height = 0.2007874F
        Me.txtQuantityLabel.Left = 3.958334F
        Me.txtQuantityLabel.Name = "txtQuantityLabel"
        Me.txtQuantityLabel.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle; ddo-char-set: 0"
        Me.txtQuantityLabel.Text = "QuantityLabel"
        Me.txtQuantityLabel.Top = 0.0F
        Me.txtQuantityLabel.Width = 0.6666667F
        '
        'txtQuantity
        '
        Me.txtQuantity.CanGrow = False
        Me.txtQuantity.DataField = "Quantity"
        Me.txtQuantity.Height = 0.1875F
        Me.txtQuantity.Left = 3.0F
        Me.txtQuantity.Name = "txtQuantity"
        Me.txtQuantity.OutputFormat = resources.GetString("txtQuantity.OutputFormat")
        Me.txtQuantity.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtQuantity.Text = "Quantity"
        Me.txtQuantity.Top = 0.0F
        Me.txtQuantity.Width = 0.9374998F
        '
        'txtDescription
        '
        Me.txtDescription.Height = 0.1875F
        Me.txtDescription.Left = 0.1875F
        Me.txtDescription.Name = "txtDescription"
        Me.txtDescription.Style = "font-family: Arial; font-size: 9.75pt; vertical-align: middle; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescription.Text = "Description"
        Me.txtDescription.Top = 0.0F
        Me.txtDescription.Width = 2.7835F
        '
        'txtCol1
        '
        Me.txtCol1.CanGrow = False
        Me.txtCol1.DataField = "Col1"
        Me.txtCol1.Height = 0.2007874F
        Me.txtCol1.Left = 4.646528F
        Me.txtCol1.Name = "txtCol1"
        Me.txtCol1.OutputFormat = resources.GetString("txtCol1.OutputFormat")
        Me.txtCol1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtCol1.Text = "Col1"
        Me.txtCol1.Top = 0.0F
        Me.txtCol1.Width = 1.125F
        '
        'txtCol2
        '
        Me.txtCol2.CanGrow = False
        Me.txtCol2.DataField = "Col2"
        Me.txtCol2.Height = 0.1875F
        Me.txtCol2.Left = 5.812F
        Me.txtCol2.Name = "txtCol2"
        Me.txtCol2.OutputFormat = resources.GetString("txtCol2.OutputFormat")
        Me.txtCol2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle; ddo-char-set: 0"
        Me.txtCol2.Text = "Col2"
        Me.txtCol2.Top = 0.0F
        Me.txtCol2.Width = 1.146333F
        '
        'lneCol1Total
        '
        Me.lneCol1Total.Height = 0.0F
        Me.lneCol1Total.Left = 4.646528F
        Me.lneCol1Total.LineWeight = 1.0F
        Me.lneCol1Total.Name = "lneCol1Total"
        Me.lneCol1Total.Top = 0.0F
        Me.lneCol1Total.Width = 1.125F
        Me.lneCol1Total.X1 = 4.646528F
        Me.lneCol1Total.X2 = 5.771528F
        Me.lneCol1Total.Y1 = 0.0F
        Me.lneCol1Total.Y2 = 0.0F
        '
        'txtAccountNo
        '
        Me.txtAccountNo.CanGrow = False
        Me.txtAccountNo.DataField = "AcctNo"
        Me.txtAccountNo.Height = 0.1875F
        Me.txtAccountNo.Left = 0.0F
        Me.txtAccountNo.Name = "txtAccountNo"
        Me.txtAccountNo.Style = "vertical-align: middle; white-space: nowrap"
        Me.txtAccountNo.Text = "AcctNo"
        Me.txtAccountNo.Top = 0.0F
        Me.txtAccountNo.Visible = False
        Me.txtAccountNo.Width = 0.0625F
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.072917F
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042F
        Me.subHeader.Left = 0.0F
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0F
        Me.subHeader.Width = 7.501F
        '
        'ReportFooter
        '
        Me.ReportFooter.CanShrink = True
        Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtRpfTotalIncome, Me.Text5, Me.txtRpfTotalExpense, Me.Text6, Me.txtNetBeforeAdj, Me.lblNetBeforeAdjStr, Me.lblDepExp10_1Str, Me.txtDepExp10_1, Me.lblDepreciationExpStr, Me.txtDepreciationExp, Me.lblNetAfterDepStr, Me.txtNetAfterDep, Me.lblCapitalGainIncStr, Me.txtCapitalGainInc, Me.lblCapitalLossExpStr, Me.txtCapitalLossExp, Me.lblInventoryAdjStr, Me.txtInventoryAdj, Me.lblOptCurInvAdjStr, Me.txtOptCurInvAdj, Me.lblOptPrvInvAdjStr, Me.txtOptPrvInvAdj, Me.lblMandCurInvAdjStr, Me.txtMandCurInvAdj, Me.lblMandPrvInvAdjStr, Me.txtMandPrvInvAdj, Me.lblNetCashIncome, Me.txtNetCashIncome, Me.lblWarningMsg1, Me.Line3, Me.Line4, Me.lblEmpty})
        Me.ReportFooter.Height = 3.636806F
        Me.ReportFooter.Name = "ReportFooter"
        '
        'txtRpfTotalIncome
        '
        Me.txtRpfTotalIncome.CanGrow = False
        Me.txtRpfTotalIncome.Height = 0.18F
        Me.txtRpfTotalIncome.Left = 5.812F
        Me.txtRpfTotalIncome.Name = "txtRpfTotalIncome"
        Me.txtRpfTotalIncome.OutputFormat = resources.GetString("txtRpfTotalIncome.OutputFormat")
        Me.txtRpfTotalIncome.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtRpfTotalIncome.Text = "txtRpfTotalIncome"
        Me.txtRpfTotalIncome.Top = 0.1666667F
        Me.txtRpfTotalIncome.Width = 1.146F
        '
        'Text5
        '
        Me.Text5.Height = 0.18F
        Me.Text5.HyperLink = Nothing
        Me.Text5.Left = 0.02083333F
        Me.Text5.Name = "Text5"
        Me.Text5.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text5.Text = "Total Income"
        Me.Text5.Top = 0.1666667F
        Me.Text5.Width = 4.604167F
        '
        'txtRpfTotalExpense
        '
        Me.txtRpfTotalExpense.CanGrow = False
        Me.txtRpfTotalExpense.Height = 0.18F
        Me.txtRpfTotalExpense.Left = 5.812F
        Me.txtRpfTotalExpense.Name = "txtRpfTotalExpense"
        Me.txtRpfTotalExpense.OutputFormat = resources.GetString("txtRpfTotalExpense.OutputFormat")
        Me.txtRpfTotalExpense.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtRpfTotalExpense.Text = "txtRpfTotalExpense"
        Me.txtRpfTotalExpense.Top = 0.3333333F
        Me.txtRpfTotalExpense.Width = 1.146F
        '
        'Text6
        '
        Me.Text6.Height = 0.18F
        Me.Text6.HyperLink = Nothing
        Me.Text6.Left = 0.02083333F
        Me.Text6.Name = "Text6"
        Me.Text6.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.Text6.Text = "Total Expenses"
        Me.Text6.Top = 0.3333333F
        Me.Text6.Width = 4.604167F
        '
        'txtNetBeforeAdj
        '
        Me.txtNetBeforeAdj.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetBeforeAdj.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetBeforeAdj.CanGrow = False
        Me.txtNetBeforeAdj.Height = 0.18F
        Me.txtNetBeforeAdj.Left = 5.812F
        Me.txtNetBeforeAdj.Name = "txtNetBeforeAdj"
        Me.txtNetBeforeAdj.OutputFormat = resources.GetString("txtNetBeforeAdj.OutputFormat")
        Me.txtNetBeforeAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetBeforeAdj.Text = "NetBeforeAdj"
        Me.txtNetBeforeAdj.Top = 0.5277778F
        Me.txtNetBeforeAdj.Width = 1.146F
        '
        'lblNetBeforeAdjStr
        '
        Me.lblNetBeforeAdjStr.CanGrow = False
        Me.lblNetBeforeAdjStr.CanShrink = True
        Me.lblNetBeforeAdjStr.Height = 0.18F
        Me.lblNetBeforeAdjStr.Left = 0.02083333F
        Me.lblNetBeforeAdjStr.Name = "lblNetBeforeAdjStr"
        Me.lblNetBeforeAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetBeforeAdjStr.Text = "NetBeforeAdjStr"
        Me.lblNetBeforeAdjStr.Top = 0.5277778F
        Me.lblNetBeforeAdjStr.Width = 4.604167F
        '
        'lblDepExp10_1Str
        '
        Me.lblDepExp10_1Str.CanGrow = False
        Me.lblDepExp10_1Str.CanShrink = True
        Me.lblDepExp10_1Str.Height = 0.18F
        Me.lblDepExp10_1Str.Left = 0.02083333F
        Me.lblDepExp10_1Str.Name = "lblDepExp10_1Str"
        Me.lblDepExp10_1Str.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDepExp10_1Str.Text = "DepExp10_1Str"
        Me.lblDepExp10_1Str.Top = 0.8444445F
        Me.lblDepExp10_1Str.Width = 4.604167F
        '
        'txtDepExp10_1
        '
        Me.txtDepExp10_1.CanGrow = False
        Me.txtDepExp10_1.CanShrink = True
        Me.txtDepExp10_1.Height = 0.18F
        Me.txtDepExp10_1.Left = 2.845833F
        Me.txtDepExp10_1.Name = "txtDepExp10_1"
        Me.txtDepExp10_1.OutputFormat = resources.GetString("txtDepExp10_1.OutputFormat")
        Me.txtDepExp10_1.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtDepExp10_1.Text = "DepExp10_1"
        Me.txtDepExp10_1.Top = 0.2090278F
        Me.txtDepExp10_1.Width = 1.146F
        '
        'lblDepreciationExpStr
        '
        Me.lblDepreciationExpStr.CanGrow = False
        Me.lblDepreciationExpStr.CanShrink = True
        Me.lblDepreciationExpStr.Height = 0.18F
        Me.lblDepreciationExpStr.Left = 0.02083333F
        Me.lblDepreciationExpStr.Name = "lblDepreciationExpStr"
        Me.lblDepreciationExpStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDepreciationExpStr.Text = "DepreciationExpStr"
        Me.lblDepreciationExpStr.Top = 1.036806F
        Me.lblDepreciationExpStr.Width = 4.604167F
        '
        'txtDepreciationExp
        '
        Me.txtDepreciationExp.CanGrow = False
        Me.txtDepreciationExp.CanShrink = True
        Me.txtDepreciationExp.Height = 0.18F
        Me.txtDepreciationExp.Left = 4.366667F
        Me.txtDepreciationExp.Name = "txtDepreciationExp"
        Me.txtDepreciationExp.OutputFormat = resources.GetString("txtDepreciationExp.OutputFormat")
        Me.txtDepreciationExp.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtDepreciationExp.Text = "DepreciationExp"
        Me.txtDepreciationExp.Top = 0.338889F
        Me.txtDepreciationExp.Width = 1.146F
        '
        'lblNetAfterDepStr
        '
        Me.lblNetAfterDepStr.CanGrow = False
        Me.lblNetAfterDepStr.CanShrink = True
        Me.lblNetAfterDepStr.Height = 0.18F
        Me.lblNetAfterDepStr.Left = 0.02083333F
        Me.lblNetAfterDepStr.Name = "lblNetAfterDepStr"
        Me.lblNetAfterDepStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetAfterDepStr.Text = "NetAfterDepStr"
        Me.lblNetAfterDepStr.Top = 1.229167F
        Me.lblNetAfterDepStr.Width = 4.604167F
        '
        'txtNetAfterDep
        '
        Me.txtNetAfterDep.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetAfterDep.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetAfterDep.CanGrow = False
        Me.txtNetAfterDep.CanShrink = True
        Me.txtNetAfterDep.Height = 0.18F
        Me.txtNetAfterDep.Left = 2.627083F
        Me.txtNetAfterDep.Name = "txtNetAfterDep"
        Me.txtNetAfterDep.OutputFormat = resources.GetString("txtNetAfterDep.OutputFormat")
        Me.txtNetAfterDep.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetAfterDep.Text = "NetAfterDep"
        Me.txtNetAfterDep.Top = 0.3368055F
        Me.txtNetAfterDep.Width = 1.146F
        '
        'lblCapitalGainIncStr
        '
        Me.lblCapitalGainIncStr.CanGrow = False
        Me.lblCapitalGainIncStr.CanShrink = True
        Me.lblCapitalGainIncStr.Height = 0.18F
        Me.lblCapitalGainIncStr.Left = 0.02083333F
        Me.lblCapitalGainIncStr.Name = "lblCapitalGainIncStr"
        Me.lblCapitalGainIncStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblCapitalGainIncStr.Text = "CapitalGainIncomeStr"
        Me.lblCapitalGainIncStr.Top = 1.56736F
        Me.lblCapitalGainIncStr.Width = 4.604167F
        '
        'txtCapitalGainInc
        '
        Me.txtCapitalGainInc.CanGrow = False
        Me.txtCapitalGainInc.CanShrink = True
        Me.txtCapitalGainInc.Height = 0.18F
        Me.txtCapitalGainInc.Left = 1.502083F
        Me.txtCapitalGainInc.Name = "txtCapitalGainInc"
        Me.txtCapitalGainInc.OutputFormat = resources.GetString("txtCapitalGainInc.OutputFormat")
        Me.txtCapitalGainInc.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtCapitalGainInc.Text = "CapitalGainIncome"
        Me.txtCapitalGainInc.Top = 0.1090271F
        Me.txtCapitalGainInc.Width = 1.146F
        '
        'lblCapitalLossExpStr
        '
        Me.lblCapitalLossExpStr.CanGrow = False
        Me.lblCapitalLossExpStr.CanShrink = True
        Me.lblCapitalLossExpStr.Height = 0.18F
        Me.lblCapitalLossExpStr.Left = 0.02083333F
        Me.lblCapitalLossExpStr.Name = "lblCapitalLossExpStr"
        Me.lblCapitalLossExpStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblCapitalLossExpStr.Text = "CapitalLossExpenseStr"
        Me.lblCapitalLossExpStr.Top = 1.760119F
        Me.lblCapitalLossExpStr.Width = 4.604167F
        '
        'txtCapitalLossExp
        '
        Me.txtCapitalLossExp.CanGrow = False
        Me.txtCapitalLossExp.CanShrink = True
        Me.txtCapitalLossExp.Height = 0.18F
        Me.txtCapitalLossExp.Left = 1.502083F
        Me.txtCapitalLossExp.Name = "txtCapitalLossExp"
        Me.txtCapitalLossExp.OutputFormat = resources.GetString("txtCapitalLossExp.OutputFormat")
        Me.txtCapitalLossExp.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtCapitalLossExp.Text = "CapitalLossExpense"
        Me.txtCapitalLossExp.Top = 0.3017854F
        Me.txtCapitalLossExp.Width = 1.146F
        '
        'lblInventoryAdjStr
        '
        Me.lblInventoryAdjStr.CanGrow = False
        Me.lblInventoryAdjStr.CanShrink = True
        Me.lblInventoryAdjStr.Height = 0.18F
        Me.lblInventoryAdjStr.Left = 0.02083333F
        Me.lblInventoryAdjStr.Name = "lblInventoryAdjStr"
        Me.lblInventoryAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblInventoryAdjStr.Text = "InventoryAdjustmentsStr"
        Me.lblInventoryAdjStr.Top = 1.952876F
        Me.lblInventoryAdjStr.Width = 4.604167F
        '
        'txtInventoryAdj
        '
        Me.txtInventoryAdj.CanGrow = False
        Me.txtInventoryAdj.CanShrink = True
        Me.txtInventoryAdj.Height = 0.18F
        Me.txtInventoryAdj.Left = 4.439583F
        Me.txtInventoryAdj.Name = "txtInventoryAdj"
        Me.txtInventoryAdj.OutputFormat = resources.GetString("txtInventoryAdj.OutputFormat")
        Me.txtInventoryAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtInventoryAdj.Text = "InventoryAdjustments"
        Me.txtInventoryAdj.Top = 0.1924599F
        Me.txtInventoryAdj.Width = 1.146F
        '
        'lblOptCurInvAdjStr
        '
        Me.lblOptCurInvAdjStr.CanGrow = False
        Me.lblOptCurInvAdjStr.CanShrink = True
        Me.lblOptCurInvAdjStr.Height = 0.18F
        Me.lblOptCurInvAdjStr.Left = 0.02083333F
        Me.lblOptCurInvAdjStr.Name = "lblOptCurInvAdjStr"
        Me.lblOptCurInvAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblOptCurInvAdjStr.Text = "OptCurInvAdjStr"
        Me.lblOptCurInvAdjStr.Top = 2.145635F
        Me.lblOptCurInvAdjStr.Width = 4.604167F
        '
        'txtOptCurInvAdj
        '
        Me.txtOptCurInvAdj.CanGrow = False
        Me.txtOptCurInvAdj.CanShrink = True
        Me.txtOptCurInvAdj.Height = 0.18F
        Me.txtOptCurInvAdj.Left = 3.0F
        Me.txtOptCurInvAdj.Name = "txtOptCurInvAdj"
        Me.txtOptCurInvAdj.OutputFormat = resources.GetString("txtOptCurInvAdj.OutputFormat")
        Me.txtOptCurInvAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtOptCurInvAdj.Text = "OptCurInvAdj"
        Me.txtOptCurInvAdj.Top = 0.4789684F
        Me.txtOptCurInvAdj.Width = 1.146F
        '
        'lblOptPrvInvAdjStr
        '
        Me.lblOptPrvInvAdjStr.CanGrow = False
        Me.lblOptPrvInvAdjStr.CanShrink = True
        Me.lblOptPrvInvAdjStr.Height = 0.18F
        Me.lblOptPrvInvAdjStr.Left = 0.02083333F
        Me.lblOptPrvInvAdjStr.Name = "lblOptPrvInvAdjStr"
        Me.lblOptPrvInvAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblOptPrvInvAdjStr.Text = "OptPrvInvAdjStr"
        Me.lblOptPrvInvAdjStr.Top = 2.338393F
        Me.lblOptPrvInvAdjStr.Width = 4.604167F
        '
        'txtOptPrvInvAdj
        '
        Me.txtOptPrvInvAdj.CanGrow = False
        Me.txtOptPrvInvAdj.CanShrink = True
        Me.txtOptPrvInvAdj.Height = 0.18F
        Me.txtOptPrvInvAdj.Left = 2.574999F
        Me.txtOptPrvInvAdj.Name = "txtOptPrvInvAdj"
        Me.txtOptPrvInvAdj.OutputFormat = resources.GetString("txtOptPrvInvAdj.OutputFormat")
        Me.txtOptPrvInvAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtOptPrvInvAdj.Text = "OptPrvInvAdj"
        Me.txtOptPrvInvAdj.Top = 0.1508931F
        Me.txtOptPrvInvAdj.Width = 1.146F
        '
        'lblMandCurInvAdjStr
        '
        Me.lblMandCurInvAdjStr.CanGrow = False
        Me.lblMandCurInvAdjStr.CanShrink = True
        Me.lblMandCurInvAdjStr.Height = 0.18F
        Me.lblMandCurInvAdjStr.Left = 0.02083333F
        Me.lblMandCurInvAdjStr.Name = "lblMandCurInvAdjStr"
        Me.lblMandCurInvAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblMandCurInvAdjStr.Text = "MandCurInvAdjStr"
        Me.lblMandCurInvAdjStr.Top = 2.531151F
        Me.lblMandCurInvAdjStr.Width = 4.604167F
        '
        'txtMandCurInvAdj
        '
        Me.txtMandCurInvAdj.CanGrow = False
        Me.txtMandCurInvAdj.CanShrink = True
        Me.txtMandCurInvAdj.Height = 0.18F
        Me.txtMandCurInvAdj.Left = 3.0F
        Me.txtMandCurInvAdj.Name = "txtMandCurInvAdj"
        Me.txtMandCurInvAdj.OutputFormat = resources.GetString("txtMandCurInvAdj.OutputFormat")
        Me.txtMandCurInvAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtMandCurInvAdj.Text = "MandCurInvAdj"
        Me.txtMandCurInvAdj.Top = 0.06240052F
        Me.txtMandCurInvAdj.Width = 1.146F
        '
        'lblMandPrvInvAdjStr
        '
        Me.lblMandPrvInvAdjStr.CanGrow = False
        Me.lblMandPrvInvAdjStr.CanShrink = True
        Me.lblMandPrvInvAdjStr.Height = 0.18F
        Me.lblMandPrvInvAdjStr.Left = 0.02083333F
        Me.lblMandPrvInvAdjStr.Name = "lblMandPrvInvAdjStr"
        Me.lblMandPrvInvAdjStr.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblMandPrvInvAdjStr.Text = "MandPrvInvAdjStr"
        Me.lblMandPrvInvAdjStr.Top = 2.723909F
        Me.lblMandPrvInvAdjStr.Width = 4.604167F
        '
        'txtMandPrvInvAdj
        '
        Me.txtMandPrvInvAdj.CanGrow = False
        Me.txtMandPrvInvAdj.CanShrink = True
        Me.txtMandPrvInvAdj.Height = 0.167F
        Me.txtMandPrvInvAdj.Left = 3.408333F
        Me.txtMandPrvInvAdj.Name = "txtMandPrvInvAdj"
        Me.txtMandPrvInvAdj.OutputFormat = resources.GetString("txtMandPrvInvAdj.OutputFormat")
        Me.txtMandPrvInvAdj.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtMandPrvInvAdj.Text = "MandPrvInvAdj"
        Me.txtMandPrvInvAdj.Top = 0.1197423F
        Me.txtMandPrvInvAdj.Width = 1.146F
        '
        'lblNetCashIncome
        '
        Me.lblNetCashIncome.CanGrow = False
        Me.lblNetCashIncome.Height = 0.18F
        Me.lblNetCashIncome.Left = 0.02083333F
        Me.lblNetCashIncome.Name = "lblNetCashIncome"
        Me.lblNetCashIncome.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblNetCashIncome.Text = "NetCashIncome"
        Me.lblNetCashIncome.Top = 3.0F
        Me.lblNetCashIncome.Width = 4.604167F
        '
        'txtNetCashIncome
        '
        Me.txtNetCashIncome.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtNetCashIncome.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtNetCashIncome.CanGrow = False
        Me.txtNetCashIncome.Height = 0.18F
        Me.txtNetCashIncome.Left = 4.625F
        Me.txtNetCashIncome.Name = "txtNetCashIncome"
        Me.txtNetCashIncome.OutputFormat = resources.GetString("txtNetCashIncome.OutputFormat")
        Me.txtNetCashIncome.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtNetCashIncome.Text = "NetCashIncome"
        Me.txtNetCashIncome.Top = 0.528F
        Me.txtNetCashIncome.Width = 1.146F
        '
        'lblWarningMsg1
        '
        Me.lblWarningMsg1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblWarningMsg1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblWarningMsg1.Height = 0.1597222F
        Me.lblWarningMsg1.Left = 0.0F
        Me.lblWarningMsg1.Name = "lblWarningMsg1"
        Me.lblWarningMsg1.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.lblWarningMsg1.Text = Nothing
        Me.lblWarningMsg1.Top = 3.460417F
        Me.lblWarningMsg1.Width = 6.958F
        '
        'Line3
        '
        Me.Line3.Height = 0.0F
        Me.Line3.Left = 4.647F
        Me.Line3.LineWeight = 1.0F
        Me.Line3.Name = "Line3"
        Me.Line3.Top = 0.0729166F
        Me.Line3.Width = 1.124F
        Me.Line3.X1 = 4.647F
        Me.Line3.X2 = 5.771F
        Me.Line3.Y1 = 0.0729166F
        Me.Line3.Y2 = 0.0729166F
        '
        'Line4
        '
        Me.Line4.Height = 0.0F
        Me.Line4.Left = 4.647F
        Me.Line4.LineWeight = 1.0F
        Me.Line4.Name = "Line4"
        Me.Line4.Top = 0.042F
        Me.Line4.Width = 1.124F
        Me.Line4.X1 = 4.647F
        Me.Line4.X2 = 5.771F
        Me.Line4.Y1 = 0.042F
        Me.Line4.Y2 = 0.042F
        '
        'lblEmpty
        '
        Me.lblEmpty.Height = 0.18F
        Me.lblEmpty.HyperLink = Nothing
        Me.lblEmpty.Left = 0.02083333F
        Me.lblEmpty.Name = "lblEmpty"
        Me.lblEmpty.Style = ""
        Me.lblEmpty.Text = Nothing
        Me.lblEmpty.Top = 0.6979167F
        Me.lblEmpty.Width = 4.604167F
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription, Me.lblQuantityTitle, Me.lblAmount, Me.Line2})
        Me.PageHeader.Height = 0.4166667F
        Me.PageHeader.Name = "PageHeader"
        '
        'lblDescription
        '
        Me.lblDescription.Height = 0.1875F
        Me.lblDescription.HyperLink = Nothing
        Me.lblDescription.Left = 0.0F
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDescription.Text = "Description"
        Me.lblDescription.Top = 0.125F
        Me.lblDescription.Width = 2.971F
        '
        'lblQuantityTitle
        '
        Me.lblQuantityTitle.CanGrow = False
        Me.lblQuantityTitle.Height = 0.1875F
        Me.lblQuantityTitle.Left = 3.0F
        Me.lblQuantityTitle.Name = "lblQuantityTitle"
        Me.lblQuantityTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblQuantityTitle.Text = "QuantityTitle"
        Me.lblQuantityTitle.Top = 0.125F
        Me.lblQuantityTitle.Width = 1.625F
        '
        'lblAmount
        '
        Me.lblAmount.Height = 0.1875F
        Me.lblAmount.HyperLink = Nothing
        Me.lblAmount.Left = 5.812F
        Me.lblAmount.Name = "lblAmount"
        Me.lblAmount.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.lblAmount.Text = "Amount"
        Me.lblAmount.Top = 0.125F
        Me.lblAmount.Width = 1.146F
        '
        'Line2
        '
        Me.Line2.Height = 0.0F
        Me.Line2.Left = 0.0F
        Me.Line2.LineWeight = 1.0F
        Me.Line2.Name = "Line2"
        Me.Line2.Top = 0.312F
        Me.Line2.Width = 6.958F
        Me.Line2.X1 = 0.0F
        Me.Line2.X2 = 6.958F
        Me.Line2.Y1 = 0.312F
        Me.Line2.Y2 = 0.312F
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378F
        Me.PageFooter.Name = "PageFooter"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188F
        Me.ReportInfo1.Left = 1.234F
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19F
        Me.ReportInfo1.Width = 1.0F
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875F
        Me.txtReportDate.Left = 0.00999999F
        Me.txtReportDate.Name = "txtReportDate"
        Me.txtReportDate.Style = "font-size: 9pt; text-align: right"
        Me.txtReportDate.Text = "Date"
        Me.txtReportDate.Top = 0.19F
        Me.txtReportDate.Width = 1.0F
        '
        'rtfFooter
        '
        Me.rtfFooter.AutoReplaceFields = True
        Me.rtfFooter.Font = New System.Drawing.Font("Arial", 10.0F)
        Me.rtfFooter.Height = 0.1800001F
        Me.rtfFooter.Left = 0.01F
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.0F
        Me.rtfFooter.Width = 2.224F
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblGroupTitle})
        Me.GroupHeader2.Height = 0.2604167F
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblGroupTitle
        '
        Me.lblGroupTitle.CanGrow = False
        Me.lblGroupTitle.Height = 0.1875F
        Me.lblGroupTitle.Left = 0.0F
        Me.lblGroupTitle.Name = "lblGroupTitle"
        Me.lblGroupTitle.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblGroupTitle.Text = "Group Title"
        Me.lblGroupTitle.Top = 0.03125F
        Me.lblGroupTitle.Width = 2.971F
        '
        'GroupFooter4
        '
        Me.GroupFooter4.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtGroupTotal, Me.lblGroupFooter})
        Me.GroupFooter4.Height = 0.2708333F
        Me.GroupFooter4.Name = "GroupFooter4"
        '
        'txtGroupTotal
        '
        Me.txtGroupTotal.Border.TopColor = System.Drawing.Color.FromArgb(0, 0, 0)
        Me.txtGroupTotal.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.txtGroupTotal.CanGrow = False
        Me.txtGroupTotal.Height = 0.1875F
        Me.txtGroupTotal.Left = 5.8125F
        Me.txtGroupTotal.Name = "txtGroupTotal"
        Me.txtGroupTotal.OutputFormat = resources.GetString("txtGroupTotal.OutputFormat")
        Me.txtGroupTotal.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; text-align: right; ddo-char-set: 0"
        Me.txtGroupTotal.Text = "GroupTotal"
        Me.txtGroupTotal.Top = 0.04166667F
        Me.txtGroupTotal.Width = 1.1455F
        '
        'lblGroupFooter
        '
        Me.lblGroupFooter.CanGrow = False
        Me.lblGroupFooter.Height = 0.1875F
        Me.lblGroupFooter.Left = 0.0F
        Me.lblGroupFooter.Name = "lblGroupFooter"
        Me.lblGroupFooter.Style = "font-family: Arial; font-size: 9.75pt; font-weight: bold; ddo-char-set: 0"
        Me.lblGroupFooter.Text = "GroupFooterStr"
        Me.lblGroupFooter.Top = 0.04166667F
        Me.lblGroupFooter.Width = 2.971F
        '
        'rptIncomeExpense
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5F
        Me.PageSettings.Margins.Left = 0.75F
        Me.PageSettings.Margins.Right = 0.75F
        Me.PageSettings.Margins.Top = 0.5F
        Me.PageSettings.PaperHeight = 11.0F
        Me.PageSettings.PaperWidth = 8.5F
        Me.PrintWidth = 7.0F
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter4)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtTotalExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotalIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantityLabel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCol2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRpfTotalIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRpfTotalExpense, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Text6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetBeforeAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetBeforeAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDepExp10_1Str, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepExp10_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDepreciationExpStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDepreciationExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetAfterDepStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetAfterDep, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCapitalGainIncStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCapitalGainInc, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCapitalLossExpStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCapitalLossExp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInventoryAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInventoryAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOptCurInvAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptCurInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOptPrvInvAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOptPrvInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMandCurInvAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandCurInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblMandPrvInvAdjStr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMandPrvInvAdj, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNetCashIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtNetCashIncome, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblWarningMsg1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblEmpty, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuantityTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupTitle, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGroupTotal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGroupFooter, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub
End Class
