''' <summary>
''' Prints one caller-supplied string in a single text box in the report footer, while the header
''' and detail sections have zero height. Setting Text keeps the value in a field, and the footer's
''' Format handler copies it into the box.
''' </summary>
Friend Class TextReport
   Inherits GrapeCity.ActiveReports.SectionReport
   ''' <summary>
   ''' Holds the string between the Text setter and footer formatting, and stays Nothing if Text is
   ''' never set.
   ''' </summary>
   Dim mstrText As String
   Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
   Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
   Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
   ''' <summary>
   ''' The only control in the report; it sits in the footer and is 6.5 inches wide on an 8.5-inch
   ''' page.
   ''' </summary>
   Private txtText As GrapeCity.ActiveReports.SectionReportModel.TextBox

   Public Sub New()
      InitializeComponent()
   End Sub

   'NOTE: The following procedure is required by the ActiveReports Designer
   'It can be modified using the ActiveReports Designer.
   'Do not modify it using the code editor.
   Private Sub InitializeComponent()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TextReport))
      Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
      Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
      Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
      Me.txtText = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
      CType(Me.txtText, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
      '
      'Detail
      '
      Me.Detail.ColumnSpacing = 0!
      Me.Detail.Height = 0!
      Me.Detail.Name = "Detail"
      '
      'ReportHeader
      '
      Me.ReportHeader.Height = 0!
      Me.ReportHeader.Name = "ReportHeader"
      '
      'ReportFooter
      '
      Me.ReportFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtText})
      Me.ReportFooter.Height = 0.25!
      Me.ReportFooter.Name = "ReportFooter"
      '
      'txtText
      '
      Me.txtText.Border.BottomColor = System.Drawing.Color.Black
      Me.txtText.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.None
      Me.txtText.Border.LeftColor = System.Drawing.Color.Black
      Me.txtText.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.None
      Me.txtText.Border.RightColor = System.Drawing.Color.Black
      Me.txtText.Border.RightStyle = GrapeCity.ActiveReports.BorderLineStyle.None
      Me.txtText.Border.TopColor = System.Drawing.Color.Black
      Me.txtText.Border.TopStyle = GrapeCity.ActiveReports.BorderLineStyle.None
      Me.txtText.Height = 0.2!
      Me.txtText.Left = 0!
      Me.txtText.Name = "txtText"
      Me.txtText.Style = ""
      Me.txtText.Top = 0!
      Me.txtText.Width = 6.5!
      '
      'TextReport
      '
      Me.MasterReport = False
      Me.PageSettings.PaperHeight = 11.0!
      Me.PageSettings.PaperWidth = 8.5!
      Me.Sections.Add(Me.ReportHeader)
      Me.Sections.Add(Me.Detail)
      Me.Sections.Add(Me.ReportFooter)
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; fon" &
            "t-size: 16pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading1", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size" &
            ": 14pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading2", "Normal"))
      Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 13pt; font-size-adjust: inherit; font-stretch: inherit; ", "Heading3", "Normal"))
      CType(Me.txtText, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

   End Sub

   ''' <summary>
   ''' Only stores the value; nothing is displayed until the footer formats.
   ''' </summary>
   Public WriteOnly Property Text() As String
      Set(ByVal value As String)
         mstrText = value
      End Set
   End Property

   ''' <summary>
   ''' Runs when the footer is laid out, so Text must be set before the report runs.
   ''' </summary>
   Private Sub ReportFooter_Format(sender As Object, e As EventArgs) Handles ReportFooter.Format
      txtText.Text = mstrText
   End Sub

End Class
