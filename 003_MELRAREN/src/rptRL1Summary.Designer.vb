<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptRL1Summary
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptRL1Summary))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.pic5 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.pic2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.pic3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.pic1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.srptBox50_1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.pic4 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtBox50_1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.srptBox22 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox21 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox28 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox29 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.txtBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblNumberSlips = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblContactAreaCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageBreak1 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.lblAuthorizationNo2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox95 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.srptBox25 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox30 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox35 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox37 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox38 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox47 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox48 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox51 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox55 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox56 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox57 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox80 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox81 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox82 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptSub = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.PageBreak2 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.srptBox53 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.lblNumberRL1SlipsOnLine = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblTransmitterNo = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblContactTelephoneNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblContactExtensionNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBox35 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCompanyName1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCompanyName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress2_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress2_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress2_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPostalCode1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuebecEnterpriseNumber1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNumberFirst101 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNumberLast41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.srptAccountNumberFirst102 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptAccountNumberLast42 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.PageBreak3 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.PageBreak4 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.srptSubTotal = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox44 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox45 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox46 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox23 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox24 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.lblPaymentCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBox50_3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox54 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox23 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblOCR = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAuthorizationNo1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPostalCode2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.srptBox61 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox63 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox65 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox50_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumberSlips, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContactAreaCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAuthorizationNo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumberRL1SlipsOnLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblTransmitterNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContactTelephoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblContactExtensionNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPostalCode1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuebecEnterpriseNumber1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumberFirst101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumberLast41, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPaymentCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox50_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblOCR, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAuthorizationNo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPostalCode2, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnDirection = GrapeCity.ActiveReports.SectionReportModel.ColumnDirection.AcrossDown
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.pic5, Me.pic2, Me.pic3, Me.pic1, Me.srptBox50_1, Me.pic4, Me.txtBox50_1, Me.srptBox22, Me.srptBox21, Me.srptBox28, Me.srptBox29, Me.txtBox29, Me.txtBox28, Me.txtBox22, Me.txtBox21, Me.lblNumberSlips, Me.lblContactAreaCode, Me.txtDate, Me.PageBreak1, Me.lblAuthorizationNo2, Me.lblBox95, Me.srptBox25, Me.srptBox30, Me.srptBox35, Me.srptBox37, Me.srptBox38, Me.srptBox47, Me.srptBox48, Me.srptBox51, Me.srptBox55, Me.srptBox56, Me.srptBox57, Me.srptBox80, Me.srptBox81, Me.srptBox82, Me.srptSub, Me.PageBreak2, Me.srptBox53, Me.lblNumberRL1SlipsOnLine, Me.lblTransmitterNo, Me.lblContactTelephoneNumber, Me.lblContactExtensionNumber, Me.txtBox35, Me.lblCompanyName1, Me.lblCompanyName2, Me.lblAddress2_1, Me.lblAddress2_2, Me.lblAddress2_3, Me.lblAddress1, Me.lblPostalCode1, Me.lblQuebecEnterpriseNumber1, Me.lblAccountNumberFirst101, Me.lblAccountNumberLast41, Me.srptAccountNumberFirst102, Me.srptAccountNumberLast42, Me.PageBreak3, Me.PageBreak4, Me.srptSubTotal, Me.srptBox44, Me.srptBox45, Me.srptBox46, Me.srptBox23, Me.srptBox24, Me.lblPaymentCode, Me.txtBox50_3, Me.txtBox54, Me.txtBox23, Me.txtBox24, Me.lblOCR, Me.lblAuthorizationNo1, Me.lblPostalCode2, Me.srptBox61, Me.srptBox63, Me.srptBox65})
        Me.Detail1.Height = 55.0!
        Me.Detail1.Name = "Detail1"
        '
        'pic5
        '
        Me.pic5.Height = 11.0!
        Me.pic5.ImageData = CType(resources.GetObject("pic5.ImageData"), System.IO.Stream)
        Me.pic5.Left = 0.0!
        Me.pic5.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic5.Name = "pic5"
        Me.pic5.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic5.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic5.Top = 44.0!
        Me.pic5.Width = 8.5!
        '
        'pic2
        '
        Me.pic2.Height = 11.0!
        Me.pic2.ImageData = CType(resources.GetObject("pic2.ImageData"), System.IO.Stream)
        Me.pic2.Left = 0.0!
        Me.pic2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic2.Name = "pic2"
        Me.pic2.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic2.Top = 11.0!
        Me.pic2.Width = 8.5!
        '
        'pic3
        '
        Me.pic3.Height = 11.0!
        Me.pic3.ImageData = CType(resources.GetObject("pic3.ImageData"), System.IO.Stream)
        Me.pic3.Left = 0.0!
        Me.pic3.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic3.Name = "pic3"
        Me.pic3.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic3.Top = 22.0!
        Me.pic3.Width = 8.5!
        '
        'pic1
        '
        Me.pic1.Height = 11.0!
        Me.pic1.ImageData = CType(resources.GetObject("pic1.ImageData"), System.IO.Stream)
        Me.pic1.Left = 0.0!
        Me.pic1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic1.Name = "pic1"
        Me.pic1.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic1.Top = 0.0!
        Me.pic1.Width = 8.5!
        '
        'srptBox50_1
        '
        Me.srptBox50_1.CloseBorder = False
        Me.srptBox50_1.Height = 0.15!
        Me.srptBox50_1.Left = 5.268992!
        Me.srptBox50_1.Name = "srptBox50_1"
        Me.srptBox50_1.Report = Nothing
        Me.srptBox50_1.ReportName = "srptBox50_1"
        Me.srptBox50_1.Top = 17.54606!
        Me.srptBox50_1.Width = 1.304!
        '
        'pic4
        '
        Me.pic4.Height = 11.0!
        Me.pic4.ImageData = CType(resources.GetObject("pic4.ImageData"), System.IO.Stream)
        Me.pic4.Left = 0.0!
        Me.pic4.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic4.Name = "pic4"
        Me.pic4.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic4.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic4.Top = 33.0!
        Me.pic4.Width = 8.5!
        '
        'txtBox50_1
        '
        Me.txtBox50_1.Height = 0.15!
        Me.txtBox50_1.Left = 5.512992!
        Me.txtBox50_1.Name = "txtBox50_1"
        Me.txtBox50_1.Text = "txtBox50_1"
        Me.txtBox50_1.Top = 17.54606!
        Me.txtBox50_1.Width = 1.07!
        '
        'srptBox22
        '
        Me.srptBox22.CloseBorder = False
        Me.srptBox22.Height = 0.1500001!
        Me.srptBox22.Left = 6.733734!
        Me.srptBox22.Name = "srptBox22"
        Me.srptBox22.Report = Nothing
        Me.srptBox22.ReportName = "srptBox22"
        Me.srptBox22.Top = 12.22992!
        Me.srptBox22.Width = 1.425999!
        '
        'srptBox21
        '
        Me.srptBox21.CloseBorder = False
        Me.srptBox21.Height = 0.1500001!
        Me.srptBox21.Left = 6.733734!
        Me.srptBox21.Name = "srptBox21"
        Me.srptBox21.Report = Nothing
        Me.srptBox21.ReportName = "srptBox21"
        Me.srptBox21.Top = 12.05984!
        Me.srptBox21.Width = 1.425999!
        '
        'srptBox28
        '
        Me.srptBox28.CloseBorder = False
        Me.srptBox28.Height = 0.15!
        Me.srptBox28.Left = 5.268992!
        Me.srptBox28.Name = "srptBox28"
        Me.srptBox28.Report = Nothing
        Me.srptBox28.ReportName = "srptBox28"
        Me.srptBox28.Top = 13.27992!
        Me.srptBox28.Width = 1.304!
        '
        'srptBox29
        '
        Me.srptBox29.CloseBorder = False
        Me.srptBox29.Height = 0.15!
        Me.srptBox29.Left = 5.268992!
        Me.srptBox29.Name = "srptBox29"
        Me.srptBox29.Report = Nothing
        Me.srptBox29.ReportName = "srptBox29"
        Me.srptBox29.Top = 13.45984!
        Me.srptBox29.Width = 1.304!
        '
        'txtBox29
        '
        Me.txtBox29.Height = 0.15!
        Me.txtBox29.Left = 5.512992!
        Me.txtBox29.Name = "txtBox29"
        Me.txtBox29.Text = "txtBox29"
        Me.txtBox29.Top = 13.45984!
        Me.txtBox29.Width = 1.07!
        '
        'txtBox28
        '
        Me.txtBox28.Height = 0.15!
        Me.txtBox28.Left = 5.512992!
        Me.txtBox28.Name = "txtBox28"
        Me.txtBox28.Text = "txtBox28"
        Me.txtBox28.Top = 13.27992!
        Me.txtBox28.Width = 1.07!
        '
        'txtBox22
        '
        Me.txtBox22.Height = 0.15!
        Me.txtBox22.Left = 6.941733!
        Me.txtBox22.Name = "txtBox22"
        Me.txtBox22.Text = "txtBox22"
        Me.txtBox22.Top = 12.22992!
        Me.txtBox22.Width = 1.227997!
        '
        'txtBox21
        '
        Me.txtBox21.Height = 0.15!
        Me.txtBox21.Left = 6.941733!
        Me.txtBox21.Name = "txtBox21"
        Me.txtBox21.Text = "txtBox21"
        Me.txtBox21.Top = 12.05984!
        Me.txtBox21.Width = 1.227999!
        '
        'lblNumberSlips
        '
        Me.lblNumberSlips.Height = 0.1500001!
        Me.lblNumberSlips.HyperLink = Nothing
        Me.lblNumberSlips.Left = 0.631!
        Me.lblNumberSlips.Name = "lblNumberSlips"
        Me.lblNumberSlips.Style = "font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle"
        Me.lblNumberSlips.Text = "lblNumberSlips"
        Me.lblNumberSlips.Top = 3.29!
        Me.lblNumberSlips.Width = 1.842!
        '
        'lblContactAreaCode
        '
        Me.lblContactAreaCode.Height = 0.15!
        Me.lblContactAreaCode.HyperLink = Nothing
        Me.lblContactAreaCode.Left = 5.201875!
        Me.lblContactAreaCode.Name = "lblContactAreaCode"
        Me.lblContactAreaCode.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: center; ver" &
    "tical-align: middle; white-space: nowrap; ddo-char-set: 0; ddo-wrap-mode: nowrap" &
    ""
        Me.lblContactAreaCode.Tag = ""
        Me.lblContactAreaCode.Text = "lblContactAreaCode"
        Me.lblContactAreaCode.Top = 30.8011!
        Me.lblContactAreaCode.Width = 0.6649611!
        '
        'txtDate
        '
        Me.txtDate.Height = 0.15!
        Me.txtDate.Left = 3.805906!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.txtDate.Text = "txtDate"
        Me.txtDate.Top = 30.80118!
        Me.txtDate.Width = 1.236!
        '
        'PageBreak1
        '
        Me.PageBreak1.Height = 0.01!
        Me.PageBreak1.Left = 0.0!
        Me.PageBreak1.Name = "PageBreak1"
        Me.PageBreak1.Size = New System.Drawing.SizeF(6.5!, 0.01!)
        Me.PageBreak1.Top = 11.0!
        Me.PageBreak1.Width = 6.5!
        '
        'lblAuthorizationNo2
        '
        Me.lblAuthorizationNo2.DataField = ""
        Me.lblAuthorizationNo2.Height = 0.15!
        Me.lblAuthorizationNo2.HyperLink = ""
        Me.lblAuthorizationNo2.Left = 7.051182!
        Me.lblAuthorizationNo2.Name = "lblAuthorizationNo2"
        Me.lblAuthorizationNo2.Style = "font-size: 9pt; text-align: left; ddo-char-set: 1"
        Me.lblAuthorizationNo2.Text = "lblAuthorizationNo2"
        Me.lblAuthorizationNo2.Top = 51.80867!
        Me.lblAuthorizationNo2.Width = 1.071!
        '
        'lblBox95
        '
        Me.lblBox95.Height = 0.15!
        Me.lblBox95.HyperLink = Nothing
        Me.lblBox95.Left = 5.707481!
        Me.lblBox95.Name = "lblBox95"
        Me.lblBox95.Style = "font-size: 9pt; text-align: right"
        Me.lblBox95.Text = "lblBox95"
        Me.lblBox95.Top = 53.86929!
        Me.lblBox95.Width = 1.566535!
        '
        'srptBox25
        '
        Me.srptBox25.CloseBorder = False
        Me.srptBox25.Height = 0.1500001!
        Me.srptBox25.Left = 6.733859!
        Me.srptBox25.Name = "srptBox25"
        Me.srptBox25.Report = Nothing
        Me.srptBox25.ReportName = "srptBox25"
        Me.srptBox25.Top = 12.72992!
        Me.srptBox25.Width = 1.425999!
        '
        'srptBox30
        '
        Me.srptBox30.CloseBorder = False
        Me.srptBox30.Height = 0.1500001!
        Me.srptBox30.Left = 6.733859!
        Me.srptBox30.Name = "srptBox30"
        Me.srptBox30.Report = Nothing
        Me.srptBox30.ReportName = "srptBox30"
        Me.srptBox30.Top = 13.62008!
        Me.srptBox30.Width = 1.425999!
        '
        'srptBox35
        '
        Me.srptBox35.CloseBorder = False
        Me.srptBox35.Height = 0.15!
        Me.srptBox35.Left = 5.268992!
        Me.srptBox35.Name = "srptBox35"
        Me.srptBox35.Report = Nothing
        Me.srptBox35.ReportName = "srptBox35"
        Me.srptBox35.Top = 14.19955!
        Me.srptBox35.Width = 1.304!
        '
        'srptBox37
        '
        Me.srptBox37.CloseBorder = False
        Me.srptBox37.Height = 0.15!
        Me.srptBox37.Left = 6.733859!
        Me.srptBox37.Name = "srptBox37"
        Me.srptBox37.Report = Nothing
        Me.srptBox37.ReportName = "srptBox37"
        Me.srptBox37.Top = 14.53898!
        Me.srptBox37.Width = 1.425999!
        '
        'srptBox38
        '
        Me.srptBox38.CloseBorder = False
        Me.srptBox38.Height = 0.15!
        Me.srptBox38.Left = 6.733859!
        Me.srptBox38.Name = "srptBox38"
        Me.srptBox38.Report = Nothing
        Me.srptBox38.ReportName = "srptBox38"
        Me.srptBox38.Top = 14.82992!
        Me.srptBox38.Width = 1.425999!
        '
        'srptBox47
        '
        Me.srptBox47.CloseBorder = False
        Me.srptBox47.Height = 0.15!
        Me.srptBox47.Left = 6.733859!
        Me.srptBox47.Name = "srptBox47"
        Me.srptBox47.Report = Nothing
        Me.srptBox47.ReportName = "srptBox47"
        Me.srptBox47.Top = 15.88819!
        Me.srptBox47.Width = 1.425999!
        '
        'srptBox48
        '
        Me.srptBox48.CloseBorder = False
        Me.srptBox48.Height = 0.15!
        Me.srptBox48.Left = 6.733859!
        Me.srptBox48.Name = "srptBox48"
        Me.srptBox48.Report = Nothing
        Me.srptBox48.ReportName = "srptBox48"
        Me.srptBox48.Top = 16.20906!
        Me.srptBox48.Width = 1.425999!
        '
        'srptBox51
        '
        Me.srptBox51.CloseBorder = False
        Me.srptBox51.Height = 0.15!
        Me.srptBox51.Left = 5.268898!
        Me.srptBox51.Name = "srptBox51"
        Me.srptBox51.Report = Nothing
        Me.srptBox51.ReportName = "srptBox51"
        Me.srptBox51.Top = 18.4752!
        Me.srptBox51.Width = 1.304!
        '
        'srptBox55
        '
        Me.srptBox55.CloseBorder = False
        Me.srptBox55.Height = 0.15!
        Me.srptBox55.Left = 5.268898!
        Me.srptBox55.Name = "srptBox55"
        Me.srptBox55.Report = Nothing
        Me.srptBox55.ReportName = "srptBox55"
        Me.srptBox55.Top = 19.19331!
        Me.srptBox55.Width = 1.304!
        '
        'srptBox56
        '
        Me.srptBox56.CloseBorder = False
        Me.srptBox56.Height = 0.15!
        Me.srptBox56.Left = 5.268898!
        Me.srptBox56.Name = "srptBox56"
        Me.srptBox56.Report = Nothing
        Me.srptBox56.ReportName = "srptBox56"
        Me.srptBox56.Top = 19.36299!
        Me.srptBox56.Width = 1.304!
        '
        'srptBox57
        '
        Me.srptBox57.CloseBorder = False
        Me.srptBox57.Height = 0.15!
        Me.srptBox57.Left = 6.733859!
        Me.srptBox57.Name = "srptBox57"
        Me.srptBox57.Report = Nothing
        Me.srptBox57.ReportName = "srptBox57"
        Me.srptBox57.Top = 19.81103!
        Me.srptBox57.Width = 1.425999!
        '
        'srptBox80
        '
        Me.srptBox80.CloseBorder = False
        Me.srptBox80.Height = 0.15!
        Me.srptBox80.Left = 6.733859!
        Me.srptBox80.Name = "srptBox80"
        Me.srptBox80.Report = Nothing
        Me.srptBox80.ReportName = "srptBox80"
        Me.srptBox80.Top = 28.14488!
        Me.srptBox80.Width = 1.426!
        '
        'srptBox81
        '
        Me.srptBox81.CloseBorder = False
        Me.srptBox81.Height = 0.1499996!
        Me.srptBox81.Left = 1.499213!
        Me.srptBox81.Name = "srptBox81"
        Me.srptBox81.Report = Nothing
        Me.srptBox81.ReportName = "srptBox81"
        Me.srptBox81.Top = 28.56693!
        Me.srptBox81.Width = 1.398819!
        '
        'srptBox82
        '
        Me.srptBox82.CloseBorder = False
        Me.srptBox82.Height = 0.1499996!
        Me.srptBox82.Left = 4.332284!
        Me.srptBox82.Name = "srptBox82"
        Me.srptBox82.Report = Nothing
        Me.srptBox82.ReportName = "srptBox82"
        Me.srptBox82.Top = 28.56693!
        Me.srptBox82.Width = 1.398819!
        '
        'srptSub
        '
        Me.srptSub.CanShrink = False
        Me.srptSub.CloseBorder = False
        Me.srptSub.Height = 2.391!
        Me.srptSub.Left = 0.6059055!
        Me.srptSub.Name = "srptSub"
        Me.srptSub.Report = Nothing
        Me.srptSub.ReportName = "srptSub"
        Me.srptSub.Top = 5.944882!
        Me.srptSub.Width = 7.534!
        '
        'PageBreak2
        '
        Me.PageBreak2.Height = 0.01!
        Me.PageBreak2.Left = 0.0!
        Me.PageBreak2.Name = "PageBreak2"
        Me.PageBreak2.Size = New System.Drawing.SizeF(6.5!, 0.01!)
        Me.PageBreak2.Top = 22.0!
        Me.PageBreak2.Width = 6.5!
        '
        'srptBox53
        '
        Me.srptBox53.CloseBorder = False
        Me.srptBox53.Height = 0.15!
        Me.srptBox53.Left = 5.268898!
        Me.srptBox53.Name = "srptBox53"
        Me.srptBox53.Report = Nothing
        Me.srptBox53.ReportName = "srptBox53"
        Me.srptBox53.Top = 18.84725!
        Me.srptBox53.Width = 1.304!
        '
        'lblNumberRL1SlipsOnLine
        '
        Me.lblNumberRL1SlipsOnLine.Height = 0.1500001!
        Me.lblNumberRL1SlipsOnLine.HyperLink = Nothing
        Me.lblNumberRL1SlipsOnLine.Left = 3.12!
        Me.lblNumberRL1SlipsOnLine.Name = "lblNumberRL1SlipsOnLine"
        Me.lblNumberRL1SlipsOnLine.Style = "font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle"
        Me.lblNumberRL1SlipsOnLine.Text = "lblNumberRL1SlipsOnLine"
        Me.lblNumberRL1SlipsOnLine.Top = 3.29!
        Me.lblNumberRL1SlipsOnLine.Width = 1.84!
        '
        'lblTransmitterNo
        '
        Me.lblTransmitterNo.Height = 0.15!
        Me.lblTransmitterNo.HyperLink = Nothing
        Me.lblTransmitterNo.Left = 5.811!
        Me.lblTransmitterNo.Name = "lblTransmitterNo"
        Me.lblTransmitterNo.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: left; verti" &
    "cal-align: middle; ddo-char-set: 1"
        Me.lblTransmitterNo.Text = "lblTransmitterNo"
        Me.lblTransmitterNo.Top = 3.29!
        Me.lblTransmitterNo.Width = 1.669!
        '
        'lblContactTelephoneNumber
        '
        Me.lblContactTelephoneNumber.Height = 0.15!
        Me.lblContactTelephoneNumber.HyperLink = Nothing
        Me.lblContactTelephoneNumber.Left = 5.960143!
        Me.lblContactTelephoneNumber.Name = "lblContactTelephoneNumber"
        Me.lblContactTelephoneNumber.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: center; ver" &
    "tical-align: middle; white-space: nowrap; ddo-char-set: 0; ddo-wrap-mode: nowrap" &
    ""
        Me.lblContactTelephoneNumber.Tag = ""
        Me.lblContactTelephoneNumber.Text = "lblContactTelephoneNumber"
        Me.lblContactTelephoneNumber.Top = 30.8011!
        Me.lblContactTelephoneNumber.Width = 1.173622!
        '
        'lblContactExtensionNumber
        '
        Me.lblContactExtensionNumber.Height = 0.15!
        Me.lblContactExtensionNumber.HyperLink = Nothing
        Me.lblContactExtensionNumber.Left = 7.316835!
        Me.lblContactExtensionNumber.Name = "lblContactExtensionNumber"
        Me.lblContactExtensionNumber.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: center; ver" &
    "tical-align: middle; white-space: nowrap; ddo-char-set: 0; ddo-wrap-mode: nowrap" &
    ""
        Me.lblContactExtensionNumber.Tag = ""
        Me.lblContactExtensionNumber.Text = "lblContactExtensionNumber"
        Me.lblContactExtensionNumber.Top = 30.8011!
        Me.lblContactExtensionNumber.Width = 0.8393694!
        '
        'txtBox35
        '
        Me.txtBox35.Height = 0.15!
        Me.txtBox35.Left = 5.512992!
        Me.txtBox35.Name = "txtBox35"
        Me.txtBox35.Text = "txtBox35"
        Me.txtBox35.Top = 14.21221!
        Me.txtBox35.Width = 1.07!
        '
        'lblCompanyName1
        '
        Me.lblCompanyName1.Height = 0.15!
        Me.lblCompanyName1.HyperLink = Nothing
        Me.lblCompanyName1.Left = 0.3641733!
        Me.lblCompanyName1.Name = "lblCompanyName1"
        Me.lblCompanyName1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblCompanyName1.Text = "lblCompanyName1"
        Me.lblCompanyName1.Top = 1.390945!
        Me.lblCompanyName1.Width = 5.374001!
        '
        'lblCompanyName2
        '
        Me.lblCompanyName2.Height = 0.3140003!
        Me.lblCompanyName2.HyperLink = Nothing
        Me.lblCompanyName2.Left = 0.3417323!
        Me.lblCompanyName2.Name = "lblCompanyName2"
        Me.lblCompanyName2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblCompanyName2.Text = "lblCompanyName2"
        Me.lblCompanyName2.Top = 52.813!
        Me.lblCompanyName2.Width = 2.946063!
        '
        'lblAddress2_1
        '
        Me.lblAddress2_1.Height = 0.15!
        Me.lblAddress2_1.HyperLink = Nothing
        Me.lblAddress2_1.Left = 0.342!
        Me.lblAddress2_1.Name = "lblAddress2_1"
        Me.lblAddress2_1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress2_1.Text = "lblAddress2_1"
        Me.lblAddress2_1.Top = 53.15401!
        Me.lblAddress2_1.Width = 2.946!
        '
        'lblAddress2_2
        '
        Me.lblAddress2_2.Height = 0.15!
        Me.lblAddress2_2.HyperLink = Nothing
        Me.lblAddress2_2.Left = 0.342!
        Me.lblAddress2_2.Name = "lblAddress2_2"
        Me.lblAddress2_2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress2_2.Text = "lblAddress2_2"
        Me.lblAddress2_2.Top = 53.288!
        Me.lblAddress2_2.Width = 2.946!
        '
        'lblAddress2_3
        '
        Me.lblAddress2_3.Height = 0.15!
        Me.lblAddress2_3.HyperLink = Nothing
        Me.lblAddress2_3.Left = 0.342!
        Me.lblAddress2_3.Name = "lblAddress2_3"
        Me.lblAddress2_3.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress2_3.Text = "lblAddress2_3"
        Me.lblAddress2_3.Top = 53.422!
        Me.lblAddress2_3.Width = 2.946!
        '
        'lblAddress1
        '
        Me.lblAddress1.Height = 0.1500001!
        Me.lblAddress1.HyperLink = Nothing
        Me.lblAddress1.Left = 0.3518746!
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress1.Text = "lblAddress1"
        Me.lblAddress1.Top = 1.85!
        Me.lblAddress1.Width = 3.487!
        '
        'lblPostalCode1
        '
        Me.lblPostalCode1.DataField = ""
        Me.lblPostalCode1.Height = 0.1500002!
        Me.lblPostalCode1.HyperLink = Nothing
        Me.lblPostalCode1.Left = 4.133874!
        Me.lblPostalCode1.Name = "lblPostalCode1"
        Me.lblPostalCode1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblPostalCode1.Text = "lblPostalCode1"
        Me.lblPostalCode1.Top = 1.85!
        Me.lblPostalCode1.Width = 1.127!
        '
        'lblQuebecEnterpriseNumber1
        '
        Me.lblQuebecEnterpriseNumber1.Height = 0.1499999!
        Me.lblQuebecEnterpriseNumber1.HyperLink = Nothing
        Me.lblQuebecEnterpriseNumber1.Left = 6.53189!
        Me.lblQuebecEnterpriseNumber1.Name = "lblQuebecEnterpriseNumber1"
        Me.lblQuebecEnterpriseNumber1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblQuebecEnterpriseNumber1.Text = "lblQuebecEnterpriseNumber1"
        Me.lblQuebecEnterpriseNumber1.Top = 1.390945!
        Me.lblQuebecEnterpriseNumber1.Width = 1.583!
        '
        'lblAccountNumberFirst101
        '
        Me.lblAccountNumberFirst101.Height = 0.15!
        Me.lblAccountNumberFirst101.HyperLink = Nothing
        Me.lblAccountNumberFirst101.Left = 5.560874!
        Me.lblAccountNumberFirst101.Name = "lblAccountNumberFirst101"
        Me.lblAccountNumberFirst101.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAccountNumberFirst101.Text = "lblAccountNumberFirst101"
        Me.lblAccountNumberFirst101.Top = 1.85!
        Me.lblAccountNumberFirst101.Width = 1.533!
        '
        'lblAccountNumberLast41
        '
        Me.lblAccountNumberLast41.Height = 0.15!
        Me.lblAccountNumberLast41.HyperLink = Nothing
        Me.lblAccountNumberLast41.Left = 7.407875!
        Me.lblAccountNumberLast41.Name = "lblAccountNumberLast41"
        Me.lblAccountNumberLast41.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAccountNumberLast41.Text = "lblAccountNumberLast41"
        Me.lblAccountNumberLast41.Top = 1.85!
        Me.lblAccountNumberLast41.Width = 0.7000003!
        '
        'srptAccountNumberFirst102
        '
        Me.srptAccountNumberFirst102.CloseBorder = False
        Me.srptAccountNumberFirst102.Height = 0.15!
        Me.srptAccountNumberFirst102.Left = 5.753937!
        Me.srptAccountNumberFirst102.Name = "srptAccountNumberFirst102"
        Me.srptAccountNumberFirst102.Report = Nothing
        Me.srptAccountNumberFirst102.ReportName = "srptAccountNumberFirst102"
        Me.srptAccountNumberFirst102.Top = 53.10748!
        Me.srptAccountNumberFirst102.Width = 1.642126!
        '
        'srptAccountNumberLast42
        '
        Me.srptAccountNumberLast42.CloseBorder = False
        Me.srptAccountNumberLast42.Height = 0.15!
        Me.srptAccountNumberLast42.Left = 7.622441!
        Me.srptAccountNumberLast42.Name = "srptAccountNumberLast42"
        Me.srptAccountNumberLast42.Report = Nothing
        Me.srptAccountNumberLast42.ReportName = "srptAccountNumberLast42"
        Me.srptAccountNumberLast42.Top = 53.10748!
        Me.srptAccountNumberLast42.Width = 0.5551186!
        '
        'PageBreak3
        '
        Me.PageBreak3.Height = 0.2!
        Me.PageBreak3.Left = 0.0!
        Me.PageBreak3.Name = "PageBreak3"
        Me.PageBreak3.Size = New System.Drawing.SizeF(6.5!, 0.2!)
        Me.PageBreak3.Top = 33.0!
        Me.PageBreak3.Width = 6.5!
        '
        'PageBreak4
        '
        Me.PageBreak4.Height = 0.2!
        Me.PageBreak4.Left = 0.0!
        Me.PageBreak4.Name = "PageBreak4"
        Me.PageBreak4.Size = New System.Drawing.SizeF(6.5!, 0.2!)
        Me.PageBreak4.Top = 44.0!
        Me.PageBreak4.Width = 6.5!
        '
        'srptSubTotal
        '
        Me.srptSubTotal.CanShrink = False
        Me.srptSubTotal.CloseBorder = False
        Me.srptSubTotal.Height = 0.6819999!
        Me.srptSubTotal.Left = 0.6059055!
        Me.srptSubTotal.Name = "srptSubTotal"
        Me.srptSubTotal.Report = Nothing
        Me.srptSubTotal.ReportName = "srptSubTotal"
        Me.srptSubTotal.Top = 8.335828!
        Me.srptSubTotal.Width = 7.533859!
        '
        'srptBox44
        '
        Me.srptBox44.CloseBorder = False
        Me.srptBox44.Height = 0.15!
        Me.srptBox44.Left = 5.269!
        Me.srptBox44.Name = "srptBox44"
        Me.srptBox44.Report = Nothing
        Me.srptBox44.ReportName = "srptBox44"
        Me.srptBox44.Top = 15.09285!
        Me.srptBox44.Width = 1.304!
        '
        'srptBox45
        '
        Me.srptBox45.CloseBorder = False
        Me.srptBox45.Height = 0.15!
        Me.srptBox45.Left = 5.269!
        Me.srptBox45.Name = "srptBox45"
        Me.srptBox45.Report = Nothing
        Me.srptBox45.ReportName = "srptBox45"
        Me.srptBox45.Top = 15.273!
        Me.srptBox45.Width = 1.304!
        '
        'srptBox46
        '
        Me.srptBox46.CloseBorder = False
        Me.srptBox46.Height = 0.15!
        Me.srptBox46.Left = 5.269!
        Me.srptBox46.Name = "srptBox46"
        Me.srptBox46.Report = Nothing
        Me.srptBox46.ReportName = "srptBox46"
        Me.srptBox46.Top = 15.433!
        Me.srptBox46.Width = 1.304!
        '
        'srptBox23
        '
        Me.srptBox23.CloseBorder = False
        Me.srptBox23.Height = 0.1500001!
        Me.srptBox23.Left = 6.733734!
        Me.srptBox23.Name = "srptBox23"
        Me.srptBox23.Report = Nothing
        Me.srptBox23.ReportName = "srptBox23"
        Me.srptBox23.Top = 12.4!
        Me.srptBox23.Width = 1.425999!
        '
        'srptBox24
        '
        Me.srptBox24.CloseBorder = False
        Me.srptBox24.Height = 0.1500001!
        Me.srptBox24.Left = 6.733734!
        Me.srptBox24.Name = "srptBox24"
        Me.srptBox24.Report = Nothing
        Me.srptBox24.ReportName = "srptBox24"
        Me.srptBox24.Top = 12.55984!
        Me.srptBox24.Width = 1.425999!
        '
        'lblPaymentCode
        '
        Me.lblPaymentCode.Height = 0.15!
        Me.lblPaymentCode.HyperLink = Nothing
        Me.lblPaymentCode.Left = 5.757874!
        Me.lblPaymentCode.Name = "lblPaymentCode"
        Me.lblPaymentCode.Style = "font-size: 9pt; text-align: left"
        Me.lblPaymentCode.Text = "lblPaymentCode"
        Me.lblPaymentCode.Top = 52.77717!
        Me.lblPaymentCode.Width = 2.376772!
        '
        'txtBox50_3
        '
        Me.txtBox50_3.Height = 0.15!
        Me.txtBox50_3.Left = 5.441!
        Me.txtBox50_3.Name = "txtBox50_3"
        Me.txtBox50_3.Style = "font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle; w" &
    "hite-space: nowrap; ddo-wrap-mode: nowrap"
        Me.txtBox50_3.Text = "txtBox50_3"
        Me.txtBox50_3.Top = 18.125!
        Me.txtBox50_3.Width = 0.62!
        '
        'txtBox54
        '
        Me.txtBox54.Height = 0.15!
        Me.txtBox54.Left = 5.501!
        Me.txtBox54.Name = "txtBox54"
        Me.txtBox54.Style = "font-family: Arial; font-size: 9pt; text-align: right; vertical-align: middle"
        Me.txtBox54.Text = "txtBox54"
        Me.txtBox54.Top = 19.021!
        Me.txtBox54.Width = 0.9167166!
        '
        'txtBox23
        '
        Me.txtBox23.Height = 0.15!
        Me.txtBox23.Left = 6.941733!
        Me.txtBox23.Name = "txtBox23"
        Me.txtBox23.Text = "txtBox23"
        Me.txtBox23.Top = 12.4!
        Me.txtBox23.Width = 1.227997!
        '
        'txtBox24
        '
        Me.txtBox24.Height = 0.15!
        Me.txtBox24.Left = 6.941733!
        Me.txtBox24.Name = "txtBox24"
        Me.txtBox24.Text = "txtBox24"
        Me.txtBox24.Top = 12.55984!
        Me.txtBox24.Width = 1.227997!
        '
        'lblOCR
        '
        Me.lblOCR.DataField = ""
        Me.lblOCR.Height = 0.2165318!
        Me.lblOCR.HyperLink = Nothing
        Me.lblOCR.Left = 1.170079!
        Me.lblOCR.Name = "lblOCR"
        Me.lblOCR.Style = "font-family: OCR A Extended; font-size: 11.5pt; text-align: right; ddo-char-set: 1" &
    ""
        Me.lblOCR.Text = "010 1200022111 110001 20240007 0000001012610 1200022111 250 5"
        Me.lblOCR.Top = 52.19095!
        Me.lblOCR.Width = 6.734252!
        '
        'lblAuthorizationNo1
        '
        Me.lblAuthorizationNo1.DataField = ""
        Me.lblAuthorizationNo1.Height = 0.15!
        Me.lblAuthorizationNo1.HyperLink = ""
        Me.lblAuthorizationNo1.Left = 7.037008!
        Me.lblAuthorizationNo1.Name = "lblAuthorizationNo1"
        Me.lblAuthorizationNo1.Style = "font-size: 9pt; text-align: left; ddo-char-set: 1"
        Me.lblAuthorizationNo1.Tag = ""
        Me.lblAuthorizationNo1.Text = "lblAuthorizationNo1"
        Me.lblAuthorizationNo1.Top = 0.8511811!
        Me.lblAuthorizationNo1.Width = 1.071!
        '
        'lblPostalCode2
        '
        Me.lblPostalCode2.DataField = ""
        Me.lblPostalCode2.Height = 0.15!
        Me.lblPostalCode2.HyperLink = Nothing
        Me.lblPostalCode2.Left = 3.991!
        Me.lblPostalCode2.Name = "lblPostalCode2"
        Me.lblPostalCode2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblPostalCode2.Tag = ""
        Me.lblPostalCode2.Text = "lblPostalCode2"
        Me.lblPostalCode2.Top = 53.454!
        Me.lblPostalCode2.Width = 1.081!
        '
        'srptBox61
        '
        Me.srptBox61.CloseBorder = False
        Me.srptBox61.Height = 0.15!
        Me.srptBox61.Left = 5.269!
        Me.srptBox61.Name = "srptBox61"
        Me.srptBox61.Report = Nothing
        Me.srptBox61.ReportName = "srptBox61"
        Me.srptBox61.Top = 23.029!
        Me.srptBox61.Width = 1.304!
        '
        'srptBox63
        '
        Me.srptBox63.CloseBorder = False
        Me.srptBox63.Height = 0.15!
        Me.srptBox63.Left = 5.269!
        Me.srptBox63.Name = "srptBox63"
        Me.srptBox63.Report = Nothing
        Me.srptBox63.ReportName = "srptBox63"
        Me.srptBox63.Top = 23.383!
        Me.srptBox63.Width = 1.304!
        '
        'srptBox65
        '
        Me.srptBox65.CloseBorder = False
        Me.srptBox65.Height = 0.15!
        Me.srptBox65.Left = 6.734!
        Me.srptBox65.Name = "srptBox65"
        Me.srptBox65.Report = Nothing
        Me.srptBox65.ReportName = "srptBox65"
        Me.srptBox65.Top = 24.126!
        Me.srptBox65.Width = 1.426!
        '
        'rptRL1Summary
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.0!
        Me.PageSettings.Margins.Right = 0.0!
        Me.PageSettings.Margins.Top = 0.0!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 8.5!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.pic5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox50_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumberSlips, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContactAreaCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAuthorizationNo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox95, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumberRL1SlipsOnLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTransmitterNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContactTelephoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblContactExtensionNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPostalCode1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuebecEnterpriseNumber1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumberFirst101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumberLast41, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPaymentCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox50_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblOCR, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAuthorizationNo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPostalCode2, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents lblAccountNumberFirst101 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAccountNumberLast41 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress2_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress2_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress2_3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAuthorizationNo2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblBox95 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCompanyName1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCompanyName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblContactAreaCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblContactExtensionNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblContactTelephoneNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblNumberRL1SlipsOnLine As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblNumberSlips As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPaymentCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPostalCode1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblQuebecEnterpriseNumber1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblTransmitterNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents PageBreak2 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents PageBreak3 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents PageBreak4 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents pic1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents pic2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents pic3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents pic4 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents pic5 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents srptAccountNumberFirst102 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptAccountNumberLast42 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox21 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox22 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox23 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox24 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox25 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox28 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox29 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox30 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox35 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox37 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox38 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox44 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox45 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox46 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox47 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox48 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox50_1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox51 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox53 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox55 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox56 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox57 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox80 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox81 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox82 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptSub As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptSubTotal As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents txtBox21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox29 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox35 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox50_1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox50_3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox54 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox23 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblOCR As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAuthorizationNo1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPostalCode2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents srptBox61 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox63 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox65 As GrapeCity.ActiveReports.SectionReportModel.SubReport
End Class
