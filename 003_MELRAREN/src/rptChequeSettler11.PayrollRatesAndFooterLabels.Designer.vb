Partial Class rptChequeSettler11
	Inherits GrapeCity.ActiveReports.SectionReport

	'''<summary>
	''' Required method for Designer support - do not modify
	''' the contents of this method with the code editor.
	'''</summary>
	Private Sub InitializeComponentPart13()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
        Me.txtDedYtd18.Text = "txtDedYtd18"
        Me.txtDedYtd18.Top = 2.26378!
        Me.txtDedYtd18.Width = 0.6319444!
        '
        'txtRate1
        '
        Me.txtRate1.CanGrow = False
        Me.txtRate1.Height = 0.154!
        Me.txtRate1.Left = 1.393!
        Me.txtRate1.MultiLine = False
        Me.txtRate1.Name = "txtRate1"
        Me.txtRate1.OutputFormat = resources.GetString("txtRate1.OutputFormat")
        Me.txtRate1.Style = "font-family: Arial; font-size: 6.75pt; font-weight: normal; text-align: right; wh" &
    "ite-space: nowrap; ddo-char-set: 1"
        Me.txtRate1.Text = "txtRate1"
        Me.txtRate1.Top = 0.189!
        Me.txtRate1.Width = 0.39!
        '
        'txtRate10
        '
        Me.txtRate10.CanGrow = False
        Me.txtRate10.Height = 0.1535433!
        Me.txtRate10.Left = 1.393!
        Me.txtRate10.MultiLine = False
        Me.txtRate10.Name = "txtRate10"
        Me.txtRate10.OutputFormat = resources.GetString("txtRate10.OutputFormat")
        Me.txtRate10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate10.Text = "txtRate10"
        Me.txtRate10.Top = 1.287745!
        Me.txtRate10.Width = 0.39!
        '
        'txtRate11
        '
        Me.txtRate11.CanGrow = False
        Me.txtRate11.Height = 0.1535433!
        Me.txtRate11.Left = 1.393!
        Me.txtRate11.MultiLine = False
        Me.txtRate11.Name = "txtRate11"
        Me.txtRate11.OutputFormat = resources.GetString("txtRate11.OutputFormat")
        Me.txtRate11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate11.Text = "txtRate11"
        Me.txtRate11.Top = 1.409777!
        Me.txtRate11.Width = 0.39!
        '
        'txtRate12
        '
        Me.txtRate12.CanGrow = False
        Me.txtRate12.Height = 0.1535433!
        Me.txtRate12.Left = 1.393!
        Me.txtRate12.MultiLine = False
        Me.txtRate12.Name = "txtRate12"
        Me.txtRate12.OutputFormat = resources.GetString("txtRate12.OutputFormat")
        Me.txtRate12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate12.Text = "txtRate12"
        Me.txtRate12.Top = 1.531809!
        Me.txtRate12.Width = 0.39!
        '
        'txtRate2
        '
        Me.txtRate2.CanGrow = False
        Me.txtRate2.Height = 0.1535433!
        Me.txtRate2.Left = 1.393!
        Me.txtRate2.MultiLine = False
        Me.txtRate2.Name = "txtRate2"
        Me.txtRate2.OutputFormat = resources.GetString("txtRate2.OutputFormat")
        Me.txtRate2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate2.Text = "txtRate2"
        Me.txtRate2.Top = 0.3114887!
        Me.txtRate2.Width = 0.39!
        '
        'txtRate3
        '
        Me.txtRate3.CanGrow = False
        Me.txtRate3.Height = 0.1535433!
        Me.txtRate3.Left = 1.393!
        Me.txtRate3.MultiLine = False
        Me.txtRate3.Name = "txtRate3"
        Me.txtRate3.OutputFormat = resources.GetString("txtRate3.OutputFormat")
        Me.txtRate3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate3.Text = "txtRate3"
        Me.txtRate3.Top = 0.4335207!
        Me.txtRate3.Width = 0.39!
        '
        'txtRate4
        '
        Me.txtRate4.CanGrow = False
        Me.txtRate4.Height = 0.1535433!
        Me.txtRate4.Left = 1.393!
        Me.txtRate4.MultiLine = False
        Me.txtRate4.Name = "txtRate4"
        Me.txtRate4.OutputFormat = resources.GetString("txtRate4.OutputFormat")
        Me.txtRate4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate4.Text = "txtRate4"
        Me.txtRate4.Top = 0.5555527!
        Me.txtRate4.Width = 0.39!
        '
        'txtRate5
        '
        Me.txtRate5.CanGrow = False
        Me.txtRate5.Height = 0.1535433!
        Me.txtRate5.Left = 1.393!
        Me.txtRate5.MultiLine = False
        Me.txtRate5.Name = "txtRate5"
        Me.txtRate5.OutputFormat = resources.GetString("txtRate5.OutputFormat")
        Me.txtRate5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate5.Text = "txtRate5"
        Me.txtRate5.Top = 0.6775847!
        Me.txtRate5.Width = 0.39!
        '
        'txtRate6
        '
        Me.txtRate6.CanGrow = False
        Me.txtRate6.Height = 0.1535433!
        Me.txtRate6.Left = 1.393!
        Me.txtRate6.MultiLine = False
        Me.txtRate6.Name = "txtRate6"
        Me.txtRate6.OutputFormat = resources.GetString("txtRate6.OutputFormat")
        Me.txtRate6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate6.Text = "txtRate6"
        Me.txtRate6.Top = 0.7996167!
        Me.txtRate6.Width = 0.39!
        '
        'txtRate7
        '
        Me.txtRate7.CanGrow = False
        Me.txtRate7.Height = 0.1535433!
        Me.txtRate7.Left = 1.393!
        Me.txtRate7.MultiLine = False
        Me.txtRate7.Name = "txtRate7"
        Me.txtRate7.OutputFormat = resources.GetString("txtRate7.OutputFormat")
        Me.txtRate7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate7.Text = "txtRate7"
        Me.txtRate7.Top = 0.9216487!
        Me.txtRate7.Width = 0.39!
        '
        'txtRate8
        '
        Me.txtRate8.CanGrow = False
        Me.txtRate8.Height = 0.1535433!
        Me.txtRate8.Left = 1.393!
        Me.txtRate8.MultiLine = False
        Me.txtRate8.Name = "txtRate8"
        Me.txtRate8.OutputFormat = resources.GetString("txtRate8.OutputFormat")
        Me.txtRate8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate8.Text = "txtRate8"
        Me.txtRate8.Top = 1.043681!
        Me.txtRate8.Width = 0.39!
        '
        'txtRate9
        '
        Me.txtRate9.CanGrow = False
        Me.txtRate9.Height = 0.1535433!
        Me.txtRate9.Left = 1.393!
        Me.txtRate9.MultiLine = False
        Me.txtRate9.Name = "txtRate9"
        Me.txtRate9.OutputFormat = resources.GetString("txtRate9.OutputFormat")
        Me.txtRate9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate9.Text = "txtRate9"
        Me.txtRate9.Top = 1.165713!
        Me.txtRate9.Width = 0.39!
        '
        'txtRate13
        '
        Me.txtRate13.CanGrow = False
        Me.txtRate13.Height = 0.1535433!
        Me.txtRate13.Left = 1.393!
        Me.txtRate13.MultiLine = False
        Me.txtRate13.Name = "txtRate13"
        Me.txtRate13.OutputFormat = resources.GetString("txtRate13.OutputFormat")
        Me.txtRate13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate13.Text = "txtRate13"
        Me.txtRate13.Top = 1.653841!
        Me.txtRate13.Width = 0.39!
        '
        'txtRate14
        '
        Me.txtRate14.CanGrow = False
        Me.txtRate14.Height = 0.1535433!
        Me.txtRate14.Left = 1.393!
        Me.txtRate14.MultiLine = False
        Me.txtRate14.Name = "txtRate14"
        Me.txtRate14.OutputFormat = resources.GetString("txtRate14.OutputFormat")
        Me.txtRate14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate14.Text = "txtRate14"
        Me.txtRate14.Top = 1.775873!
        Me.txtRate14.Width = 0.39!
        '
        'txtRate15
        '
        Me.txtRate15.CanGrow = False
        Me.txtRate15.Height = 0.1535433!
        Me.txtRate15.Left = 1.393!
        Me.txtRate15.MultiLine = False
        Me.txtRate15.Name = "txtRate15"
        Me.txtRate15.OutputFormat = resources.GetString("txtRate15.OutputFormat")
        Me.txtRate15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate15.Text = "txtRate15"
        Me.txtRate15.Top = 1.897905!
        Me.txtRate15.Width = 0.39!
        '
        'txtRate16
        '
        Me.txtRate16.CanGrow = False
        Me.txtRate16.Height = 0.1535433!
        Me.txtRate16.Left = 1.393!
        Me.txtRate16.MultiLine = False
        Me.txtRate16.Name = "txtRate16"
        Me.txtRate16.OutputFormat = resources.GetString("txtRate16.OutputFormat")
        Me.txtRate16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate16.Text = "txtRate16"
        Me.txtRate16.Top = 2.019937!
        Me.txtRate16.Width = 0.39!
        '
        'txtRate17
        '
        Me.txtRate17.CanGrow = False
        Me.txtRate17.Height = 0.1535433!
        Me.txtRate17.Left = 1.393!
        Me.txtRate17.MultiLine = False
        Me.txtRate17.Name = "txtRate17"
        Me.txtRate17.OutputFormat = resources.GetString("txtRate17.OutputFormat")
        Me.txtRate17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate17.Text = "txtRate17"
        Me.txtRate17.Top = 2.141969!
        Me.txtRate17.Width = 0.39!
        '
        'txtRate18
        '
        Me.txtRate18.CanGrow = False
        Me.txtRate18.Height = 0.1535433!
        Me.txtRate18.Left = 1.393!
        Me.txtRate18.MultiLine = False
        Me.txtRate18.Name = "txtRate18"
        Me.txtRate18.OutputFormat = resources.GetString("txtRate18.OutputFormat")
        Me.txtRate18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRate18.Text = "txtRate18"
        Me.txtRate18.Top = 2.264!
        Me.txtRate18.Width = 0.39!
        '
        'lblRate
        '
        Me.lblRate.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRate.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRate.Height = 0.1535433!
        Me.lblRate.HyperLink = Nothing
        Me.lblRate.Left = 1.214!
        Me.lblRate.Name = "lblRate"
        Me.lblRate.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-c" &
    "har-set: 0"
        Me.lblRate.Text = "Rate"
        Me.lblRate.Top = 0.0!
        Me.lblRate.Width = 0.5687501!
        '
        'GroupFooter2
        '
        Me.GroupFooter2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblHoursFooter, Me.lblPayAmountFooter, Me.lblDeductionFooter, Me.lblDeductionYtdFooter, Me.lblPayTypeFooter, Me.lblPayYtdFooter, Me.lblBenefitFooter, Me.lblBenefitAmountFooter, Me.lblBenefitYtdFooter, Me.lblDeductionAmountFooter, Me.txtPayFooter1, Me.txtPayFooter10, Me.txtPayFooter11, Me.txtPayFooter12, Me.txtPayFooter2, Me.txtPayFooter3, Me.txtPayFooter4, Me.txtPayFooter5, Me.txtPayFooter6, Me.txtPayFooter7, Me.txtPayFooter8, Me.txtPayFooter9, Me.txtHoursFooter1, Me.txtHoursFooter10, Me.txtHoursFooter11, Me.txtHoursFooter12, Me.txtHoursFooter2, Me.txtHoursFooter3, Me.txtHoursFooter4, Me.txtHoursFooter5, Me.txtHoursFooter6, Me.txtHoursFooter7, Me.txtHoursFooter8, Me.txtHoursFooter9, Me.txtPayFooterAmt1, Me.txtPayFooterAmt10, Me.txtPayFooterAmt11, Me.txtPayFooterAmt12, Me.txtPayFooterAmt2, Me.txtPayFooterAmt3, Me.txtPayFooterAmt4, Me.txtPayFooterAmt5, Me.txtPayFooterAmt6, Me.txtPayFooterAmt7, Me.txtPayFooterAmt8, Me.txtPayFooterAmt9, Me.txtPayFooterYtd1, Me.txtPayFooterYtd2, Me.txtPayFooterYtd3, Me.txtPayFooterYtd4, Me.txtPayFooterYtd5, Me.txtPayFooterYtd6, Me.txtPayFooterYtd7, Me.txtPayFooterYtd8, Me.txtPayFooterYtd9, Me.txtPayFooterYtd10, Me.txtPayFooterYtd11, Me.txtPayFooterYtd12, Me.txtBenFooter1, Me.txtBenFooter2, Me.txtBenFooter3, Me.txtBenFooter4, Me.txtBenFooter5, Me.txtBenFooter6, Me.txtBenFooter7, Me.txtBenFooter8, Me.txtBenFooter9, Me.txtBenFooter10, Me.txtBenFooter11, Me.txtBenFooter12, Me.txtBenFooterAmt1, Me.txtBenFooterAmt2, Me.txtBenFooterAmt3, Me.txtBenFooterAmt4, Me.txtBenFooterAmt5, Me.txtBenFooterAmt6, Me.txtBenFooterAmt7, Me.txtBenFooterAmt8, Me.txtBenFooterAmt9, Me.txtBenFooterAmt10, Me.txtBenFooterAmt11, Me.txtBenFooterAmt12, Me.txtBenFooterYtd1, Me.txtBenFooterYtd2, Me.txtBenFooterYtd3, Me.txtBenFooterYtd4, Me.txtBenFooterYtd5, Me.txtBenFooterYtd6, Me.txtBenFooterYtd7, Me.txtBenFooterYtd8, Me.txtBenFooterYtd9, Me.txtBenFooterYtd10, Me.txtBenFooterYtd11, Me.txtBenFooterYtd12, Me.txtDedFooter1, Me.txtDedFooter2, Me.txtDedFooter3, Me.txtDedFooter4, Me.txtDedFooter5, Me.txtDedFooter6, Me.txtDedFooter7, Me.txtDedFooter8, Me.txtDedFooter9, Me.txtDedFooter10, Me.txtDedFooter11, Me.txtDedFooter12, Me.txtDedFooterAmt1, Me.txtDedFooterAmt10, Me.txtDedFooterAmt11, Me.txtDedFooterAmt12, Me.txtDedFooterAmt2, Me.txtDedFooterAmt3, Me.txtDedFooterAmt4, Me.txtDedFooterAmt5, Me.txtDedFooterAmt6, Me.txtDedFooterAmt7, Me.txtDedFooterAmt8, Me.txtDedFooterAmt9, Me.txtDedFooterYtd1, Me.txtDedFooterYtd2, Me.txtDedFooterYtd3, Me.txtDedFooterYtd4, Me.txtDedFooterYtd5, Me.txtDedFooterYtd6, Me.txtDedFooterYtd7, Me.txtDedFooterYtd8, Me.txtDedFooterYtd9, Me.txtDedFooterYtd10, Me.txtDedFooterYtd11, Me.txtDedFooterYtd12, Me.txtPayFooter13, Me.txtPayFooter14, Me.txtPayFooter15, Me.txtPayFooter16, Me.txtPayFooter17, Me.txtPayFooter18, Me.txtHoursFooter13, Me.txtHoursFooter14, Me.txtHoursFooter15, Me.txtHoursFooter16, Me.txtHoursFooter17, Me.txtHoursFooter18, Me.txtPayFooterAmt13, Me.txtPayFooterAmt14, Me.txtPayFooterAmt15, Me.txtPayFooterAmt16, Me.txtPayFooterAmt17, Me.txtPayFooterAmt18, Me.txtPayFooterYtd13, Me.txtPayFooterYtd14, Me.txtPayFooterYtd15, Me.txtPayFooterYtd16, Me.txtPayFooterYtd17, Me.txtPayFooterYtd18, Me.txtBenFooter13, Me.txtBenFooter14, Me.txtBenFooter15, Me.txtBenFooter16, Me.txtBenFooter17, Me.txtBenFooter18, Me.txtBenFooterAmt13, Me.txtBenFooterAmt14, Me.txtBenFooterAmt15, Me.txtBenFooterAmt16, Me.txtBenFooterAmt17, Me.txtBenFooterAmt18, Me.txtBenFooterYtd13, Me.txtBenFooterYtd14, Me.txtBenFooterYtd15, Me.txtBenFooterYtd16, Me.txtBenFooterYtd17, Me.txtBenFooterYtd18, Me.txtDedFooter13, Me.txtDedFooter14, Me.txtDedFooter15, Me.txtDedFooter16, Me.txtDedFooter17, Me.txtDedFooter18, Me.txtDedFooterAmt13, Me.txtDedFooterAmt14, Me.txtDedFooterAmt15, Me.txtDedFooterAmt16, Me.txtDedFooterAmt17, Me.txtDedFooterAmt18, Me.txtDedFooterYtd13, Me.txtDedFooterYtd14, Me.txtDedFooterYtd15, Me.txtDedFooterYtd16, Me.txtDedFooterYtd17, Me.txtDedFooterYtd18, Me.lblRateFooter, Me.txtRateFooter1, Me.txtRateFooter10, Me.txtRateFooter11, Me.txtRateFooter12, Me.txtRateFooter2, Me.txtRateFooter3, Me.txtRateFooter4, Me.txtRateFooter5, Me.txtRateFooter6, Me.txtRateFooter7, Me.txtRateFooter8, Me.txtRateFooter9, Me.txtRateFooter13, Me.txtRateFooter14, Me.txtRateFooter15, Me.txtRateFooter16, Me.txtRateFooter17, Me.txtRateFooter18})
        Me.GroupFooter2.Height = 2.417741!
        Me.GroupFooter2.Name = "GroupFooter2"
        '
        'lblHoursFooter
        '
        Me.lblHoursFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHoursFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblHoursFooter.Height = 0.1535433!
        Me.lblHoursFooter.HyperLink = Nothing
        Me.lblHoursFooter.Left = 0.7583333!
        Me.lblHoursFooter.Name = "lblHoursFooter"
        Me.lblHoursFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-c" &
    "har-set: 0"
        Me.lblHoursFooter.Text = "Hours"
        Me.lblHoursFooter.Top = 0.0!
        Me.lblHoursFooter.Width = 0.5687501!
        '
        'lblPayAmountFooter
        '
        Me.lblPayAmountFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPayAmountFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayAmountFooter.Height = 0.1535433!
        Me.lblPayAmountFooter.HyperLink = Nothing
        Me.lblPayAmountFooter.Left = 1.766!
        Me.lblPayAmountFooter.Name = "lblPayAmountFooter"
        Me.lblPayAmountFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblPayAmountFooter.Text = "Amount"
        Me.lblPayAmountFooter.Top = 0.0!
        Me.lblPayAmountFooter.Width = 0.6319444!
        '
        'lblDeductionFooter
        '
        Me.lblDeductionFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeductionFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeductionFooter.Height = 0.1535433!
        Me.lblDeductionFooter.HyperLink = Nothing
        Me.lblDeductionFooter.Left = 5.371528!
        Me.lblDeductionFooter.Name = "lblDeductionFooter"
        Me.lblDeductionFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.lblDeductionFooter.Text = "Deduction"
        Me.lblDeductionFooter.Top = 0.0!
        Me.lblDeductionFooter.Width = 0.7583333!
        '
        'lblDeductionYtdFooter
        '
        Me.lblDeductionYtdFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeductionYtdFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeductionYtdFooter.Height = 0.1535433!
        Me.lblDeductionYtdFooter.HyperLink = Nothing
        Me.lblDeductionYtdFooter.Left = 6.761806!
        Me.lblDeductionYtdFooter.Name = "lblDeductionYtdFooter"
        Me.lblDeductionYtdFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo" &
    "-char-set: 0"
        Me.lblDeductionYtdFooter.Text = "YTD"
        Me.lblDeductionYtdFooter.Top = 0.0!
        Me.lblDeductionYtdFooter.Width = 0.6951389!
        '
        'lblPayTypeFooter
        '
        Me.lblPayTypeFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPayTypeFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayTypeFooter.Height = 0.1535433!
        Me.lblPayTypeFooter.HyperLink = Nothing
        Me.lblPayTypeFooter.Left = 0.0!
        Me.lblPayTypeFooter.Name = "lblPayTypeFooter"
        Me.lblPayTypeFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.lblPayTypeFooter.Text = "Pay Type"
        Me.lblPayTypeFooter.Top = 0.0!
        Me.lblPayTypeFooter.Width = 0.7583333!
        '
        'lblPayYtdFooter
        '
        Me.lblPayYtdFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPayYtdFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPayYtdFooter.Height = 0.1535433!
        Me.lblPayYtdFooter.HyperLink = Nothing
        Me.lblPayYtdFooter.Left = 2.397945!
        Me.lblPayYtdFooter.Name = "lblPayYtdFooter"
        Me.lblPayYtdFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblPayYtdFooter.Text = "YTD"
        Me.lblPayYtdFooter.Top = 0.0!
        Me.lblPayYtdFooter.Width = 0.6951389!
        '
        'lblBenefitFooter
        '
        Me.lblBenefitFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBenefitFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenefitFooter.Height = 0.1535433!
        Me.lblBenefitFooter.HyperLink = Nothing
        Me.lblBenefitFooter.Left = 3.192!
        Me.lblBenefitFooter.Name = "lblBenefitFooter"
        Me.lblBenefitFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; ddo-char-set: 0"
        Me.lblBenefitFooter.Text = "Benefit"
        Me.lblBenefitFooter.Top = 0.0!
        Me.lblBenefitFooter.Width = 0.7583333!
        '
        'lblBenefitAmountFooter
        '
        Me.lblBenefitAmountFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBenefitAmountFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenefitAmountFooter.Height = 0.1535433!
        Me.lblBenefitAmountFooter.HyperLink = Nothing
        Me.lblBenefitAmountFooter.Left = 3.950332!
        Me.lblBenefitAmountFooter.Name = "lblBenefitAmountFooter"
        Me.lblBenefitAmountFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo" &
    "-char-set: 0"
        Me.lblBenefitAmountFooter.Text = "Amount"
        Me.lblBenefitAmountFooter.Top = 0.0!
        Me.lblBenefitAmountFooter.Width = 0.6319444!
        '
        'lblBenefitYtdFooter
        '
        Me.lblBenefitYtdFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblBenefitYtdFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblBenefitYtdFooter.Height = 0.1535433!
        Me.lblBenefitYtdFooter.HyperLink = Nothing
        Me.lblBenefitYtdFooter.Left = 4.582276!
        Me.lblBenefitYtdFooter.Name = "lblBenefitYtdFooter"
        Me.lblBenefitYtdFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.lblBenefitYtdFooter.Text = "YTD"
        Me.lblBenefitYtdFooter.Top = 0.0!
        Me.lblBenefitYtdFooter.Width = 0.6951389!
        '
        'lblDeductionAmountFooter
        '
        Me.lblDeductionAmountFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDeductionAmountFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDeductionAmountFooter.Height = 0.1535433!
        Me.lblDeductionAmountFooter.HyperLink = Nothing
        Me.lblDeductionAmountFooter.Left = 6.129861!
        Me.lblDeductionAmountFooter.Name = "lblDeductionAmountFooter"
        Me.lblDeductionAmountFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo" &
    "-char-set: 0"
        Me.lblDeductionAmountFooter.Text = "Amount"
        Me.lblDeductionAmountFooter.Top = 0.0!
        Me.lblDeductionAmountFooter.Width = 0.6319444!
        '
        'txtPayFooter1
        '
        Me.txtPayFooter1.Height = 0.1535433!
        Me.txtPayFooter1.Left = 0.0!
        Me.txtPayFooter1.MultiLine = False
        Me.txtPayFooter1.Name = "txtPayFooter1"
        Me.txtPayFooter1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter1.Text = "txtPayFooter1"
        Me.txtPayFooter1.Top = 0.1895833!
        Me.txtPayFooter1.Width = 0.7583333!
        '
        'txtPayFooter10
        '
        Me.txtPayFooter10.Height = 0.1535433!
        Me.txtPayFooter10.Left = 0.0!
        Me.txtPayFooter10.MultiLine = False
        Me.txtPayFooter10.Name = "txtPayFooter10"
        Me.txtPayFooter10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter10.Text = "txtPayFooter10"
        Me.txtPayFooter10.Top = 1.287401!
        Me.txtPayFooter10.Width = 0.7583333!
        '
        'txtPayFooter11
        '
        Me.txtPayFooter11.Height = 0.1535433!
        Me.txtPayFooter11.Left = 0.0!
        Me.txtPayFooter11.MultiLine = False
        Me.txtPayFooter11.Name = "txtPayFooter11"
        Me.txtPayFooter11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter11.Text = "txtPayFooter11"
        Me.txtPayFooter11.Top = 1.409449!
        Me.txtPayFooter11.Width = 0.7583333!
        '
        'txtPayFooter12
        '
        Me.txtPayFooter12.Height = 0.1535433!
        Me.txtPayFooter12.Left = 0.0!
        Me.txtPayFooter12.MultiLine = False
        Me.txtPayFooter12.Name = "txtPayFooter12"
        Me.txtPayFooter12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter12.Text = "txtPayFooter12"
        Me.txtPayFooter12.Top = 1.531496!
        Me.txtPayFooter12.Width = 0.7583333!
        '
        'txtPayFooter2
        '
        Me.txtPayFooter2.Height = 0.1535433!
        Me.txtPayFooter2.Left = 0.0!
        Me.txtPayFooter2.MultiLine = False
        Me.txtPayFooter2.Name = "txtPayFooter2"
        Me.txtPayFooter2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter2.Text = "txtPayFooter2"
        Me.txtPayFooter2.Top = 0.3110236!
        Me.txtPayFooter2.Width = 0.7583333!
        '
        'txtPayFooter3
        '
        Me.txtPayFooter3.Height = 0.1535433!
        Me.txtPayFooter3.Left = 0.0!
        Me.txtPayFooter3.MultiLine = False
        Me.txtPayFooter3.Name = "txtPayFooter3"
        Me.txtPayFooter3.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter3.Text = "txtPayFooter3"
        Me.txtPayFooter3.Top = 0.4330709!
        Me.txtPayFooter3.Width = 0.7583333!
        '
        'txtPayFooter4
        '
        Me.txtPayFooter4.Height = 0.1535433!
        Me.txtPayFooter4.Left = 0.0!
        Me.txtPayFooter4.MultiLine = False
        Me.txtPayFooter4.Name = "txtPayFooter4"
        Me.txtPayFooter4.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter4.Text = "txtPayFooter4"
        Me.txtPayFooter4.Top = 0.5551181!
        Me.txtPayFooter4.Width = 0.7583333!
        '
        'txtPayFooter5
        '
        Me.txtPayFooter5.Height = 0.1535433!
        Me.txtPayFooter5.Left = 0.0!
        Me.txtPayFooter5.MultiLine = False
        Me.txtPayFooter5.Name = "txtPayFooter5"
        Me.txtPayFooter5.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter5.Text = "txtPayFooter5"
        Me.txtPayFooter5.Top = 0.6771654!
        Me.txtPayFooter5.Width = 0.7583333!
        '
        'txtPayFooter6
        '
        Me.txtPayFooter6.Height = 0.1535433!
        Me.txtPayFooter6.Left = 0.0!
        Me.txtPayFooter6.MultiLine = False
        Me.txtPayFooter6.Name = "txtPayFooter6"
        Me.txtPayFooter6.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter6.Text = "txtPayFooter6"
        Me.txtPayFooter6.Top = 0.7992125!
        Me.txtPayFooter6.Width = 0.7583333!
        '
        'txtPayFooter7
        '
        Me.txtPayFooter7.Height = 0.1535433!
        Me.txtPayFooter7.Left = 0.0!
        Me.txtPayFooter7.MultiLine = False
        Me.txtPayFooter7.Name = "txtPayFooter7"
        Me.txtPayFooter7.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter7.Text = "txtPayFooter7"
        Me.txtPayFooter7.Top = 0.9212598!
        Me.txtPayFooter7.Width = 0.7583333!
        '
        'txtPayFooter8
        '
        Me.txtPayFooter8.Height = 0.1535433!
        Me.txtPayFooter8.Left = 0.0!
        Me.txtPayFooter8.MultiLine = False
        Me.txtPayFooter8.Name = "txtPayFooter8"
        Me.txtPayFooter8.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter8.Text = "txtPayFooter8"
        Me.txtPayFooter8.Top = 1.043307!
        Me.txtPayFooter8.Width = 0.7583333!
        '
        'txtPayFooter9
        '
        Me.txtPayFooter9.Height = 0.1535433!
        Me.txtPayFooter9.Left = 0.0!
        Me.txtPayFooter9.MultiLine = False
        Me.txtPayFooter9.Name = "txtPayFooter9"
        Me.txtPayFooter9.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter9.Text = "txtPayFooter9"
        Me.txtPayFooter9.Top = 1.165354!
        Me.txtPayFooter9.Width = 0.7583333!
        '
        'txtHoursFooter1
        '
        Me.txtHoursFooter1.CanGrow = False
        Me.txtHoursFooter1.Height = 0.1535433!
        Me.txtHoursFooter1.Left = 0.8215278!
        Me.txtHoursFooter1.MultiLine = False
        Me.txtHoursFooter1.Name = "txtHoursFooter1"
        Me.txtHoursFooter1.OutputFormat = resources.GetString("txtHoursFooter1.OutputFormat")
        Me.txtHoursFooter1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter1.Text = "txtHoursFooter1"
        Me.txtHoursFooter1.Top = 0.1895833!
        Me.txtHoursFooter1.Width = 0.5055556!
        '
        'txtHoursFooter10
        '
        Me.txtHoursFooter10.CanGrow = False
        Me.txtHoursFooter10.Height = 0.1535433!
        Me.txtHoursFooter10.Left = 0.8215278!
        Me.txtHoursFooter10.MultiLine = False
        Me.txtHoursFooter10.Name = "txtHoursFooter10"
        Me.txtHoursFooter10.OutputFormat = resources.GetString("txtHoursFooter10.OutputFormat")
        Me.txtHoursFooter10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter10.Text = "txtHoursFooter10"
        Me.txtHoursFooter10.Top = 1.287401!
        Me.txtHoursFooter10.Width = 0.5055556!
        '
        'txtHoursFooter11
        '
        Me.txtHoursFooter11.CanGrow = False
        Me.txtHoursFooter11.Height = 0.1535433!
        Me.txtHoursFooter11.Left = 0.8215278!
        Me.txtHoursFooter11.MultiLine = False
        Me.txtHoursFooter11.Name = "txtHoursFooter11"
        Me.txtHoursFooter11.OutputFormat = resources.GetString("txtHoursFooter11.OutputFormat")
        Me.txtHoursFooter11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter11.Text = "txtHoursFooter11"
        Me.txtHoursFooter11.Top = 1.409449!
        Me.txtHoursFooter11.Width = 0.5055556!
        '
        'txtHoursFooter12
        '
        Me.txtHoursFooter12.CanGrow = False
        Me.txtHoursFooter12.Height = 0.1535433!
        Me.txtHoursFooter12.Left = 0.8215278!
        Me.txtHoursFooter12.MultiLine = False
        Me.txtHoursFooter12.Name = "txtHoursFooter12"
        Me.txtHoursFooter12.OutputFormat = resources.GetString("txtHoursFooter12.OutputFormat")
        Me.txtHoursFooter12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter12.Text = "txtHoursFooter12"
        Me.txtHoursFooter12.Top = 1.531496!
        Me.txtHoursFooter12.Width = 0.5055556!
        '
        'txtHoursFooter2
        '
        Me.txtHoursFooter2.CanGrow = False
        Me.txtHoursFooter2.Height = 0.1535433!
        Me.txtHoursFooter2.Left = 0.8215278!
        Me.txtHoursFooter2.MultiLine = False
        Me.txtHoursFooter2.Name = "txtHoursFooter2"
        Me.txtHoursFooter2.OutputFormat = resources.GetString("txtHoursFooter2.OutputFormat")
        Me.txtHoursFooter2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter2.Text = "txtHoursFooter2"
        Me.txtHoursFooter2.Top = 0.3110236!
        Me.txtHoursFooter2.Width = 0.5055556!
        '
        'txtHoursFooter3
        '
        Me.txtHoursFooter3.CanGrow = False
        Me.txtHoursFooter3.Height = 0.1535433!
        Me.txtHoursFooter3.Left = 0.8215278!
        Me.txtHoursFooter3.MultiLine = False
        Me.txtHoursFooter3.Name = "txtHoursFooter3"
        Me.txtHoursFooter3.OutputFormat = resources.GetString("txtHoursFooter3.OutputFormat")
        Me.txtHoursFooter3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter3.Text = "txtHoursFooter3"
        Me.txtHoursFooter3.Top = 0.4330709!
        Me.txtHoursFooter3.Width = 0.5055556!
        '
        'txtHoursFooter4
        '
        Me.txtHoursFooter4.CanGrow = False
        Me.txtHoursFooter4.Height = 0.1535433!
        Me.txtHoursFooter4.Left = 0.8215278!
        Me.txtHoursFooter4.MultiLine = False
        Me.txtHoursFooter4.Name = "txtHoursFooter4"
        Me.txtHoursFooter4.OutputFormat = resources.GetString("txtHoursFooter4.OutputFormat")
        Me.txtHoursFooter4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter4.Text = "txtHoursFooter4"
        Me.txtHoursFooter4.Top = 0.5551181!
        Me.txtHoursFooter4.Width = 0.5055556!
        '
        'txtHoursFooter5
        '
        Me.txtHoursFooter5.CanGrow = False
        Me.txtHoursFooter5.Height = 0.1535433!
        Me.txtHoursFooter5.Left = 0.8215278!
        Me.txtHoursFooter5.MultiLine = False
        Me.txtHoursFooter5.Name = "txtHoursFooter5"
        Me.txtHoursFooter5.OutputFormat = resources.GetString("txtHoursFooter5.OutputFormat")
        Me.txtHoursFooter5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter5.Text = "txtHoursFooter5"
        Me.txtHoursFooter5.Top = 0.6771654!
        Me.txtHoursFooter5.Width = 0.5055556!
        '
        'txtHoursFooter6
        '
        Me.txtHoursFooter6.CanGrow = False
        Me.txtHoursFooter6.Height = 0.1535433!
        Me.txtHoursFooter6.Left = 0.8215278!
        Me.txtHoursFooter6.MultiLine = False
        Me.txtHoursFooter6.Name = "txtHoursFooter6"
        Me.txtHoursFooter6.OutputFormat = resources.GetString("txtHoursFooter6.OutputFormat")
        Me.txtHoursFooter6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter6.Text = "txtHoursFooter6"
        Me.txtHoursFooter6.Top = 0.7992125!
        Me.txtHoursFooter6.Width = 0.5055556!
        '
        'txtHoursFooter7
        '
        Me.txtHoursFooter7.CanGrow = False
        Me.txtHoursFooter7.Height = 0.1535433!
        Me.txtHoursFooter7.Left = 0.8215278!
        Me.txtHoursFooter7.MultiLine = False
        Me.txtHoursFooter7.Name = "txtHoursFooter7"
        Me.txtHoursFooter7.OutputFormat = resources.GetString("txtHoursFooter7.OutputFormat")
        Me.txtHoursFooter7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter7.Text = "txtHoursFooter7"
        Me.txtHoursFooter7.Top = 0.9212598!
        Me.txtHoursFooter7.Width = 0.5055556!
        '
        'txtHoursFooter8
        '
        Me.txtHoursFooter8.CanGrow = False
        Me.txtHoursFooter8.Height = 0.1535433!
        Me.txtHoursFooter8.Left = 0.8215278!
        Me.txtHoursFooter8.MultiLine = False
        Me.txtHoursFooter8.Name = "txtHoursFooter8"
        Me.txtHoursFooter8.OutputFormat = resources.GetString("txtHoursFooter8.OutputFormat")
        Me.txtHoursFooter8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter8.Text = "txtHoursFooter8"
        Me.txtHoursFooter8.Top = 1.043307!
        Me.txtHoursFooter8.Width = 0.5055556!
        '
        'txtHoursFooter9
        '
        Me.txtHoursFooter9.CanGrow = False
        Me.txtHoursFooter9.Height = 0.1535433!
        Me.txtHoursFooter9.Left = 0.8215278!
        Me.txtHoursFooter9.MultiLine = False
        Me.txtHoursFooter9.Name = "txtHoursFooter9"
        Me.txtHoursFooter9.OutputFormat = resources.GetString("txtHoursFooter9.OutputFormat")
        Me.txtHoursFooter9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter9.Text = "txtHoursFooter9"
        Me.txtHoursFooter9.Top = 1.165354!
        Me.txtHoursFooter9.Width = 0.5055556!
        '
        'txtPayFooterAmt1
        '
        Me.txtPayFooterAmt1.CanGrow = False
        Me.txtPayFooterAmt1.Height = 0.1535433!
        Me.txtPayFooterAmt1.Left = 1.829195!
        Me.txtPayFooterAmt1.MultiLine = False
        Me.txtPayFooterAmt1.Name = "txtPayFooterAmt1"
        Me.txtPayFooterAmt1.OutputFormat = resources.GetString("txtPayFooterAmt1.OutputFormat")
        Me.txtPayFooterAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt1.Text = "txtPayFooterAmt1"
        Me.txtPayFooterAmt1.Top = 0.1895833!
        Me.txtPayFooterAmt1.Width = 0.5687501!
        '
        'txtPayFooterAmt10
        '
        Me.txtPayFooterAmt10.CanGrow = False
        Me.txtPayFooterAmt10.Height = 0.1535433!
        Me.txtPayFooterAmt10.Left = 1.829195!
        Me.txtPayFooterAmt10.MultiLine = False
        Me.txtPayFooterAmt10.Name = "txtPayFooterAmt10"
        Me.txtPayFooterAmt10.OutputFormat = resources.GetString("txtPayFooterAmt10.OutputFormat")
        Me.txtPayFooterAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt10.Text = "txtPayFooterAmt10"
        Me.txtPayFooterAmt10.Top = 1.287401!
        Me.txtPayFooterAmt10.Width = 0.5687501!
        '
        'txtPayFooterAmt11
        '
        Me.txtPayFooterAmt11.CanGrow = False
        Me.txtPayFooterAmt11.Height = 0.1535433!
        Me.txtPayFooterAmt11.Left = 1.829195!
        Me.txtPayFooterAmt11.MultiLine = False
        Me.txtPayFooterAmt11.Name = "txtPayFooterAmt11"
        Me.txtPayFooterAmt11.OutputFormat = resources.GetString("txtPayFooterAmt11.OutputFormat")
        Me.txtPayFooterAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt11.Text = "txtPayFooterAmt11"
        Me.txtPayFooterAmt11.Top = 1.409449!
        Me.txtPayFooterAmt11.Width = 0.5687501!
        '
        'txtPayFooterAmt12
        '
        Me.txtPayFooterAmt12.CanGrow = False
        Me.txtPayFooterAmt12.Height = 0.1535433!
        Me.txtPayFooterAmt12.Left = 1.829195!
        Me.txtPayFooterAmt12.MultiLine = False
        Me.txtPayFooterAmt12.Name = "txtPayFooterAmt12"
        Me.txtPayFooterAmt12.OutputFormat = resources.GetString("txtPayFooterAmt12.OutputFormat")
        Me.txtPayFooterAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt12.Text = "txtPayFooterAmt12"
        Me.txtPayFooterAmt12.Top = 1.531496!
        Me.txtPayFooterAmt12.Width = 0.5687501!
        '
        'txtPayFooterAmt2
        '
        Me.txtPayFooterAmt2.CanGrow = False
        Me.txtPayFooterAmt2.Height = 0.1535433!
        Me.txtPayFooterAmt2.Left = 1.829195!
        Me.txtPayFooterAmt2.MultiLine = False
        Me.txtPayFooterAmt2.Name = "txtPayFooterAmt2"
        Me.txtPayFooterAmt2.OutputFormat = resources.GetString("txtPayFooterAmt2.OutputFormat")
        Me.txtPayFooterAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt2.Text = "txtPayFooterAmt2"
        Me.txtPayFooterAmt2.Top = 0.3110236!
        Me.txtPayFooterAmt2.Width = 0.5687501!
        '
        'txtPayFooterAmt3
        '
        Me.txtPayFooterAmt3.CanGrow = False
        Me.txtPayFooterAmt3.Height = 0.1535433!
        Me.txtPayFooterAmt3.Left = 1.829195!
        Me.txtPayFooterAmt3.MultiLine = False
        Me.txtPayFooterAmt3.Name = "txtPayFooterAmt3"
        Me.txtPayFooterAmt3.OutputFormat = resources.GetString("txtPayFooterAmt3.OutputFormat")
        Me.txtPayFooterAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt3.Text = "txtPayFooterAmt3"
        Me.txtPayFooterAmt3.Top = 0.4330709!
        Me.txtPayFooterAmt3.Width = 0.5687501!
        '
        'txtPayFooterAmt4
        '
        Me.txtPayFooterAmt4.CanGrow = False
        Me.txtPayFooterAmt4.Height = 0.1535433!
        Me.txtPayFooterAmt4.Left = 1.829195!
        Me.txtPayFooterAmt4.MultiLine = False
        Me.txtPayFooterAmt4.Name = "txtPayFooterAmt4"
        Me.txtPayFooterAmt4.OutputFormat = resources.GetString("txtPayFooterAmt4.OutputFormat")
        Me.txtPayFooterAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt4.Text = "txtPayFooterAmt4"
        Me.txtPayFooterAmt4.Top = 0.5551181!
        Me.txtPayFooterAmt4.Width = 0.5687501!
        '
        'txtPayFooterAmt5
        '
        Me.txtPayFooterAmt5.CanGrow = False
        Me.txtPayFooterAmt5.Height = 0.1535433!
        Me.txtPayFooterAmt5.Left = 1.829195!
        Me.txtPayFooterAmt5.MultiLine = False
        Me.txtPayFooterAmt5.Name = "txtPayFooterAmt5"
        Me.txtPayFooterAmt5.OutputFormat = resources.GetString("txtPayFooterAmt5.OutputFormat")
        Me.txtPayFooterAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt5.Text = "txtPayFooterAmt5"
        Me.txtPayFooterAmt5.Top = 0.6771654!
        Me.txtPayFooterAmt5.Width = 0.5687501!
        '
        'txtPayFooterAmt6
        '
        Me.txtPayFooterAmt6.CanGrow = False
        Me.txtPayFooterAmt6.Height = 0.1535433!
        Me.txtPayFooterAmt6.Left = 1.829195!
        Me.txtPayFooterAmt6.MultiLine = False
        Me.txtPayFooterAmt6.Name = "txtPayFooterAmt6"
        Me.txtPayFooterAmt6.OutputFormat = resources.GetString("txtPayFooterAmt6.OutputFormat")
        Me.txtPayFooterAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt6.Text = "txtPayFooterAmt6"
        Me.txtPayFooterAmt6.Top = 0.7992125!
        Me.txtPayFooterAmt6.Width = 0.5687501!
        '
        'txtPayFooterAmt7
        '
        Me.txtPayFooterAmt7.CanGrow = False
        Me.txtPayFooterAmt7.Height = 0.1535433!
        Me.txtPayFooterAmt7.Left = 1.829195!
        Me.txtPayFooterAmt7.MultiLine = False
        Me.txtPayFooterAmt7.Name = "txtPayFooterAmt7"
        Me.txtPayFooterAmt7.OutputFormat = resources.GetString("txtPayFooterAmt7.OutputFormat")
        Me.txtPayFooterAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt7.Text = "txtPayFooterAmt7"
        Me.txtPayFooterAmt7.Top = 0.9212598!
    End Sub
End Class
