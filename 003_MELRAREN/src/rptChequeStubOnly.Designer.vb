Friend Partial Class rptChequeStubOnly
	Inherits GrapeCity.ActiveReports.SectionReport

	Private WithEvents ReportHeader As GrapeCity.ActiveReports.SectionReportModel.ReportHeader
	Private WithEvents GroupHeader2 As GrapeCity.ActiveReports.SectionReportModel.GroupHeader
	Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
	Private WithEvents GroupFooter2 As GrapeCity.ActiveReports.SectionReportModel.GroupFooter
	Private WithEvents ReportFooter As GrapeCity.ActiveReports.SectionReportModel.ReportFooter
	Private lblHours As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPayAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDeduction As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDeductionYtd As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPayType As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblPayYtd As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBenefit As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBenefitAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblBenefitYtd As GrapeCity.ActiveReports.SectionReportModel.Label
	Private lblDeductionAmount As GrapeCity.ActiveReports.SectionReportModel.Label
	Private txtPay1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd5 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd6 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd7 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd8 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd9 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd10 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd11 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd12 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPay18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtHours18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtPayYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBen18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtBenYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDed18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedAmt18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd13 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd15 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd17 As GrapeCity.ActiveReports.SectionReportModel.TextBox
	Private txtDedYtd18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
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
	Private WithEvents lblRate As GrapeCity.ActiveReports.SectionReportModel.Label
	Private mstrChequeNumber As String
	Private mobjChequeTemplate As clsGXChequeTemplates
	Private mobjTransaction As clsGXTransactions
	Private mobjPayCheque As clsGXPayCheques
	Private mobjEmployee As clsGXEmployees
	Private mobjDetails As System.Collections.ICollection
	Private mlstFooterAccrual As System.Collections.Generic.List(Of GrapeCity.ActiveReports.SectionReportModel.TextBox)
	Private WithEvents subStubReportHeader As GrapeCity.ActiveReports.SectionReportModel.SubReport
End Class
