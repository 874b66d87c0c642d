Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Class rptGSTReturnF
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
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
    Private lbl113aValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl205Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl405Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl113bValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl113cValue As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblGstRegNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl114Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl115Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl101Value As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblReportingPeriodDateFrom As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl109Minus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl113aMinus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lbl113cMinus As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblReportingPeriodDateTo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Picture1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Public Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptGSTReturnF))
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
      Me.lbl113aValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl205Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl405Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl113bValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl113cValue = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblCompanyInfo1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblGstRegNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl114Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl115Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl101Value = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lblReportingPeriodDateFrom = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl109Minus = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl113aMinus = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.lbl113cMinus = New GrapeCity.ActiveReports.SectionReportModel.Label()
      Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
      Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
      Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
      Me.lblReportingPeriodDateTo = New GrapeCity.ActiveReports.SectionReportModel.Label()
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
      CType(Me.lbl113aValue, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl205Value, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl405Value, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl113bValue, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl113cValue, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblCompanyInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblGstRegNo, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl114Value, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl115Value, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl101Value, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblReportingPeriodDateFrom, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl109Minus, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl113aMinus, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lbl113cMinus, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.lblReportingPeriodDateTo, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'Detail
      '
      CType(Me.Detail, GrapeCity.ActiveReports.SectionReportModel.Section).Height = 0!
      CType(Me.Detail, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "Detail"
      '
      'ReportHeader
      '
      CType(Me.ReportHeader, GrapeCity.ActiveReports.SectionReportModel.Section).Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Picture1, Me.lbl109Value, Me.lbl103Value, Me.lbl104Value, Me.lbl105Value, Me.lbl106Value, Me.lbl107Value, Me.lbl108Value, Me.lbl110Value, Me.lbl111Value, Me.lbl112Value, Me.lbl113aValue, Me.lbl205Value, Me.lbl405Value, Me.lbl113bValue, Me.lbl113cValue, Me.lblCompanyInfo1, Me.lblGstRegNo, Me.lbl114Value, Me.lbl115Value, Me.lbl101Value, Me.lblReportingPeriodDateFrom, Me.lbl109Minus, Me.lbl113aMinus, Me.lbl113cMinus, Me.lblReportingPeriodDateTo})
      Me.ReportHeader.Height = 10.0!
      CType(Me.ReportHeader, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "ReportHeader"
      '
      'Picture1
      '
      Me.Picture1.Height = 10.0!
      Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
      Me.Picture1.Left = 0!
      Me.Picture1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
      Me.Picture1.Name = "Picture1"
      Me.Picture1.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
      Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
      Me.Picture1.Top = 0!
      Me.Picture1.Width = 7.5!
      '
      'lbl109Value
      '
      Me.lbl109Value.Height = 0.2!
      Me.lbl109Value.HyperLink = Nothing
      Me.lbl109Value.Left = 6.57!
      Me.lbl109Value.Name = "lbl109Value"
      Me.lbl109Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl109Value.Text = "lbl109Value"
      Me.lbl109Value.Top = 4.115!
      Me.lbl109Value.Width = 0.9!
      '
      'lbl103Value
      '
      Me.lbl103Value.Height = 0.2!
      Me.lbl103Value.HyperLink = Nothing
      Me.lbl103Value.Left = 4.967!
      Me.lbl103Value.Name = "lbl103Value"
      Me.lbl103Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl103Value.Text = "lbl103Value"
      Me.lbl103Value.Top = 2.557999!
      Me.lbl103Value.Width = 0.9!
      '
      'lbl104Value
      '
      Me.lbl104Value.Height = 0.2!
      Me.lbl104Value.HyperLink = Nothing
      Me.lbl104Value.Left = 4.967!
      Me.lbl104Value.Name = "lbl104Value"
      Me.lbl104Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl104Value.Text = "lbl104Value"
      Me.lbl104Value.Top = 2.812!
      Me.lbl104Value.Width = 0.9!
      '
      'lbl105Value
      '
      Me.lbl105Value.Height = 0.2!
      Me.lbl105Value.HyperLink = Nothing
      Me.lbl105Value.Left = 6.57!
      Me.lbl105Value.Name = "lbl105Value"
      Me.lbl105Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl105Value.Text = "lbl105Value"
      Me.lbl105Value.Top = 3.048!
      Me.lbl105Value.Width = 0.9!
      '
      'lbl106Value
      '
      Me.lbl106Value.Height = 0.2!
      Me.lbl106Value.HyperLink = Nothing
      Me.lbl106Value.Left = 4.967!
      Me.lbl106Value.Name = "lbl106Value"
      Me.lbl106Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl106Value.Text = "lbl106Value"
      Me.lbl106Value.Top = 3.371!
      Me.lbl106Value.Width = 0.9!
      '
      'lbl107Value
      '
      Me.lbl107Value.Height = 0.2!
      Me.lbl107Value.HyperLink = Nothing
      Me.lbl107Value.Left = 4.965!
      Me.lbl107Value.Name = "lbl107Value"
      Me.lbl107Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl107Value.Text = "lbl107Value"
      Me.lbl107Value.Top = 3.627!
      Me.lbl107Value.Width = 0.9!
      '
      'lbl108Value
      '
      Me.lbl108Value.Height = 0.2!
      Me.lbl108Value.HyperLink = Nothing
      Me.lbl108Value.Left = 6.57!
      Me.lbl108Value.Name = "lbl108Value"
      Me.lbl108Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl108Value.Text = "lbl108Value"
      Me.lbl108Value.Top = 3.859999!
      Me.lbl108Value.Width = 0.9!
      '
      'lbl110Value
      '
      Me.lbl110Value.Height = 0.2!
      Me.lbl110Value.HyperLink = Nothing
      Me.lbl110Value.Left = 4.967!
      Me.lbl110Value.Name = "lbl110Value"
      Me.lbl110Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl110Value.Text = "lbl110Value"
      Me.lbl110Value.Top = 4.765!
      Me.lbl110Value.Width = 0.9!
      '
      'lbl111Value
      '
      Me.lbl111Value.Height = 0.2!
      Me.lbl111Value.HyperLink = Nothing
      Me.lbl111Value.Left = 4.967!
      Me.lbl111Value.Name = "lbl111Value"
      Me.lbl111Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl111Value.Text = "lbl111Value"
      Me.lbl111Value.Top = 5.005!
      Me.lbl111Value.Width = 0.9!
      '
      'lbl112Value
      '
      Me.lbl112Value.Height = 0.2!
      Me.lbl112Value.HyperLink = Nothing
      Me.lbl112Value.Left = 6.57!
      Me.lbl112Value.Name = "lbl112Value"
      Me.lbl112Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl112Value.Text = "lbl112Value"
      Me.lbl112Value.Top = 5.255!
      Me.lbl112Value.Width = 0.9!
      '
      'lbl113aValue
      '
      Me.lbl113aValue.Height = 0.2!
      Me.lbl113aValue.HyperLink = Nothing
      Me.lbl113aValue.Left = 6.57!
      Me.lbl113aValue.Name = "lbl113aValue"
      Me.lbl113aValue.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl113aValue.Text = "lbl113aValue"
      Me.lbl113aValue.Top = 5.494999!
      Me.lbl113aValue.Width = 0.9!
      '
      'lbl205Value
      '
      Me.lbl205Value.Height = 0.2!
      Me.lbl205Value.HyperLink = Nothing
      Me.lbl205Value.Left = 4.967!
      Me.lbl205Value.Name = "lbl205Value"
      Me.lbl205Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl205Value.Text = "lbl205Value"
      Me.lbl205Value.Top = 6.151!
      Me.lbl205Value.Width = 0.9!
      '
      'lbl405Value
      '
      Me.lbl405Value.Height = 0.2!
      Me.lbl405Value.HyperLink = Nothing
      Me.lbl405Value.Left = 4.967!
      Me.lbl405Value.Name = "lbl405Value"
      Me.lbl405Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl405Value.Text = "lbl405Value"
      Me.lbl405Value.Top = 6.406001!
      Me.lbl405Value.Width = 0.9!
      '
      'lbl113bValue
      '
      Me.lbl113bValue.Height = 0.2!
      Me.lbl113bValue.HyperLink = Nothing
      Me.lbl113bValue.Left = 6.57!
      Me.lbl113bValue.Name = "lbl113bValue"
      Me.lbl113bValue.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl113bValue.Text = "lbl113bValue"
      Me.lbl113bValue.Top = 6.64!
      Me.lbl113bValue.Width = 0.9!
      '
      'lbl113cValue
      '
      Me.lbl113cValue.Height = 0.2!
      Me.lbl113cValue.HyperLink = Nothing
      Me.lbl113cValue.Left = 6.57!
      Me.lbl113cValue.Name = "lbl113cValue"
      Me.lbl113cValue.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl113cValue.Text = "lbl113cValue"
      Me.lbl113cValue.Top = 6.89!
      Me.lbl113cValue.Width = 0.9!
      '
      'lblCompanyInfo1
      '
      Me.lblCompanyInfo1.Height = 0.2!
      Me.lblCompanyInfo1.HyperLink = Nothing
      Me.lblCompanyInfo1.Left = 2.132!
      Me.lblCompanyInfo1.Name = "lblCompanyInfo1"
      Me.lblCompanyInfo1.Style = "font-size: 10pt; ddo-char-set: 1"
      Me.lblCompanyInfo1.Text = "lblCompanyInfo1"
      Me.lblCompanyInfo1.Top = 0.83!
      Me.lblCompanyInfo1.Width = 3.375!
      '
      'lblGstRegNo
      '
      Me.lblGstRegNo.Height = 0.2!
      Me.lblGstRegNo.HyperLink = Nothing
      Me.lblGstRegNo.Left = 0.06200024!
      Me.lblGstRegNo.Name = "lblGstRegNo"
      Me.lblGstRegNo.Style = "font-size: 10pt"
      Me.lblGstRegNo.Text = "lblGstRegNo"
      Me.lblGstRegNo.Top = 0.832!
      Me.lblGstRegNo.Width = 2.034121!
      '
      'lbl114Value
      '
      Me.lbl114Value.Height = 0.2!
      Me.lbl114Value.HyperLink = Nothing
      Me.lbl114Value.Left = 4.955!
      Me.lbl114Value.Name = "lbl114Value"
      Me.lbl114Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl114Value.Text = "lbl114Value"
      Me.lbl114Value.Top = 7.49!
      Me.lbl114Value.Width = 0.9!
      '
      'lbl115Value
      '
      Me.lbl115Value.Height = 0.2!
      Me.lbl115Value.HyperLink = Nothing
      Me.lbl115Value.Left = 6.562001!
      Me.lbl115Value.Name = "lbl115Value"
      Me.lbl115Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl115Value.Text = "lbl115Value"
      Me.lbl115Value.Top = 7.485001!
      Me.lbl115Value.Width = 0.9!
      '
      'lbl101Value
      '
      Me.lbl101Value.Height = 0.2!
      Me.lbl101Value.HyperLink = Nothing
      Me.lbl101Value.Left = 4.967!
      Me.lbl101Value.Name = "lbl101Value"
      Me.lbl101Value.Style = "font-size: 10pt; font-weight: normal; text-align: right; vertical-align: middle; d" &
    "do-char-set: 1"
      Me.lbl101Value.Text = "lbl101Value"
      Me.lbl101Value.Top = 1.988!
      Me.lbl101Value.Width = 0.9!
      '
      'lblReportingPeriodDateFrom
      '
      Me.lblReportingPeriodDateFrom.Height = 0.2!
      Me.lblReportingPeriodDateFrom.HyperLink = Nothing
      Me.lblReportingPeriodDateFrom.Left = 0.262!
      Me.lblReportingPeriodDateFrom.Name = "lblReportingPeriodDateFrom"
      Me.lblReportingPeriodDateFrom.Style = "font-size: 8.25pt; ddo-char-set: 1"
      Me.lblReportingPeriodDateFrom.Text = "lblReportingPeriodDate"
      Me.lblReportingPeriodDateFrom.Top = 1.185!
      Me.lblReportingPeriodDateFrom.Width = 0.8529999!
      '
      'lbl109Minus
      '
      Me.lbl109Minus.Height = 0.1374998!
      Me.lbl109Minus.HyperLink = Nothing
      Me.lbl109Minus.Left = 5.885!
      Me.lbl109Minus.Name = "lbl109Minus"
      Me.lbl109Minus.Style = "font-size: 20.25pt; font-weight: bold; text-align: center; vertical-align: middle" &
    ""
      Me.lbl109Minus.Text = ""
      Me.lbl109Minus.Top = 4.105!
      Me.lbl109Minus.Width = 0.1875!
      '
      'lbl113aMinus
      '
      Me.lbl113aMinus.Height = 0.1374998!
      Me.lbl113aMinus.HyperLink = Nothing
      Me.lbl113aMinus.Left = 5.885!
      Me.lbl113aMinus.Name = "lbl113aMinus"
      Me.lbl113aMinus.Style = "font-size: 20.25pt; font-weight: bold; text-align: center; vertical-align: middle" &
    ""
      Me.lbl113aMinus.Text = ""
      Me.lbl113aMinus.Top = 5.49!
      Me.lbl113aMinus.Width = 0.1875!
      '
      'lbl113cMinus
      '
      Me.lbl113cMinus.Height = 0.1374998!
      Me.lbl113cMinus.HyperLink = Nothing
      Me.lbl113cMinus.Left = 5.889!
      Me.lbl113cMinus.Name = "lbl113cMinus"
      Me.lbl113cMinus.Style = "font-size: 20.25pt; font-weight: bold; text-align: center; vertical-align: middle" &
    ""
      Me.lbl113cMinus.Text = ""
      Me.lbl113cMinus.Top = 6.881001!
      Me.lbl113cMinus.Width = 0.1875!
      '
      'ReportFooter
      '
      Me.ReportFooter.Height = 0!
      CType(Me.ReportFooter, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "ReportFooter"
      '
      'PageHeader
      '
      Me.PageHeader.Height = 0!
      CType(Me.PageHeader, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "PageHeader"
      '
      'PageFooter
      '
      Me.PageFooter.Height = 0!
      CType(Me.PageFooter, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "PageFooter"
      '
      'lblReportingPeriodDateTo
      '
      Me.lblReportingPeriodDateTo.Height = 0.2!
      Me.lblReportingPeriodDateTo.HyperLink = Nothing
      Me.lblReportingPeriodDateTo.Left = 1.302!
      Me.lblReportingPeriodDateTo.Name = "lblReportingPeriodDateTo"
      Me.lblReportingPeriodDateTo.Style = "font-size: 8.25pt; ddo-char-set: 1"
      Me.lblReportingPeriodDateTo.Text = "lblReportingPeriodDate"
      Me.lblReportingPeriodDateTo.Top = 1.187!
      Me.lblReportingPeriodDateTo.Width = 0.7940001!
      '
      'rptGSTReturnF
      '
      Me.MasterReport = False
      Me.PageSettings.Margins.Bottom = 0.5!
      Me.PageSettings.Margins.Left = 0.5!
      Me.PageSettings.Margins.Right = 0.5!
      Me.PageSettings.Margins.Top = 0.5!
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.PrintWidth = 7.500154!
      Me.Sections.Add(Me.ReportHeader)
      Me.Sections.Add(Me.PageHeader)
      Me.Sections.Add(Me.Detail)
      Me.Sections.Add(Me.PageFooter)
      Me.Sections.Add(Me.ReportFooter)
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" &
            " 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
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
      CType(Me.lbl113aValue, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl205Value, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl405Value, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl113bValue, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl113cValue, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblCompanyInfo1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblGstRegNo, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl114Value, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl115Value, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl101Value, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblReportingPeriodDateFrom, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl109Minus, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl113aMinus, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lbl113cMinus, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.lblReportingPeriodDateTo, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
