''' <summary>
''' Lays out a three-page Quebec deductions summary as one 30-inch detail section and fills it from
''' the current record. When the report starts, SetDataFields ties the header and address labels to
''' summary columns once for the whole run. Then, for each record, FetchData turns each amount into
''' a number subreport and each identifier into a text subreport, formats the Box90, 91, 92 and 95
''' labels, and attaches a fresh rptQuebecDeductionsSub fed by SubReportData. The Format handler
''' then moves each number subreport so its right edge stays where the designer placed it.
''' BeforePrint stamps hyperlinks carrying the employee IDs and year, so the caller must set
''' Employees and Year before the run.
''' </summary>
Class rptQuebecDeductionsP1
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' Holds only the subreport built for the latest record; FetchData replaces it on every record.
    ''' </summary>
    Private srptSub As rptQuebecDeductionsSub = Nothing
    Private mobjSubReportData As DataTable
    ''' <summary>
    ''' A HashSet keeps each subreport once even when FetchData reaches it on several records.
    ''' </summary>
    Private msetNumberSubs As New HashSet(Of GrapeCity.ActiveReports.SectionReportModel.SubReport)
    ''' <summary>
    ''' The single detail section is 30 inches tall and holds every control, so each record prints
    ''' as three pages cut by PageBreak1 and PageBreak2.
    ''' </summary>
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private mintYear As Integer
    Private WithEvents txtBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblCompanyName1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblCompanyName2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress2_1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress2_2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress2_3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAddress1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPostalCode As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblQuebecEnterpriseNumber1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAccountNumberFirst101 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAccountNumberLast41 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' These three subreports are second copies of the identifiers, drawn at Top 27.487 on the
    ''' third page; their first-page counterparts are the plain labels declared above.
    ''' </summary>
    Private WithEvents srptQuebecEnterpriseNumber2 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptAccountNumberFirst102 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptAccountNumberLast42 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents srptBox29 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    ''' <summary>
    ''' pic1, pic2 and pic3 are each 7.9 by 10 inches, zoomed and placed at Top 0, 10.01 and 20.01,
    ''' one image per page of the detail.
    ''' </summary>
    Private WithEvents pic1 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private mlstEmployees As List(Of clsGXEmployees)
    Private pic2 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private lblNumberSlips As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblPhoneNumber As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private PageBreak1 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The Box90 to Box95 labels all sit at Top 28.19 or 28.79, on the third page, in three columns
    ''' at Left 3.714, 5.012 and 6.302.
    ''' </summary>
    Private lblBox90 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBox91 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBox92 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBox95 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBox93 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents pic3 As GrapeCity.ActiveReports.SectionReportModel.Picture
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents srptBox1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox2 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox3 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox7 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox8 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox9 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox10 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox12 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox25 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox26 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox27 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox28 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox30 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox34 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox36 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox37 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox38 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox39 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox70 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox71 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents srptBox72 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Friend WithEvents rptSub As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents PageBreak2 As GrapeCity.ActiveReports.SectionReportModel.PageBreak
    Private WithEvents Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblBox94 As GrapeCity.ActiveReports.SectionReportModel.Label
