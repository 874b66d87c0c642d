' Holds the control fields of a GrapeCity ActiveReports section report that also implements
' IAEActiveReport: a report footer, a group header, and the text boxes, labels and lines placed on
' the report's sections. The field names pair title text boxes with amount text boxes and pair
' labels with line shapes, which suggests a laid-out statement of amounts with subtotals and
' summary totals. Each field is declared WithEvents, so any event handler in another part of this
' partial class can bind to it with a Handles clause. Each field stays Nothing until it is
' assigned a control, so code that touches a field must run after that assignment.
Partial Class rptT1163
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IAEActiveReport

    Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
    Private WithEvents GroupHeader1 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
    Private WithEvents txtAmount As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCol1Total As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSection As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLineCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSectionTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtLineCodeTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmountTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSectionTotal As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubTotalTitle As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubTotalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryTotalTitle1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryAmount1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryTotalTitle2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryAmount2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryTotalText1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryAmount3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryTotalTitle3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryAmount4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSummaryTotalText2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblGrossFarmingIncome As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblMinusExpenses As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblNetIncomeBeforeAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblMinus1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblMinus2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblLine9959 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblLine9968 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line13 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line14 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line15 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line16 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblSubTotal1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAllowableExpensesLine1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAllowableExpensesLine2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAllowableExpensesLine3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9959 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9968 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9969 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubTotal1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label170 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label171 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblMinus3 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblOtherDeductions As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line17 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblSubTotal2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line18 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label175 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAmount9940 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblOptInvAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAdd1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblMandInvAdj As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line19 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line20 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line21 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblTotal1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9941 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9942 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubtotal3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label183 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label184 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtSubtotal4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSubtotalA As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label185 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label186 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Label187 As GrapeCity.ActiveReports.SectionReportModel.Label
End Class
