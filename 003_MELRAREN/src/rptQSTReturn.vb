Imports GrapeCity.ActiveReports.Document.Section
''' <summary>
''' Single-page facsimile. The form image is stretched over the whole 10-inch report header, and
''' every value label is drawn on top of it at fixed positions. The detail, page and footer sections
''' have zero height, so the page prints once.
''' </summary>
Class rptQSTReturn
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' The line and period properties are write-only and only set label text. Set them after
    ''' construction and before the report runs, or the design-time placeholders print.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

#Region "ActiveReports Designer generated code"
    ''' <summary>
    ''' Declared WithEvents so that the Handles clause on ReportHeader_Format can bind to its Format
    ''' event; without WithEvents that handler no longer compiles.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    ''' <summary>
    ''' The image is sized 8 by 10 inches from the top-left corner, so every label's Left and Top
    ''' below is measured against this image; a form image with a different layout means moving each
    ''' label to match.
    ''' </summary>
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
    ''' <summary>
    ''' The four company lines stack at 1.0, 1.1875, 1.375 and 1.5625, stepping by their own 0.1875
    ''' height. ReportHeader_Format overwrites their text on each run.
    ''' </summary>
    Private lblCompanyInfo1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCompanyInfo4 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Left 2.25 equals Label1's Left 0.3125 plus its width 1.9375, so the number starts right
    ''' where the caption box ends.
    ''' </summary>
    Private lblGstRegNo As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' The top amount row, at 3.15625. The left column has no 102 box, so the next row down is 103
    ''' at 4.140625.
    ''' </summary>
    Private lbl101Value As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Left 5.625 equals Label3's Left 4.0625 plus its width 1.5625. The text is right-aligned in a
    ''' 2.0625-inch box, so it ends at 7.6875, inside the 7.75-inch PrintWidth, and longer text
    ''' grows leftward toward the caption.
    ''' </summary>
    Private lblGstReportingPeriodDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Right-column box at Left 6.515625, so it spans to 7.453125. Its Top matches lbl109Value.
    ''' </summary>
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
    ''' <summary>
    ''' Top 1.9375 places it on the same row as Label2, the NEQ caption.
    ''' </summary>
    Private lblQstRegNo As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Top 1.75 places it on the same row as Label4, the QST period caption.
    ''' </summary>
    Private lblPstReportingPeriodDate As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Label1 to Label4 are fixed captions; no code here changes their text.
    ''' </summary>
    Private Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Label4 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' A white-filled box with a white border, 6.875 by 0.5 inches at Top 8.6875, laid over the
    ''' form image so that area prints blank.
    ''' </summary>
    Private Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    ''' <summary>
    ''' CanGrow and MultiLine are both False, so the 6pt line stays one row in its 0.1374888-inch
    ''' box and cannot push anything down.
    ''' </summary>
    Private txtMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A second white box, 3.375 by 0.1875 inches at Top 2.75, blanks that strip of the image in
    ''' the same way.
    ''' </summary>
    Private Shape2 As GrapeCity.ActiveReports.SectionReportModel.Shape
    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptQSTReturn))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.Picture1 = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.lbl109Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl103Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl104Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl105Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl106Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl107Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl108Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl110Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl111Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl112Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl113Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCompanyInfo1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCompanyInfo2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCompanyInfo3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblCompanyInfo4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblGstRegNo = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl101Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblGstReportingPeriodDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl209Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl203Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl204Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl205Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl206Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl207Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl208Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl210Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl211Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl212Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lbl213Value = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblQstRegNo = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblPstReportingPeriodDate = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label2 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label3 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Label4 = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.txtMessage = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.Shape2 = New GrapeCity.ActiveReports.SectionReportModel.Shape
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        Me.PageHeader = New GrapeCity.ActiveReports.SectionReportModel.PageHeader
        Me.PageFooter = New GrapeCity.ActiveReports.SectionReportModel.PageFooter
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
        CType(Me.lblCompanyInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyInfo2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyInfo3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblCompanyInfo4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGstRegNo, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl101Value, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblGstReportingPeriodDate, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.Detail, GrapeCity.ActiveReports.SectionReportModel.Section).Height = 0.0!
        CType(Me.Detail, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "Detail"
        '
        'ReportHeader
        '
        CType(Me.ReportHeader, GrapeCity.ActiveReports.SectionReportModel.Section).Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Picture1, Me.lbl109Value, Me.lbl103Value, Me.lbl104Value, Me.lbl105Value, Me.lbl106Value, Me.lbl107Value, Me.lbl108Value, Me.lbl110Value, Me.lbl111Value, Me.lbl112Value, Me.lbl113Value, Me.lblCompanyInfo1, Me.lblCompanyInfo2, Me.lblCompanyInfo3, Me.lblCompanyInfo4, Me.lblGstRegNo, Me.lbl101Value, Me.lblGstReportingPeriodDate, Me.lbl209Value, Me.lbl203Value, Me.lbl204Value, Me.lbl205Value, Me.lbl206Value, Me.lbl207Value, Me.lbl208Value, Me.lbl210Value, Me.lbl211Value, Me.lbl212Value, Me.lbl213Value, Me.lblQstRegNo, Me.lblPstReportingPeriodDate, Me.Label1, Me.Label2, Me.Label3, Me.Label4, Me.Shape1, Me.txtMessage, Me.Shape2})
        Me.ReportHeader.Height = 10.0!
        CType(Me.ReportHeader, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "ReportHeader"
        '
        'Picture1
        '
        CType(Me.Picture1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 10.0!
        Me.Picture1.ImageData = CType(resources.GetObject("Picture1.ImageData"), System.IO.Stream)
        CType(Me.Picture1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.0!
        Me.Picture1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.Picture1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "Picture1"
        Me.Picture1.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.Picture1.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        CType(Me.Picture1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.0!
        CType(Me.Picture1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 8.0!
        '
        'lbl109Value
        '
        CType(Me.lbl109Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl109Value.HyperLink = Nothing
        CType(Me.lbl109Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl109Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl109Value"
        Me.lbl109Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl109Value.Text = "100 00"
        CType(Me.lbl109Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 5.859375!
        CType(Me.lbl109Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl103Value
        '
        CType(Me.lbl103Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl103Value.HyperLink = Nothing
        CType(Me.lbl103Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl103Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl103Value"
        Me.lbl103Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl103Value.Text = "100 00"
        CType(Me.lbl103Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.140625!
        CType(Me.lbl103Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl104Value
        '
        CType(Me.lbl104Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl104Value.HyperLink = Nothing
        CType(Me.lbl104Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl104Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl104Value"
        Me.lbl104Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl104Value.Text = "100 00"
        CType(Me.lbl104Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.375!
        CType(Me.lbl104Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl105Value
        '
        CType(Me.lbl105Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl105Value.HyperLink = Nothing
        CType(Me.lbl105Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl105Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl105Value"
        Me.lbl105Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl105Value.Text = "100 00"
        CType(Me.lbl105Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.65625!
        CType(Me.lbl105Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl106Value
        '
        CType(Me.lbl106Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl106Value.HyperLink = Nothing
        CType(Me.lbl106Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl106Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl106Value"
        Me.lbl106Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl106Value.Text = "100 00"
        CType(Me.lbl106Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.96875!
        CType(Me.lbl106Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl107Value
        '
        CType(Me.lbl107Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl107Value.HyperLink = Nothing
        CType(Me.lbl107Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl107Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl107Value"
        Me.lbl107Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl107Value.Text = "100 00"
        CType(Me.lbl107Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 5.203125!
        CType(Me.lbl107Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl108Value
        '
        CType(Me.lbl108Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl108Value.HyperLink = Nothing
        CType(Me.lbl108Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl108Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl108Value"
        Me.lbl108Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl108Value.Text = "100 00"
        CType(Me.lbl108Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 5.484375!
        CType(Me.lbl108Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl110Value
        '
        CType(Me.lbl110Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl110Value.HyperLink = Nothing
        CType(Me.lbl110Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl110Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl110Value"
        Me.lbl110Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl110Value.Text = "100 00"
        CType(Me.lbl110Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 6.15625!
        CType(Me.lbl110Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl111Value
        '
        CType(Me.lbl111Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl111Value.HyperLink = Nothing
        CType(Me.lbl111Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl111Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl111Value"
        Me.lbl111Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl111Value.Text = "100 00"
        CType(Me.lbl111Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 6.390625!
        CType(Me.lbl111Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl112Value
        '
        CType(Me.lbl112Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl112Value.HyperLink = Nothing
        CType(Me.lbl112Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl112Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl112Value"
        Me.lbl112Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl112Value.Text = "100 00"
        CType(Me.lbl112Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 6.703125!
        CType(Me.lbl112Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl113Value
        '
        CType(Me.lbl113Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl113Value.HyperLink = Nothing
        CType(Me.lbl113Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl113Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl113Value"
        Me.lbl113Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl113Value.Text = "100 00"
        CType(Me.lbl113Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 7.8125!
        CType(Me.lbl113Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lblCompanyInfo1
        '
        CType(Me.lblCompanyInfo1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.lblCompanyInfo1.HyperLink = Nothing
        CType(Me.lblCompanyInfo1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.3125!
        CType(Me.lblCompanyInfo1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblCompanyInfo1"
        Me.lblCompanyInfo1.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo1.Text = "lblCompanyInfo1"
        CType(Me.lblCompanyInfo1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.0!
        CType(Me.lblCompanyInfo1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 2.9375!
        '
        'lblCompanyInfo2
        '
        CType(Me.lblCompanyInfo2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.lblCompanyInfo2.HyperLink = Nothing
        CType(Me.lblCompanyInfo2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.3125!
        CType(Me.lblCompanyInfo2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblCompanyInfo2"
        Me.lblCompanyInfo2.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo2.Text = "lblCompanyInfo2"
        CType(Me.lblCompanyInfo2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.1875!
        CType(Me.lblCompanyInfo2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 2.9375!
        '
        'lblCompanyInfo3
        '
        CType(Me.lblCompanyInfo3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.lblCompanyInfo3.HyperLink = Nothing
        CType(Me.lblCompanyInfo3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.3125!
        CType(Me.lblCompanyInfo3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblCompanyInfo3"
        Me.lblCompanyInfo3.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo3.Text = "lblCompanyInfo3"
        CType(Me.lblCompanyInfo3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.375!
        CType(Me.lblCompanyInfo3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 2.9375!
        '
        'lblCompanyInfo4
        '
        CType(Me.lblCompanyInfo4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1906986!
        Me.lblCompanyInfo4.HyperLink = Nothing
        CType(Me.lblCompanyInfo4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.3125!
        CType(Me.lblCompanyInfo4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblCompanyInfo4"
        Me.lblCompanyInfo4.Style = "font-size: 9.75pt"
        Me.lblCompanyInfo4.Text = "lblCompanyInfo4"
        CType(Me.lblCompanyInfo4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.5625!
        CType(Me.lblCompanyInfo4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 2.9375!
        '
        'lblGstRegNo
        '
        CType(Me.lblGstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.lblGstRegNo.HyperLink = Nothing
        CType(Me.lblGstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 2.25!
        CType(Me.lblGstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblGstRegNo"
        Me.lblGstRegNo.Style = "font-size: 9.75pt"
        Me.lblGstRegNo.Text = "lblGstRegNo"
        CType(Me.lblGstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.75!
        CType(Me.lblGstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 1.0!
        '
        'lbl101Value
        '
        CType(Me.lbl101Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl101Value.HyperLink = Nothing
        CType(Me.lbl101Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1875!
        CType(Me.lbl101Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl101Value"
        Me.lbl101Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl101Value.Text = "100 00"
        CType(Me.lbl101Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 3.15625!
        CType(Me.lbl101Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lblGstReportingPeriodDate
        '
        CType(Me.lblGstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.lblGstReportingPeriodDate.HyperLink = Nothing
        CType(Me.lblGstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.625!
        CType(Me.lblGstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblGstReportingPeriodDate"
        Me.lblGstReportingPeriodDate.Style = "font-size: 9.75pt; text-align: right"
        Me.lblGstReportingPeriodDate.Text = "lblGstReportingPeriodDate"
        CType(Me.lblGstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.1875!
        CType(Me.lblGstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 2.0625!
        '
        'lbl209Value
        '
        CType(Me.lbl209Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl209Value.HyperLink = Nothing
        CType(Me.lbl209Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl209Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl209Value"
        Me.lbl209Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl209Value.Text = "100 00"
        CType(Me.lbl209Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 5.859375!
        CType(Me.lbl209Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl203Value
        '
        CType(Me.lbl203Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl203Value.HyperLink = Nothing
        CType(Me.lbl203Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl203Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl203Value"
        Me.lbl203Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl203Value.Text = "100 00"
        CType(Me.lbl203Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.140625!
        CType(Me.lbl203Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl204Value
        '
        CType(Me.lbl204Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl204Value.HyperLink = Nothing
        CType(Me.lbl204Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl204Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl204Value"
        Me.lbl204Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl204Value.Text = "100 00"
        CType(Me.lbl204Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.375!
        CType(Me.lbl204Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl205Value
        '
        CType(Me.lbl205Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl205Value.HyperLink = Nothing
        CType(Me.lbl205Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl205Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl205Value"
        Me.lbl205Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl205Value.Text = "100 00"
        CType(Me.lbl205Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.65625!
        CType(Me.lbl205Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl206Value
        '
        CType(Me.lbl206Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl206Value.HyperLink = Nothing
        CType(Me.lbl206Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl206Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl206Value"
        Me.lbl206Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl206Value.Text = "100 00"
        CType(Me.lbl206Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 4.96875!
        CType(Me.lbl206Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl207Value
        '
        CType(Me.lbl207Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl207Value.HyperLink = Nothing
        CType(Me.lbl207Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl207Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl207Value"
        Me.lbl207Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl207Value.Text = "100 00"
        CType(Me.lbl207Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 5.203125!
        CType(Me.lbl207Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl208Value
        '
        CType(Me.lbl208Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl208Value.HyperLink = Nothing
        CType(Me.lbl208Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl208Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl208Value"
        Me.lbl208Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl208Value.Text = "100 00"
        CType(Me.lbl208Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 5.484375!
        CType(Me.lbl208Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl210Value
        '
        CType(Me.lbl210Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl210Value.HyperLink = Nothing
        CType(Me.lbl210Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl210Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl210Value"
        Me.lbl210Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl210Value.Text = "100 00"
        CType(Me.lbl210Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 6.15625!
        CType(Me.lbl210Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl211Value
        '
        CType(Me.lbl211Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl211Value.HyperLink = Nothing
        CType(Me.lbl211Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl211Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl211Value"
        Me.lbl211Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl211Value.Text = "100 00"
        CType(Me.lbl211Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 6.390625!
        CType(Me.lbl211Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl212Value
        '
        CType(Me.lbl212Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl212Value.HyperLink = Nothing
        CType(Me.lbl212Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl212Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl212Value"
        Me.lbl212Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl212Value.Text = "100 00"
        CType(Me.lbl212Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 6.703125!
        CType(Me.lbl212Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lbl213Value
        '
        CType(Me.lbl213Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.2362205!
        Me.lbl213Value.HyperLink = Nothing
        CType(Me.lbl213Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 6.515625!
        CType(Me.lbl213Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lbl213Value"
        Me.lbl213Value.Style = "font-size: 12pt; font-weight: normal; text-align: right; vertical-align: middle"
        Me.lbl213Value.Text = "100 00"
        CType(Me.lbl213Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 7.8125!
        CType(Me.lbl213Value, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9375!
        '
        'lblQstRegNo
        '
        CType(Me.lblQstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.lblQstRegNo.HyperLink = Nothing
        CType(Me.lblQstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 2.25!
        CType(Me.lblQstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblQstRegNo"
        Me.lblQstRegNo.Style = "font-size: 9.75pt"
        Me.lblQstRegNo.Text = "lblQstRegNo"
        CType(Me.lblQstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.9375!
        CType(Me.lblQstRegNo, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 1.0!
        '
        'lblPstReportingPeriodDate
        '
        CType(Me.lblPstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.lblPstReportingPeriodDate.HyperLink = Nothing
        CType(Me.lblPstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.625!
        CType(Me.lblPstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblPstReportingPeriodDate"
        Me.lblPstReportingPeriodDate.Style = "font-size: 9.75pt; text-align: right"
        Me.lblPstReportingPeriodDate.Text = "lblPstReportingPeriodDate"
        CType(Me.lblPstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.75!
        CType(Me.lblPstReportingPeriodDate, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 2.0625!
        '
        'Label1
        '
        CType(Me.Label1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.Label1.HyperLink = Nothing
        CType(Me.Label1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.3125!
        CType(Me.Label1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "Label1"
        Me.Label1.Style = "font-size: 9.75pt"
        Me.Label1.Text = "GST account number:"
        CType(Me.Label1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.75!
        CType(Me.Label1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 1.9375!
        '
        'Label2
        '
        CType(Me.Label2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.Label2.HyperLink = Nothing
        CType(Me.Label2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.3125!
        CType(Me.Label2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "Label2"
        Me.Label2.Style = "font-size: 9.75pt"
        Me.Label2.Text = "Québec enterprise number (NEQ):"
        CType(Me.Label2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.9375!
        CType(Me.Label2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 1.9375!
        '
        'Label3
        '
        CType(Me.Label3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.Label3.HyperLink = Nothing
        CType(Me.Label3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.0625!
        CType(Me.Label3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "Label3"
        Me.Label3.Style = "font-size: 9.75pt"
        Me.Label3.Text = "GST/HST reporting period:"
        CType(Me.Label3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.1875!
        CType(Me.Label3, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 1.5625!
        '
        'Label4
        '
        CType(Me.Label4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        Me.Label4.HyperLink = Nothing
        CType(Me.Label4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.0625!
        CType(Me.Label4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "Label4"
        Me.Label4.Style = "font-size: 9.75pt"
        Me.Label4.Text = "QST reporting period:"
        CType(Me.Label4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.75!
        CType(Me.Label4, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 1.5625!
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.White
        CType(Me.Shape1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.5!
        CType(Me.Shape1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.5625!
        Me.Shape1.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.Shape1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        CType(Me.Shape1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 8.6875!
        CType(Me.Shape1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 6.875!
        '
        'txtMessage
        '
        Me.txtMessage.CanGrow = False
        CType(Me.txtMessage, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1374888!
        CType(Me.txtMessage, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.0625!
        Me.txtMessage.MultiLine = False
        CType(Me.txtMessage, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtMessage"
        Me.txtMessage.Style = "font-size: 6pt; font-weight: bold; text-align: left; vertical-align: middle"
        Me.txtMessage.Text = "FORM FACSIMILE GENERATED BY CONTOSO MANAGEMENT SOFTWARE"
        CType(Me.txtMessage, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 9.515625!
        CType(Me.txtMessage, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 2.4375!
        '
        'Shape2
        '
        Me.Shape2.BackColor = System.Drawing.Color.White
        CType(Me.Shape2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1875!
        CType(Me.Shape2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.3125!
        Me.Shape2.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.Shape2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "Shape2"
        Me.Shape2.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(9.999999!, Nothing, Nothing, Nothing, Nothing)
        CType(Me.Shape2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.75!
        CType(Me.Shape2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 3.375!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0.0!
        CType(Me.ReportFooter, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Height = 0.0!
        CType(Me.PageHeader, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "PageHeader"
        '
        'PageFooter
        '
        Me.PageFooter.Height = 0.0!
        CType(Me.PageFooter, GrapeCity.ActiveReports.SectionReportModel.Section).Name = "PageFooter"
        '
        'rptQSTReturn
        '
        Me.PageSettings.Margins.Bottom = 0.3486111!
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = 0.3881944!
        Me.PageSettings.Margins.Right = 0.2!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.75!
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" & _
                    "ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: 1" & _
                    "4pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-siz" & _
                    "e: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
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
        CType(Me.lblCompanyInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyInfo2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyInfo3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblCompanyInfo4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGstRegNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl101Value, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGstReportingPeriodDate, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.lblQstRegNo, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPstReportingPeriodDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMessage, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
#End Region

    ''' <summary>
    ''' The period text is shown exactly as given, without the comma and period stripping used for
    ''' amounts.
    ''' </summary>
    Public WriteOnly Property ReturnDateGST() As String

        Set(ByVal value As String)
            ' Nothing is trimmed or checked, so an empty string prints nothing in this box.
            lblGstReportingPeriodDate.Text = value
        End Set
    End Property

    ''' <summary>
    ''' The QST period is written to the label named for PST, which sits beside the "QST reporting
    ''' period:" caption.
    ''' </summary>
    Public WriteOnly Property ReturnDateQST() As String
        Set(ByVal value As String)
            lblPstReportingPeriodDate.Text = value
        End Set
    End Property


    ''' <summary>
    ''' The 1xx lines fill the left amount column and the 2xx lines fill the right column. Each 2xx
    ''' label shares its vertical position with the 1xx label of the same line number.
    ''' </summary>
    Public WriteOnly Property line101Value() As String
        Set(ByVal value As String)
            ' Each line setter passes its value through ConvertForForm before storing it, so the
            ' separator rule lives in one place. The right column has no 201 or 202 setter.
            lbl101Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line103Value() As String
        Set(ByVal value As String)
            lbl103Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line104Value() As String
        Set(ByVal value As String)
            lbl104Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line105Value() As String
        Set(ByVal value As String)
            lbl105Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line106Value() As String
        Set(ByVal value As String)
            lbl106Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line107Value() As String
        Set(ByVal value As String)
            lbl107Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line108Value() As String
        Set(ByVal value As String)
            lbl108Value.Text = ConvertForForm(value)
        End Set
    End Property

    ''' <summary>
    ''' Although listed after 108, this box prints between the 108 and 110 rows.
    ''' </summary>
    Public WriteOnly Property line109Value() As String
        Set(ByVal value As String)
            lbl109Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line110Value() As String

        Set(ByVal value As String)
            lbl110Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line111Value() As String

        Set(ByVal value As String)
            lbl111Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line112Value() As String

        Set(ByVal value As String)
            lbl112Value.Text = ConvertForForm(value)
        End Set
    End Property
    ''' <summary>
    ''' This is the lowest left-column amount.
    ''' </summary>
    Public WriteOnly Property line113Value() As String

        Set(ByVal value As String)
            lbl113Value.Text = ConvertForForm(value)
        End Set
    End Property
    ''' <summary>
    ''' The 2xx setters follow the same pattern, writing to the right-column box that shares the row
    ''' of the matching 1xx line.
    ''' </summary>
    Public WriteOnly Property line203Value() As String

        Set(ByVal value As String)
            lbl203Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line204Value() As String

        Set(ByVal value As String)
            lbl204Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line205Value() As String

        Set(ByVal value As String)
            lbl205Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line206Value() As String

        Set(ByVal value As String)
            lbl206Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line207Value() As String

        Set(ByVal value As String)
            lbl207Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line208Value() As String

        Set(ByVal value As String)
            lbl208Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line209Value() As String

        Set(ByVal value As String)
            lbl209Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line210Value() As String

        Set(ByVal value As String)
            lbl210Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line211Value() As String

        Set(ByVal value As String)
            lbl211Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line212Value() As String

        Set(ByVal value As String)
            lbl212Value.Text = ConvertForForm(value)
        End Set
    End Property
    Public WriteOnly Property line213Value() As String

        Set(ByVal value As String)
            lbl213Value.Text = ConvertForForm(value)
        End Set
    End Property

    ''' <summary>
    ''' This runs when the header is formatted, so the business details are read from the current
    ''' settings at print time rather than set by the caller.
    ''' </summary>
    Private Sub ReportHeader_Format(ByVal sender As Object, ByVal e As System.EventArgs) Handles ReportHeader.Format
        'Sets the company information on the top of the section
        With mgrGXBusinessInformation.Settings()
            ' The two registration numbers go beside the GST and NEQ captions.
            lblGstRegNo.Text = .GSTRegistrationNumber
            ' The label is named for QST, but it receives the enterprise number shown beside the
            ' NEQ caption.
            lblQstRegNo.Text = .QuebecEnterpriseNumber
            ' Nothing here trims or shortens the name, so a long name must fit the 2.9375-inch
            ' box.
            lblCompanyInfo1.Text = .CompanyName
            ' The first address line always takes the second row, whatever Address2 holds.
            lblCompanyInfo2.Text = .Address1
            ' In VB a Nothing string compares equal to "", so a missing second address line also
            ' takes this branch. The city line then moves up to the third line and the fourth is
            ' blanked, leaving no gap under the street address.
            If .Address2 = "" Then
                ' For example, City "Town", Province "QC" and PostalCode "A1A 1A1" give "Town, QC
                ' A1A 1A1", with two spaces before the postal code.
                lblCompanyInfo3.Text = .City & ", " & .Province & "  " & .PostalCode
                ' The label is cleared because its design-time text would otherwise print.
                lblCompanyInfo4.Text = ""
            Else
                ' With a second address line present, all four rows are used, and the city line
                ' drops to the slightly taller fourth box at 1.5625.
                lblCompanyInfo3.Text = .Address2
                lblCompanyInfo4.Text = .City & ", " & .Province & "  " & .PostalCode
            End If
        End With
    End Sub

    ''' <summary>
    ''' Commas and periods become spaces, so "1,234.56" prints as "1 234 56". The labels are
    ''' right-aligned, so the cents sit at the right edge of each box. The design-time text "100 00"
    ''' shows this same layout. The caller passes an already formatted amount, because nothing here
    ''' rounds or pads it.
    ''' </summary>
    Private Function ConvertForForm(ByVal sLine As String) As String
        'Removes commas and decimal from string - for display purposes on form
        Return Replace(Replace(sLine, ",", " "), ".", " ")
    End Function

End Class