#Region "Active reports Designer generated code"
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptQuebecDeductionsP1))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtBox28 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.pic2 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.pic1 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.srptBox2 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox7 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox8 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.txtBox8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.pic3 = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.lblNumberSlips = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPhoneNumber = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageBreak1 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox90 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox91 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox92 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox95 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox93 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBox94 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.srptBox3 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox9 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox10 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox12 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox25 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox26 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox27 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox28 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox30 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox36 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox37 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox38 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox39 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox70 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox71 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox72 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.rptSub = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.PageBreak2 = New GrapeCity.ActiveReports.SectionReportModel.PageBreak()
        Me.srptBox34 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Label6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblCompanyName1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblCompanyName2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress2_1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress2_2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress2_3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAddress1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPostalCode = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblQuebecEnterpriseNumber1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNumberFirst101 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblAccountNumberLast41 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.srptQuebecEnterpriseNumber2 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptAccountNumberFirst102 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptAccountNumberLast42 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.srptBox29 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        CType(Me.txtBox28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblNumberSlips, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPhoneNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox90, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox91, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox92, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox95, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox93, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBox94, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyName1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyName2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress2_1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress2_3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblQuebecEnterpriseNumber1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumberFirst101, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountNumberLast41, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.ColumnDirection = GrapeCity.ActiveReports.SectionReportModel.ColumnDirection.AcrossDown
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtBox28, Me.pic2, Me.pic1, Me.srptBox2, Me.srptBox1, Me.srptBox7, Me.srptBox8, Me.txtBox8, Me.txtBox7, Me.txtBox2, Me.txtBox1, Me.pic3, Me.lblNumberSlips, Me.lblPhoneNumber, Me.txtDate, Me.PageBreak1, Me.Label1, Me.lblBox90, Me.lblBox91, Me.lblBox92, Me.lblBox95, Me.lblBox93, Me.lblBox94, Me.srptBox3, Me.srptBox9, Me.srptBox10, Me.srptBox12, Me.srptBox25, Me.srptBox26, Me.srptBox27, Me.srptBox28, Me.srptBox30, Me.srptBox36, Me.srptBox37, Me.srptBox38, Me.srptBox39, Me.srptBox70, Me.srptBox71, Me.srptBox72, Me.rptSub, Me.PageBreak2, Me.srptBox34, Me.Label2, Me.Label4, Me.Label5, Me.Label6, Me.txtBox10, Me.lblCompanyName1, Me.lblCompanyName2, Me.lblAddress2_1, Me.lblAddress2_2, Me.lblAddress2_3, Me.lblAddress1, Me.lblPostalCode, Me.lblQuebecEnterpriseNumber1, Me.lblAccountNumberFirst101, Me.lblAccountNumberLast41, Me.srptQuebecEnterpriseNumber2, Me.srptAccountNumberFirst102, Me.srptAccountNumberLast42, Me.srptBox29})
        Me.Detail1.Height = 30.0!
        Me.Detail1.Name = "Detail1"
        '
        'txtBox28
        '
        Me.txtBox28.Height = 0.15!
        Me.txtBox28.Left = 4.43!
        Me.txtBox28.Name = "txtBox28"
        Me.txtBox28.Text = Nothing
        Me.txtBox28.Top = 10.84!
        Me.txtBox28.Width = 1.7!
        '
        'pic2
        '
        Me.pic2.Height = 10.0!
        Me.pic2.ImageData = CType(resources.GetObject("pic2.ImageData"), System.IO.Stream)
        Me.pic2.Left = 0.0!
        Me.pic2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic2.Name = "pic2"
        Me.pic2.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic2.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic2.Top = 10.01!
        Me.pic2.Width = 7.9!
        '
        'pic1
        '
        Me.pic1.Height = 10.0!
        Me.pic1.ImageData = CType(resources.GetObject("pic1.ImageData"), System.IO.Stream)
        Me.pic1.Left = 0.0!
        Me.pic1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic1.Name = "pic1"
        Me.pic1.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic1.Top = 0.0!
        Me.pic1.Width = 7.9!
        '
        'srptBox2
        '
        Me.srptBox2.CloseBorder = False
        Me.srptBox2.Height = 0.1500001!
        Me.srptBox2.Left = 3.888416!
        Me.srptBox2.Name = "srptBox2"
        Me.srptBox2.Report = Nothing
        Me.srptBox2.ReportName = ""
        Me.srptBox2.Top = 6.339335!
        Me.srptBox2.Width = 1.701584!
        '
        'srptBox1
        '
        Me.srptBox1.CloseBorder = False
        Me.srptBox1.Height = 0.1500001!
        Me.srptBox1.Left = 3.888!
        Me.srptBox1.Name = "srptBox1"
        Me.srptBox1.Report = Nothing
        Me.srptBox1.ReportName = ""
        Me.srptBox1.Top = 6.191!
        Me.srptBox1.Width = 1.702!
        '
        'srptBox7
        '
        Me.srptBox7.CloseBorder = False
        Me.srptBox7.Height = 0.1500001!
        Me.srptBox7.Left = 3.917416!
        Me.srptBox7.Name = "srptBox7"
        Me.srptBox7.Report = Nothing
        Me.srptBox7.ReportName = ""
        Me.srptBox7.Top = 6.799335!
        Me.srptBox7.Width = 1.673!
        '
        'srptBox8
        '
        Me.srptBox8.CloseBorder = False
        Me.srptBox8.Height = 0.1500001!
        Me.srptBox8.Left = 3.888!
        Me.srptBox8.Name = "srptBox8"
        Me.srptBox8.Report = Nothing
        Me.srptBox8.ReportName = ""
        Me.srptBox8.Top = 6.958!
        Me.srptBox8.Width = 1.702!
        '
        'txtBox8
        '
        Me.txtBox8.Height = 0.15!
        Me.txtBox8.Left = 4.161!
        Me.txtBox8.Name = "txtBox8"
        Me.txtBox8.Text = Nothing
        Me.txtBox8.Top = 6.958!
        Me.txtBox8.Width = 1.419!
        '
        'txtBox7
        '
        Me.txtBox7.Height = 0.15!
        Me.txtBox7.Left = 4.161417!
        Me.txtBox7.Name = "txtBox7"
        Me.txtBox7.Text = Nothing
        Me.txtBox7.Top = 6.799751!
        Me.txtBox7.Width = 1.419!
        '
        'txtBox2
        '
        Me.txtBox2.Height = 0.15!
        Me.txtBox2.Left = 4.131414!
        Me.txtBox2.Name = "txtBox2"
        Me.txtBox2.Text = Nothing
        Me.txtBox2.Top = 6.339335!
        Me.txtBox2.Width = 1.439!
        '
        'txtBox1
        '
        Me.txtBox1.Height = 0.15!
        Me.txtBox1.Left = 4.121!
        Me.txtBox1.Name = "txtBox1"
        Me.txtBox1.Text = Nothing
        Me.txtBox1.Top = 6.181!
        Me.txtBox1.Width = 1.449!
        '
        'pic3
        '
        Me.pic3.Height = 10.0!
        Me.pic3.ImageData = CType(resources.GetObject("pic3.ImageData"), System.IO.Stream)
        Me.pic3.Left = 0.0!
        Me.pic3.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.pic3.Name = "pic3"
        Me.pic3.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.pic3.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.pic3.Top = 20.01!
        Me.pic3.Width = 7.9!
        '
        'lblNumberSlips
        '
        Me.lblNumberSlips.Height = 0.1500001!
        Me.lblNumberSlips.HyperLink = Nothing
        Me.lblNumberSlips.Left = 2.333!
        Me.lblNumberSlips.Name = "lblNumberSlips"
        Me.lblNumberSlips.Style = "font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle"
        Me.lblNumberSlips.Text = ""
        Me.lblNumberSlips.Top = 2.74!
        Me.lblNumberSlips.Width = 0.8!
        '
        'lblPhoneNumber
        '
        Me.lblPhoneNumber.Height = 0.2000004!
        Me.lblPhoneNumber.HyperLink = Nothing
        Me.lblPhoneNumber.Left = 5.051002!
        Me.lblPhoneNumber.Name = "lblPhoneNumber"
        Me.lblPhoneNumber.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: center; vert" & _
            "ical-align: middle; ddo-char-set: 0"
        Me.lblPhoneNumber.Tag = ""
        Me.lblPhoneNumber.Text = ""
        Me.lblPhoneNumber.Top = 17.558!
        Me.lblPhoneNumber.Width = 0.3500001!
        '
        'txtDate
        '
        Me.txtDate.Height = 0.1968504!
        Me.txtDate.Left = 3.468!
        Me.txtDate.Name = "txtDate"
        Me.txtDate.Style = "font-size: 9pt; text-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.txtDate.Text = Nothing
        Me.txtDate.Top = 17.558!
        Me.txtDate.Width = 1.236!
        '
        'PageBreak1
        '
        Me.PageBreak1.Height = 0.01!
        Me.PageBreak1.Left = 0.0!
        Me.PageBreak1.Name = "PageBreak1"
        Me.PageBreak1.Size = New System.Drawing.SizeF(6.5!, 0.01!)
        Me.PageBreak1.Top = 10.0!
        Me.PageBreak1.Width = 6.5!
        '
        'Label1
        '
        Me.Label1.Height = 0.1980001!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 2.639!
        Me.Label1.Name = "Label1"
        Me.Label1.Style = "font-size: 9pt; text-align: center; ddo-char-set: 1"
        Me.Label1.Text = "Authorization No: FS-10-01-015"
        Me.Label1.Top = 0.8240001!
        Me.Label1.Width = 2.3125!
        '
        'lblBox90
        '
        Me.lblBox90.Height = 0.188!
        Me.lblBox90.HyperLink = Nothing
        Me.lblBox90.Left = 3.714!
        Me.lblBox90.Name = "lblBox90"
        Me.lblBox90.Style = "font-size: 9pt; text-align: right"
        Me.lblBox90.Text = "123456   34"
        Me.lblBox90.Top = 28.19!
        Me.lblBox90.Width = 1.0!
        '
        'lblBox91
        '
        Me.lblBox91.Height = 0.188!
        Me.lblBox91.HyperLink = Nothing
        Me.lblBox91.Left = 5.012!
        Me.lblBox91.Name = "lblBox91"
        Me.lblBox91.Style = "font-size: 9pt; text-align: right"
        Me.lblBox91.Text = "123456   34"
        Me.lblBox91.Top = 28.19!
        Me.lblBox91.Width = 1.0!
        '
        'lblBox92
        '
        Me.lblBox92.Height = 0.188!
        Me.lblBox92.HyperLink = Nothing
        Me.lblBox92.Left = 6.302001!
        Me.lblBox92.Name = "lblBox92"
        Me.lblBox92.Style = "font-size: 9pt; text-align: right"
        Me.lblBox92.Text = "123456   34"
        Me.lblBox92.Top = 28.19!
        Me.lblBox92.Width = 1.0!
        '
        'lblBox95
        '
        Me.lblBox95.Height = 0.188!
        Me.lblBox95.HyperLink = Nothing
        Me.lblBox95.Left = 6.302001!
        Me.lblBox95.Name = "lblBox95"
        Me.lblBox95.Style = "font-size: 9pt; text-align: right"
        Me.lblBox95.Text = "123456   34"
        Me.lblBox95.Top = 28.79!
        Me.lblBox95.Width = 1.0!
        '
        'lblBox93
        '
        Me.lblBox93.Height = 0.188!
        Me.lblBox93.HyperLink = Nothing
        Me.lblBox93.Left = 3.714!
        Me.lblBox93.Name = "lblBox93"
        Me.lblBox93.Style = "font-size: 9pt; text-align: right"
        Me.lblBox93.Text = "00"
        Me.lblBox93.Top = 28.79!
        Me.lblBox93.Width = 1.0!
        '
        'lblBox94
        '
        Me.lblBox94.Height = 0.188!
        Me.lblBox94.HyperLink = Nothing
        Me.lblBox94.Left = 5.012001!
        Me.lblBox94.Name = "lblBox94"
        Me.lblBox94.Style = "font-size: 9pt; text-align: right"
        Me.lblBox94.Text = "00"
        Me.lblBox94.Top = 28.79!
        Me.lblBox94.Width = 1.0!
        '
        'srptBox3
        '
        Me.srptBox3.CloseBorder = False
        Me.srptBox3.Height = 0.1500001!
        Me.srptBox3.Left = 5.904!
        Me.srptBox3.Name = "srptBox3"
        Me.srptBox3.Report = Nothing
        Me.srptBox3.ReportName = ""
        Me.srptBox3.Top = 6.339!
        Me.srptBox3.Width = 1.533584!
        '
        'srptBox9
        '
        Me.srptBox9.CloseBorder = False
        Me.srptBox9.Height = 0.1500001!
        Me.srptBox9.Left = 5.904!
        Me.srptBox9.Name = "srptBox9"
        Me.srptBox9.Report = Nothing
        Me.srptBox9.ReportName = ""
        Me.srptBox9.Top = 6.957664!
        Me.srptBox9.Width = 1.533584!
        '
        'srptBox10
        '
        Me.srptBox10.CloseBorder = False
        Me.srptBox10.Height = 0.15!
        Me.srptBox10.Left = 3.890416!
        Me.srptBox10.Name = "srptBox10"
        Me.srptBox10.Report = Nothing
        Me.srptBox10.ReportName = ""
        Me.srptBox10.Top = 7.408335!
        Me.srptBox10.Width = 1.7!
        '
        'srptBox12
        '
        Me.srptBox12.CloseBorder = False
        Me.srptBox12.Height = 0.15!
        Me.srptBox12.Left = 5.738!
        Me.srptBox12.Name = "srptBox12"
        Me.srptBox12.Report = Nothing
        Me.srptBox12.ReportName = ""
        Me.srptBox12.Top = 7.561!
        Me.srptBox12.Width = 1.7!
        '
        'srptBox25
        '
        Me.srptBox25.CloseBorder = False
        Me.srptBox25.Height = 0.15!
        Me.srptBox25.Left = 5.738!
        Me.srptBox25.Name = "srptBox25"
        Me.srptBox25.Report = Nothing
        Me.srptBox25.ReportName = ""
        Me.srptBox25.Top = 7.832!
        Me.srptBox25.Width = 1.7!
        '
        'srptBox26
        '
        Me.srptBox26.CloseBorder = False
        Me.srptBox26.Height = 0.15!
        Me.srptBox26.Left = 5.738!
        Me.srptBox26.Name = "srptBox26"
        Me.srptBox26.Report = Nothing
        Me.srptBox26.ReportName = ""
        Me.srptBox26.Top = 8.122001!
        Me.srptBox26.Width = 1.7!
        '
        'srptBox27
        '
        Me.srptBox27.CloseBorder = False
        Me.srptBox27.Height = 0.15!
        Me.srptBox27.Left = 5.738!
        Me.srptBox27.Name = "srptBox27"
        Me.srptBox27.Report = Nothing
        Me.srptBox27.ReportName = ""
        Me.srptBox27.Top = 8.592!
        Me.srptBox27.Width = 1.7!
        '
        'srptBox28
        '
        Me.srptBox28.CloseBorder = False
        Me.srptBox28.Height = 0.15!
        Me.srptBox28.Left = 4.39!
        Me.srptBox28.Name = "srptBox28"
        Me.srptBox28.Report = Nothing
        Me.srptBox28.ReportName = ""
        Me.srptBox28.Top = 10.58!
        Me.srptBox28.Width = 1.7!
        '
        'srptBox30
        '
        Me.srptBox30.CloseBorder = False
        Me.srptBox30.Height = 0.15!
        Me.srptBox30.Left = 2.69!
        Me.srptBox30.Name = "srptBox30"
        Me.srptBox30.Report = Nothing
        Me.srptBox30.ReportName = ""
        Me.srptBox30.Top = 11.21!
        Me.srptBox30.Width = 1.7!
        '
        'srptBox36
        '
        Me.srptBox36.CloseBorder = False
        Me.srptBox36.Height = 0.1499996!
        Me.srptBox36.Left = 2.79!
        Me.srptBox36.Name = "srptBox36"
        Me.srptBox36.Report = Nothing
        Me.srptBox36.ReportName = ""
        Me.srptBox36.Top = 11.97!
        Me.srptBox36.Width = 0.5219998!
        '
        'srptBox37
        '
        Me.srptBox37.CloseBorder = False
        Me.srptBox37.Height = 0.15!
        Me.srptBox37.Left = 5.74!
        Me.srptBox37.Name = "srptBox37"
        Me.srptBox37.Report = Nothing
        Me.srptBox37.ReportName = ""
        Me.srptBox37.Top = 12.179!
        Me.srptBox37.Width = 1.7!
        '
        'srptBox38
        '
        Me.srptBox38.CloseBorder = False
        Me.srptBox38.Height = 0.15!
        Me.srptBox38.Left = 5.73!
        Me.srptBox38.Name = "srptBox38"
        Me.srptBox38.Report = Nothing
        Me.srptBox38.ReportName = ""
        Me.srptBox38.Top = 12.518!
        Me.srptBox38.Width = 1.7!
        '
        'srptBox39
        '
        Me.srptBox39.CloseBorder = False
        Me.srptBox39.Height = 0.15!
        Me.srptBox39.Left = 5.73!
        Me.srptBox39.Name = "srptBox39"
        Me.srptBox39.Report = Nothing
        Me.srptBox39.ReportName = ""
        Me.srptBox39.Top = 12.798!
        Me.srptBox39.Width = 1.7!
        '
        'srptBox70
        '
        Me.srptBox70.CloseBorder = False
        Me.srptBox70.Height = 0.15!
        Me.srptBox70.Left = 5.72!
        Me.srptBox70.Name = "srptBox70"
        Me.srptBox70.Report = Nothing
        Me.srptBox70.ReportName = ""
        Me.srptBox70.Top = 16.453!
        Me.srptBox70.Width = 1.7!
        '
        'srptBox71
        '
        Me.srptBox71.CloseBorder = False
        Me.srptBox71.Height = 0.1499996!
        Me.srptBox71.Left = 1.631!
        Me.srptBox71.Name = "srptBox71"
        Me.srptBox71.Report = Nothing
        Me.srptBox71.ReportName = ""
        Me.srptBox71.Top = 16.689!
        Me.srptBox71.Width = 1.723415!
        '
        'srptBox72
        '
        Me.srptBox72.CloseBorder = False
        Me.srptBox72.Height = 0.1499996!
        Me.srptBox72.Left = 4.741!
        Me.srptBox72.Name = "srptBox72"
        Me.srptBox72.Report = Nothing
        Me.srptBox72.ReportName = ""
        Me.srptBox72.Top = 16.689!
        Me.srptBox72.Width = 1.716331!
        '
        'rptSub
        '
        Me.rptSub.CanShrink = False
        Me.rptSub.CloseBorder = False
        Me.rptSub.Height = 2.1!
        Me.rptSub.Left = 5.221!
        Me.rptSub.Name = "rptSub"
        Me.rptSub.Report = Nothing
        Me.rptSub.ReportName = ""
        Me.rptSub.Top = 3.299!
        Me.rptSub.Width = 2.2!
        '
        'PageBreak2
        '
        Me.PageBreak2.Height = 0.01!
        Me.PageBreak2.Left = 0.0!
        Me.PageBreak2.Name = "PageBreak2"
        Me.PageBreak2.Size = New System.Drawing.SizeF(6.5!, 0.01!)
        Me.PageBreak2.Top = 20.0!
        Me.PageBreak2.Width = 6.5!
        '
        'srptBox34
        '
        Me.srptBox34.CloseBorder = False
        Me.srptBox34.Height = 0.15!
        Me.srptBox34.Left = 2.69!
        Me.srptBox34.Name = "srptBox34"
        Me.srptBox34.Report = Nothing
        Me.srptBox34.ReportName = ""
        Me.srptBox34.Top = 11.799!
        Me.srptBox34.Width = 1.7!
        '
        'Label2
        '
        Me.Label2.Height = 0.1500001!
        Me.Label2.HyperLink = Nothing
        Me.Label2.Left = 4.077!
        Me.Label2.Name = "Label2"
        Me.Label2.Style = "font-family: Arial; font-size: 9pt; text-align: center; vertical-align: middle"
        Me.Label2.Text = ""
        Me.Label2.Top = 2.74!
        Me.Label2.Width = 0.7500001!
        '
        'Label4
        '
        Me.Label4.Height = 0.15!
        Me.Label4.HyperLink = Nothing
        Me.Label4.Left = 5.658!
        Me.Label4.Name = "Label4"
        Me.Label4.Style = "background-color: White; font-family: Arial; font-size: 9pt; font-weight: normal;" & _
            " text-align: center; vertical-align: middle; ddo-char-set: 1"
        Me.Label4.Text = ""
        Me.Label4.Top = 2.74!
        Me.Label4.Width = 1.74!
        '
        'Label5
        '
        Me.Label5.Height = 0.2000004!
        Me.Label5.HyperLink = Nothing
        Me.Label5.Left = 5.632!
        Me.Label5.Name = "Label5"
        Me.Label5.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: center; vert" & _
            "ical-align: middle; ddo-char-set: 0"
        Me.Label5.Tag = ""
        Me.Label5.Text = ""
        Me.Label5.Top = 17.558!
        Me.Label5.Width = 1.15!
        '
        'Label6
        '
        Me.Label6.Height = 0.2000004!
        Me.Label6.HyperLink = Nothing
        Me.Label6.Left = 7.0!
        Me.Label6.Name = "Label6"
        Me.Label6.Style = "font-family: Arial; font-size: 9pt; font-weight: normal; text-align: center; vert" & _
            "ical-align: middle; ddo-char-set: 0"
        Me.Label6.Tag = ""
        Me.Label6.Text = ""
        Me.Label6.Top = 17.558!
        Me.Label6.Width = 0.4000002!
        '
        'txtBox10
        '
        Me.txtBox10.Height = 0.15!
        Me.txtBox10.Left = 4.161415!
        Me.txtBox10.Name = "txtBox10"
        Me.txtBox10.Text = Nothing
        Me.txtBox10.Top = 7.421!
        Me.txtBox10.Width = 1.419!
        '
        'lblCompanyName1
        '
        Me.lblCompanyName1.Height = 0.4290001!
        Me.lblCompanyName1.HyperLink = Nothing
        Me.lblCompanyName1.Left = 0.364!
        Me.lblCompanyName1.Name = "lblCompanyName1"
        Me.lblCompanyName1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblCompanyName1.Text = ""
        Me.lblCompanyName1.Top = 1.195!
        Me.lblCompanyName1.Width = 4.727!
        '
        'lblCompanyName2
        '
        Me.lblCompanyName2.Height = 0.3140003!
        Me.lblCompanyName2.HyperLink = Nothing
        Me.lblCompanyName2.Left = 0.364!
        Me.lblCompanyName2.Name = "lblCompanyName2"
        Me.lblCompanyName2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblCompanyName2.Text = ""
        Me.lblCompanyName2.Top = 27.981!
        Me.lblCompanyName2.Width = 2.89!
        '
        'lblAddress2_1
        '
        Me.lblAddress2_1.Height = 0.2!
        Me.lblAddress2_1.HyperLink = Nothing
        Me.lblAddress2_1.Left = 0.352!
        Me.lblAddress2_1.Name = "lblAddress2_1"
        Me.lblAddress2_1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress2_1.Text = "Label9"
        Me.lblAddress2_1.Top = 28.512!
        Me.lblAddress2_1.Width = 2.87!
        '
        'lblAddress2_2
        '
        Me.lblAddress2_2.Height = 0.2!
        Me.lblAddress2_2.HyperLink = Nothing
        Me.lblAddress2_2.Left = 0.352!
        Me.lblAddress2_2.Name = "lblAddress2_2"
        Me.lblAddress2_2.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress2_2.Text = "Label10"
        Me.lblAddress2_2.Top = 28.646!
        Me.lblAddress2_2.Width = 2.87!
        '
        'lblAddress2_3
        '
        Me.lblAddress2_3.Height = 0.2!
        Me.lblAddress2_3.HyperLink = Nothing
        Me.lblAddress2_3.Left = 0.352!
        Me.lblAddress2_3.Name = "lblAddress2_3"
        Me.lblAddress2_3.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress2_3.Text = "Label11"
        Me.lblAddress2_3.Top = 28.78!
        Me.lblAddress2_3.Width = 2.87!
        '
        'lblAddress1
        '
        Me.lblAddress1.Height = 0.2!
        Me.lblAddress1.HyperLink = Nothing
        Me.lblAddress1.Left = 0.342!
        Me.lblAddress1.Name = "lblAddress1"
        Me.lblAddress1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAddress1.Text = "Label9"
        Me.lblAddress1.Top = 1.847!
        Me.lblAddress1.Width = 3.317!
        '
        'lblPostalCode
        '
        Me.lblPostalCode.Height = 0.2!
        Me.lblPostalCode.HyperLink = Nothing
        Me.lblPostalCode.Left = 3.828!
        Me.lblPostalCode.Name = "lblPostalCode"
        Me.lblPostalCode.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblPostalCode.Text = "Label9"
        Me.lblPostalCode.Top = 1.847!
        Me.lblPostalCode.Width = 1.357001!
        '
        'lblQuebecEnterpriseNumber1
        '
        Me.lblQuebecEnterpriseNumber1.Height = 0.2!
        Me.lblQuebecEnterpriseNumber1.HyperLink = Nothing
        Me.lblQuebecEnterpriseNumber1.Left = 5.342!
        Me.lblQuebecEnterpriseNumber1.Name = "lblQuebecEnterpriseNumber1"
        Me.lblQuebecEnterpriseNumber1.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblQuebecEnterpriseNumber1.Text = "Label3"
        Me.lblQuebecEnterpriseNumber1.Top = 1.514!
        Me.lblQuebecEnterpriseNumber1.Width = 2.167!
        '
        'lblAccountNumberFirst101
        '
        Me.lblAccountNumberFirst101.Height = 0.169!
        Me.lblAccountNumberFirst101.HyperLink = Nothing
        Me.lblAccountNumberFirst101.Left = 6.171!
        Me.lblAccountNumberFirst101.Name = "lblAccountNumberFirst101"
        Me.lblAccountNumberFirst101.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAccountNumberFirst101.Text = "Label3"
        Me.lblAccountNumberFirst101.Top = 1.704!
        Me.lblAccountNumberFirst101.Width = 1.353!
        '
        'lblAccountNumberLast41
        '
        Me.lblAccountNumberLast41.Height = 0.2!
        Me.lblAccountNumberLast41.HyperLink = Nothing
        Me.lblAccountNumberLast41.Left = 5.651!
        Me.lblAccountNumberLast41.Name = "lblAccountNumberLast41"
        Me.lblAccountNumberLast41.Style = "font-size: 9pt; ddo-char-set: 1"
        Me.lblAccountNumberLast41.Text = "Label3"
        Me.lblAccountNumberLast41.Top = 1.837!
        Me.lblAccountNumberLast41.Width = 0.6200004!
        '
        'srptQuebecEnterpriseNumber2
        '
        Me.srptQuebecEnterpriseNumber2.CloseBorder = False
        Me.srptQuebecEnterpriseNumber2.Height = 0.177!
        Me.srptQuebecEnterpriseNumber2.Left = 3.339999!
        Me.srptQuebecEnterpriseNumber2.Name = "srptQuebecEnterpriseNumber2"
        Me.srptQuebecEnterpriseNumber2.Report = Nothing
        Me.srptQuebecEnterpriseNumber2.ReportName = ""
        Me.srptQuebecEnterpriseNumber2.Top = 27.487!
        Me.srptQuebecEnterpriseNumber2.Width = 1.573!
        '
        'srptAccountNumberFirst102
        '
        Me.srptAccountNumberFirst102.CloseBorder = False
        Me.srptAccountNumberFirst102.Height = 0.177!
        Me.srptAccountNumberFirst102.Left = 5.011!
        Me.srptAccountNumberFirst102.Name = "srptAccountNumberFirst102"
        Me.srptAccountNumberFirst102.Report = Nothing
        Me.srptAccountNumberFirst102.ReportName = ""
        Me.srptAccountNumberFirst102.Top = 27.487!
        Me.srptAccountNumberFirst102.Width = 1.593!
        '
        'srptAccountNumberLast42
        '
        Me.srptAccountNumberLast42.CloseBorder = False
        Me.srptAccountNumberLast42.Height = 0.177!
        Me.srptAccountNumberLast42.Left = 6.813!
        Me.srptAccountNumberLast42.Name = "srptAccountNumberLast42"
        Me.srptAccountNumberLast42.Report = Nothing
        Me.srptAccountNumberLast42.ReportName = ""
        Me.srptAccountNumberLast42.Top = 27.487!
        Me.srptAccountNumberLast42.Width = 0.6300001!
        '
        'srptBox29
        '
        Me.srptBox29.CloseBorder = False
        Me.srptBox29.Height = 0.15!
        Me.srptBox29.Left = 4.372!
        Me.srptBox29.Name = "srptBox29"
        Me.srptBox29.Report = Nothing
        Me.srptBox29.ReportName = ""
        Me.srptBox29.Top = 10.87!
        Me.srptBox29.Width = 0.2999997!
        '
        'rptQuebecDeductionsP1
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.0!
        Me.PageSettings.Margins.Left = 0.3!
        Me.PageSettings.Margins.Right = 0.3!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.9!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size" & _
                    ": 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font" & _
                    "-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtBox28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pic3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblNumberSlips, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPhoneNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox90, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox91, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox92, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox95, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox93, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBox94, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyName1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyName2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress2_1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress2_3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblQuebecEnterpriseNumber1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumberFirst101, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountNumberLast41, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region
    ''' <summary>
    ''' Used only in the hyperlinks, so it must be set before printing.
    ''' </summary>
    Public WriteOnly Property Year As Integer
        Set(value As Integer)
            mintYear = value
        End Set
    End Property
    ''' <summary>
    ''' Must be set before printing with at least one employee; Detail_BeforePrint joins their IDs.
    ''' </summary>
    Public WriteOnly Property Employees As List(Of clsGXEmployees)
        Set(value As List(Of clsGXEmployees))
            ' Only the reference is stored; Detail_BeforePrint walks this list again on every
            ' detail print, so changes the caller makes to it before printing still show up.
            mlstEmployees = value
        End Set
    End Property
