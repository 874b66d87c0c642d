<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class rptAccountantSyncReport
    Inherits GrapeCity.ActiveReports.SectionReport

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        MyBase.Dispose(disposing)
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents ReportHeader1 As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader1 As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents Detail1 As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents PageFooter1 As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter1 As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Friend WithEvents lblReportHeader As GrapeCity.ActiveReports.SectionReportModel.Label
    Friend WithEvents txtReportLine As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblAccountantNotes As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAccountantNotes As GrapeCity.ActiveReports.SectionReportModel.TextBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ReportHeader1 = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.PageHeader1 = New GrapeCity.ActiveReports.SectionReportModel.PageHeader()
        Me.lblReportHeader = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.Detail1 = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.txtReportLine = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.PageFooter1 = New GrapeCity.ActiveReports.SectionReportModel.PageFooter()
        Me.ReportFooter1 = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.lblAccountantNotes = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtAccountantNotes = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.lblReportHeader, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtReportLine, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAccountantNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAccountantNotes, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'ReportHeader1
        '
        Me.ReportHeader1.Height = 0.0!
        Me.ReportHeader1.Name = "ReportHeader1"
        '
        'PageHeader1
        '
        Me.PageHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblReportHeader})
        Me.PageHeader1.Height = 0.5!
        Me.PageHeader1.Name = "PageHeader1"
        '
        'lblReportHeader
        '
        Me.lblReportHeader.Height = 0.3125!
        Me.lblReportHeader.HyperLink = Nothing
        Me.lblReportHeader.Left = 0.0!
        Me.lblReportHeader.Name = "lblReportHeader"
        Me.lblReportHeader.Style = "font-size: 15.75pt; font-weight: bold; text-align: center"
        Me.lblReportHeader.Text = "!!Import Accountant's Copy"
        Me.lblReportHeader.Top = 0.0!
        Me.lblReportHeader.Width = 7.4375!
        '
        'Detail1
        '
        Me.Detail1.ColumnSpacing = 0.0!
        Me.Detail1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtReportLine})
        Me.Detail1.Height = 0.2291667!
        Me.Detail1.Name = "Detail1"
        '
        'txtReportLine
        '
        Me.txtReportLine.CanGrow = True
        Me.txtReportLine.DataField = "ReportLine"
        Me.txtReportLine.Height = 0.1875!
        Me.txtReportLine.Left = 0.0!
        Me.txtReportLine.Name = "txtReportLine"
        Me.txtReportLine.Text = "ReportLine"
        Me.txtReportLine.Top = 0.0!
        Me.txtReportLine.Width = 7.4375!
        '
        'PageFooter1
        '
        Me.PageFooter1.Height = 0.0!
        Me.PageFooter1.Name = "PageFooter1"
        '
        'ReportFooter1
        '
        Me.ReportFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblAccountantNotes, Me.txtAccountantNotes})
        Me.ReportFooter1.Height = 0.5208334!
        Me.ReportFooter1.Name = "ReportFooter1"
        '
        'lblAccountantNotes
        '
        Me.lblAccountantNotes.Height = 0.2!
        Me.lblAccountantNotes.HyperLink = Nothing
        Me.lblAccountantNotes.Left = 0.0!
        Me.lblAccountantNotes.Name = "lblAccountantNotes"
        Me.lblAccountantNotes.Style = "font-size: 11.25pt; font-weight: bold"
        Me.lblAccountantNotes.Text = "!!Notes"
        Me.lblAccountantNotes.Top = 0.05!
        Me.lblAccountantNotes.Width = 7.4375!
        '
        'txtAccountantNotes
        '
        Me.txtAccountantNotes.CanGrow = True
        Me.txtAccountantNotes.Height = 0.2!
        Me.txtAccountantNotes.Left = 0.0!
        Me.txtAccountantNotes.Name = "txtAccountantNotes"
        Me.txtAccountantNotes.Text = Nothing
        Me.txtAccountantNotes.Top = 0.3!
        Me.txtAccountantNotes.Width = 7.4375!
        '
        'rptAccountantSyncReport
        '
        Me.MasterReport = False
        Me.PageSettings.DefaultPaperSize = False
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.46875!
        Me.Sections.Add(Me.ReportHeader1)
        Me.Sections.Add(Me.PageHeader1)
        Me.Sections.Add(Me.Detail1)
        Me.Sections.Add(Me.PageFooter1)
        Me.Sections.Add(Me.ReportFooter1)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: normal; text-decoration: none; font-weight: norm" &
            "al; font-size: 10pt; color: Black; ddo-char-set: 204", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 16pt; font-weight: bold", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Times New Roman; font-size: 14pt; font-weight: bold; font-style: ital" &
            "ic", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-size: 13pt; font-weight: bold", "Heading3", "Normal"))
        CType(Me.lblReportHeader, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtReportLine, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAccountantNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAccountantNotes, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
