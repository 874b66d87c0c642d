''' <summary>
''' Header subreport with a report header and one detail row per non-empty text line. The header
''' holds a centred business name and report title between left and right logo pictures.
''' InitializeComponent sets a fixed layout, and each header format recomputes it from the current
''' print width. Callers set ReportName and agxDataSource before running the report. ReportStart
''' passes the detail text box and the Line column to utlReport.SetField.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Friend Class rptCommonHeaderSubReport
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.

    Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptCommonHeaderSubReport))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail
        Me.txtDetails = New GrapeCity.ActiveReports.SectionReportModel.TextBox
        Me.picRight = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.picLeft = New GrapeCity.ActiveReports.SectionReportModel.Picture
        Me.lblBusinessname = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.lblReportHeader = New GrapeCity.ActiveReports.SectionReportModel.Label
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBusinessname, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblReportHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.CanShrink = True
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtDetails})
        Me.Detail1.Height = 0.1854166!
        Me.Detail1.Name = "Detail1"
        '
        'txtDetails
        '
        Me.txtDetails.Height = 0.2!
        Me.txtDetails.Left = 0!
        Me.txtDetails.Name = "txtDetails"
        Me.txtDetails.Style = "font-size: 9.75pt; font-weight: bold; text-align: center; ddo-char-set: 0"
        Me.txtDetails.Text = "Details"
        Me.txtDetails.Top = 0!
        Me.txtDetails.Width = 7.0!
        '
        'picRight
        '
        Me.picRight.Height = 0.8!
        Me.picRight.HyperLink = Nothing
        Me.picRight.ImageData = Nothing
        Me.picRight.Left = 5.5!
        Me.picRight.Name = "picRight"
        Me.picRight.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopRight
        Me.picRight.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picRight.Top = 0!
        Me.picRight.Width = 1.5!
        '
        'picLeft
        '
        Me.picLeft.Height = 0.8!
        Me.picLeft.ImageData = Nothing
        Me.picLeft.Left = 0!
        Me.picLeft.Name = "picLeft"
        Me.picLeft.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.picLeft.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Zoom
        Me.picLeft.Top = 0!
        Me.picLeft.Width = 1.5!
        '
        'lblBusinessname
        '
        Me.lblBusinessname.Height = 0.452!
        Me.lblBusinessname.HyperLink = Nothing
        Me.lblBusinessname.Left = 1.5!
        Me.lblBusinessname.Name = "lblBusinessname"
        Me.lblBusinessname.Style = "font-size: 14pt; font-weight: bold; text-align: center; vertical-align: middle; d" & _
            "do-char-set: 1"
        Me.lblBusinessname.Text = "Business Name"
        Me.lblBusinessname.Top = 0!
        Me.lblBusinessname.Width = 4.0!
        '
        'lblReportHeader
        '
        Me.lblReportHeader.Height = 0.348!
        Me.lblReportHeader.HyperLink = Nothing
        Me.lblReportHeader.Left = 1.5!
        Me.lblReportHeader.Name = "lblReportHeader"
        Me.lblReportHeader.Style = "font-family: Arial; font-size: 12pt; font-weight: bold; text-align: center; vert" & _
            "ical-align: top; ddo-char-set: 0"
        Me.lblReportHeader.Text = "Report Name"
        Me.lblReportHeader.Top = 0.462!
        Me.lblReportHeader.Width = 4.0!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBusinessname, Me.picLeft, Me.picRight, Me.lblReportHeader})
        Me.ReportHeader1.Height = 0.8!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Height = 0.1729167!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'Data
        '
        Me.MasterReport = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.0!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" & _
                    "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" & _
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.txtDetails, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picRight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picLeft, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblBusinessname, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblReportHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents lblBusinessname As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblReportHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents picLeft As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents picRight As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents txtDetails As GrapeCity.ActiveReports.SectionReportModel.TextBox

    ''' <summary>
    ''' Starts empty, so the title prints blank if ReportName is never set.
    ''' </summary>
    Private mstrReportName As String = String.Empty

    Public WriteOnly Property ReportName() As String
        Set(ByVal value As String)
            mstrReportName = value
        End Set
    End Property

    Public WriteOnly Property agxDataSource() As clsLinqStringList()
        Set(ByVal value As clsLinqStringList())


            Dim astrDataSource As New List(Of clsLinqStringList)

            ' Drops entries whose Line is empty so no blank detail rows print. In VB a Nothing
            ' Line compares equal to String.Empty, so those entries are dropped too.
            For Each objLine As clsLinqStringList In value
                If objLine.Line <> String.Empty Then
                    astrDataSource.Add(objLine)
                End If
            Next

            MyBase.DataSource = astrDataSource
        End Set
    End Property


    Private Sub AccountReferenceReport_ReportStart(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub

    Public Sub New()
        MyBase.New()

        'This call is required by the ActiveReports Designer.
        InitializeComponent()
    End Sub

    Private Sub SetDataFields()
        Call utlReport.SetField(txtDetails, clsLinqStringList.enmcols.Line, "")
    End Sub

    Private Sub Detail1_BeforePrint(ByVal sender As Object, ByVal e As EventArgs) Handles Detail1.BeforePrint
        ' Widens the text box to the full print width before each row prints, replacing its
        ' designed width.
        txtDetails.Width = PrintWidth()
    End Sub

    Private Sub ReportHeader1_format(ByVal sender As Object, ByVal e As EventArgs) Handles ReportHeader1.Format
        ' The logo columns are 1.5 inches wide. With a 7-inch print width, both labels start at
        ' 1.5 and are 7 − 3 = 4 inches wide, and the right logo starts at 5.5.
        Dim sngLogoSize As Single = 1.5

        ' Reads the company name at format time, so the current setting is used.
        lblBusinessname.Text = mgrGXBusinessInformation.Settings.CompanyName
        lblReportHeader.Text = mstrReportName

        lblBusinessname.Left = sngLogoSize
        lblBusinessname.Width = PrintWidth() - sngLogoSize * 2

        lblReportHeader.Left = sngLogoSize
        lblReportHeader.Width = PrintWidth() - sngLogoSize * 2

        picLeft.Location = New PointF(0, 0)
        picLeft.Size = New SizeF(sngLogoSize, 0.8)

        picRight.Location = New PointF(PrintWidth() - sngLogoSize, 0)
        picRight.Size = New SizeF(sngLogoSize, 0.8)

        ' Rebuilds both logos from the stored preference byte arrays each time the header formats.
        picLeft.Image = utlCmn.GetImageFromByteArray(mgrGXPreferences.Settings.ReportLogoLeft)
        picRight.Image = utlCmn.GetImageFromByteArray(mgrGXPreferences.Settings.ReportLogoRight)

    End Sub


End Class
