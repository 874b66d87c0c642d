Partial Class FinancialRatioReport
    Inherits GrapeCity.ActiveReports.SectionReport

    'IMPORTANT: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
    Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(FinancialRatioReport))
    Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
    Me.lblRatioTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCashEquivalents1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtAcidTestRatio = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.txtCashEquivalents1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Text14 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblCurrentLiabilities1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.lblRatioLabel1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.Text21 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtCurrentLiabilities1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.TextBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Line2 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Line3 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
    Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
    Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
    Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblTitle = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtOptions = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.Line1 = New GrapeCity.ActiveReports.SectionReportModel.Line()
    Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
    Me.lblPage = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtCurrentPage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPageOf = New GrapeCity.ActiveReports.SectionReportModel.Label()
    Me.txtTotalPages = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
    Me.lblPrintDateTime = New GrapeCity.ActiveReports.SectionReportModel.Label()
    CType(Me.lblRatioTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCashEquivalents1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtAcidTestRatio, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCashEquivalents1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text14, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblCurrentLiabilities1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblRatioLabel1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Text21, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCurrentLiabilities1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtOptions, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
    '
    'Detail
    '
    Me.Detail.ColumnSpacing = 0!
    Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblRatioTitle, Me.lblCashEquivalents1, Me.txtAcidTestRatio, Me.txtCashEquivalents1, Me.Text14, Me.lblCurrentLiabilities1, Me.lblRatioLabel1, Me.Text21, Me.txtCurrentLiabilities1, Me.TextBox1, Me.Line2, Me.Line3, Me.Label1})
    Me.Detail.Height = 1.447917!
    Me.Detail.KeepTogether = True
    Me.Detail.Name = "Detail"
    '
    'lblRatioTitle
    '
    Me.lblRatioTitle.Border.BottomColor = System.Drawing.Color.Black
    Me.lblRatioTitle.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioTitle.Border.LeftColor = System.Drawing.Color.Black
    Me.lblRatioTitle.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioTitle.Border.RightColor = System.Drawing.Color.Black
    Me.lblRatioTitle.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioTitle.Border.TopColor = System.Drawing.Color.Black
    Me.lblRatioTitle.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioTitle.DataField = "RatioName"
    Me.lblRatioTitle.Height = 0.25!
    Me.lblRatioTitle.HyperLink = Nothing
    Me.lblRatioTitle.Left = 0!
    Me.lblRatioTitle.Name = "lblRatioTitle"
    Me.lblRatioTitle.Style = "text-decoration: none; ddo-char-set: 0; text-align: justify; font-weight: bold; " &
    "background-color: Gainsboro; font-size: 15.75pt; font-family: Arial; "
    Me.lblRatioTitle.Text = "ACID TEST / QUICK RATIO"
    Me.lblRatioTitle.Top = 0.15!
    Me.lblRatioTitle.Width = 7.45!
    '
    'lblCashEquivalents1
    '
    Me.lblCashEquivalents1.Border.BottomColor = System.Drawing.Color.Black
    Me.lblCashEquivalents1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCashEquivalents1.Border.LeftColor = System.Drawing.Color.Black
    Me.lblCashEquivalents1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCashEquivalents1.Border.RightColor = System.Drawing.Color.Black
    Me.lblCashEquivalents1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCashEquivalents1.Border.TopColor = System.Drawing.Color.Black
    Me.lblCashEquivalents1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCashEquivalents1.DataField = "NumeratorDescription"
    Me.lblCashEquivalents1.Height = 0.2!
    Me.lblCashEquivalents1.HyperLink = Nothing
    Me.lblCashEquivalents1.Left = 1.8!
    Me.lblCashEquivalents1.Name = "lblCashEquivalents1"
    Me.lblCashEquivalents1.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 10pt; font-fa" &
    "mily: Arial; vertical-align: middle; "
    Me.lblCashEquivalents1.Text = "Cash Equivalents"
    Me.lblCashEquivalents1.Top = 0.75!
    Me.lblCashEquivalents1.Width = 1.8!
    '
    'txtAcidTestRatio
    '
    Me.txtAcidTestRatio.Border.BottomColor = System.Drawing.Color.Black
    Me.txtAcidTestRatio.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtAcidTestRatio.Border.LeftColor = System.Drawing.Color.Black
    Me.txtAcidTestRatio.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtAcidTestRatio.Border.RightColor = System.Drawing.Color.Black
    Me.txtAcidTestRatio.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtAcidTestRatio.Border.TopColor = System.Drawing.Color.Black
    Me.txtAcidTestRatio.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtAcidTestRatio.CanGrow = False
    Me.txtAcidTestRatio.DataField = "Ratio"
    Me.txtAcidTestRatio.Height = 0.2!
    Me.txtAcidTestRatio.Left = 5.85!
    Me.txtAcidTestRatio.Name = "txtAcidTestRatio"
    Me.txtAcidTestRatio.OutputFormat = resources.GetString("txtAcidTestRatio.OutputFormat")
    Me.txtAcidTestRatio.Style = "ddo-char-set: 1; text-align: left; font-weight: bold; font-size: 10pt; font-fam" &
    "ily: Arial; vertical-align: middle; "
    Me.txtAcidTestRatio.Text = "2.1345"
    Me.txtAcidTestRatio.Top = 0.9!
    Me.txtAcidTestRatio.Width = 1.1!
    '
    'txtCashEquivalents1
    '
    Me.txtCashEquivalents1.Border.BottomColor = System.Drawing.Color.Black
    Me.txtCashEquivalents1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCashEquivalents1.Border.LeftColor = System.Drawing.Color.Black
    Me.txtCashEquivalents1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCashEquivalents1.Border.RightColor = System.Drawing.Color.Black
    Me.txtCashEquivalents1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCashEquivalents1.Border.TopColor = System.Drawing.Color.Black
    Me.txtCashEquivalents1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCashEquivalents1.CanGrow = False
    Me.txtCashEquivalents1.DataField = "Numerator"
    Me.txtCashEquivalents1.Height = 0.2!
    Me.txtCashEquivalents1.Left = 3.9!
    Me.txtCashEquivalents1.Name = "txtCashEquivalents1"
    Me.txtCashEquivalents1.OutputFormat = resources.GetString("txtCashEquivalents1.OutputFormat")
    Me.txtCashEquivalents1.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 10pt; font-fa" &
    "mily: Arial; vertical-align: middle; "
    Me.txtCashEquivalents1.Text = Nothing
    Me.txtCashEquivalents1.Top = 0.75!
    Me.txtCashEquivalents1.Width = 1.65!
    '
    'Text14
    '
    Me.Text14.Border.BottomColor = System.Drawing.Color.Black
    Me.Text14.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text14.Border.LeftColor = System.Drawing.Color.Black
    Me.Text14.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text14.Border.RightColor = System.Drawing.Color.Black
    Me.Text14.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text14.Border.TopColor = System.Drawing.Color.Black
    Me.Text14.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text14.Height = 0.2000001!
    Me.Text14.HyperLink = Nothing
    Me.Text14.Left = 3.65!
    Me.Text14.Name = "Text14"
    Me.Text14.Style = "ddo-char-set: 1; font-weight: bold; font-size: 10pt; font-family: Arial; vertical" &
    "-align: middle; "
    Me.Text14.Text = " ="
    Me.Text14.Top = 0.9!
    Me.Text14.Width = 0.1999999!
    '
    'lblCurrentLiabilities1
    '
    Me.lblCurrentLiabilities1.Border.BottomColor = System.Drawing.Color.Black
    Me.lblCurrentLiabilities1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCurrentLiabilities1.Border.LeftColor = System.Drawing.Color.Black
    Me.lblCurrentLiabilities1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCurrentLiabilities1.Border.RightColor = System.Drawing.Color.Black
    Me.lblCurrentLiabilities1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCurrentLiabilities1.Border.TopColor = System.Drawing.Color.Black
    Me.lblCurrentLiabilities1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblCurrentLiabilities1.DataField = "DenominatorDescription"
    Me.lblCurrentLiabilities1.Height = 0.2!
    Me.lblCurrentLiabilities1.HyperLink = Nothing
    Me.lblCurrentLiabilities1.Left = 1.8!
    Me.lblCurrentLiabilities1.Name = "lblCurrentLiabilities1"
    Me.lblCurrentLiabilities1.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 10pt; font-fa" &
    "mily: Arial; vertical-align: middle; "
    Me.lblCurrentLiabilities1.Text = "Current Liabilities"
    Me.lblCurrentLiabilities1.Top = 1.05!
    Me.lblCurrentLiabilities1.Width = 1.8!
    '
    'lblRatioLabel1
    '
    Me.lblRatioLabel1.Border.BottomColor = System.Drawing.Color.Black
    Me.lblRatioLabel1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioLabel1.Border.LeftColor = System.Drawing.Color.Black
    Me.lblRatioLabel1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioLabel1.Border.RightColor = System.Drawing.Color.Black
    Me.lblRatioLabel1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioLabel1.Border.TopColor = System.Drawing.Color.Black
    Me.lblRatioLabel1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.lblRatioLabel1.Height = 0.2!
    Me.lblRatioLabel1.HyperLink = Nothing
    Me.lblRatioLabel1.Left = 0.75!
    Me.lblRatioLabel1.Name = "lblRatioLabel1"
    Me.lblRatioLabel1.Style = "ddo-char-set: 1; text-align: right; font-weight: bold; font-size: 10pt; font-fam" &
    "ily: Arial; vertical-align: middle; "
    Me.lblRatioLabel1.Text = "Ratio ="
    Me.lblRatioLabel1.Top = 0.9!
    Me.lblRatioLabel1.Width = 1.0!
    '
    'Text21
    '
    Me.Text21.Border.BottomColor = System.Drawing.Color.Black
    Me.Text21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text21.Border.LeftColor = System.Drawing.Color.Black
    Me.Text21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text21.Border.RightColor = System.Drawing.Color.Black
    Me.Text21.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text21.Border.TopColor = System.Drawing.Color.Black
    Me.Text21.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Text21.Height = 0.2000001!
    Me.Text21.HyperLink = Nothing
    Me.Text21.Left = 5.6!
    Me.Text21.Name = "Text21"
    Me.Text21.Style = "ddo-char-set: 1; font-weight: bold; font-size: 10pt; font-family: Arial; vertical" &
    "-align: middle; "
    Me.Text21.Text = " ="
    Me.Text21.Top = 0.9!
    Me.Text21.Width = 0.1999999!
    '
    'txtCurrentLiabilities1
    '
    Me.txtCurrentLiabilities1.Border.BottomColor = System.Drawing.Color.Black
    Me.txtCurrentLiabilities1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCurrentLiabilities1.Border.LeftColor = System.Drawing.Color.Black
    Me.txtCurrentLiabilities1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCurrentLiabilities1.Border.RightColor = System.Drawing.Color.Black
    Me.txtCurrentLiabilities1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCurrentLiabilities1.Border.TopColor = System.Drawing.Color.Black
    Me.txtCurrentLiabilities1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.txtCurrentLiabilities1.CanGrow = False
    Me.txtCurrentLiabilities1.DataField = "Denominator"
    Me.txtCurrentLiabilities1.Height = 0.2!
    Me.txtCurrentLiabilities1.Left = 3.9!
    Me.txtCurrentLiabilities1.Name = "txtCurrentLiabilities1"
    Me.txtCurrentLiabilities1.OutputFormat = resources.GetString("txtCurrentLiabilities1.OutputFormat")
    Me.txtCurrentLiabilities1.Style = "ddo-char-set: 1; text-align: center; font-weight: bold; font-size: 10pt; font-fa" &
    "mily: Arial; vertical-align: middle; "
    Me.txtCurrentLiabilities1.Text = Nothing
    Me.txtCurrentLiabilities1.Top = 1.05!
    Me.txtCurrentLiabilities1.Width = 1.65!
    '
    'TextBox1
    '
    Me.TextBox1.Border.BottomColor = System.Drawing.Color.Black
    Me.TextBox1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.TextBox1.Border.LeftColor = System.Drawing.Color.Black
    Me.TextBox1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.TextBox1.Border.RightColor = System.Drawing.Color.Black
    Me.TextBox1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.TextBox1.Border.TopColor = System.Drawing.Color.Black
    Me.TextBox1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.TextBox1.DataField = "RatioDescription"
    Me.TextBox1.Height = 0.2!
    Me.TextBox1.Left = 0!
    Me.TextBox1.Name = "TextBox1"
    Me.TextBox1.Style = "ddo-char-set: 0; text-align: justify; font-weight: normal; font-size: 9.75pt; fon" &
    "t-family: Arial; vertical-align: middle; "
    Me.TextBox1.Text = "Category"
    Me.TextBox1.Top = 0.45!
    Me.TextBox1.Width = 7.45!
    '
    'Line2
    '
    Me.Line2.Border.BottomColor = System.Drawing.Color.Black
    Me.Line2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line2.Border.LeftColor = System.Drawing.Color.Black
    Me.Line2.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line2.Border.RightColor = System.Drawing.Color.Black
    Me.Line2.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line2.Border.TopColor = System.Drawing.Color.Black
    Me.Line2.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line2.Height = 0!
    Me.Line2.Left = 3.9!
    Me.Line2.LineWeight = 3.0!
    Me.Line2.Name = "Line2"
    Me.Line2.Top = 1.0!
    Me.Line2.Width = 1.650001!
    Me.Line2.X1 = 3.9!
    Me.Line2.X2 = 5.550001!
    Me.Line2.Y1 = 1.0!
    Me.Line2.Y2 = 1.0!
    '
    'Line3
    '
    Me.Line3.Border.BottomColor = System.Drawing.Color.Black
    Me.Line3.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line3.Border.LeftColor = System.Drawing.Color.Black
    Me.Line3.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line3.Border.RightColor = System.Drawing.Color.Black
    Me.Line3.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line3.Border.TopColor = System.Drawing.Color.Black
    Me.Line3.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Line3.Height = 0!
    Me.Line3.Left = 1.8!
    Me.Line3.LineWeight = 3.0!
    Me.Line3.Name = "Line3"
    Me.Line3.Top = 1.0!
    Me.Line3.Width = 1.8!
    Me.Line3.X1 = 1.8!
    Me.Line3.X2 = 3.6!
    Me.Line3.Y1 = 1.0!
    Me.Line3.Y2 = 1.0!
    '
    'Label1
    '
    Me.Label1.Border.BottomColor = System.Drawing.Color.Black
    Me.Label1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Label1.Border.LeftColor = System.Drawing.Color.Black
    Me.Label1.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Label1.Border.RightColor = System.Drawing.Color.Black
    Me.Label1.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Label1.Border.TopColor = System.Drawing.Color.Black
    Me.Label1.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
    Me.Label1.Height = 0.2!
    Me.Label1.HyperLink = Nothing
    Me.Label1.Left = 0!
    Me.Label1.Name = "Label1"
    Me.Label1.Style = "ddo-char-set: 0; text-align: right; font-weight: bold; font-size: 12pt; font-fami" &
    "ly: Arial; vertical-align: middle; "
    Me.Label1.Text = ""
    Me.Label1.Top = 1.0!
    Me.Label1.Width = 0.15!
    '
    'ReportHeader
    '
    Me.ReportHeader.Height = 0!
    Me.ReportHeader.Name = "ReportHeader"
    '
    'ReportFooter
    '
    Me.ReportFooter.Height = 0!
    Me.ReportFooter.KeepTogether = True
    Me.ReportFooter.Name = "ReportFooter"
    '
    'PageHeader
    '
    Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtName, Me.lblTitle, Me.txtOptions, Me.Line1})
    Me.PageHeader.Height = 1.09375!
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
    Me.txtName.Left = 0!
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
    Me.lblTitle.Left = 0!
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 18pt; font-fam" &
    "ily: Arial; "
    Me.lblTitle.Text = "Financial Ratios Report"
    Me.lblTitle.Top = 0.2583334!
    Me.lblTitle.Width = 7.5!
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
    Me.txtOptions.Left = 0!
    Me.txtOptions.Name = "txtOptions"
    Me.txtOptions.Style = "ddo-char-set: 0; text-align: center; font-weight: bold; font-size: 12pt; font-fam" &
    "ily: Arial; vertical-align: middle; "
    Me.txtOptions.Text = "Options"
    Me.txtOptions.Top = 0.6197917!
    Me.txtOptions.Width = 7.478!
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
    Me.Line1.Height = 0!
    Me.Line1.Left = 0!
    Me.Line1.LineWeight = 1.0!
    Me.Line1.Name = "Line1"
    Me.Line1.Top = 1.05!
    Me.Line1.Width = 7.5!
    Me.Line1.X1 = 0!
    Me.Line1.X2 = 7.5!
    Me.Line1.Y1 = 1.05!
    Me.Line1.Y2 = 1.05!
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
    Me.lblPrintDateTime.Left = 0!
    Me.lblPrintDateTime.Name = "lblPrintDateTime"
    Me.lblPrintDateTime.Style = ""
    Me.lblPrintDateTime.Text = ""
    Me.lblPrintDateTime.Top = 0.0625!
    Me.lblPrintDateTime.Width = 1.984375!
    '
    'FinancialRatioReport
    '
    Me.MasterReport = False
    Me.PageSettings.Margins.Bottom = 0.5!
    Me.PageSettings.Margins.Left = 0.5!
    Me.PageSettings.Margins.Right = 0.5!
    Me.PageSettings.Margins.Top = 0.5!
    Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
    Me.PageSettings.PaperHeight = 11.0!
    Me.PageSettings.PaperWidth = 8.5!
    Me.PrintWidth = 7.491666!
    Me.Sections.Add(Me.ReportHeader)
    Me.Sections.Add(Me.PageHeader)
    Me.Sections.Add(Me.Detail)
    Me.Sections.Add(Me.PageFooter)
    Me.Sections.Add(Me.ReportFooter)
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-" &
            "size: 14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fo" &
            "nt-size: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
    Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
    CType(Me.lblRatioTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCashEquivalents1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtAcidTestRatio, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCashEquivalents1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text14, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblCurrentLiabilities1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblRatioLabel1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Text21, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCurrentLiabilities1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.TextBox1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblTitle, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtOptions, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtCurrentPage, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPageOf, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.txtTotalPages, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.lblPrintDateTime, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents lblRatioTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCashEquivalents1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAcidTestRatio As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCashEquivalents1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Text14 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCurrentLiabilities1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblRatioLabel1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Text21 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtCurrentLiabilities1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Friend WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Friend WithEvents txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblTitle As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtOptions As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Friend WithEvents lblPage As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtCurrentPage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblPageOf As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtTotalPages As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents lblPrintDateTime As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents Line2 As GrapeCity.ActiveReports.SectionReportModel.Line
    Friend WithEvents Line3 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
