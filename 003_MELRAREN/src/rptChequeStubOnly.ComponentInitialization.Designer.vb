Partial Friend Class rptChequeStubOnly
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeStubOnly))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.ReportHeader = New GrapeCity.ActiveReports.SectionReportModel.ReportHeader()
        Me.subStubReportHeader = New GrapeCity.ActiveReports.SectionReportModel.SubReport()
        Me.ReportFooter = New GrapeCity.ActiveReports.SectionReportModel.ReportFooter()
        Me.GroupHeader2 = New GrapeCity.ActiveReports.SectionReportModel.GroupHeader()
        Me.lblHours = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeduction = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeductionYtd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayType = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblPayYtd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBenefit = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBenefitAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblBenefitYtd = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.lblDeductionAmount = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtPay1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPay18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtHours18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayAmt18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayYtd18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBen18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenAmt18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBenYtd18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDed18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedAmt18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtDedYtd18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate11 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate7 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate8 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate9 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate13 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate15 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRate18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblRate = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.GroupFooter2 = New GrapeCity.ActiveReports.SectionReportModel.GroupFooter()
        CType(Me.lblHours, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeduction, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductionYtd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayType, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayYtd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefit, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefitAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefitYtd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductionAmount, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPay18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHours18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayAmt18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayYtd18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBen18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenAmt18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenYtd18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDed18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedAmt18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedYtd18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRate18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Height = 0!
        Me.Detail.Name = "Detail"
        Me.Detail.Visible = False
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subStubReportHeader})
        Me.ReportHeader.Height = 0.573!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subStubReportHeader
        '
        Me.subStubReportHeader.CloseBorder = False
        Me.subStubReportHeader.Height = 0.5!
        Me.subStubReportHeader.Left = 0!
        Me.subStubReportHeader.Name = "subStubReportHeader"
        Me.subStubReportHeader.Report = Nothing
        Me.subStubReportHeader.ReportName = "SubReport1"
        Me.subStubReportHeader.Top = 0!
        Me.subStubReportHeader.Width = 7.5!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'GroupHeader2
        '
        Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblHours, Me.lblPayAmount, Me.lblDeduction, Me.lblDeductionYtd, Me.lblPayType, Me.lblPayYtd, Me.lblBenefit, Me.lblBenefitAmount, Me.lblBenefitYtd, Me.lblDeductionAmount, Me.txtPay1, Me.txtPay10, Me.txtPay11, Me.txtPay12, Me.txtPay2, Me.txtPay3, Me.txtPay4, Me.txtPay5, Me.txtPay6, Me.txtPay7, Me.txtPay8, Me.txtPay9, Me.txtHours1, Me.txtHours10, Me.txtHours11, Me.txtHours12, Me.txtHours2, Me.txtHours3, Me.txtHours4, Me.txtHours5, Me.txtHours6, Me.txtHours7, Me.txtHours8, Me.txtHours9, Me.txtPayAmt1, Me.txtPayAmt10, Me.txtPayAmt11, Me.txtPayAmt12, Me.txtPayAmt2, Me.txtPayAmt3, Me.txtPayAmt4, Me.txtPayAmt5, Me.txtPayAmt6, Me.txtPayAmt7, Me.txtPayAmt8, Me.txtPayAmt9, Me.txtPayYtd1, Me.txtPayYtd2, Me.txtPayYtd3, Me.txtPayYtd4, Me.txtPayYtd5, Me.txtPayYtd6, Me.txtPayYtd7, Me.txtPayYtd8, Me.txtPayYtd9, Me.txtPayYtd10, Me.txtPayYtd11, Me.txtPayYtd12, Me.txtBen1, Me.txtBen2, Me.txtBen3, Me.txtBen4, Me.txtBen5, Me.txtBen6, Me.txtBen7, Me.txtBen8, Me.txtBen9, Me.txtBen10, Me.txtBen11, Me.txtBen12, Me.txtBenAmt1, Me.txtBenAmt2, Me.txtBenAmt3, Me.txtBenAmt4, Me.txtBenAmt5, Me.txtBenAmt6, Me.txtBenAmt7, Me.txtBenAmt8, Me.txtBenAmt9, Me.txtBenAmt10, Me.txtBenAmt11, Me.txtBenAmt12, Me.txtBenYtd1, Me.txtBenYtd2, Me.txtBenYtd3, Me.txtBenYtd4, Me.txtBenYtd5, Me.txtBenYtd6, Me.txtBenYtd7, Me.txtBenYtd8, Me.txtBenYtd9, Me.txtBenYtd10, Me.txtBenYtd11, Me.txtBenYtd12, Me.txtDed1, Me.txtDed2, Me.txtDed3, Me.txtDed4, Me.txtDed5, Me.txtDed6, Me.txtDed7, Me.txtDed8, Me.txtDed9, Me.txtDed10, Me.txtDed11, Me.txtDed12, Me.txtDedAmt1, Me.txtDedAmt10, Me.txtDedAmt11, Me.txtDedAmt12, Me.txtDedAmt2, Me.txtDedAmt3, Me.txtDedAmt4, Me.txtDedAmt5, Me.txtDedAmt6, Me.txtDedAmt7, Me.txtDedAmt8, Me.txtDedAmt9, Me.txtDedYtd1, Me.txtDedYtd2, Me.txtDedYtd3, Me.txtDedYtd4, Me.txtDedYtd5, Me.txtDedYtd6, Me.txtDedYtd7, Me.txtDedYtd8, Me.txtDedYtd9, Me.txtDedYtd10, Me.txtDedYtd11, Me.txtDedYtd12, Me.txtPay13, Me.txtPay14, Me.txtPay15, Me.txtPay16, Me.txtPay17, Me.txtPay18, Me.txtHours13, Me.txtHours14, Me.txtHours15, Me.txtHours16, Me.txtHours17, Me.txtHours18, Me.txtPayAmt13, Me.txtPayAmt14, Me.txtPayAmt15, Me.txtPayAmt16, Me.txtPayAmt17, Me.txtPayAmt18, Me.txtPayYtd13, Me.txtPayYtd14, Me.txtPayYtd15, Me.txtPayYtd16, Me.txtPayYtd17, Me.txtPayYtd18, Me.txtBen13, Me.txtBen14, Me.txtBen15, Me.txtBen16, Me.txtBen17, Me.txtBen18, Me.txtBenAmt13, Me.txtBenAmt14, Me.txtBenAmt15, Me.txtBenAmt16, Me.txtBenAmt17, Me.txtBenAmt18, Me.txtBenYtd13, Me.txtBenYtd14, Me.txtBenYtd15, Me.txtBenYtd16, Me.txtBenYtd17, Me.txtBenYtd18, Me.txtDed13, Me.txtDed14, Me.txtDed15, Me.txtDed16, Me.txtDed17, Me.txtDed18, Me.txtDedAmt13, Me.txtDedAmt14, Me.txtDedAmt15, Me.txtDedAmt16, Me.txtDedAmt17, Me.txtDedAmt18, Me.txtDedYtd13, Me.txtDedYtd14, Me.txtDedYtd15, Me.txtDedYtd16, Me.txtDedYtd17, Me.txtDedYtd18, Me.txtRate1, Me.txtRate10, Me.txtRate11, Me.txtRate12, Me.txtRate2, Me.txtRate3, Me.txtRate4, Me.txtRate5, Me.txtRate6, Me.txtRate7, Me.txtRate8, Me.txtRate9, Me.txtRate13, Me.txtRate14, Me.txtRate15, Me.txtRate16, Me.txtRate17, Me.txtRate18, Me.lblRate})
        Me.GroupHeader2.Height = 2.417543!
        Me.GroupHeader2.Name = "GroupHeader2"
        '
        'lblHours
        '
        Me.lblHours.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHours.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblHours.Height = 0.1535433!
        Me.lblHours.HyperLink = Nothing
        Me.lblHours.Left = 0.7583333!
        Me.lblHours.Name = "lblHours"
        Me.lblHours.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblHours.Text = "Hours"
        Me.lblHours.Top = 0!
        Me.lblHours.Width = 0.5687501!
        '
        'lblPayAmount
        '
        Me.lblPayAmount.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPayAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayAmount.Height = 0.1535433!
        Me.lblPayAmount.HyperLink = Nothing
        Me.lblPayAmount.Left = 1.747!
        Me.lblPayAmount.Name = "lblPayAmount"
        Me.lblPayAmount.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblPayAmount.Text = "Amount"
        Me.lblPayAmount.Top = 0!
        Me.lblPayAmount.Width = 0.6739994!
        '
        'lblDeduction
        '
        Me.lblDeduction.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeduction.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeduction.Height = 0.1535433!
        Me.lblDeduction.HyperLink = Nothing
        Me.lblDeduction.Left = 5.371528!
        Me.lblDeduction.Name = "lblDeduction"
        Me.lblDeduction.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDeduction.Text = "Deduction"
        Me.lblDeduction.Top = 0!
        Me.lblDeduction.Width = 0.7583333!
        '
        'lblDeductionYtd
        '
        Me.lblDeductionYtd.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeductionYtd.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeductionYtd.Height = 0.1535433!
        Me.lblDeductionYtd.HyperLink = Nothing
        Me.lblDeductionYtd.Left = 6.761806!
        Me.lblDeductionYtd.Name = "lblDeductionYtd"
        Me.lblDeductionYtd.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblDeductionYtd.Text = "YTD"
        Me.lblDeductionYtd.Top = 0!
        Me.lblDeductionYtd.Width = 0.6951389!
        '
        'lblPayType
        '
        Me.lblPayType.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPayType.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayType.Height = 0.1535433!
        Me.lblPayType.HyperLink = Nothing
        Me.lblPayType.Left = 0!
        Me.lblPayType.Name = "lblPayType"
        Me.lblPayType.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.lblPayType.Text = "Pay Type"
        Me.lblPayType.Top = 0!
        Me.lblPayType.Width = 0.7583333!
        '
        'lblPayYtd
        '
        Me.lblPayYtd.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPayYtd.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayYtd.Height = 0.1535433!
        Me.lblPayYtd.HyperLink = Nothing
        Me.lblPayYtd.Left = 2.421!
        Me.lblPayYtd.Name = "lblPayYtd"
        Me.lblPayYtd.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblPayYtd.Text = "YTD"
        Me.lblPayYtd.Top = 0!
        Me.lblPayYtd.Width = 0.6951389!
        '
        'lblBenefit
        '
        Me.lblBenefit.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBenefit.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenefit.Height = 0.1535433!
        Me.lblBenefit.HyperLink = Nothing
        Me.lblBenefit.Left = 3.208723!
        Me.lblBenefit.Name = "lblBenefit"
        Me.lblBenefit.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.lblBenefit.Text = "Benefit"
        Me.lblBenefit.Top = 0!
        Me.lblBenefit.Width = 0.7583333!
        '
        'lblBenefitAmount
        '
        Me.lblBenefitAmount.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBenefitAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenefitAmount.Height = 0.1535433!
        Me.lblBenefitAmount.HyperLink = Nothing
        Me.lblBenefitAmount.Left = 3.967056!
        Me.lblBenefitAmount.Name = "lblBenefitAmount"
        Me.lblBenefitAmount.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblBenefitAmount.Text = "Amount"
        Me.lblBenefitAmount.Top = 0!
        Me.lblBenefitAmount.Width = 0.6319444!
        '
        'lblBenefitYtd
        '
        Me.lblBenefitYtd.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBenefitYtd.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenefitYtd.Height = 0.1535433!
        Me.lblBenefitYtd.HyperLink = Nothing
        Me.lblBenefitYtd.Left = 4.599!
        Me.lblBenefitYtd.Name = "lblBenefitYtd"
        Me.lblBenefitYtd.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblBenefitYtd.Text = "YTD"
        Me.lblBenefitYtd.Top = 0!
        Me.lblBenefitYtd.Width = 0.6951389!
        '
        'lblDeductionAmount
        '
        Me.lblDeductionAmount.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeductionAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeductionAmount.Height = 0.1535433!
        Me.lblDeductionAmount.HyperLink = Nothing
        Me.lblDeductionAmount.Left = 6.129861!
        Me.lblDeductionAmount.Name = "lblDeductionAmount"
        Me.lblDeductionAmount.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblDeductionAmount.Text = "Amount"
        Me.lblDeductionAmount.Top = 0!
        Me.lblDeductionAmount.Width = 0.6319444!
        '
        'txtPay1
        '
        Me.txtPay1.Height = 0.1535433!
        Me.txtPay1.Left = 0!
        Me.txtPay1.MultiLine = False
        Me.txtPay1.Name = "txtPay1"
        Me.txtPay1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay1.Text = "txtPay1"
        Me.txtPay1.Top = 0.1895833!
        Me.txtPay1.Width = 0.7583333!
        '
        'txtPay10
        '
        Me.txtPay10.Height = 0.1535433!
        Me.txtPay10.Left = 0!
        Me.txtPay10.MultiLine = False
        Me.txtPay10.Name = "txtPay10"
        Me.txtPay10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay10.Text = "txtPay10"
        Me.txtPay10.Top = 1.287401!
        Me.txtPay10.Width = 0.7583333!
        '
        'txtPay11
        '
        Me.txtPay11.Height = 0.1535433!
        Me.txtPay11.Left = 0!
        Me.txtPay11.MultiLine = False
        Me.txtPay11.Name = "txtPay11"
        Me.txtPay11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay11.Text = "txtPay11"
        Me.txtPay11.Top = 1.409449!
        Me.txtPay11.Width = 0.7583333!
        '
        'txtPay12
        '
        Me.txtPay12.Height = 0.1535433!
        Me.txtPay12.Left = 0!
        Me.txtPay12.MultiLine = False
        Me.txtPay12.Name = "txtPay12"
        Me.txtPay12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay12.Text = "txtPay12"
        Me.txtPay12.Top = 1.531496!
        Me.txtPay12.Width = 0.7583333!
        '
        'txtPay2
        '
        Me.txtPay2.Height = 0.1535433!
        Me.txtPay2.Left = 0!
        Me.txtPay2.MultiLine = False
        Me.txtPay2.Name = "txtPay2"
        Me.txtPay2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay2.Text = "txtPay2"
        Me.txtPay2.Top = 0.3110236!
        Me.txtPay2.Width = 0.7583333!
        '
        'txtPay3
        '
        Me.txtPay3.Height = 0.1535433!
        Me.txtPay3.Left = 0!
        Me.txtPay3.MultiLine = False
        Me.txtPay3.Name = "txtPay3"
        Me.txtPay3.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay3.Text = "txtPay3"
        Me.txtPay3.Top = 0.4330709!
        Me.txtPay3.Width = 0.7583333!
        '
        'txtPay4
        '
        Me.txtPay4.Height = 0.1535433!
        Me.txtPay4.Left = 0!
        Me.txtPay4.MultiLine = False
        Me.txtPay4.Name = "txtPay4"
        Me.txtPay4.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay4.Text = "txtPay4"
        Me.txtPay4.Top = 0.5551181!
        Me.txtPay4.Width = 0.7583333!
        '
        'txtPay5
        '
        Me.txtPay5.Height = 0.1535433!
        Me.txtPay5.Left = 0!
        Me.txtPay5.MultiLine = False
        Me.txtPay5.Name = "txtPay5"
        Me.txtPay5.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay5.Text = "txtPay5"
        Me.txtPay5.Top = 0.6771654!
        Me.txtPay5.Width = 0.7583333!
        '
        'txtPay6
        '
        Me.txtPay6.Height = 0.1535433!
        Me.txtPay6.Left = 0!
        Me.txtPay6.MultiLine = False
        Me.txtPay6.Name = "txtPay6"
        Me.txtPay6.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay6.Text = "txtPay6"
        Me.txtPay6.Top = 0.7992125!
        Me.txtPay6.Width = 0.7583333!
        '
        'txtPay7
        '
        Me.txtPay7.Height = 0.1535433!
        Me.txtPay7.Left = 0!
        Me.txtPay7.MultiLine = False
        Me.txtPay7.Name = "txtPay7"
        Me.txtPay7.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay7.Text = "txtPay7"
        Me.txtPay7.Top = 0.9212598!
        Me.txtPay7.Width = 0.7583333!
        '
        'txtPay8
        '
        Me.txtPay8.Height = 0.1535433!
        Me.txtPay8.Left = 0!
        Me.txtPay8.MultiLine = False
        Me.txtPay8.Name = "txtPay8"
        Me.txtPay8.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay8.Text = "txtPay8"
        Me.txtPay8.Top = 1.043307!
        Me.txtPay8.Width = 0.7583333!
        '
        'txtPay9
        '
        Me.txtPay9.Height = 0.1535433!
        Me.txtPay9.Left = 0!
        Me.txtPay9.MultiLine = False
        Me.txtPay9.Name = "txtPay9"
        Me.txtPay9.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay9.Text = "txtPay9"
        Me.txtPay9.Top = 1.165354!
        Me.txtPay9.Width = 0.7583333!
        '
        'txtHours1
        '
        Me.txtHours1.CanGrow = False
        Me.txtHours1.Height = 0.1535433!
        Me.txtHours1.Left = 0.8215278!
        Me.txtHours1.MultiLine = False
        Me.txtHours1.Name = "txtHours1"
        Me.txtHours1.OutputFormat = resources.GetString("txtHours1.OutputFormat")
        Me.txtHours1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHours1.Text = "txtHours1"
        Me.txtHours1.Top = 0.1895833!
        Me.txtHours1.Width = 0.5055556!
        '
        'txtHours10
        '
        Me.txtHours10.CanGrow = False
        Me.txtHours10.Height = 0.1535433!
        Me.txtHours10.Left = 0.8215278!
        Me.txtHours10.MultiLine = False
        Me.txtHours10.Name = "txtHours10"
        Me.InitializeComponentPart2()
        Me.InitializeComponentPart3()
        Me.InitializeComponentPart4()
    End Sub

End Class
