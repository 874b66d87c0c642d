Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports System.ComponentModel

Partial Friend Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "ActiveReports Designer generated code"
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents GroupHeader3 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter3 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents txtRate1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRate18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblRateFooter As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtRateFooter1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRateFooter18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblRate As GrapeCity.ActiveReports.SectionReportModel.Label
#End Region
End Class
