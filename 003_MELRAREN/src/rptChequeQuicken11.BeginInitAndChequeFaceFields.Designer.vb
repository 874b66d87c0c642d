Partial Friend Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart3()
        CType(Me.txtPSTFooter19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPSTFooter36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPSTFooter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPSTFooter2, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblRate, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.lblHoursFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayAmountFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductionFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductionYtdFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayTypeFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblPayYtdFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefitFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefitAmountFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblBenefitYtdFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblDeductionAmountFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooter18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHoursFooter18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterAmt18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayFooterYtd18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooter18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterAmt18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBenFooterYtd18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooter18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterAmt18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDedFooterYtd18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblRateFooter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRateFooter18, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subStubDetail})
        Me.Detail.Height = 0.5416667!
        Me.Detail.Name = "Detail"
        '
        'subStubDetail
        '
        Me.subStubDetail.CloseBorder = False
        Me.subStubDetail.Height = 0.5!
        Me.subStubDetail.Left = 0!
        Me.subStubDetail.Name = "subStubDetail"
        Me.subStubDetail.Report = Nothing
        Me.subStubDetail.ReportName = "SubReport1"
        Me.subStubDetail.Top = 0!
        Me.subStubDetail.Width = 7.5!
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picLogo, Me.txtPayeeInfo, Me.txtCompanyInfo, Me.txtChequeAmountWords, Me.txtChequeAmount, Me.txtDate1, Me.txtDate2, Me.txtDate3, Me.txtDate4, Me.txtDate5, Me.txtDate6, Me.txtDate7, Me.txtDate8, Me.txtDateLabel1, Me.txtDateLabel5, Me.txtDateLabel7, Me.txtDateLabel, Me.txtDateLabel8, Me.txtDateLabel6, Me.txtDateLabel4, Me.txtDateLabel3, Me.txtDateLabel2, Me.txtChequeNumber, Me.txtDollarSign, Me.txtSinglePayeeLine, Me.txtMemo})
        Me.ReportHeader.Height = 3.260417!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'picLogo
        '
        Me.picLogo.Height = 0.6875!
        Me.picLogo.ImageData = Nothing
        Me.picLogo.Left = 0.0625!
        Me.picLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picLogo.Name = "picLogo"
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.picLogo.Top = 0!
        Me.picLogo.Width = 0.75!
        '
        'txtPayeeInfo
        '
        Me.txtPayeeInfo.CanGrow = False
        Me.txtPayeeInfo.Height = 0.65!
        Me.txtPayeeInfo.Left = 0.375!
        Me.txtPayeeInfo.Name = "txtPayeeInfo"
        Me.txtPayeeInfo.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtPayeeInfo.Text = "txtPayeeInfo"
        Me.txtPayeeInfo.Top = 1.4375!
        Me.txtPayeeInfo.Width = 4.0!
        '
        'txtCompanyInfo
        '
        Me.txtCompanyInfo.CanGrow = False
        Me.txtCompanyInfo.Height = 0.65!
        Me.txtCompanyInfo.Left = 0.8500001!
        Me.txtCompanyInfo.Name = "txtCompanyInfo"
        Me.txtCompanyInfo.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; white-space: nowrap; ddo" & "-char-set: 1"
        Me.txtCompanyInfo.Text = "txtCompanyInfo"
        Me.txtCompanyInfo.Top = 0!
        Me.txtCompanyInfo.Width = 3.3!
        '
        'txtChequeAmountWords
        '
        Me.txtChequeAmountWords.CanGrow = False
        Me.txtChequeAmountWords.Height = 0.1902778!
        Me.txtChequeAmountWords.Left = 0!
        Me.txtChequeAmountWords.Name = "txtChequeAmountWords"
        Me.txtChequeAmountWords.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtChequeAmountWords.Text = "txtChequeAmountWords"
        Me.txtChequeAmountWords.Top = 1.0625!
        Me.txtChequeAmountWords.Width = 6.125!
        '
        'txtChequeAmount
        '
        Me.txtChequeAmount.Height = 0.19!
        Me.txtChequeAmount.HyperLink = Nothing
        Me.txtChequeAmount.Left = 6.25!
        Me.txtChequeAmount.Name = "txtChequeAmount"
        Me.txtChequeAmount.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; ddo-char" & "-set: 1"
        Me.txtChequeAmount.Text = "txtChequeAmount"
        Me.txtChequeAmount.Top = 1.0625!
        Me.txtChequeAmount.Width = 1.188!
        '
        'txtDate1
        '
        Me.txtDate1.CanGrow = False
        Me.txtDate1.Height = 0.19!
        Me.txtDate1.Left = 6!
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate1.Text = "2"
        Me.txtDate1.Top = 0.4375!
        Me.txtDate1.Width = 0.126!
        '
        'txtDate2
        '
        Me.txtDate2.CanGrow = False
        Me.txtDate2.Height = 0.19!
        Me.txtDate2.Left = 6.1875!
        Me.txtDate2.Name = "txtDate2"
        Me.txtDate2.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate2.Text = "2"
        Me.txtDate2.Top = 0.4375!
        Me.txtDate2.Width = 0.126!
        '
        'txtDate3
        '
        Me.txtDate3.CanGrow = False
        Me.txtDate3.Height = 0.19!
        Me.txtDate3.Left = 6.375!
        Me.txtDate3.Name = "txtDate3"
        Me.txtDate3.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate3.Text = "2"
        Me.txtDate3.Top = 0.4375!
        Me.txtDate3.Width = 0.126!
        '
        'txtDate4
        '
        Me.txtDate4.CanGrow = False
        Me.txtDate4.Height = 0.19!
        Me.txtDate4.Left = 6.5625!
        Me.txtDate4.Name = "txtDate4"
        Me.txtDate4.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate4.Text = "2"
        Me.txtDate4.Top = 0.4375!
        Me.txtDate4.Width = 0.126!
        '
        'txtDate5
        '
        Me.txtDate5.CanGrow = False
        Me.txtDate5.Height = 0.19!
        Me.txtDate5.Left = 6.75!
        Me.txtDate5.Name = "txtDate5"
        Me.txtDate5.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate5.Text = "2"
        Me.txtDate5.Top = 0.4375!
        Me.txtDate5.Width = 0.126!
        '
        'txtDate6
        '
        Me.txtDate6.CanGrow = False
        Me.txtDate6.Height = 0.19!
        Me.txtDate6.Left = 6.9375!
        Me.txtDate6.Name = "txtDate6"
        Me.txtDate6.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate6.Text = "2"
        Me.txtDate6.Top = 0.4375!
        Me.txtDate6.Width = 0.126!
        '
        'txtDate7
        '
        Me.txtDate7.CanGrow = False
        Me.txtDate7.Height = 0.19!
        Me.txtDate7.Left = 7.125!
        Me.txtDate7.Name = "txtDate7"
        Me.txtDate7.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate7.Text = "2"
        Me.txtDate7.Top = 0.4375!
        Me.txtDate7.Width = 0.126!
        '
        'txtDate8
        '
        Me.txtDate8.CanGrow = False
        Me.txtDate8.Height = 0.19!
        Me.txtDate8.Left = 7.3125!
        Me.txtDate8.Name = "txtDate8"
        Me.txtDate8.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" & "l-align: middle; ddo-char-set: 1"
        Me.txtDate8.Text = "2"
        Me.txtDate8.Top = 0.4375!
        Me.txtDate8.Width = 0.126!
        '
        'txtDateLabel1
        '
        Me.txtDateLabel1.CanGrow = False
        Me.txtDateLabel1.Height = 0.125!
        Me.txtDateLabel1.Left = 6!
        Me.txtDateLabel1.Name = "txtDateLabel1"
        Me.txtDateLabel1.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel1.Text = "Y"
        Me.txtDateLabel1.Top = 0.625!
        Me.txtDateLabel1.Width = 0.126!
        '
        'txtDateLabel5
        '
        Me.txtDateLabel5.CanGrow = False
        Me.txtDateLabel5.Height = 0.125!
        Me.txtDateLabel5.Left = 6.75!
        Me.txtDateLabel5.Name = "txtDateLabel5"
        Me.txtDateLabel5.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel5.Text = "M"
        Me.txtDateLabel5.Top = 0.625!
        Me.txtDateLabel5.Width = 0.126!
        '
        'txtDateLabel7
        '
        Me.txtDateLabel7.CanGrow = False
        Me.txtDateLabel7.Height = 0.125!
        Me.txtDateLabel7.Left = 7.125!
        Me.txtDateLabel7.Name = "txtDateLabel7"
        Me.txtDateLabel7.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel7.Text = "D"
        Me.txtDateLabel7.Top = 0.625!
        Me.txtDateLabel7.Width = 0.126!
        '
        'txtDateLabel
        '
        Me.txtDateLabel.CanGrow = False
        Me.txtDateLabel.Height = 0.19!
        Me.txtDateLabel.Left = 5.5!
        Me.txtDateLabel.Name = "txtDateLabel"
        Me.txtDateLabel.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" & "char-set: 0"
        Me.txtDateLabel.Text = "DATE"
        Me.txtDateLabel.Top = 0.625!
        Me.txtDateLabel.Width = 0.4375!
        '
        'txtDateLabel8
        '
        Me.txtDateLabel8.CanGrow = False
        Me.txtDateLabel8.Height = 0.125!
        Me.txtDateLabel8.Left = 7.3125!
        Me.txtDateLabel8.Name = "txtDateLabel8"
        Me.txtDateLabel8.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel8.Text = "D"
        Me.txtDateLabel8.Top = 0.625!
        Me.txtDateLabel8.Width = 0.126!
        '
        'txtDateLabel6
        '
        Me.txtDateLabel6.CanGrow = False
        Me.txtDateLabel6.Height = 0.125!
        Me.txtDateLabel6.Left = 6.9375!
        Me.txtDateLabel6.Name = "txtDateLabel6"
        Me.txtDateLabel6.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel6.Text = "M"
        Me.txtDateLabel6.Top = 0.625!
        Me.txtDateLabel6.Width = 0.126!
        '
        'txtDateLabel4
        '
        Me.txtDateLabel4.CanGrow = False
        Me.txtDateLabel4.Height = 0.125!
        Me.txtDateLabel4.Left = 6.5625!
        Me.txtDateLabel4.Name = "txtDateLabel4"
        Me.txtDateLabel4.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel4.Text = "Y"
        Me.txtDateLabel4.Top = 0.625!
        Me.txtDateLabel4.Width = 0.126!
        '
        'txtDateLabel3
        '
        Me.txtDateLabel3.CanGrow = False
        Me.txtDateLabel3.Height = 0.125!
        Me.txtDateLabel3.Left = 6.375!
        Me.txtDateLabel3.Name = "txtDateLabel3"
        Me.txtDateLabel3.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel3.Text = "Y"
        Me.txtDateLabel3.Top = 0.625!
        Me.txtDateLabel3.Width = 0.126!
        '
        'txtDateLabel2
        '
        Me.txtDateLabel2.CanGrow = False
        Me.txtDateLabel2.Height = 0.125!
        Me.txtDateLabel2.Left = 6.1875!
        Me.txtDateLabel2.Name = "txtDateLabel2"
        Me.txtDateLabel2.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" & "ar-set: 0"
        Me.txtDateLabel2.Text = "Y"
        Me.txtDateLabel2.Top = 0.625!
        Me.txtDateLabel2.Width = 0.126!
        '
        'txtChequeNumber
        '
        Me.txtChequeNumber.CanGrow = False
        Me.txtChequeNumber.Height = 0.1875!
        Me.txtChequeNumber.Left = 6.5625!
        Me.txtChequeNumber.Name = "txtChequeNumber"
        Me.txtChequeNumber.Style = "font-family: Courier New; font-size: 12pt; font-weight: bold; text-align: right; " & "ddo-char-set: 0"
        Me.txtChequeNumber.Text = "100"
        Me.txtChequeNumber.Top = 0.0625!
        Me.txtChequeNumber.Width = 0.875!
        '
        'txtDollarSign
        '
        Me.txtDollarSign.CanGrow = False
        Me.txtDollarSign.Height = 0.19!
        Me.txtDollarSign.Left = 6.125!
        Me.txtDollarSign.Name = "txtDollarSign"
        Me.txtDollarSign.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; ddo-cha" & "r-set: 1"
        Me.txtDollarSign.Text = "$"
        Me.txtDollarSign.Top = 1.0625!
        Me.txtDollarSign.Width = 0.125!
        '
        'txtSinglePayeeLine
        '
        Me.txtSinglePayeeLine.CanGrow = False
        Me.txtSinglePayeeLine.Height = 0.188!
        Me.txtSinglePayeeLine.Left = 0.375!
        Me.txtSinglePayeeLine.Name = "txtSinglePayeeLine"
        Me.txtSinglePayeeLine.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtSinglePayeeLine.Text = "txtSinglePayeeLine"
        Me.txtSinglePayeeLine.Top = 2.1875!
        Me.txtSinglePayeeLine.Width = 4.0!
        '
        'txtMemo
        '
        Me.txtMemo.CanGrow = False
        Me.txtMemo.Height = 0.188!
        Me.txtMemo.Left = 0.375!
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtMemo.Text = "txtMemo"
        Me.txtMemo.Top = 2.375!
        Me.txtMemo.Width = 4.0!
        '
        'ReportFooter
        '
        Me.ReportFooter.Height = 0!
        Me.ReportFooter.Name = "ReportFooter"
        '
        'PageHeader
        '
        Me.PageHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subStubPageHeader})
        Me.PageHeader.Height = 0.5194445!
        Me.PageHeader.Name = "PageHeader"
        '
        'subStubPageHeader
        '
        Me.subStubPageHeader.CloseBorder = False
        Me.subStubPageHeader.Height = 0.5!
        Me.subStubPageHeader.Left = 0!
        Me.subStubPageHeader.Name = "subStubPageHeader"
        Me.subStubPageHeader.Report = Nothing
        Me.subStubPageHeader.ReportName = "SubReport1"
        Me.subStubPageHeader.Top = 0!
        Me.subStubPageHeader.Width = 7.5!
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtReprint})
        Me.PageFooter.Height = 0.1666667!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = False
        '
        'txtReprint
        '
        Me.txtReprint.CanGrow = False
        Me.txtReprint.Height = 0.188!
        Me.txtReprint.Left = 0.0!
        Me.txtReprint.Name = "txtReprint"
        Me.txtReprint.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: center; ddo-cha" & "r-set: 1"
        Me.txtReprint.Text = "Reprint"
        Me.txtReprint.Top = 0.0!
        Me.txtReprint.Visible = False
        Me.txtReprint.Width = 8.0!
    End Sub

End Class
