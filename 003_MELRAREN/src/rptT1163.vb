' Declares the layout sections, text boxes and instance state of an ActiveReports section report
' that also implements IAEActiveReport.
Imports System.Drawing.Printing

Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel

Imports AEFinancialStatements
Imports GrapeCity.ActiveReports

Partial Friend Class rptT1163
    Inherits SectionReport
    Implements IAEActiveReport

    ''' <summary>
    ''' WithEvents lets methods of this class handle each section's events, such as Format, through
    ''' Handles clauses, as long as the field holds the section instance.
    ''' </summary>
    Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
    Private WithEvents PageHeader As GrapeCity.ActiveReports.SectionReportModel.PageHeader
    Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents GroupFooter4 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
    Private WithEvents PageFooter As GrapeCity.ActiveReports.SectionReportModel.PageFooter
    ''' <summary>
    ''' The text boxes are declared without WithEvents, so no Handles clause can attach to their
    ''' events.
    ''' </summary>
    Private txtGroupTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTypeCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSummaryOfFooter As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Private mstrReportTitle As String
    Private mblnIsCash As Boolean
    Private mstrRate As String

    Private mobjFiscalYear As clsGXFiscalYears

    ''' <summary>
    ''' These instance fields keep their values between section events for the life of the report
    ''' object.
    ''' </summary>
    Private mstrLastSection As String
    Private mstrLastAccountType As String
    ''' <summary>
    ''' Decimal totals start at 0 until assigned and add in exact base-10 arithmetic, so there is no
    ''' binary floating-point rounding.
    ''' </summary>
    Private mdecTotalA As Decimal
    Private mdecTotalB As Decimal
    Private mdecTotalC As Decimal
    Private mdecTotalD As Decimal
    Private mdecTotalE As Decimal

End Class
