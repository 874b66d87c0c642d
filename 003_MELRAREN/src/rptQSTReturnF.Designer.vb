Partial Class rptQSTReturnF
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private lbl109Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl103Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl104Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl105Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl106Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl107Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl108Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl110Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl111Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl112Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl113Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl101Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl209Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl203Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl204Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl205Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl206Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl207Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl208Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl210Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl211Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl212Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl213Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGstRegNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGstReportingPeriodDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblQstRegNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPstReportingPeriodDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private txtMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptQSTReturnF))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lbl109Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl103Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl104Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl105Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl106Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl107Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl108Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl110Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl111Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl112Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl113Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl101Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl209Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl203Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl204Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl205Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl206Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl207Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl208Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl210Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl211Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl212Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl213Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCompanyInfo1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCompanyInfo2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCompanyInfo3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCompanyInfo4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGstRegNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblGstReportingPeriodDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQstRegNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPstReportingPeriodDate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl109Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl103Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl104Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl105Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl106Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl107Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl108Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl110Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl111Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl112Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl113Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl101Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl209Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl203Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl204Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl205Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl206Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl207Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl208Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl210Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl211Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl212Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl213Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyInfo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyInfo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyInfo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGstRegNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGstReportingPeriodDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQstRegNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPstReportingPeriodDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Height = 0.0!
        Me.Detail.Name = "Detail"
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Picture1, Me.lbl109Value, Me.lbl103Value, Me.lbl104Value, Me.lbl105Value, Me.lbl106Value, Me.lbl107Value, Me.lbl108Value, Me.lbl110Value, Me.lbl111Value, Me.lbl112Value, Me.lbl113Value, Me.lbl101Value, Me.lbl209Value, Me.lbl203Value, Me.lbl204Value, Me.lbl205Value, Me.lbl206Value, Me.lbl207Value, Me.lbl208Value, Me.lbl210Value, Me.lbl211Value, Me.lbl212Value, Me.lbl213Value, Me.lblCompanyInfo1, Me.lblCompanyInfo2, Me.lblCompanyInfo3, Me.lblCompanyInfo4, Me.lblGstRegNo, Me.lblGstReportingPeriodDate, Me.lblQstRegNo, Me.lblPstReportingPeriodDate, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Shape1, Me.txtMessage, Me.Shape2})
        Me.ReportHeader.Height = 10.0!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'Picture1
        '
        Me.Picture1.Height = 10.0!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        Me.Picture1.Left = 0.0!
        Me.Picture1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Picture1.Name = "Picture1"
        Me.Picture1.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.Picture1.Top = 0.0!
        Me.Picture1.Width = 8.0!
        '
        'lbl109Value
        '
        Me.lbl109Value.Height = 0.2362205!
        Me.lbl109Value.HyperLink = Nothing
        Me.lbl109Value.Left = 5.1875!
        Me.lbl109Value.Name = "lbl109Value"
        Me.lbl109Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl109Value.Text = "100 00"
        Me.lbl109Value.Top = 5.859375!
        Me.lbl109Value.Width = 0.9375!
        '
        'lbl103Value
        '
        Me.lbl103Value.Height = 0.2362205!
        Me.lbl103Value.HyperLink = Nothing
        Me.lbl103Value.Left = 5.1875!
        Me.lbl103Value.Name = "lbl103Value"
        Me.lbl103Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl103Value.Text = "100 00"
        Me.lbl103Value.Top = 4.140625!
        Me.lbl103Value.Width = 0.9375!
        '
        'lbl104Value
        '
        Me.lbl104Value.Height = 0.2362205!
        Me.lbl104Value.HyperLink = Nothing
        Me.lbl104Value.Left = 5.1875!
        Me.lbl104Value.Name = "lbl104Value"
        Me.lbl104Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl104Value.Text = "100 00"
        Me.lbl104Value.Top = 4.375!
        Me.lbl104Value.Width = 0.9375!
        '
        'lbl105Value
        '
        Me.lbl105Value.Height = 0.2362205!
        Me.lbl105Value.HyperLink = Nothing
        Me.lbl105Value.Left = 5.1875!
        Me.lbl105Value.Name = "lbl105Value"
        Me.lbl105Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl105Value.Text = "100 00"
        Me.lbl105Value.Top = 4.65625!
        Me.lbl105Value.Width = 0.9375!
        '
        'lbl106Value
        '
        Me.lbl106Value.Height = 0.2362205!
        Me.lbl106Value.HyperLink = Nothing
        Me.lbl106Value.Left = 5.1875!
        Me.lbl106Value.Name = "lbl106Value"
        Me.lbl106Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl106Value.Text = "100 00"
        Me.lbl106Value.Top = 4.96875!
        Me.lbl106Value.Width = 0.9375!
        '
        'lbl107Value
        '
        Me.lbl107Value.Height = 0.2362205!
        Me.lbl107Value.HyperLink = Nothing
        Me.lbl107Value.Left = 5.1875!
        Me.lbl107Value.Name = "lbl107Value"
        Me.lbl107Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl107Value.Text = "100 00"
        Me.lbl107Value.Top = 5.203125!
        Me.lbl107Value.Width = 0.9375!
        '
        'lbl108Value
        '
        Me.lbl108Value.Height = 0.2362205!
        Me.lbl108Value.HyperLink = Nothing
        Me.lbl108Value.Left = 5.1875!
        Me.lbl108Value.Name = "lbl108Value"
        Me.lbl108Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl108Value.Text = "100 00"
        Me.lbl108Value.Top = 5.484375!
        Me.lbl108Value.Width = 0.9375!
        '
        'lbl110Value
        '
        Me.lbl110Value.Height = 0.2362205!
        Me.lbl110Value.HyperLink = Nothing
        Me.lbl110Value.Left = 5.1875!
        Me.lbl110Value.Name = "lbl110Value"
        Me.lbl110Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl110Value.Text = "100 00"
        Me.lbl110Value.Top = 6.15625!
        Me.lbl110Value.Width = 0.9375!
        '
        'lbl111Value
        '
        Me.lbl111Value.Height = 0.2362205!
        Me.lbl111Value.HyperLink = Nothing
        Me.lbl111Value.Left = 5.1875!
        Me.lbl111Value.Name = "lbl111Value"
        Me.lbl111Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl111Value.Text = "100 00"
        Me.lbl111Value.Top = 6.390625!
        Me.lbl111Value.Width = 0.9375!
        '
        'lbl112Value
        '
        Me.lbl112Value.Height = 0.2362205!
        Me.lbl112Value.HyperLink = Nothing
        Me.lbl112Value.Left = 5.1875!
        Me.lbl112Value.Name = "lbl112Value"
        Me.lbl112Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl112Value.Text = "100 00"
        Me.lbl112Value.Top = 6.703125!
        Me.lbl112Value.Width = 0.9375!
        '
        'lbl113Value
        '
        Me.lbl113Value.Height = 0.2362205!
        Me.lbl113Value.HyperLink = Nothing
        Me.lbl113Value.Left = 5.1875!
        Me.lbl113Value.Name = "lbl113Value"
        Me.lbl113Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl113Value.Text = "100 00"
        Me.lbl113Value.Top = 7.6875!
        Me.lbl113Value.Width = 0.9375!
        '
        'lbl101Value
        '
        Me.lbl101Value.Height = 0.2362205!
        Me.lbl101Value.HyperLink = Nothing
        Me.lbl101Value.Left = 5.1875!
        Me.lbl101Value.Name = "lbl101Value"
        Me.lbl101Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl101Value.Text = "100 00"
        Me.lbl101Value.Top = 3.15625!
        Me.lbl101Value.Width = 0.9375!
        '
        'lbl209Value
        '
        Me.lbl209Value.Height = 0.2362205!
        Me.lbl209Value.HyperLink = Nothing
        Me.lbl209Value.Left = 6.515625!
        Me.lbl209Value.Name = "lbl209Value"
        Me.lbl209Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl209Value.Text = "100 00"
        Me.lbl209Value.Top = 5.859375!
        Me.lbl209Value.Width = 0.9375!
        '
        'lbl203Value
        '
        Me.lbl203Value.Height = 0.2362205!
        Me.lbl203Value.HyperLink = Nothing
        Me.lbl203Value.Left = 6.5!
        Me.lbl203Value.Name = "lbl203Value"
        Me.lbl203Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl203Value.Text = "100 00"
        Me.lbl203Value.Top = 4.140625!
        Me.lbl203Value.Width = 0.953125!
        '
        'lbl204Value
        '
        Me.lbl204Value.Height = 0.2362205!
        Me.lbl204Value.HyperLink = Nothing
        Me.lbl204Value.Left = 6.515625!
        Me.lbl204Value.Name = "lbl204Value"
        Me.lbl204Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl204Value.Text = "100 00"
        Me.lbl204Value.Top = 4.375!
        Me.lbl204Value.Width = 0.9375!
        '
        'lbl205Value
        '
        Me.lbl205Value.Height = 0.2362205!
        Me.lbl205Value.HyperLink = Nothing
        Me.lbl205Value.Left = 6.515625!
        Me.lbl205Value.Name = "lbl205Value"
        Me.lbl205Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl205Value.Text = "100 00"
        Me.lbl205Value.Top = 4.65625!
        Me.lbl205Value.Width = 0.9375!
        '
        'lbl206Value
        '
        Me.lbl206Value.Height = 0.2362205!
        Me.lbl206Value.HyperLink = Nothing
        Me.lbl206Value.Left = 6.515625!
        Me.lbl206Value.Name = "lbl206Value"
        Me.lbl206Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl206Value.Text = "100 00"
        Me.lbl206Value.Top = 4.96875!
        Me.lbl206Value.Width = 0.9375!
        '
        'lbl207Value
        '
        Me.lbl207Value.Height = 0.2362205!
        Me.lbl207Value.HyperLink = Nothing
        Me.lbl207Value.Left = 6.515625!
        Me.lbl207Value.Name = "lbl207Value"
        Me.lbl207Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl207Value.Text = "100 00"
        Me.lbl207Value.Top = 5.203125!
        Me.lbl207Value.Width = 0.9375!
        '
        'lbl208Value
        '
        Me.lbl208Value.Height = 0.2362205!
        Me.lbl208Value.HyperLink = Nothing
        Me.lbl208Value.Left = 6.515625!
        Me.lbl208Value.Name = "lbl208Value"
        Me.lbl208Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl208Value.Text = "100 00"
        Me.lbl208Value.Top = 5.484375!
        Me.lbl208Value.Width = 0.9375!
        '
        'lbl210Value
        '
        Me.lbl210Value.Height = 0.2362205!
        Me.lbl210Value.HyperLink = Nothing
        Me.lbl210Value.Left = 6.515625!
        Me.lbl210Value.Name = "lbl210Value"
        Me.lbl210Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl210Value.Text = "100 00"
        Me.lbl210Value.Top = 6.15625!
        Me.lbl210Value.Width = 0.9375!
        '
        'lbl211Value
        '
        Me.lbl211Value.Height = 0.2362205!
        Me.lbl211Value.HyperLink = Nothing
        Me.lbl211Value.Left = 6.515625!
        Me.lbl211Value.Name = "lbl211Value"
        Me.lbl211Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl211Value.Text = "100 00"
        Me.lbl211Value.Top = 6.390625!
        Me.lbl211Value.Width = 0.9375!
        '
        'lbl212Value
        '
        Me.lbl212Value.Height = 0.2362205!
        Me.lbl212Value.HyperLink = Nothing
        Me.lbl212Value.Left = 6.515625!
        Me.lbl212Value.Name = "lbl212Value"
        Me.lbl212Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl212Value.Text = "100 00"
        Me.lbl212Value.Top = 6.703125!
        Me.lbl212Value.Width = 0.9375!
        '
        'lbl213Value
        '
        Me.lbl213Value.Height = 0.2362205!
        Me.lbl213Value.HyperLink = Nothing
        Me.lbl213Value.Left = 6.515625!
        Me.lbl213Value.Name = "lbl213Value"
        Me.lbl213Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl213Value.Text = "100 00"
        Me.lbl213Value.Top = 7.6875!
        Me.lbl213Value.Width = 0.9375!
        '
        'lblCompanyInfo1
        '
        Me.lblCompanyInfo1.Height = 0.1875!
        Me.lblCompanyInfo1.HyperLink = Nothing
        Me.lblCompanyInfo1.Left = 0.25!
        Me.lblCompanyInfo1.Name = "lblCompanyInfo1"
        Me.lblCompanyInfo1.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo1.Text = "lblCompanyInfo1"
        Me.lblCompanyInfo1.Top = 1.0!
        Me.lblCompanyInfo1.Width = 2.9375!
        '
        'lblCompanyInfo2
        '
        Me.lblCompanyInfo2.Height = 0.1875!
        Me.lblCompanyInfo2.HyperLink = Nothing
        Me.lblCompanyInfo2.Left = 0.25!
        Me.lblCompanyInfo2.Name = "lblCompanyInfo2"
        Me.lblCompanyInfo2.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo2.Text = "lblCompanyInfo2"
        Me.lblCompanyInfo2.Top = 1.1875!
        Me.lblCompanyInfo2.Width = 2.9375!
        '
        'lblCompanyInfo3
        '
        Me.lblCompanyInfo3.Height = 0.1875!
        Me.lblCompanyInfo3.HyperLink = Nothing
        Me.lblCompanyInfo3.Left = 0.25!
        Me.lblCompanyInfo3.Name = "lblCompanyInfo3"
        Me.lblCompanyInfo3.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo3.Text = "lblCompanyInfo3"
        Me.lblCompanyInfo3.Top = 1.375!
        Me.lblCompanyInfo3.Width = 2.9375!
        '
        'lblCompanyInfo4
        '
        Me.lblCompanyInfo4.Height = 0.1906986!
        Me.lblCompanyInfo4.HyperLink = Nothing
        Me.lblCompanyInfo4.Left = 0.25!
        Me.lblCompanyInfo4.Name = "lblCompanyInfo4"
        Me.lblCompanyInfo4.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo4.Text = "lblCompanyInfo4"
        Me.lblCompanyInfo4.Top = 1.5625!
        Me.lblCompanyInfo4.Width = 2.9375!
        '
        'lblGstRegNo
        '
        Me.lblGstRegNo.Height = 0.1875!
        Me.lblGstRegNo.HyperLink = Nothing
        Me.lblGstRegNo.Left = 2.5!
        Me.lblGstRegNo.Name = "lblGstRegNo"
        Me.lblGstRegNo.Style = "font-size: 9.75pt"
        Me.lblGstRegNo.Text = "lblGstRegNo"
        Me.lblGstRegNo.Top = 1.75!
        Me.lblGstRegNo.Width = 1.0!
        '
        'lblGstReportingPeriodDate
        '
        Me.lblGstReportingPeriodDate.Height = 0.1875!
        Me.lblGstReportingPeriodDate.HyperLink = Nothing
        Me.lblGstReportingPeriodDate.Left = 5.5625!
        Me.lblGstReportingPeriodDate.Name = "lblGstReportingPeriodDate"
        Me.lblGstReportingPeriodDate.Style = "font-size: 9.75pt; text-align: right"
        Me.lblGstReportingPeriodDate.Text = "lblGstReportingPeriodDate"
        Me.lblGstReportingPeriodDate.Top = 1.1875!
        Me.lblGstReportingPeriodDate.Width = 2.0625!
        '
        'lblQstRegNo
        '
        Me.lblQstRegNo.Height = 0.1875!
        Me.lblQstRegNo.HyperLink = Nothing
        Me.lblQstRegNo.Left = 2.5!
        Me.lblQstRegNo.Name = "lblQstRegNo"
        Me.lblQstRegNo.Style = "font-size: 9.75pt"
        Me.lblQstRegNo.Text = "lblQstRegNo"
        Me.lblQstRegNo.Top = 1.9375!
        Me.lblQstRegNo.Width = 1.0!
        '
        'lblPstReportingPeriodDate
        '
        Me.lblPstReportingPeriodDate.Height = 0.1875!
        Me.lblPstReportingPeriodDate.HyperLink = Nothing
        Me.lblPstReportingPeriodDate.Left = 5.5625!
        Me.lblPstReportingPeriodDate.Name = "lblPstReportingPeriodDate"
        Me.lblPstReportingPeriodDate.Style = "font-size: 9.75pt; text-align: right"
        Me.lblPstReportingPeriodDate.Text = "lblPstReportingPeriodDate"
        Me.lblPstReportingPeriodDate.Top = 1.75!
        Me.lblPstReportingPeriodDate.Width = 2.0625!
        '
        'Label1
        '
        Me.Label1.Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.25!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt"
        Me.Label1.Text = "Numéro de compte TPS :"
        Me.Label1.Top = 1.75!
        Me.Label1.Width = 2.25!
        '
        'Label2
        '
        Me.Label2.Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 0.25!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt"
        Me.Label2.Text = "Numéro d'entreprise de Québec (NEQ) :"
        Me.Label2.Top = 1.9375!
        Me.Label2.Width = 2.25!
        '
        'Label3
        '
        Me.Label3.Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        Me.Label3.Left = 3.625!
        Me.Label3.Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt"
        Me.Label3.Text = "Période de déclaration TPS/TVH :"
        Me.Label3.Top = 1.1875!
        Me.Label3.Width = 1.9375!
        '
        'Label4
        '
        Me.Label4.Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 3.625!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt"
        Me.Label4.Text = "Période de déclaration TVQ :"
        Me.Label4.Top = 1.75!
        Me.Label4.Width = 1.9375!
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.White
        Me.Shape1.Height = 0.625!
        Me.Shape1.Left = 0.4375!
        Me.Shape1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape1.Top = 8.6875!
        Me.Shape1.Width = 7.125!
        '
        'txtMessage
        '
        Me.txtMessage.CanGrow = False
        Me.txtMessage.Height = 0.1293712!
        Me.txtMessage.Left = 0.015625!
        Me.txtMessage.MultiLine = False
        Me.txtMessage.Name = "txtMessage"
        Me.txtMessage.Style = "font-size: 6pt; font-weight: bold; text-align: left; vertical-align: middle"
        Me.txtMessage.Text = "COPIE DU FORMULAIRE GÉNÉRÉE PAR AGEXPERT"
        Me.txtMessage.Top = 9.5!
        Me.txtMessage.Width = 2.46875!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.White
        Me.Shape2.Height = 0.1875!
        Me.Shape2.Left = 2.9375!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Shape2.Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        Me.Shape2.Top = 2.75!
        Me.Shape2.Width = 3.375!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        Me.PageFooter.Name = "PageFooter"
        '
        'rptQSTReturnF
        '
        Me.PageSettings.Margins.Bottom = CType(0.3486111!, Single)
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = CType(0.3881944!, Single)
        Me.PageSettings.Margins.Right = CType(0.2!, Single)
        Me.PageSettings.Margins.Top = CType(0.5!, Single)
        Me.PageSettings.PaperHeight = CType(11.0!, Single)
        Me.PageSettings.PaperWidth = CType(8.5!, Single)
        Me.PrintWidth = 7.75!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" & _
                    "; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo" & _
                    "nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold" & _
                    "; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.Picture1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl109Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl103Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl104Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl105Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl106Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl107Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl108Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl110Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl111Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl112Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl113Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl101Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl209Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl203Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl204Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl205Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl206Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl207Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl208Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl210Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl211Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl212Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl213Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyInfo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyInfo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyInfo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGstRegNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGstReportingPeriodDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQstRegNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPstReportingPeriodDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
