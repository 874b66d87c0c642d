Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports System.Drawing.Printing
Imports System.ComponentModel

Partial Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer 
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
        CType(Me.lblDeductionYtd,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPayType,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPayYtd,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblBenefit,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblBenefitAmount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblBenefitYtd,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDeductionAmount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPay18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHours18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayAmt18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayYtd18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBen18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenAmt18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenYtd18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDed18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedAmt18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedYtd18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRate18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblRate,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblHoursFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPayAmountFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDeductionFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDeductionYtdFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPayTypeFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblPayYtdFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblBenefitFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblBenefitAmountFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblBenefitYtdFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblDeductionAmountFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooter18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtHoursFooter18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterAmt18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayFooterYtd18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooter18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterAmt18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtBenFooterYtd18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooter18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterAmt18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDedFooterYtd18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.lblRateFooter,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter10,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter11,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter12,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter9,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter13,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter14,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter15,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter16,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter17,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtRateFooter18,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.picLogo,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtPayeeInfo,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtCompanyInfo,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtChequeAmountWords,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtChequeAmount,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDate8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel1,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel5,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel7,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel8,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel6,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel4,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel3,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDateLabel2,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtChequeNumber,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtDollarSign,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtSinglePayeeLine,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.txtMemo,System.ComponentModel.ISupportInitialize).BeginInit
        '
        'Detail
        '
        Me.Detail.Height = 0!
        Me.Detail.Name = "Detail"
        Me.Detail.Visible = false
        '
        'ReportHeader
        '
        Me.ReportHeader.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subStubReportHeader})
        Me.ReportHeader.Height = 0.573!
        Me.ReportHeader.Name = "ReportHeader"
        '
        'subStubReportHeader
        '
        Me.subStubReportHeader.CloseBorder = false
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
        'PageHeader
        '
        Me.PageHeader.Height = 0!
        Me.PageHeader.Name = "PageHeader"
        Me.PageHeader.Visible = false
        '
        'PageFooter
        '
        Me.PageFooter.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.txtReprint})
        Me.PageFooter.Height = 0.1763889!
        Me.PageFooter.Name = "PageFooter"
        Me.PageFooter.Visible = false
        '
        'txtReprint
        '
        Me.txtReprint.CanGrow = false
        Me.txtReprint.Height = 0.1875!
        Me.txtReprint.Left = 0!
        Me.txtReprint.Name = "txtReprint"
        Me.txtReprint.Style = "font-family: Arial; font-size: 9pt; font-weight: bold; text-align: center; ddo-c"& _ 
    "har-set: 1"
        Me.txtReprint.Text = "Reprint"
        Me.txtReprint.Top = 0!
        Me.txtReprint.Visible = false
        Me.txtReprint.Width = 8!
        '
        'GroupHeader1
        '
        Me.GroupHeader1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription1, Me.lblAmount1, Me.lblGST1, Me.lblTotal1, Me.txtDescription1, Me.txtDescription2, Me.txtDescription3, Me.txtDescription4, Me.txtDescription5, Me.txtDescription6, Me.txtDescription7, Me.txtDescription8, Me.txtDescription9, Me.txtDescription10, Me.txtDescription11, Me.txtDescription12, Me.txtAmount1, Me.txtAmount2, Me.txtAmount3, Me.txtAmount4, Me.txtAmount5, Me.txtAmount6, Me.txtAmount7, Me.txtAmount8, Me.txtAmount9, Me.txtAmount10, Me.txtAmount11, Me.txtAmount12, Me.txtGST1, Me.txtGST10, Me.txtGST11, Me.txtGST12, Me.txtGST2, Me.txtGST3, Me.txtGST4, Me.txtGST5, Me.txtGST6, Me.txtGST7, Me.txtGST8, Me.txtGST9, Me.txtTotal1, Me.txtTotal11, Me.txtTotal12, Me.txtTotal2, Me.txtTotal3, Me.txtTotal4, Me.txtTotal5, Me.txtTotal6, Me.txtTotal7, Me.txtTotal8, Me.txtTotal9, Me.txtTotal10, Me.txtDescription13, Me.txtDescription14, Me.txtDescription15, Me.txtDescription16, Me.txtDescription17, Me.txtDescription18, Me.txtAmount13, Me.txtAmount14, Me.txtAmount15, Me.txtAmount16, Me.txtAmount17, Me.txtAmount18, Me.txtGST13, Me.txtGST14, Me.txtGST15, Me.txtGST16, Me.txtGST17, Me.txtGST18, Me.txtTotal13, Me.txtTotal14, Me.txtTotal15, Me.txtTotal16, Me.txtTotal17, Me.txtTotal18, Me.txtInvoice1, Me.txtInvoice2, Me.txtInvoice3, Me.txtInvoice4, Me.txtInvoice5, Me.txtInvoice6, Me.txtInvoice7, Me.txtInvoice8, Me.txtInvoice9, Me.txtInvoice10, Me.txtInvoice11, Me.txtInvoice12, Me.txtInvoice13, Me.txtInvoice14, Me.txtInvoice15, Me.txtInvoice16, Me.txtInvoice17, Me.txtInvoice18, Me.lblInvoice1, Me.txtDescription19, Me.txtDescription20, Me.txtDescription21, Me.txtDescription22, Me.txtDescription23, Me.txtDescription24, Me.txtDescription25, Me.txtDescription26, Me.txtDescription27, Me.txtDescription28, Me.txtDescription29, Me.txtDescription30, Me.txtDescription31, Me.txtDescription32, Me.txtDescription33, Me.txtDescription34, Me.txtDescription35, Me.txtDescription36, Me.lblDescription2, Me.lblInvoice2, Me.txtInvoice19, Me.txtInvoice20, Me.txtInvoice21, Me.txtInvoice22, Me.txtInvoice23, Me.txtInvoice24, Me.txtInvoice25, Me.txtInvoice26, Me.txtInvoice27, Me.txtInvoice28, Me.txtInvoice29, Me.txtInvoice30, Me.txtInvoice31, Me.txtInvoice32, Me.txtInvoice33, Me.txtInvoice34, Me.txtInvoice35, Me.txtInvoice36, Me.lblAmount2, Me.txtAmount19, Me.txtAmount20, Me.txtAmount21, Me.txtAmount22, Me.txtAmount23, Me.txtAmount24, Me.txtAmount25, Me.txtAmount26, Me.txtAmount27, Me.txtAmount28, Me.txtAmount29, Me.txtAmount30, Me.txtAmount31, Me.txtAmount32, Me.txtAmount33, Me.txtAmount34, Me.txtAmount35, Me.txtAmount36, Me.lblGST2, Me.txtGST19, Me.txtGST20, Me.txtGST21, Me.txtGST22, Me.txtGST23, Me.txtGST24, Me.txtGST25, Me.txtGST26, Me.txtGST27, Me.txtGST28, Me.txtGST29, Me.txtGST30, Me.txtGST31, Me.txtGST32, Me.txtGST33, Me.txtGST34, Me.txtGST35, Me.txtGST36, Me.lblTotal2, Me.txtTotal19, Me.txtTotal20, Me.txtTotal21, Me.txtTotal22, Me.txtTotal23, Me.txtTotal24, Me.txtTotal25, Me.txtTotal26, Me.txtTotal27, Me.txtTotal28, Me.txtTotal29, Me.txtTotal30, Me.txtTotal31, Me.txtTotal32, Me.txtTotal33, Me.txtTotal34, Me.txtTotal35, Me.txtTotal36, Me.txtPST1, Me.txtPST10, Me.txtPST11, Me.txtPST12, Me.txtPST2, Me.txtPST3, Me.txtPST4, Me.txtPST5, Me.txtPST6, Me.txtPST7, Me.txtPST8, Me.txtPST9, Me.txtPST13, Me.txtPST14, Me.txtPST15, Me.txtPST16, Me.txtPST17, Me.txtPST18, Me.txtPST19, Me.txtPST20, Me.txtPST21, Me.txtPST22, Me.txtPST23, Me.txtPST24, Me.txtPST25, Me.txtPST26, Me.txtPST27, Me.txtPST28, Me.txtPST29, Me.txtPST30, Me.txtPST31, Me.txtPST32, Me.txtPST33, Me.txtPST34, Me.txtPST35, Me.txtPST36, Me.lblPST1, Me.lblPST2})
        Me.GroupHeader1.Height = 2.392361!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblDescription1
        '
        Me.lblDescription1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblDescription1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescription1.Height = 0.1535433!
        Me.lblDescription1.HyperLink = Nothing
        Me.lblDescription1.Left = 0!
        Me.lblDescription1.Name = "lblDescription1"
        Me.lblDescription1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-s"& _ 
    "et: 0"
        Me.lblDescription1.Text = "Memo"
        Me.lblDescription1.Top = 0!
        Me.lblDescription1.Width = 1.023622!
        '
        'lblAmount1
        '
        Me.lblAmount1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblAmount1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmount1.Height = 0.1535433!
        Me.lblAmount1.HyperLink = Nothing
        Me.lblAmount1.Left = 1.496063!
        Me.lblAmount1.Name = "lblAmount1"
        Me.lblAmount1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:"& _ 
    " right; ddo-char-set: 0"
        Me.lblAmount1.Text = "Amount"
        Me.lblAmount1.Top = 0!
        Me.lblAmount1.Width = 0.4976869!
        '
        'lblGST1
        '
        Me.lblGST1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblGST1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGST1.Height = 0.1535433!
        Me.lblGST1.HyperLink = Nothing
        Me.lblGST1.Left = 1.952879!
        Me.lblGST1.Name = "lblGST1"
        Me.lblGST1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:"& _ 
    " right; ddo-char-set: 0"
        Me.lblGST1.Text = "GST"
        Me.lblGST1.Top = 0!
        Me.lblGST1.Width = 0.551181!
        '
        'lblTotal1
        '
        Me.lblTotal1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.lblTotal1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal1.Height = 0.1535433!
        Me.lblTotal1.HyperLink = Nothing
        Me.lblTotal1.Left = 2.992126!
        Me.lblTotal1.Name = "lblTotal1"
        Me.lblTotal1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:"& _ 
    " right; ddo-char-set: 0"
        Me.lblTotal1.Text = "Total"
        Me.lblTotal1.Top = 0!
        Me.lblTotal1.Width = 0.6299212!
        '
        'txtDescription1
        '
        Me.txtDescription1.Height = 0.1535433!
        Me.txtDescription1.Left = 0!
        Me.txtDescription1.MultiLine = false
        Me.txtDescription1.Name = "txtDescription1"
        Me.txtDescription1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription1.Text = "txtDescription1"
        Me.txtDescription1.Top = 0.1889764!
        Me.txtDescription1.Width = 0.944882!
        '
        'txtDescription2
        '
        Me.txtDescription2.Height = 0.1535433!
        Me.txtDescription2.Left = 0!
        Me.txtDescription2.MultiLine = false
        Me.txtDescription2.Name = "txtDescription2"
        Me.txtDescription2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription2.Text = "txtDescription2"
        Me.txtDescription2.Top = 0.3110236!
        Me.txtDescription2.Width = 0.944882!
        '
        'txtDescription3
        '
        Me.txtDescription3.Height = 0.1535433!
        Me.txtDescription3.Left = 0!
        Me.txtDescription3.MultiLine = false
        Me.txtDescription3.Name = "txtDescription3"
        Me.txtDescription3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription3.Text = "txtDescription3"
        Me.txtDescription3.Top = 0.4330709!
        Me.txtDescription3.Width = 0.944882!
        '
        'txtDescription4
        '
        Me.txtDescription4.Height = 0.1535433!
        Me.txtDescription4.Left = 0!
        Me.txtDescription4.MultiLine = false
        Me.txtDescription4.Name = "txtDescription4"
        Me.txtDescription4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription4.Text = "txtDescription4"
        Me.txtDescription4.Top = 0.5551181!
        Me.txtDescription4.Width = 0.944882!
        '
        'txtDescription5
        '
        Me.txtDescription5.Height = 0.1535433!
        Me.txtDescription5.Left = 0!
        Me.txtDescription5.MultiLine = false
        Me.txtDescription5.Name = "txtDescription5"
        Me.txtDescription5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription5.Text = "txtDescription5"
        Me.txtDescription5.Top = 0.6771654!
        Me.txtDescription5.Width = 0.944882!
        '
        'txtDescription6
        '
        Me.txtDescription6.Height = 0.1535433!
        Me.txtDescription6.Left = 0!
        Me.txtDescription6.MultiLine = false
        Me.txtDescription6.Name = "txtDescription6"
        Me.txtDescription6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription6.Text = "txtDescription6"
        Me.txtDescription6.Top = 0.7992125!
        Me.txtDescription6.Width = 0.944882!
        '
        'txtDescription7
        '
        Me.txtDescription7.Height = 0.1535433!
        Me.txtDescription7.Left = 0!
        Me.txtDescription7.MultiLine = false
        Me.txtDescription7.Name = "txtDescription7"
        Me.txtDescription7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription7.Text = "txtDescription7"
        Me.txtDescription7.Top = 0.9212598!
        Me.txtDescription7.Width = 0.944882!
        '
        'txtDescription8
        '
        Me.txtDescription8.Height = 0.1535433!
        Me.txtDescription8.Left = 0!
        Me.txtDescription8.MultiLine = false
        Me.txtDescription8.Name = "txtDescription8"
        Me.txtDescription8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription8.Text = "txtDescription8"
        Me.txtDescription8.Top = 1.043307!
        Me.txtDescription8.Width = 0.944882!
        '
        'txtDescription9
        '
        Me.txtDescription9.Height = 0.1535433!
        Me.txtDescription9.Left = 0!
        Me.txtDescription9.MultiLine = false
        Me.txtDescription9.Name = "txtDescription9"
        Me.txtDescription9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription9.Text = "txtDescription9"
        Me.txtDescription9.Top = 1.165354!
        Me.txtDescription9.Width = 0.944882!
        '
        'txtDescription10
        '
        Me.txtDescription10.Height = 0.1535433!
        Me.txtDescription10.Left = 0!
        Me.txtDescription10.MultiLine = false
        Me.txtDescription10.Name = "txtDescription10"
        Me.txtDescription10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription10.Text = "txtDescription10"
        Me.txtDescription10.Top = 1.287401!
        Me.txtDescription10.Width = 0.944882!
        '
        'txtDescription11
        '
        Me.txtDescription11.Height = 0.1535433!
        Me.txtDescription11.Left = 0!
        Me.txtDescription11.MultiLine = false
        Me.txtDescription11.Name = "txtDescription11"
        Me.txtDescription11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription11.Text = "txtDescription11"
        Me.txtDescription11.Top = 1.409449!
        Me.txtDescription11.Width = 0.944882!
        '
        'txtDescription12
        '
        Me.txtDescription12.Height = 0.1535433!
        Me.txtDescription12.Left = 0!
        Me.txtDescription12.MultiLine = false
        Me.txtDescription12.Name = "txtDescription12"
        Me.txtDescription12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-cha"& _ 
    "r-set: 0"
        Me.txtDescription12.Text = "txtDescription12"
        Me.txtDescription12.Top = 1.531496!
        Me.txtDescription12.Width = 0.944882!
        '
        'txtAmount1
        '
        Me.txtAmount1.CanGrow = false
        Me.txtAmount1.Height = 0.1535433!
        Me.txtAmount1.Left = 1.424306!
        Me.txtAmount1.MultiLine = false
        Me.txtAmount1.Name = "txtAmount1"
        Me.txtAmount1.OutputFormat = resources.GetString("txtAmount1.OutputFormat")
        Me.txtAmount1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac"& _ 
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmount1.Text = "txtAmount1"
        Me.txtAmount1.Top = 0.1889764!
        Me.txtAmount1.Width = 0.5616688!
        '
        'txtAmount2
        '
        Me.txtAmount2.CanGrow = false
        Me.txtAmount2.Height = 0.1535433!
        Me.txtAmount2.Left = 1.424306!
        Me.txtAmount2.MultiLine = false
        Me.txtAmount2.Name = "txtAmount2"
        Me.txtAmount2.OutputFormat = resources.GetString("txtAmount2.OutputFormat")
        Me.txtAmount2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac"& _ 
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmount2.Text = "txtAmount2"
        Me.txtAmount2.Top = 0.3110236!
        Me.txtAmount2.Width = 0.5616688!
        '
        'txtAmount3
        '
        Me.txtAmount3.CanGrow = false
        Me.txtAmount3.Height = 0.1535433!
        Me.txtAmount3.Left = 1.424306!
        Me.txtAmount3.MultiLine = false
        Me.txtAmount3.Name = "txtAmount3"
        Me.txtAmount3.OutputFormat = resources.GetString("txtAmount3.OutputFormat")
        Me.txtAmount3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac"& _ 
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmount3.Text = "txtAmount3"
        Me.txtAmount3.Top = 0.4330709!
        Me.txtAmount3.Width = 0.5616688!
        '
        'txtAmount4
        '
        Me.txtAmount4.CanGrow = false
        Me.txtAmount4.Height = 0.1535433!
        Me.txtAmount4.Left = 1.424306!
        Me.txtAmount4.MultiLine = false
        Me.txtAmount4.Name = "txtAmount4"
        Me.txtAmount4.OutputFormat = resources.GetString("txtAmount4.OutputFormat")
    End Sub

End Class
