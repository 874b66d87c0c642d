''' <summary>
''' Sub-report: one line per data row showing Month and Amount, then a TOTAL footer line.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class rptQuebecDeductionsSub
    Inherits GrapeCity.ActiveReports.SectionReport

    ''' <summary>
    ''' InitializeComponent must run first: it creates the controls and adds the group header,
    ''' detail and footer sections in that order, so the TOTAL footer prints after all the
    ''' Month/Amount rows.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(rptQuebecDeductionsSub))
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.lblSodDate1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.TextBox2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.Label1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupHeader1 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.GroupFooter1 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        Me.TextBox3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblSodDate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail1
        '
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblSodDate1, Me.TextBox2})
        Me.Detail1.Height = 0.16!
        Me.Detail1.Name = "Detail1"
        '
        'lblSodDate1
        '
        Me.lblSodDate1.DataField = "Month"
        Me.lblSodDate1.Height = 0.16!
        Me.lblSodDate1.HyperLink = Nothing
        Me.lblSodDate1.Left = 0.25!
        Me.lblSodDate1.Name = "lblSodDate1"
        Me.lblSodDate1.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.lblSodDate1.Style = "font-size: 9pt; text-align: left; vertical-align: middle"
        Me.lblSodDate1.Text = "2008-01"
        Me.lblSodDate1.Top = 0.0!
        Me.lblSodDate1.Width = 0.65!
        '
        'TextBox2
        '
        Me.TextBox2.DataField = "Amount"
        Me.TextBox2.Height = 0.16!
        Me.TextBox2.Left = 1.0!
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.OutputFormat = resources.GetString("TextBox2.OutputFormat")
        Me.TextBox2.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.TextBox2.Text = "TextBox2"
        Me.TextBox2.Top = 0.0!
        Me.TextBox2.Width = 1.0!
        '
        'Label1
        '
        Me.Label1.Height = 0.16!
        Me.Label1.HyperLink = Nothing
        Me.Label1.Left = 0.25!
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
        Me.Label1.Style = "font-size: 9pt; text-align: left; vertical-align: middle"
        Me.Label1.Text = "TOTAL"
        Me.Label1.Top = 0.0!
        Me.Label1.Width = 0.65!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Height = 0.0!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Label1, Me.TextBox3})
        Me.GroupFooter1.Height = 0.1666667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'TextBox3
        '
        Me.TextBox3.DataField = "Amount"
        Me.TextBox3.Height = 0.16!
        Me.TextBox3.Left = 1.0!
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.OutputFormat = resources.GetString("TextBox3.OutputFormat")
        Me.TextBox3.Style = "font-family: Arial; font-size: 9pt; text-align: right"
        Me.TextBox3.SummaryGroup = "GroupHeader1"
        Me.TextBox3.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.Group
        Me.TextBox3.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.TextBox3.Text = "TextBox2"
        Me.TextBox3.Top = 0.0!
        Me.TextBox3.Width = 1.0!
        '
        'rptQuebecDeductionsSub
        '
        Me.PageSettings.PaperHeight = 11.0!
        Me.MasterReport = False
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 2.166667!
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.GroupFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; fon" &
                    "t-size: 10pt; color: Black", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ita" &
                    "lic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblSodDate1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Label1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextBox3, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Bound to the Month column, so each detail row shows that row's value in place of the
    ''' design-time text.
    ''' </summary>
    Private WithEvents lblSodDate1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents TextBox2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Has zero height and no group field, so it prints nothing but gives TextBox3 the single group
    ''' its running sum is scoped to.
    ''' </summary>
    Friend WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Friend WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    ''' <summary>
    ''' Sums Amount over every detail row for the TOTAL line; GroupHeader1 sets no group field, so
    ''' the sum covers the whole data source.
    ''' </summary>
    Friend WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Friend WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
