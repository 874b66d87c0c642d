Partial Class rptT1163
    Inherits GrapeCity.ActiveReports.SectionReport

    Private WithEvents lblPartnershipInfo As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblYourShare As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line22 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents Line23 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label191 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblNetIncomeOrLoss As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblOr1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAfterAdjA As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAfterAdjB As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line24 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label196 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtAmount9944 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents lblAdd2 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblAdjustmentT1175 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents Line25 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents TextBox13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9934 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAmount9946 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label200 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents TextBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Line26 As GrapeCity.ActiveReports.SectionReportModel.Line
    Private WithEvents lblEnterAmount141 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblSeeNote As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents lblNetFarmingIncomeOrLoss As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtSubtotal2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents Label188 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtSummaryIncomeAndExpense As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtMessage As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents GroupFooter1 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
End Class