#Region "ReportData"
    ''' <summary>
    ''' InitializeComponent runs here, so every control exists before ReportStart binds labels and
    ''' before FetchData assigns subreports.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub
    ''' <summary>
    ''' Must be set before the report runs; it becomes the data source of the subreport shown in
    ''' rptSub.
    ''' </summary>
    Public Property SubReportData As DataTable
        Get
            Return mobjSubReportData
        End Get
        Set
            mobjSubReportData = value
        End Set
    End Property
    ''' <summary>
    ''' Runs once per record, before the detail section is formatted, so every subreport assigned
    ''' here is already in place when RightAlignNumberSubs and Detail_BeforePrint run.
    ''' </summary>
    Private Sub QuebecDeductionsReportP1_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
        ' Each field must hold a value. CDec and CStr throw on DBNull.
        LoadNumberSub(CDec(Fields("Box1").Value), srptBox1, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box2").Value), srptBox2, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box3").Value), srptBox3, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box7").Value), srptBox7, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box8").Value), srptBox8, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box9").Value), srptBox9, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box10").Value), srptBox10, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box12").Value), srptBox12, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box25").Value), srptBox25, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box26").Value), srptBox26, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box27").Value), srptBox27, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box28").Value), srptBox28, sngDigitWidth:=0.13)

        ' Box29 is drawn as text, one character per 0.13 inch, and is not right-aligned.
        LoadNumberText(CStr(Fields("Box29").Value), srptBox29, sngCharWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box30").Value), srptBox30, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box34").Value), srptBox34, sngDigitWidth:=0.13)

        LoadNumberSub(CDec(Fields("Box36").Value), srptBox36, sngDigitWidth:=0.15)
        LoadNumberSub(CDec(Fields("Box37").Value), srptBox37, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box38").Value), srptBox38, sngDigitWidth:=0.13)
        LoadNumberSub(CDec(Fields("Box39").Value), srptBox39, sngDigitWidth:=0.13)

        LoadNumberSub(CDec(Fields("Box70").Value), srptBox70, sngDigitWidth:=0.13)
        ' Math.Abs drops the sign, so a Box71 value of -125.40 is drawn as 125.40, and a value of
        ' exactly zero still leaves the box blank.
        LoadNumberSub(Math.Abs(CDec(Fields("Box71").Value)), srptBox71, sngDigitWidth:=0.128)
        LoadNumberSub(CDec(Fields("Box72").Value), srptBox72, sngDigitWidth:=0.128)

        ' These numbers are drawn one character per 0.152 inch. They also appear as plain labels
        ' on the first page through SetDataFields.
        LoadNumberText(CStr(Fields("QuebecEnterpriseNumber").Value), srptQuebecEnterpriseNumber2, sngCharWidth:=0.152)
        LoadNumberText(CStr(Fields("AccountNumberFirst10").Value), srptAccountNumberFirst102, sngCharWidth:=0.152)
        LoadNumberText(CStr(Fields("AccountNumberLast4").Value), srptAccountNumberLast42, sngCharWidth:=0.152)

        ' Only four of the six box labels are filled here; lblBox93 and lblBox94 keep the "00"
        ' text they were given in the designer.
        FormatBox(CDec(Fields("Box90").Value), lblBox90)
        FormatBox(CDec(Fields("Box91").Value), lblBox91)
        FormatBox(CDec(Fields("Box92").Value), lblBox92)
        FormatBox(CDec(Fields("Box95").Value), lblBox95)

        'According to Revenue Quebec, only include non-zero boxes on Report 1.
        'Therefore, no matter what we want to show on the Report, non-zero boxes only 
        'populate a value for the report but zero value boxes populate "".
        srptSub = New rptQuebecDeductionsSub
        ' A new subreport is built for every record, so all records share one SubReportData table.
        srptSub.DataSource = mobjSubReportData
        ' Assigning a new instance replaces the previous record's subreport, so that subreport's
        ' rows are not carried over onto the next record.
        rptSub.Report = srptSub
    End Sub
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail1.BeforePrint
        Dim strEeIDs As String

        ' Example: employees with IDs 12 and 40 build "12,40," in the loop, which the Substring
        ' below trims to "12,40".
        strEeIDs = String.Empty
        ' A Nothing list throws here, before the empty-list failure described below.
        For Each objEmployee As clsGXEmployees In mlstEmployees
            strEeIDs = strEeIDs & objEmployee.EmployeeID & ","
        Next

        ' Drops the trailing comma. Employees must be set and hold at least one employee: with an
        ' empty list the length is -1 and Substring throws.
        strEeIDs = strEeIDs.Substring(0, strEeIDs.Length - 1)

        ' The hyperlink is "screen;id,id,...;year;field", so the summary screen can open these
        ' employees for that year and field.
        txtBox1.HyperLink = enmScreens.Summary & ";" & strEeIDs & ";" & mintYear & ";" & enmFields.Box1EmployeementBenefit
        ' Every hyperlink shares the same screen, ID list and year; only the last, field part
        ' differs between these six text boxes.
        txtBox2.HyperLink = enmScreens.Summary & ";" & strEeIDs & ";" & mintYear & ";" & enmFields.Box2EmployementBonuses
        txtBox7.HyperLink = enmScreens.Summary & ";" & strEeIDs & ";" & mintYear & ";" & enmFields.Box7TaxableBenefits
        txtBox8.HyperLink = enmScreens.Summary & ";" & strEeIDs & ";" & mintYear & ";" & enmFields.Box8GrossCommisions
        txtBox10.HyperLink = enmScreens.Summary & ";" & strEeIDs & ";" & mintYear & ";" & enmFields.Box18TotalTipsAllocated
        txtBox28.HyperLink = enmScreens.Summary & ";" & strEeIDs & ";" & mintYear & ";" & enmFields.Box4TransportBenefit
    End Sub
    ''' <summary>
    ''' Example: -1234.5 gives "-1,234   50", because the sign comes from Format and is kept. The
    ''' separator removed is the one reported by glbCulture.AppCulture.
    ''' </summary>
    Public Sub FormatBox(dVal As Decimal, ctl As GrapeCity.ActiveReports.SectionReportModel.Label)
        ' The decimal separator becomes three spaces so the cents sit apart from the dollars, e.g.
        ' 1234.5 gives "1,234   50". Zero gives "   00" because the pattern has no forced integer
        ' digit.
        ctl.Text = Format(dVal, "##,###,###.00").Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, "   ")
    End Sub
    ''' <summary>
    ''' Every call in FetchData passes the digit width explicitly, so the 0.13 default only applies
    ''' to new callers.
    ''' </summary>
    Private Sub LoadNumberSub(decValue As Decimal, rpt As GrapeCity.ActiveReports.SectionReportModel.SubReport, Optional sngDigitWidth As Single = 0.13)
        ' A zero amount leaves the subreport's Report as Nothing, so the box prints blank. A
        ' negative amount is still drawn, which is why Box71 is passed through Math.Abs.
        If decValue <> 0 Then
            ' This branch is the only place a subreport joins msetNumberSubs, so only number
            ' subreports are ever realigned.
            rpt.Report = New rptQuebecDeductionsSubNumber(decValue, sngDigitWidth, 0.2F)
            msetNumberSubs.Add(rpt)
        Else
            ' The control is reused for every record, so clearing it stops the previous record's
            ' amount from printing again. It stays in msetNumberSubs, and RightAlignNumberSubs
            ' skips it while Report is Nothing.
            rpt.Report = Nothing
        End If
    End Sub
    Private Sub LoadNumberText(strValue As String, rpt As GrapeCity.ActiveReports.SectionReportModel.SubReport, Optional sngCharWidth As Single = 0.13)
        ' A blank or all-space value leaves the subreport empty. A Nothing value throws on Trim.
        If strValue.Trim <> String.Empty Then
            ' The untrimmed string is passed on; Trim is used only for the emptiness test, so any
            ' leading or trailing spaces each still take up a character cell.
            rpt.Report = New rptQuebecDeductionsSubText(strValue, sngCharWidth)
        Else
            rpt.Report = Nothing
        End If
    End Sub

    ''' <summary>
    ''' ReportStart runs before any data is fetched, so the labels are bound to their columns once
    ''' for the whole run.
    ''' </summary>
    Private Sub rptQuebecDeductionsP1_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub
    ''' <summary>
    ''' Each call pairs a control with a column of mgrGXRL1.menmColsSummary, always with an empty
    ''' string as the last argument. The controls set here are not touched again in FetchData.
    ''' </summary>
    Private Sub SetDataFields()
        utlReport.SetField(lblNumberSlips, mgrGXRL1.menmColsSummary.NumberRL1SlipsPaper, "")
        utlReport.SetField(lblPhoneNumber, mgrGXRL1.menmColsSummary.ContactAreaCode, "")
        utlReport.SetField(txtDate, mgrGXRL1.menmColsSummary.RL1Date, "")
        utlReport.SetField(Label1, mgrGXRL1.menmColsSummary.Authorization, "")
        utlReport.SetField(Label2, mgrGXRL1.menmColsSummary.NumberRL1SlipsOnLine, "")
        utlReport.SetField(Label4, mgrGXRL1.menmColsSummary.TransmitterNo, "")
        utlReport.SetField(Label5, mgrGXRL1.menmColsSummary.ContactTelephoneNumber, "")
        utlReport.SetField(Label6, mgrGXRL1.menmColsSummary.ContactExtensionNumber, "")
        ' lblCompanyName1 sits at Top 1.195, on the first page, and is 0.429 inch tall.
        utlReport.SetField(lblCompanyName1, mgrGXRL1.menmColsSummary.Name, "")
        ' The name appears twice because the detail spans three 10-inch pages, split at Top 10 and
        ' Top 20. This label has Top 27.981, so it prints on the third page.
        utlReport.SetField(lblCompanyName2, mgrGXRL1.menmColsSummary.Name, "")

        utlReport.SetField(lblQuebecEnterpriseNumber1, mgrGXRL1.menmColsSummary.QuebecEnterpriseNumber, "")
        utlReport.SetField(lblAccountNumberFirst101, mgrGXRL1.menmColsSummary.AccountNumberFirst10, "")
        utlReport.SetField(lblAccountNumberLast41, mgrGXRL1.menmColsSummary.AccountNumberLast4, "")
        ' lblAddress1 prints on the first page at Top 1.847, beside lblPostalCode. The three lines
        ' that follow print on the third page at Tops 28.512, 28.646 and 28.78, which are 0.134
        ' inch apart.
        utlReport.SetField(lblAddress1, mgrGXRL1.menmColsSummary.Address, "")
        utlReport.SetField(lblAddress2_1, mgrGXRL1.menmColsSummary.Address1, "")
        utlReport.SetField(lblAddress2_2, mgrGXRL1.menmColsSummary.Address2, "")
        utlReport.SetField(lblAddress2_3, mgrGXRL1.menmColsSummary.Address3, "")
        utlReport.SetField(lblPostalCode, mgrGXRL1.menmColsSummary.PostalCode, "")
        utlReport.SetField(lblPostalCode, mgrGXRL1.menmColsSummary.PostalCode, "")
    End Sub
    ''' <summary>
    ''' Runs on each detail format. Each number subreport keeps its right edge while its width
    ''' shrinks to the digits it holds, so amounts line up on the right like the printed boxes.
    ''' </summary>
    Private Sub RightAlignNumberSubs(sender As Object, e As EventArgs) Handles Detail1.Format
        Dim sngLeft As Single

        ' The set keeps every subreport that has held a number at any point in the run, including
        ' ones blank for the current record, hence the Nothing check.
        For Each rpt As GrapeCity.ActiveReports.SectionReportModel.SubReport In msetNumberSubs
            If rpt.Report IsNot Nothing Then
                ' Take the right edge before changing the width. Example: Left 3.888 + Width 1.702
                ' gives a right edge of 5.590; with a TotalWidth of 0.9, Left becomes 4.690.
                sngLeft = rpt.Left + rpt.Width
                ' Only number subreports go into msetNumberSubs, so this cast holds; text
                ' subreports are never added and stay left-aligned.
                rpt.Width = CType(rpt.Report, rptQuebecDeductionsSubNumber).TotalWidth
                ' Because the right edge is read again on each pass, it stays fixed across
                ' records. Example: after Left becomes 4.690 with Width 0.9, a next record with
                ' TotalWidth 1.3 finds the edge still at 5.590 and sets Left to 4.290.
                rpt.Left = sngLeft - rpt.Width
            End If
        Next
    End Sub
#End Region
End Class
