<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rptROE
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptROE))
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblBlock15C = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayPeriod1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInsurableEarnings1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayPeriod2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayPeriod3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayPeriod4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInsurableEarnings2 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInsurableEarnings3 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblInsurableEarnings4 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.SubReport1 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport2 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport3 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport4 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport5 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport6 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport7 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport8 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport9 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport10 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport11 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport12 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.SubReport13 = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.Shape1 = New GrapeCity.ActiveReports.SectionReportModel.Shape()
        Me.txtAmount = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayPeriodNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportInfo1 = New GrapeCity.ActiveReports.SectionReportModel.ReportInfo()
        Me.txtReportDate = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.rtfFooter = New GrapeCity.ActiveReports.SectionReportModel.RichTextBox()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        CType(Me.lblBlock15C, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayPeriod1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInsurableEarnings1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayPeriod2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayPeriod3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayPeriod4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInsurableEarnings2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInsurableEarnings3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblInsurableEarnings4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayPeriodNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblBlock15C, Me.lblPayPeriod1, Me.lblInsurableEarnings1, Me.lblPayPeriod2, Me.lblPayPeriod3, Me.lblPayPeriod4, Me.lblInsurableEarnings2, Me.lblInsurableEarnings3, Me.lblInsurableEarnings4, Me.SubReport1, Me.SubReport2, Me.SubReport3, Me.SubReport4, Me.SubReport5, Me.SubReport6, Me.SubReport7, Me.SubReport8, Me.SubReport9, Me.SubReport10, Me.SubReport11, Me.SubReport12, Me.SubReport13})
        Me.PageHeader1.Height = 4.322836!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'lblBlock15C
        '
        Me.lblBlock15C.Height = 0.18!
        Me.lblBlock15C.HyperLink = Nothing
        Me.lblBlock15C.Left = 0!
        Me.lblBlock15C.Name = "lblBlock15C"
        Me.lblBlock15C.Style = "background-color: Gainsboro; font-size: 9pt; font-weight: bold; text-align: cente" &
    "r; vertical-align: middle; ddo-char-set: 0; ddo-font-vertical: none"
        Me.lblBlock15C.Text = "Block 15C Label"
        Me.lblBlock15C.Top = 3.917!
        Me.lblBlock15C.Width = 7.0!
        '
        'lblPayPeriod1
        '
        Me.lblPayPeriod1.Height = 0.2!
        Me.lblPayPeriod1.HyperLink = Nothing
        Me.lblPayPeriod1.Left = 0.051!
        Me.lblPayPeriod1.Name = "lblPayPeriod1"
        Me.lblPayPeriod1.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0"
        Me.lblPayPeriod1.Text = "P.P."
        Me.lblPayPeriod1.Top = 4.133003!
        Me.lblPayPeriod1.Width = 0.354!
        '
        'lblInsurableEarnings1
        '
        Me.lblInsurableEarnings1.Height = 0.2!
        Me.lblInsurableEarnings1.HyperLink = Nothing
        Me.lblInsurableEarnings1.Left = 0.4639999!
        Me.lblInsurableEarnings1.Name = "lblInsurableEarnings1"
        Me.lblInsurableEarnings1.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0; ddo-font-vertical: none"
        Me.lblInsurableEarnings1.Text = "Insurable Earnings"
        Me.lblInsurableEarnings1.Top = 4.133003!
        Me.lblInsurableEarnings1.Width = 1.186!
        '
        'lblPayPeriod2
        '
        Me.lblPayPeriod2.Height = 0.2!
        Me.lblPayPeriod2.HyperLink = Nothing
        Me.lblPayPeriod2.Left = 1.801!
        Me.lblPayPeriod2.Name = "lblPayPeriod2"
        Me.lblPayPeriod2.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0"
        Me.lblPayPeriod2.Text = "P.P."
        Me.lblPayPeriod2.Top = 4.133003!
        Me.lblPayPeriod2.Width = 0.354!
        '
        'lblPayPeriod3
        '
        Me.lblPayPeriod3.Height = 0.2!
        Me.lblPayPeriod3.HyperLink = Nothing
        Me.lblPayPeriod3.Left = 3.551!
        Me.lblPayPeriod3.Name = "lblPayPeriod3"
        Me.lblPayPeriod3.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0"
        Me.lblPayPeriod3.Text = "P.P."
        Me.lblPayPeriod3.Top = 4.133003!
        Me.lblPayPeriod3.Width = 0.354!
        '
        'lblPayPeriod4
        '
        Me.lblPayPeriod4.Height = 0.2!
        Me.lblPayPeriod4.HyperLink = Nothing
        Me.lblPayPeriod4.Left = 5.301!
        Me.lblPayPeriod4.Name = "lblPayPeriod4"
        Me.lblPayPeriod4.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0"
        Me.lblPayPeriod4.Text = "P.P."
        Me.lblPayPeriod4.Top = 4.133003!
        Me.lblPayPeriod4.Width = 0.354!
        '
        'lblInsurableEarnings2
        '
        Me.lblInsurableEarnings2.Height = 0.2!
        Me.lblInsurableEarnings2.HyperLink = Nothing
        Me.lblInsurableEarnings2.Left = 2.224!
        Me.lblInsurableEarnings2.Name = "lblInsurableEarnings2"
        Me.lblInsurableEarnings2.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0; ddo-font-vertical: none"
        Me.lblInsurableEarnings2.Text = "Insurable Earnings"
        Me.lblInsurableEarnings2.Top = 4.133003!
        Me.lblInsurableEarnings2.Width = 1.186!
        '
        'lblInsurableEarnings3
        '
        Me.lblInsurableEarnings3.Height = 0.2!
        Me.lblInsurableEarnings3.HyperLink = Nothing
        Me.lblInsurableEarnings3.Left = 3.974!
        Me.lblInsurableEarnings3.Name = "lblInsurableEarnings3"
        Me.lblInsurableEarnings3.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0; ddo-font-vertical: none"
        Me.lblInsurableEarnings3.Text = "Insurable Earnings"
        Me.lblInsurableEarnings3.Top = 4.133003!
        Me.lblInsurableEarnings3.Width = 1.186!
        '
        'lblInsurableEarnings4
        '
        Me.lblInsurableEarnings4.Height = 0.2!
        Me.lblInsurableEarnings4.HyperLink = Nothing
        Me.lblInsurableEarnings4.Left = 5.723999!
        Me.lblInsurableEarnings4.Name = "lblInsurableEarnings4"
        Me.lblInsurableEarnings4.Style = "font-size: 9pt; font-weight: bold; text-align: center; vertical-align: middle; dd" &
    "o-char-set: 0; ddo-font-vertical: none"
        Me.lblInsurableEarnings4.Text = "Insurable Earnings"
        Me.lblInsurableEarnings4.Top = 4.133003!
        Me.lblInsurableEarnings4.Width = 1.186!
        '
        'SubReport1
        '
        Me.SubReport1.CloseBorder = False
        Me.SubReport1.Height = 0.45!
        Me.SubReport1.Left = 2.458692E-07!
        Me.SubReport1.Name = "SubReport1"
        Me.SubReport1.Report = Nothing
        Me.SubReport1.ReportName = "SubReport1"
        Me.SubReport1.Top = 2.384186E-07!
        Me.SubReport1.Width = 3.359!
        '
        'SubReport2
        '
        Me.SubReport2.CloseBorder = False
        Me.SubReport2.Height = 0.9!
        Me.SubReport2.Left = 2.384186E-07!
        Me.SubReport2.Name = "SubReport2"
        Me.SubReport2.Report = Nothing
        Me.SubReport2.ReportName = "SubReport1"
        Me.SubReport2.Top = 0.4780002!
        Me.SubReport2.Width = 3.359!
        '
        'SubReport3
        '
        Me.SubReport3.CloseBorder = False
        Me.SubReport3.Height = 0.45!
        Me.SubReport3.Left = 2.384186E-07!
        Me.SubReport3.Name = "SubReport3"
        Me.SubReport3.Report = Nothing
        Me.SubReport3.ReportName = "SubReport1"
        Me.SubReport3.Top = 1.408!
        Me.SubReport3.Width = 3.359!
        '
        'SubReport4
        '
        Me.SubReport4.CloseBorder = False
        Me.SubReport4.Height = 0.45!
        Me.SubReport4.Left = 2.384186E-07!
        Me.SubReport4.Name = "SubReport4"
        Me.SubReport4.Report = Nothing
        Me.SubReport4.ReportName = "SubReport1"
        Me.SubReport4.Top = 1.887!
        Me.SubReport4.Width = 3.359!
        '
        'SubReport5
        '
        Me.SubReport5.CloseBorder = False
        Me.SubReport5.Height = 0.45!
        Me.SubReport5.Left = 2.384186E-07!
        Me.SubReport5.Name = "SubReport5"
        Me.SubReport5.Report = Nothing
        Me.SubReport5.ReportName = "SubReport1"
        Me.SubReport5.Top = 2.375!
        Me.SubReport5.Width = 3.359!
        '
        'SubReport6
        '
        Me.SubReport6.CloseBorder = False
        Me.SubReport6.Height = 0.45!
        Me.SubReport6.Left = 2.384186E-07!
        Me.SubReport6.Name = "SubReport6"
        Me.SubReport6.Report = Nothing
        Me.SubReport6.ReportName = "SubReport1"
        Me.SubReport6.Top = 2.854!
        Me.SubReport6.Width = 3.359!
        '
        'SubReport7
        '
        Me.SubReport7.CloseBorder = False
        Me.SubReport7.Height = 0.9!
        Me.SubReport7.Left = 3.641!
        Me.SubReport7.Name = "SubReport7"
        Me.SubReport7.Report = Nothing
        Me.SubReport7.ReportName = "SubReport1"
        Me.SubReport7.Top = 0!
        Me.SubReport7.Width = 3.359!
        '
        'SubReport8
        '
        Me.SubReport8.CloseBorder = False
        Me.SubReport8.Height = 0.45!
        Me.SubReport8.Left = 3.641!
        Me.SubReport8.Name = "SubReport8"
        Me.SubReport8.Report = Nothing
        Me.SubReport8.ReportName = "SubReport1"
        Me.SubReport8.Top = 0.9300001!
        Me.SubReport8.Width = 3.359!
        '
        'SubReport9
        '
        Me.SubReport9.CloseBorder = False
        Me.SubReport9.Height = 0.45!
        Me.SubReport9.Left = 3.641!
        Me.SubReport9.Name = "SubReport9"
        Me.SubReport9.Report = Nothing
        Me.SubReport9.ReportName = "SubReport1"
        Me.SubReport9.Top = 1.408!
        Me.SubReport9.Width = 3.359!
        '
        'SubReport10
        '
        Me.SubReport10.CloseBorder = False
        Me.SubReport10.Height = 0.45!
        Me.SubReport10.Left = 3.641!
        Me.SubReport10.Name = "SubReport10"
        Me.SubReport10.Report = Nothing
        Me.SubReport10.ReportName = "SubReport1"
        Me.SubReport10.Top = 1.887!
        Me.SubReport10.Width = 3.359!
        '
        'SubReport11
        '
        Me.SubReport11.CloseBorder = False
        Me.SubReport11.Height = 0.45!
        Me.SubReport11.Left = 3.641!
        Me.SubReport11.Name = "SubReport11"
        Me.SubReport11.Report = Nothing
        Me.SubReport11.ReportName = "SubReport1"
        Me.SubReport11.Top = 2.374999!
        Me.SubReport11.Width = 3.359!
        '
        'SubReport12
        '
        Me.SubReport12.CloseBorder = False
        Me.SubReport12.Height = 0.45!
        Me.SubReport12.Left = 3.641!
        Me.SubReport12.Name = "SubReport12"
        Me.SubReport12.Report = Nothing
        Me.SubReport12.ReportName = "SubReport1"
        Me.SubReport12.Top = 2.853999!
        Me.SubReport12.Width = 3.359!
        '
        'SubReport13
        '
        Me.SubReport13.CloseBorder = False
        Me.SubReport13.Height = 0.45!
        Me.SubReport13.Left = 3.641!
        Me.SubReport13.Name = "SubReport13"
        Me.SubReport13.Report = Nothing
        Me.SubReport13.ReportName = "SubReport1"
        Me.SubReport13.Top = 3.327001!
        Me.SubReport13.Width = 3.359!
        '
        'Detail1
        '
        Me.Detail1.ColumnCount = 4
        Me.Detail1.ColumnDirection = GrapeCity.ActiveReports.SectionReportModel.ColumnDirection.AcrossDown
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.Shape1, Me.txtAmount, Me.txtPayPeriodNumber})
        Me.Detail1.Height = 0.26!
        Me.Detail1.Name = "Detail1"
        '
        'Shape1
        '
        Me.Shape1.BackColor = System.Drawing.Color.Gainsboro
        Me.Shape1.Height = 0.23!
        Me.Shape1.Left = 0!
        Me.Shape1.LineStyle = GrapeCity.ActiveReports.SectionReportModel.LineStyle.Transparent
        Me.Shape1.LineWeight = 0!
        Me.Shape1.Name = "Shape1"
        Me.Shape1.RoundingRadius = New GrapeCity.ActiveReports.Controls.CornersRadius(CType(9.999999!, Single?))
        Me.Shape1.Top = 0!
        Me.Shape1.Width = 1.72!
        '
        'txtAmount
        '
        Me.txtAmount.Height = 0.17!
        Me.txtAmount.Left = 0.41!
        Me.txtAmount.Name = "txtAmount"
        Me.txtAmount.Style = "background-color: White; font-size: 9.25pt; text-align: center; vertical-align: m" &
    "iddle"
        Me.txtAmount.Text = Nothing
        Me.txtAmount.Top = 0.03!
        Me.txtAmount.Width = 1.28!
        '
        'txtPayPeriodNumber
        '
        Me.txtPayPeriodNumber.Height = 0.17!
        Me.txtPayPeriodNumber.Left = 0.03!
        Me.txtPayPeriodNumber.Name = "txtPayPeriodNumber"
        Me.txtPayPeriodNumber.Style = "background-color: White; font-size: 8.25pt; text-align: center; vertical-align: m" &
    "iddle"
        Me.txtPayPeriodNumber.Text = Nothing
        Me.txtPayPeriodNumber.Top = 0.03!
        Me.txtPayPeriodNumber.Width = 0.35!
        '
        'PageFooter1
        '
        Me.PageFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.ReportInfo1, Me.txtReportDate, Me.rtfFooter})
        Me.PageFooter1.Height = 0.378!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'ReportInfo1
        '
        Me.ReportInfo1.FormatString = "Page {PageNumber} of {PageCount}"
        Me.ReportInfo1.Height = 0.188!
        Me.ReportInfo1.Left = 1.239!
        Me.ReportInfo1.Name = "ReportInfo1"
        Me.ReportInfo1.Style = "font-size: 9pt"
        Me.ReportInfo1.Top = 0.19!
        Me.ReportInfo1.Width = 1.0!
        '
        'txtReportDate
        '
        Me.txtReportDate.Height = 0.1875!
        Me.txtReportDate.Left = 0!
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
        Me.rtfFooter.Left = 0!
        Me.rtfFooter.Name = "rtfFooter"
        Me.rtfFooter.RTF = resources.GetString("rtfFooter.RTF")
        Me.rtfFooter.Top = 0!
        Me.rtfFooter.Width = 2.224!
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subHeader})
        Me.ReportHeader1.Height = 1.0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'subHeader
        '
        Me.subHeader.CloseBorder = False
        Me.subHeader.Height = 1.0!
        Me.subHeader.Left = 0!
        Me.subHeader.Name = "subHeader"
        Me.subHeader.Report = Nothing
        Me.subHeader.ReportName = "SubReport1"
        Me.subHeader.Top = 0!
        Me.subHeader.Width = 7.0!
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'rptROE
        '
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0.5!
        Me.PageSettings.Margins.Left = 0.75!
        Me.PageSettings.Margins.Right = 0.75!
        Me.PageSettings.Margins.Top = 0.5!
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.0!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: normal; font" &
            "-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: italic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblBlock15C, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayPeriod1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInsurableEarnings1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayPeriod2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayPeriod3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblPayPeriod4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInsurableEarnings2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInsurableEarnings3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInsurableEarnings4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayPeriodNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ReportInfo1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportDate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtPayPeriodNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblBlock15C As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Shape1 As GrapeCity.ActiveReports.SectionReportModel.Shape
    Private WithEvents lblPayPeriod1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInsurableEarnings1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPayPeriod2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPayPeriod3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblPayPeriod4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInsurableEarnings2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInsurableEarnings3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblInsurableEarnings4 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents SubReport1 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport2 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport3 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport4 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport5 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport6 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport7 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport8 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport9 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport10 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport11 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport12 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents SubReport13 As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportInfo1 As GrapeCity.ActiveReports.SectionReportModel.ReportInfo
    Private WithEvents txtReportDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents rtfFooter As GrapeCity.ActiveReports.SectionReportModel.RichTextBox
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents subHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
End Class
