<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class rptQuebecDeductionsSubNumber
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents lbl1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl5 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl6 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl7 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl8 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl9 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl10 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl11 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lbl12 As GrapeCity.ActiveReports.SectionReportModel.Label

    Protected Overloads Overrides Sub Dispose(disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    ' NOTE: The following procedure is required by the ActiveReports Designer
    ' It can be modified using the ActiveReports Designer.
    ' Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lbl1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl5 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl6 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl7 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl8 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl9 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl10 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl11 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lbl12 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lbl12, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lbl1, Me.lbl2, Me.lbl3, Me.lbl4, Me.lbl5, Me.lbl6, Me.lbl7, Me.lbl8, Me.lbl9, Me.lbl10, Me.lbl11, Me.lbl12})
        Me.Detail1.Height = 0.2!
        Me.Detail1.Name = "Detail1"
        '
        'lbl1
        '
        Me.lbl1.Height = 0.16!
        Me.lbl1.HyperLink = Nothing
        Me.lbl1.Left = 0.005!
        Me.lbl1.Name = "lbl1"
        Me.lbl1.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl1.Text = ""
        Me.lbl1.Top = 0.033!
        Me.lbl1.Width = 0.12!
        '
        'lbl2
        '
        Me.lbl2.Height = 0.16!
        Me.lbl2.HyperLink = Nothing
        Me.lbl2.Left = 0.135!
        Me.lbl2.Name = "lbl2"
        Me.lbl2.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl2.Text = ""
        Me.lbl2.Top = 0.033!
        Me.lbl2.Width = 0.12!
        '
        'lbl3
        '
        Me.lbl3.Height = 0.16!
        Me.lbl3.HyperLink = Nothing
        Me.lbl3.Left = 0.265!
        Me.lbl3.Name = "lbl3"
        Me.lbl3.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl3.Text = ""
        Me.lbl3.Top = 0.033!
        Me.lbl3.Width = 0.12!
        '
        'lbl4
        '
        Me.lbl4.Height = 0.16!
        Me.lbl4.HyperLink = Nothing
        Me.lbl4.Left = 0.395!
        Me.lbl4.Name = "lbl4"
        Me.lbl4.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl4.Text = ""
        Me.lbl4.Top = 0.033!
        Me.lbl4.Width = 0.12!
        '
        'lbl5
        '
        Me.lbl5.Height = 0.16!
        Me.lbl5.HyperLink = Nothing
        Me.lbl5.Left = 0.525!
        Me.lbl5.Name = "lbl5"
        Me.lbl5.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl5.Text = ""
        Me.lbl5.Top = 0.033!
        Me.lbl5.Width = 0.12!
        '
        'lbl6
        '
        Me.lbl6.Height = 0.16!
        Me.lbl6.HyperLink = Nothing
        Me.lbl6.Left = 0.655!
        Me.lbl6.Name = "lbl6"
        Me.lbl6.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl6.Text = ""
        Me.lbl6.Top = 0.033!
        Me.lbl6.Width = 0.12!
        '
        'lbl7
        '
        Me.lbl7.Height = 0.16!
        Me.lbl7.HyperLink = Nothing
        Me.lbl7.Left = 0.785!
        Me.lbl7.Name = "lbl7"
        Me.lbl7.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl7.Text = ""
        Me.lbl7.Top = 0.033!
        Me.lbl7.Width = 0.12!
        '
        'lbl8
        '
        Me.lbl8.Height = 0.16!
        Me.lbl8.HyperLink = Nothing
        Me.lbl8.Left = 0.915!
        Me.lbl8.Name = "lbl8"
        Me.lbl8.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl8.Text = ""
        Me.lbl8.Top = 0.033!
        Me.lbl8.Width = 0.12!
        '
        'lbl9
        '
        Me.lbl9.Height = 0.16!
        Me.lbl9.HyperLink = Nothing
        Me.lbl9.Left = 1.045!
        Me.lbl9.Name = "lbl9"
        Me.lbl9.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl9.Text = ""
        Me.lbl9.Top = 0.033!
        Me.lbl9.Width = 0.12!
        '
        'lbl10
        '
        Me.lbl10.Height = 0.16!
        Me.lbl10.HyperLink = Nothing
        Me.lbl10.Left = 1.175!
        Me.lbl10.Name = "lbl10"
        Me.lbl10.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl10.Text = ""
        Me.lbl10.Top = 0.033!
        Me.lbl10.Width = 0.12!
        '
        'lbl11
        '
        Me.lbl11.Height = 0.16!
        Me.lbl11.HyperLink = Nothing
        Me.lbl11.Left = 1.305!
        Me.lbl11.Name = "lbl11"
        Me.lbl11.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl11.Text = ""
        Me.lbl11.Top = 0.033!
        Me.lbl11.Width = 0.12!
        '
        'lbl12
        '
        Me.lbl12.Height = 0.16!
        Me.lbl12.HyperLink = Nothing
        Me.lbl12.Left = 1.435!
        Me.lbl12.Name = "lbl12"
        Me.lbl12.Style = "font-size: 9pt; text-align: center; vertical-align: bottom"
        Me.lbl12.Text = ""
        Me.lbl12.Top = 0.033!
        Me.lbl12.Width = 0.12!
        '
        'rptQuebecDeductionsSubNumber
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.MasterReport = False
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 1.6!
        Me.Sections.Add(Me.Detail1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norma" &
            "l; font-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
            "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lbl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lbl12, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
