''' <summary>
''' Landscape page with one chart. The header subreport and footer are sized from this report's
''' PrintWidth.
''' </summary>
Friend Class rptChartLandscape
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' Created in InitializeComponent with no image (ImageData Nothing); it gets its picture only
    ''' from mimgImage when Detail formats.
    ''' </summary>
    Private picChart As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Set only through DateStr and read only in ReportHeader_Format, where it becomes the header
    ''' subreport's one data row; it stays Nothing if DateStr is never assigned.
    ''' </summary>
    Private msDateStr As String
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    ''' <summary>
    ''' Holds the chart until Detail formats; if Image is never set, the picture control is left
    ''' empty.
    ''' </summary>
    Private mimgImage As System.Drawing.Image

    '! <summary>
    '! Required method for ActiveReport Designer support
    '! </summary>
    Private Sub InitializeComponent()

        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChartLandscape))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.picChart = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.CanGrow = False
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picChart})
        Me.Detail.Height = 5.041667!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'picChart
        '
        Me.picChart.Height = 5.0!
        Me.picChart.ImageData = Nothing
        Me.picChart.Left = 0.0!
        Me.picChart.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picChart.Name = "picChart"
        Me.picChart.Top = 0.0!
        Me.picChart.Width = 10.0!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader.Height = 1.042!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.01041667!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        Me.PageHeader.Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter.Height = 0.378!
        Me.PageFooter.Name = "PageFooter"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.042!
        Me.subHeader.Left = 0.0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0.0!
        Me.subHeader.Width = 9.979!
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
        Me.rtfFooter.Left = 0.0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0.0!
        Me.rtfFooter.Width = 2.224!
        '
        'rptChartLandscape
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.Margins.Bottom = 0.1!
        Me.PageSettings.Margins.Left = 0.2!
        Me.PageSettings.Margins.Right = 0.2!
        Me.PageSettings.Margins.Top = 0.3!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Landscape
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 9.979167!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
                    " font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-s" &
                    "ize: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold;" &
                    " font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.picChart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    '! <summary>
    '! Constructor
    '! </summary>
    Public Sub New ()
        ' The base constructor runs first because InitializeComponent sets inherited members such
        ' as PageSettings, Sections and StyleSheet.
        MyBase.New()
        '! <summary>
        '! Required method for ActiveReports Designer support
        '! </summary>
        InitializeComponent()
    End Sub

    Public WriteOnly Property Image As System.Drawing.Image
        Set(ByVal value As System.Drawing.Image)
            mimgImage = value
        End Set
    End Property

    Public WriteOnly Property DateStr() As String
        Set(ByVal value As String)
            msDateStr = value
        End Set
    End Property

    ''' <summary>
    ''' The image is applied only when Detail formats, so Image must be set before the report runs.
    ''' </summary>
    Private Sub Detail_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Detail.Format
        picChart.Image = mimgImage
    End Sub

    Public Shadows Function agxClone() As IAEActiveReport Implements IAEActiveReport.agxClone
        ' MemberwiseClone is shallow, so the clone shares the image, the date string and the
        ' section controls with this report.
        Return CType(MyBase.MemberwiseClone(), rptChartLandscape)
    End Function

    ''' <summary>
    ''' Exposes the base Document, which holds the pages that agxRun produces.
    ''' </summary>
    Public Shadows ReadOnly Property agxDocument() As GrapeCity.ActiveReports.Document.SectionDocument Implements IAEActiveReport.agxDocument
        Get
            Return MyBase.Document
        End Get
    End Property

    Public Shadows Sub agxRun() Implements IAEActiveReport.agxRun
        ' Runs the report: ReportStart fires first and places the footer, then the header builds
        ' its subreport and Detail applies the image, so Image and DateStr must already be set.
        MyBase.Run()
    End Sub

    Public Shadows ReadOnly Property agxState() As GrapeCity.ActiveReports.SectionReport.ReportState Implements IAEActiveReport.agxState
        Get
            ' Lets callers check the run's progress before they read agxDocument.
            Return MyBase.State
        End Get
    End Property

    Public Shadows Property agxDataSource() As Object Implements IAEActiveReport.agxDataSource
        Get
            Return MyBase.DataSource
        End Get
        Set(ByVal Value As Object)
            ' Passes straight to the base DataSource, which decides how many times Detail formats.
            MyBase.DataSource = Value
        End Set
    End Property

    ''' <summary>
    ''' A new header subreport is built each time the header formats. Its single data row carries
    ''' the DateStr value, so DateStr must be set before running.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        ' A fresh instance on each format means no data or layout carries over from an earlier
        ' run.
        Dim rptHeader As New rptCommonHeaderSubReport()

        rptHeader.ReportName = utlMsg.GetString(-1032071626, "", "", "")
        ' Keeps the header as wide as this page's layout, 9.979 inches.
        rptHeader.PrintWidth = MyBase.PrintWidth
        ' A one-element array gives the header exactly one record, holding the date text.
        rptHeader.agxDataSource = New clsLinqStringList() {New clsLinqStringList(msDateStr)}
        ' The designer leaves Report as Nothing, so this assignment is what gives the subreport
        ' anything to render.
        subHeader.Report = rptHeader
    End Sub

    ''' <summary>
    ''' The footer controls are placed at report start, before any section formats.
    ''' </summary>
    Private Sub FooterSetup_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles Me.ReportStart
        ' The designer positions of the footer controls span only the first 2.224 inches, so the
        ' helper gets the full 9.979-inch print width to lay them out across the page.
        utlReport.SetReportFooter(ReportInfo1, txtReportDate, rtfFooter, MyBase.PrintWidth)
    End Sub
End Class
