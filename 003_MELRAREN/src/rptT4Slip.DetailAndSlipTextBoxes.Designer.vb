Partial Friend Class rptT4Slip
    Inherits GrapeCity.ActiveReports.SectionReport

#Region " ActiveReports Designer generated code "
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents txtEmployerName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox54 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox24 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox26 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox52 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox55 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox44 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox46 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox56 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28CPP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28EI As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28PPIP As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerName_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYear_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox54_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox12_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28CPP_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28EI_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox28PPIP_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox10_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeName_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress1_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress2_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress3_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth1_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth4_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt4_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt1_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth2_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth5_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt5_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt2_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth3_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth6_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt3_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt6_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox14_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox22_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox16_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox24_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox17_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox26_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox18_2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
#End Region

End Class
