Partial Friend Class rptChequeQuicken11
	Inherits GrapeCity.ActiveReports.SectionReport

	Private Sub InitializeComponentPart16()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
		Me.txtBenFooter17.Name = "txtBenFooter17"
		Me.txtBenFooter17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtBenFooter17.Text = "txtBenFooter17"
		Me.txtBenFooter17.Top = 2.141733!
		Me.txtBenFooter17.Width = 0.7583333!
		Me.txtBenFooter18.Height = 0.1535433!
		Me.txtBenFooter18.Left = 3.187!
		Me.txtBenFooter18.MultiLine = false
		Me.txtBenFooter18.Name = "txtBenFooter18"
		Me.txtBenFooter18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtBenFooter18.Text = "txtBenFooter18"
		Me.txtBenFooter18.Top = 2.26378!
		Me.txtBenFooter18.Width = 0.7583333!
		Me.txtBenFooterAmt13.CanGrow = false
		Me.txtBenFooterAmt13.Height = 0.1535433!
		Me.txtBenFooterAmt13.Left = 4.008528!
		Me.txtBenFooterAmt13.MultiLine = false
		Me.txtBenFooterAmt13.Name = "txtBenFooterAmt13"
		Me.txtBenFooterAmt13.OutputFormat = resources.GetString("txtBenFooterAmt13.OutputFormat")
		Me.txtBenFooterAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterAmt13.Text = "txtBenFooterAmt13"
		Me.txtBenFooterAmt13.Top = 1.653543!
		Me.txtBenFooterAmt13.Width = 0.5687501!
		Me.txtBenFooterAmt14.CanGrow = false
		Me.txtBenFooterAmt14.Height = 0.1535433!
		Me.txtBenFooterAmt14.Left = 4.008528!
		Me.txtBenFooterAmt14.MultiLine = false
		Me.txtBenFooterAmt14.Name = "txtBenFooterAmt14"
		Me.txtBenFooterAmt14.OutputFormat = resources.GetString("txtBenFooterAmt14.OutputFormat")
		Me.txtBenFooterAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterAmt14.Text = "txtBenFooterAmt14"
		Me.txtBenFooterAmt14.Top = 1.775591!
		Me.txtBenFooterAmt14.Width = 0.5687501!
		Me.txtBenFooterAmt15.CanGrow = false
		Me.txtBenFooterAmt15.Height = 0.1535433!
		Me.txtBenFooterAmt15.Left = 4.008528!
		Me.txtBenFooterAmt15.MultiLine = false
		Me.txtBenFooterAmt15.Name = "txtBenFooterAmt15"
		Me.txtBenFooterAmt15.OutputFormat = resources.GetString("txtBenFooterAmt15.OutputFormat")
		Me.txtBenFooterAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterAmt15.Text = "txtBenFooterAmt15"
		Me.txtBenFooterAmt15.Top = 1.897637!
		Me.txtBenFooterAmt15.Width = 0.5687501!
		Me.txtBenFooterAmt16.CanGrow = false
		Me.txtBenFooterAmt16.Height = 0.1535433!
		Me.txtBenFooterAmt16.Left = 4.008528!
		Me.txtBenFooterAmt16.MultiLine = false
		Me.txtBenFooterAmt16.Name = "txtBenFooterAmt16"
		Me.txtBenFooterAmt16.OutputFormat = resources.GetString("txtBenFooterAmt16.OutputFormat")
		Me.txtBenFooterAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterAmt16.Text = "txtBenFooterAmt16"
		Me.txtBenFooterAmt16.Top = 2.019685!
		Me.txtBenFooterAmt16.Width = 0.5687501!
		Me.txtBenFooterAmt17.CanGrow = false
		Me.txtBenFooterAmt17.Height = 0.1535433!
		Me.txtBenFooterAmt17.Left = 4.008528!
		Me.txtBenFooterAmt17.MultiLine = false
		Me.txtBenFooterAmt17.Name = "txtBenFooterAmt17"
		Me.txtBenFooterAmt17.OutputFormat = resources.GetString("txtBenFooterAmt17.OutputFormat")
		Me.txtBenFooterAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterAmt17.Text = "txtBenFooterAmt17"
		Me.txtBenFooterAmt17.Top = 2.141733!
		Me.txtBenFooterAmt17.Width = 0.5687501!
		Me.txtBenFooterAmt18.CanGrow = false
		Me.txtBenFooterAmt18.Height = 0.1535433!
		Me.txtBenFooterAmt18.Left = 4.008528!
		Me.txtBenFooterAmt18.MultiLine = false
		Me.txtBenFooterAmt18.Name = "txtBenFooterAmt18"
		Me.txtBenFooterAmt18.OutputFormat = resources.GetString("txtBenFooterAmt18.OutputFormat")
		Me.txtBenFooterAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterAmt18.Text = "txtBenFooterAmt18"
		Me.txtBenFooterAmt18.Top = 2.26378!
		Me.txtBenFooterAmt18.Width = 0.5687501!
		Me.txtBenFooterYtd13.CanGrow = false
		Me.txtBenFooterYtd13.Height = 0.1535433!
		Me.txtBenFooterYtd13.Left = 4.640472!
		Me.txtBenFooterYtd13.MultiLine = false
		Me.txtBenFooterYtd13.Name = "txtBenFooterYtd13"
		Me.txtBenFooterYtd13.OutputFormat = resources.GetString("txtBenFooterYtd13.OutputFormat")
		Me.txtBenFooterYtd13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterYtd13.Text = "txtBenFooterYtd13"
		Me.txtBenFooterYtd13.Top = 1.653543!
		Me.txtBenFooterYtd13.Width = 0.6319444!
		Me.txtBenFooterYtd14.CanGrow = false
		Me.txtBenFooterYtd14.Height = 0.1535433!
		Me.txtBenFooterYtd14.Left = 4.640472!
		Me.txtBenFooterYtd14.MultiLine = false
		Me.txtBenFooterYtd14.Name = "txtBenFooterYtd14"
		Me.txtBenFooterYtd14.OutputFormat = resources.GetString("txtBenFooterYtd14.OutputFormat")
		Me.txtBenFooterYtd14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterYtd14.Text = "txtBenFooterYtd14"
		Me.txtBenFooterYtd14.Top = 1.775591!
		Me.txtBenFooterYtd14.Width = 0.6319444!
		Me.txtBenFooterYtd15.CanGrow = false
		Me.txtBenFooterYtd15.Height = 0.1535433!
		Me.txtBenFooterYtd15.Left = 4.640472!
		Me.txtBenFooterYtd15.MultiLine = false
		Me.txtBenFooterYtd15.Name = "txtBenFooterYtd15"
		Me.txtBenFooterYtd15.OutputFormat = resources.GetString("txtBenFooterYtd15.OutputFormat")
		Me.txtBenFooterYtd15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterYtd15.Text = "txtBenFooterYtd15"
		Me.txtBenFooterYtd15.Top = 1.897637!
		Me.txtBenFooterYtd15.Width = 0.6319444!
		Me.txtBenFooterYtd16.CanGrow = false
		Me.txtBenFooterYtd16.Height = 0.1535433!
		Me.txtBenFooterYtd16.Left = 4.640472!
		Me.txtBenFooterYtd16.MultiLine = false
		Me.txtBenFooterYtd16.Name = "txtBenFooterYtd16"
		Me.txtBenFooterYtd16.OutputFormat = resources.GetString("txtBenFooterYtd16.OutputFormat")
		Me.txtBenFooterYtd16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterYtd16.Text = "txtBenFooterYtd16"
		Me.txtBenFooterYtd16.Top = 2.019685!
		Me.txtBenFooterYtd16.Width = 0.6319444!
		Me.txtBenFooterYtd17.CanGrow = false
		Me.txtBenFooterYtd17.Height = 0.1535433!
		Me.txtBenFooterYtd17.Left = 4.640472!
		Me.txtBenFooterYtd17.MultiLine = false
		Me.txtBenFooterYtd17.Name = "txtBenFooterYtd17"
		Me.txtBenFooterYtd17.OutputFormat = resources.GetString("txtBenFooterYtd17.OutputFormat")
		Me.txtBenFooterYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterYtd17.Text = "txtBenFooterYtd17"
		Me.txtBenFooterYtd17.Top = 2.141733!
		Me.txtBenFooterYtd17.Width = 0.6319444!
		Me.txtBenFooterYtd18.CanGrow = false
		Me.txtBenFooterYtd18.Height = 0.1535433!
		Me.txtBenFooterYtd18.Left = 4.640472!
		Me.txtBenFooterYtd18.MultiLine = false
		Me.txtBenFooterYtd18.Name = "txtBenFooterYtd18"
		Me.txtBenFooterYtd18.OutputFormat = resources.GetString("txtBenFooterYtd18.OutputFormat")
		Me.txtBenFooterYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtBenFooterYtd18.Text = "txtBenFooterYtd18"
		Me.txtBenFooterYtd18.Top = 2.26378!
		Me.txtBenFooterYtd18.Width = 0.6319444!
		Me.txtDedFooter13.Height = 0.1535433!
		Me.txtDedFooter13.Left = 5.371528!
		Me.txtDedFooter13.MultiLine = false
		Me.txtDedFooter13.Name = "txtDedFooter13"
		Me.txtDedFooter13.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtDedFooter13.Text = "txtDedFooter13"
		Me.txtDedFooter13.Top = 1.653543!
		Me.txtDedFooter13.Width = 0.7583333!
		Me.txtDedFooter14.Height = 0.1535433!
		Me.txtDedFooter14.Left = 5.371528!
		Me.txtDedFooter14.MultiLine = false
		Me.txtDedFooter14.Name = "txtDedFooter14"
		Me.txtDedFooter14.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtDedFooter14.Text = "txtDedFooter14"
		Me.txtDedFooter14.Top = 1.775591!
		Me.txtDedFooter14.Width = 0.7583333!
		Me.txtDedFooter15.Height = 0.1535433!
		Me.txtDedFooter15.Left = 5.371528!
		Me.txtDedFooter15.MultiLine = false
		Me.txtDedFooter15.Name = "txtDedFooter15"
		Me.txtDedFooter15.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtDedFooter15.Text = "txtDedFooter15"
		Me.txtDedFooter15.Top = 1.897637!
		Me.txtDedFooter15.Width = 0.7583333!
		Me.txtDedFooter16.Height = 0.1535433!
		Me.txtDedFooter16.Left = 5.371528!
		Me.txtDedFooter16.MultiLine = false
		Me.txtDedFooter16.Name = "txtDedFooter16"
		Me.txtDedFooter16.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtDedFooter16.Text = "txtDedFooter16"
		Me.txtDedFooter16.Top = 2.019685!
		Me.txtDedFooter16.Width = 0.7583333!
		Me.txtDedFooter17.Height = 0.1535433!
		Me.txtDedFooter17.Left = 5.371528!
		Me.txtDedFooter17.MultiLine = false
		Me.txtDedFooter17.Name = "txtDedFooter17"
		Me.txtDedFooter17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtDedFooter17.Text = "txtDedFooter17"
		Me.txtDedFooter17.Top = 2.141733!
		Me.txtDedFooter17.Width = 0.7583333!
		Me.txtDedFooter18.Height = 0.1535433!
		Me.txtDedFooter18.Left = 5.371528!
		Me.txtDedFooter18.MultiLine = false
		Me.txtDedFooter18.Name = "txtDedFooter18"
		Me.txtDedFooter18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
		Me.txtDedFooter18.Text = "txtDedFooter18"
		Me.txtDedFooter18.Top = 2.26378!
		Me.txtDedFooter18.Width = 0.7583333!
		Me.txtDedFooterAmt13.CanGrow = false
		Me.txtDedFooterAmt13.Height = 0.1535433!
		Me.txtDedFooterAmt13.Left = 6.193056!
		Me.txtDedFooterAmt13.MultiLine = false
		Me.txtDedFooterAmt13.Name = "txtDedFooterAmt13"
		Me.txtDedFooterAmt13.OutputFormat = resources.GetString("txtDedFooterAmt13.OutputFormat")
		Me.txtDedFooterAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterAmt13.Text = "txtDedFooterAmt13"
		Me.txtDedFooterAmt13.Top = 1.653543!
		Me.txtDedFooterAmt13.Width = 0.5687501!
		Me.txtDedFooterAmt14.CanGrow = false
		Me.txtDedFooterAmt14.Height = 0.1535433!
		Me.txtDedFooterAmt14.Left = 6.193056!
		Me.txtDedFooterAmt14.MultiLine = false
		Me.txtDedFooterAmt14.Name = "txtDedFooterAmt14"
		Me.txtDedFooterAmt14.OutputFormat = resources.GetString("txtDedFooterAmt14.OutputFormat")
		Me.txtDedFooterAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterAmt14.Text = "txtDedFooterAmt14"
		Me.txtDedFooterAmt14.Top = 1.775591!
		Me.txtDedFooterAmt14.Width = 0.5687501!
		Me.txtDedFooterAmt15.CanGrow = false
		Me.txtDedFooterAmt15.Height = 0.1535433!
		Me.txtDedFooterAmt15.Left = 6.193056!
		Me.txtDedFooterAmt15.MultiLine = false
		Me.txtDedFooterAmt15.Name = "txtDedFooterAmt15"
		Me.txtDedFooterAmt15.OutputFormat = resources.GetString("txtDedFooterAmt15.OutputFormat")
		Me.txtDedFooterAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterAmt15.Text = "txtDedFooterAmt15"
		Me.txtDedFooterAmt15.Top = 1.897637!
		Me.txtDedFooterAmt15.Width = 0.5687501!
		Me.txtDedFooterAmt16.CanGrow = false
		Me.txtDedFooterAmt16.Height = 0.1535433!
		Me.txtDedFooterAmt16.Left = 6.193056!
		Me.txtDedFooterAmt16.MultiLine = false
		Me.txtDedFooterAmt16.Name = "txtDedFooterAmt16"
		Me.txtDedFooterAmt16.OutputFormat = resources.GetString("txtDedFooterAmt16.OutputFormat")
		Me.txtDedFooterAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterAmt16.Text = "txtDedFooterAmt16"
		Me.txtDedFooterAmt16.Top = 2.019685!
		Me.txtDedFooterAmt16.Width = 0.5687501!
		Me.txtDedFooterAmt17.CanGrow = false
		Me.txtDedFooterAmt17.Height = 0.1535433!
		Me.txtDedFooterAmt17.Left = 6.193056!
		Me.txtDedFooterAmt17.MultiLine = false
		Me.txtDedFooterAmt17.Name = "txtDedFooterAmt17"
		Me.txtDedFooterAmt17.OutputFormat = resources.GetString("txtDedFooterAmt17.OutputFormat")
		Me.txtDedFooterAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterAmt17.Text = "txtDedFooterAmt17"
		Me.txtDedFooterAmt17.Top = 2.141733!
		Me.txtDedFooterAmt17.Width = 0.5687501!
		Me.txtDedFooterAmt18.CanGrow = false
		Me.txtDedFooterAmt18.Height = 0.1535433!
		Me.txtDedFooterAmt18.Left = 6.193056!
		Me.txtDedFooterAmt18.MultiLine = false
		Me.txtDedFooterAmt18.Name = "txtDedFooterAmt18"
		Me.txtDedFooterAmt18.OutputFormat = resources.GetString("txtDedFooterAmt18.OutputFormat")
		Me.txtDedFooterAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterAmt18.Text = "txtDedFooterAmt18"
		Me.txtDedFooterAmt18.Top = 2.26378!
		Me.txtDedFooterAmt18.Width = 0.5687501!
		Me.txtDedFooterYtd13.CanGrow = false
		Me.txtDedFooterYtd13.Height = 0.1535433!
		Me.txtDedFooterYtd13.Left = 6.825!
		Me.txtDedFooterYtd13.MultiLine = false
		Me.txtDedFooterYtd13.Name = "txtDedFooterYtd13"
		Me.txtDedFooterYtd13.OutputFormat = resources.GetString("txtDedFooterYtd13.OutputFormat")
		Me.txtDedFooterYtd13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterYtd13.Text = "txtDedFooterYtd13"
		Me.txtDedFooterYtd13.Top = 1.653543!
		Me.txtDedFooterYtd13.Width = 0.6319444!
		Me.txtDedFooterYtd14.CanGrow = false
		Me.txtDedFooterYtd14.Height = 0.1535433!
		Me.txtDedFooterYtd14.Left = 6.825!
		Me.txtDedFooterYtd14.MultiLine = false
		Me.txtDedFooterYtd14.Name = "txtDedFooterYtd14"
		Me.txtDedFooterYtd14.OutputFormat = resources.GetString("txtDedFooterYtd14.OutputFormat")
		Me.txtDedFooterYtd14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterYtd14.Text = "txtDedFooterYtd14"
		Me.txtDedFooterYtd14.Top = 1.775591!
		Me.txtDedFooterYtd14.Width = 0.6319444!
		Me.txtDedFooterYtd15.CanGrow = false
		Me.txtDedFooterYtd15.Height = 0.1535433!
		Me.txtDedFooterYtd15.Left = 6.825!
		Me.txtDedFooterYtd15.MultiLine = false
		Me.txtDedFooterYtd15.Name = "txtDedFooterYtd15"
		Me.txtDedFooterYtd15.OutputFormat = resources.GetString("txtDedFooterYtd15.OutputFormat")
		Me.txtDedFooterYtd15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterYtd15.Text = "txtDedFooterYtd15"
		Me.txtDedFooterYtd15.Top = 1.897637!
		Me.txtDedFooterYtd15.Width = 0.6319444!
		Me.txtDedFooterYtd16.CanGrow = false
		Me.txtDedFooterYtd16.Height = 0.1535433!
		Me.txtDedFooterYtd16.Left = 6.825!
		Me.txtDedFooterYtd16.MultiLine = false
		Me.txtDedFooterYtd16.Name = "txtDedFooterYtd16"
		Me.txtDedFooterYtd16.OutputFormat = resources.GetString("txtDedFooterYtd16.OutputFormat")
		Me.txtDedFooterYtd16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterYtd16.Text = "txtDedFooterYtd16"
		Me.txtDedFooterYtd16.Top = 2.019685!
		Me.txtDedFooterYtd16.Width = 0.6319444!
		Me.txtDedFooterYtd17.CanGrow = false
		Me.txtDedFooterYtd17.Height = 0.1535433!
		Me.txtDedFooterYtd17.Left = 6.825!
		Me.txtDedFooterYtd17.MultiLine = false
		Me.txtDedFooterYtd17.Name = "txtDedFooterYtd17"
		Me.txtDedFooterYtd17.OutputFormat = resources.GetString("txtDedFooterYtd17.OutputFormat")
		Me.txtDedFooterYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterYtd17.Text = "txtDedFooterYtd17"
		Me.txtDedFooterYtd17.Top = 2.141733!
		Me.txtDedFooterYtd17.Width = 0.6319444!
		Me.txtDedFooterYtd18.CanGrow = false
		Me.txtDedFooterYtd18.Height = 0.1535433!
		Me.txtDedFooterYtd18.Left = 6.825!
		Me.txtDedFooterYtd18.MultiLine = false
		Me.txtDedFooterYtd18.Name = "txtDedFooterYtd18"
		Me.txtDedFooterYtd18.OutputFormat = resources.GetString("txtDedFooterYtd18.OutputFormat")
		Me.txtDedFooterYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtDedFooterYtd18.Text = "txtDedFooterYtd18"
		Me.txtDedFooterYtd18.Top = 2.26378!
		Me.txtDedFooterYtd18.Width = 0.6319444!
		Me.lblRateFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
		Me.lblRateFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.lblRateFooter.Height = 0.1535433!
		Me.lblRateFooter.HyperLink = Nothing
		Me.lblRateFooter.Left = 1.327!
		Me.lblRateFooter.Name = "lblRateFooter"
		Me.lblRateFooter.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: rig" &
			"ht; ddo-char-set: 1"
		Me.lblRateFooter.Text = "Rate"
		Me.lblRateFooter.Top = 0!
		Me.lblRateFooter.Width = 0.453!
		Me.txtRateFooter1.CanGrow = false
		Me.txtRateFooter1.Height = 0.1535433!
		Me.txtRateFooter1.Left = 1.377!
		Me.txtRateFooter1.MultiLine = false
		Me.txtRateFooter1.Name = "txtRateFooter1"
		Me.txtRateFooter1.OutputFormat = resources.GetString("txtRateFooter1.OutputFormat")
		Me.txtRateFooter1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter1.Text = "txtRateFooter1"
		Me.txtRateFooter1.Top = 0.19!
		Me.txtRateFooter1.Width = 0.39!
		Me.txtRateFooter10.CanGrow = false
		Me.txtRateFooter10.Height = 0.1535433!
		Me.txtRateFooter10.Left = 1.377!
		Me.txtRateFooter10.MultiLine = false
		Me.txtRateFooter10.Name = "txtRateFooter10"
		Me.txtRateFooter10.OutputFormat = resources.GetString("txtRateFooter10.OutputFormat")
		Me.txtRateFooter10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter10.Text = "txtRateFooter10"
		Me.txtRateFooter10.Top = 1.287817!
		Me.txtRateFooter10.Width = 0.39!
		Me.txtRateFooter11.CanGrow = false
		Me.txtRateFooter11.Height = 0.1535433!
		Me.txtRateFooter11.Left = 1.377!
		Me.txtRateFooter11.MultiLine = false
		Me.txtRateFooter11.Name = "txtRateFooter11"
		Me.txtRateFooter11.OutputFormat = resources.GetString("txtRateFooter11.OutputFormat")
		Me.txtRateFooter11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter11.Text = "txtRateFooter11"
		Me.txtRateFooter11.Top = 1.409866!
		Me.txtRateFooter11.Width = 0.39!
		Me.txtRateFooter12.CanGrow = false
		Me.txtRateFooter12.Height = 0.1535433!
		Me.txtRateFooter12.Left = 1.377!
		Me.txtRateFooter12.MultiLine = false
		Me.txtRateFooter12.Name = "txtRateFooter12"
		Me.txtRateFooter12.OutputFormat = resources.GetString("txtRateFooter12.OutputFormat")
		Me.txtRateFooter12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter12.Text = "txtRateFooter12"
		Me.txtRateFooter12.Top = 1.531913!
		Me.txtRateFooter12.Width = 0.39!
		Me.txtRateFooter2.CanGrow = false
		Me.txtRateFooter2.Height = 0.1535433!
		Me.txtRateFooter2.Left = 1.377!
		Me.txtRateFooter2.MultiLine = false
		Me.txtRateFooter2.Name = "txtRateFooter2"
		Me.txtRateFooter2.OutputFormat = resources.GetString("txtRateFooter2.OutputFormat")
		Me.txtRateFooter2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter2.Text = "txtRateFooter2"
		Me.txtRateFooter2.Top = 0.3114403!
		Me.txtRateFooter2.Width = 0.39!
		Me.txtRateFooter3.CanGrow = false
		Me.txtRateFooter3.Height = 0.1535433!
		Me.txtRateFooter3.Left = 1.377!
		Me.txtRateFooter3.MultiLine = false
		Me.txtRateFooter3.Name = "txtRateFooter3"
		Me.txtRateFooter3.OutputFormat = resources.GetString("txtRateFooter3.OutputFormat")
		Me.txtRateFooter3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter3.Text = "txtRateFooter3"
		Me.txtRateFooter3.Top = 0.4334876!
		Me.txtRateFooter3.Width = 0.39!
		Me.txtRateFooter4.CanGrow = false
		Me.txtRateFooter4.Height = 0.1535433!
		Me.txtRateFooter4.Left = 1.377!
		Me.txtRateFooter4.MultiLine = false
		Me.txtRateFooter4.Name = "txtRateFooter4"
		Me.txtRateFooter4.OutputFormat = resources.GetString("txtRateFooter4.OutputFormat")
		Me.txtRateFooter4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter4.Text = "txtRateFooter4"
		Me.txtRateFooter4.Top = 0.5555349!
		Me.txtRateFooter4.Width = 0.39!
		Me.txtRateFooter5.CanGrow = false
		Me.txtRateFooter5.Height = 0.1535433!
		Me.txtRateFooter5.Left = 1.377!
		Me.txtRateFooter5.MultiLine = false
		Me.txtRateFooter5.Name = "txtRateFooter5"
		Me.txtRateFooter5.OutputFormat = resources.GetString("txtRateFooter5.OutputFormat")
		Me.txtRateFooter5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter5.Text = "txtRateFooter5"
		Me.txtRateFooter5.Top = 0.6775822!
		Me.txtRateFooter5.Width = 0.39!
		Me.txtRateFooter6.CanGrow = false
		Me.txtRateFooter6.Height = 0.1535433!
		Me.txtRateFooter6.Left = 1.377!
		Me.txtRateFooter6.MultiLine = false
		Me.txtRateFooter6.Name = "txtRateFooter6"
		Me.txtRateFooter6.OutputFormat = resources.GetString("txtRateFooter6.OutputFormat")
		Me.txtRateFooter6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter6.Text = "txtRateFooter6"
		Me.txtRateFooter6.Top = 0.7996292!
		Me.txtRateFooter6.Width = 0.39!
		Me.txtRateFooter7.CanGrow = false
		Me.txtRateFooter7.Height = 0.1535433!
		Me.txtRateFooter7.Left = 1.377!
		Me.txtRateFooter7.MultiLine = false
		Me.txtRateFooter7.Name = "txtRateFooter7"
		Me.txtRateFooter7.OutputFormat = resources.GetString("txtRateFooter7.OutputFormat")
		Me.txtRateFooter7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter7.Text = "txtRateFooter7"
		Me.txtRateFooter7.Top = 0.9216764!
		Me.txtRateFooter7.Width = 0.39!
		Me.txtRateFooter8.CanGrow = false
		Me.txtRateFooter8.Height = 0.1535433!
		Me.txtRateFooter8.Left = 1.377!
		Me.txtRateFooter8.MultiLine = false
		Me.txtRateFooter8.Name = "txtRateFooter8"
		Me.txtRateFooter8.OutputFormat = resources.GetString("txtRateFooter8.OutputFormat")
		Me.txtRateFooter8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter8.Text = "txtRateFooter8"
		Me.txtRateFooter8.Top = 1.043724!
		Me.txtRateFooter8.Width = 0.39!
		Me.txtRateFooter9.CanGrow = false
		Me.txtRateFooter9.Height = 0.1535433!
		Me.txtRateFooter9.Left = 1.377!
		Me.txtRateFooter9.MultiLine = false
		Me.txtRateFooter9.Name = "txtRateFooter9"
		Me.txtRateFooter9.OutputFormat = resources.GetString("txtRateFooter9.OutputFormat")
		Me.txtRateFooter9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter9.Text = "txtRateFooter9"
		Me.txtRateFooter9.Top = 1.165771!
		Me.txtRateFooter9.Width = 0.39!
		Me.txtRateFooter13.CanGrow = false
		Me.txtRateFooter13.Height = 0.1535433!
		Me.txtRateFooter13.Left = 1.377!
		Me.txtRateFooter13.MultiLine = false
		Me.txtRateFooter13.Name = "txtRateFooter13"
		Me.txtRateFooter13.OutputFormat = resources.GetString("txtRateFooter13.OutputFormat")
		Me.txtRateFooter13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter13.Text = "txtRateFooter13"
		Me.txtRateFooter13.Top = 1.65396!
		Me.txtRateFooter13.Width = 0.39!
		Me.txtRateFooter14.CanGrow = false
		Me.txtRateFooter14.Height = 0.1535433!
		Me.txtRateFooter14.Left = 1.377!
		Me.txtRateFooter14.MultiLine = false
		Me.txtRateFooter14.Name = "txtRateFooter14"
		Me.txtRateFooter14.OutputFormat = resources.GetString("txtRateFooter14.OutputFormat")
		Me.txtRateFooter14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter14.Text = "txtRateFooter14"
		Me.txtRateFooter14.Top = 1.776008!
		Me.txtRateFooter14.Width = 0.39!
		Me.txtRateFooter15.CanGrow = false
		Me.txtRateFooter15.Height = 0.1535433!
		Me.txtRateFooter15.Left = 1.377!
		Me.txtRateFooter15.MultiLine = false
		Me.txtRateFooter15.Name = "txtRateFooter15"
		Me.txtRateFooter15.OutputFormat = resources.GetString("txtRateFooter15.OutputFormat")
		Me.txtRateFooter15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter15.Text = "txtRateFooter15"
		Me.txtRateFooter15.Top = 1.898054!
		Me.txtRateFooter15.Width = 0.39!
		Me.txtRateFooter16.CanGrow = false
		Me.txtRateFooter16.Height = 0.1535433!
		Me.txtRateFooter16.Left = 1.377!
		Me.txtRateFooter16.MultiLine = false
		Me.txtRateFooter16.Name = "txtRateFooter16"
		Me.txtRateFooter16.OutputFormat = resources.GetString("txtRateFooter16.OutputFormat")
		Me.txtRateFooter16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter16.Text = "txtRateFooter16"
		Me.txtRateFooter16.Top = 2.020102!
		Me.txtRateFooter16.Width = 0.39!
		Me.txtRateFooter17.CanGrow = false
		Me.txtRateFooter17.Height = 0.1535433!
		Me.txtRateFooter17.Left = 1.377!
		Me.txtRateFooter17.MultiLine = false
		Me.txtRateFooter17.Name = "txtRateFooter17"
		Me.txtRateFooter17.OutputFormat = resources.GetString("txtRateFooter17.OutputFormat")
		Me.txtRateFooter17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter17.Text = "txtRateFooter17"
		Me.txtRateFooter17.Top = 2.142149!
		Me.txtRateFooter17.Width = 0.39!
		Me.txtRateFooter18.CanGrow = false
		Me.txtRateFooter18.Height = 0.1535433!
		Me.txtRateFooter18.Left = 1.377!
		Me.txtRateFooter18.MultiLine = false
		Me.txtRateFooter18.Name = "txtRateFooter18"
		Me.txtRateFooter18.OutputFormat = resources.GetString("txtRateFooter18.OutputFormat")
		Me.txtRateFooter18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
			"o-char-set: 0"
		Me.txtRateFooter18.Text = "txtRateFooter18"
		Me.txtRateFooter18.Top = 2.264197!
		Me.txtRateFooter18.Width = 0.39!
		Me.PageSettings.DefaultPaperSize = false
		Me.MasterReport = false
		Me.PageSettings.Margins.Bottom = 0.5!
		Me.PageSettings.Margins.Left = 0.5!
		Me.PageSettings.Margins.Right = 0!
		Me.PageSettings.Margins.Top = 0.3152778!
		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 7.75!
		Me.Sections.Add(Me.ReportHeader)
		Me.Sections.Add(Me.PageHeader)
		Me.Sections.Add(Me.GroupHeader1)
		Me.Sections.Add(Me.GroupHeader2)
		Me.Sections.Add(Me.Detail)
		Me.Sections.Add(Me.GroupFooter2)
		Me.Sections.Add(Me.GroupFooter1)
		Me.Sections.Add(Me.PageFooter)
		Me.Sections.Add(Me.ReportFooter)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-" &
					"size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: " &
					"14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size" &
					": 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.picLogo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtPayeeInfo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtCompanyInfo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtChequeAmountWords,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtChequeAmount,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDate8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDateLabel2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtChequeNumber,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDollarSign,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtSinglePayeeLine,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtMemo,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtReprint,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblDescription1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblAmount1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblGST1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblTotal1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription11,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription12,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount11,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount12,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST11,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST12,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal11,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal12,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription13,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription14,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription15,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription16,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription17,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription18,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount13,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount14,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount15,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount16,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount17,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtAmount18,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST13,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST14,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST15,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST16,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST17,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtGST18,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal13,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal14,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal15,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal16,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal17,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtTotal18,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice3,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice4,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice5,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice6,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice7,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice8,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice9,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice10,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice11,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice12,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice13,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice14,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice15,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice16,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice17,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice18,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblInvoice1,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription19,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription20,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription21,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription22,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription23,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription24,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription25,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription26,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription27,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription28,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription29,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription30,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription31,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription32,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription33,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription34,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription35,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtDescription36,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblDescription2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.lblInvoice2,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice19,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice20,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice21,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice22,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice23,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice24,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice25,System.ComponentModel.ISupportInitialize).EndInit
		CType(Me.txtInvoice26,System.ComponentModel.ISupportInitialize).EndInit
	End Sub

End Class
