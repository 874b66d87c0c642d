' Holds the report's designer controls as private fields of the partial class: column heading
' labels for date, reference, description, charge, payment and balance, a card name label, detail
' text boxes for each transaction row, three summary boxes for charge, payment and balance, a card
' number box and two lines. The other part of the class binds these to data columns, translates
' the headings and fills balances and drill-down links while the report formats.
Partial Class rptAccountsPayableReconciliation

#Region " Private members "

    Private Line1 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private lblDate As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDocNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblDescription As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCharge As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Payment As GrapeCity.ActiveReports.SectionReportModel.Label
    Private Balance As GrapeCity.ActiveReports.SectionReportModel.Label
    Private lblCardName As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDate As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblOrgDocNo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private txtDescription As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCharge As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPayment As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalance As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtTransactionNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtChargeSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtPaymentSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBalanceSummary As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCardNo As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Line2 As GrapeCity.ActiveReports.SectionReportModel.Line

#End Region

End Class
