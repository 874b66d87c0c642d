Partial Friend Class rptChequeSettler11
	Inherits GrapeCity.ActiveReports.SectionReport

	Private Sub InitializeComponentPart8()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
		Me.txtGSTFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" &
	" nowrap; ddo-char-set: 0"
        Me.txtGSTFooter17.Text = "txtGSTFooter17"
		Me.txtGSTFooter17.Top = 2.141733!
		Me.txtGSTFooter17.Width = 0.4964514!
		Me.txtGSTFooter18.CanGrow = false
        Me.txtGSTFooter18.Height = 0.1535433!
        Me.txtGSTFooter18.Left = 2.010069!
        Me.txtGSTFooter18.MultiLine = false
        Me.txtGSTFooter18.Name = "txtGSTFooter18"
        Me.txtGSTFooter18.OutputFormat = resources.GetString("txtGSTFooter18.OutputFormat")
        Me.txtGSTFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" &
    " nowrap; ddo-char-set: 0"
        Me.txtGSTFooter18.Text = "txtGSTFooter18"
        Me.txtGSTFooter18.Top = 2.26378!
        Me.txtGSTFooter18.Width = 0.4964514!
        Me.txtTotalFooter13.CanGrow = false
        Me.txtTotalFooter13.Height = 0.1535433!
        Me.txtTotalFooter13.Left = 3.048264!
        Me.txtTotalFooter13.MultiLine = false
        Me.txtTotalFooter13.Name = "txtTotalFooter13"
        Me.txtTotalFooter13.OutputFormat = resources.GetString("txtTotalFooter13.OutputFormat")
        Me.txtTotalFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter13.Text = "txtTotalFooter13"
        Me.txtTotalFooter13.Top = 1.653543!
        Me.txtTotalFooter13.Width = 0.5731683!
        Me.txtTotalFooter14.CanGrow = false
        Me.txtTotalFooter14.Height = 0.1535433!
        Me.txtTotalFooter14.Left = 3.048264!
        Me.txtTotalFooter14.MultiLine = false
        Me.txtTotalFooter14.Name = "txtTotalFooter14"
        Me.txtTotalFooter14.OutputFormat = resources.GetString("txtTotalFooter14.OutputFormat")
        Me.txtTotalFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter14.Text = "txtTotalFooter14"
        Me.txtTotalFooter14.Top = 1.775591!
        Me.txtTotalFooter14.Width = 0.5731683!
        Me.txtTotalFooter15.CanGrow = false
        Me.txtTotalFooter15.Height = 0.1535433!
        Me.txtTotalFooter15.Left = 3.048264!
        Me.txtTotalFooter15.MultiLine = false
        Me.txtTotalFooter15.Name = "txtTotalFooter15"
        Me.txtTotalFooter15.OutputFormat = resources.GetString("txtTotalFooter15.OutputFormat")
        Me.txtTotalFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter15.Text = "txtTotalFooter15"
        Me.txtTotalFooter15.Top = 1.897637!
        Me.txtTotalFooter15.Width = 0.5731683!
        Me.txtTotalFooter16.CanGrow = false
        Me.txtTotalFooter16.Height = 0.1535433!
        Me.txtTotalFooter16.Left = 3.048264!
        Me.txtTotalFooter16.MultiLine = false
        Me.txtTotalFooter16.Name = "txtTotalFooter16"
        Me.txtTotalFooter16.OutputFormat = resources.GetString("txtTotalFooter16.OutputFormat")
        Me.txtTotalFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter16.Text = "txtTotalFooter16"
        Me.txtTotalFooter16.Top = 2.019685!
        Me.txtTotalFooter16.Width = 0.5731683!
        Me.txtTotalFooter17.CanGrow = false
        Me.txtTotalFooter17.Height = 0.1535433!
        Me.txtTotalFooter17.Left = 3.048264!
        Me.txtTotalFooter17.MultiLine = false
        Me.txtTotalFooter17.Name = "txtTotalFooter17"
        Me.txtTotalFooter17.OutputFormat = resources.GetString("txtTotalFooter17.OutputFormat")
        Me.txtTotalFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter17.Text = "txtTotalFooter17"
        Me.txtTotalFooter17.Top = 2.141733!
        Me.txtTotalFooter17.Width = 0.5731683!
        Me.txtTotalFooter18.CanGrow = false
        Me.txtTotalFooter18.Height = 0.1535433!
        Me.txtTotalFooter18.Left = 3.048264!
        Me.txtTotalFooter18.MultiLine = false
        Me.txtTotalFooter18.Name = "txtTotalFooter18"
        Me.txtTotalFooter18.OutputFormat = resources.GetString("txtTotalFooter18.OutputFormat")
        Me.txtTotalFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter18.Text = "txtTotalFooter18"
        Me.txtTotalFooter18.Top = 2.26378!
        Me.txtTotalFooter18.Width = 0.5731683!
        Me.txtInvoiceFooter1.Height = 0.1535433!
        Me.txtInvoiceFooter1.Left = 0.9805555!
        Me.txtInvoiceFooter1.MultiLine = false
        Me.txtInvoiceFooter1.Name = "txtInvoiceFooter1"
        Me.txtInvoiceFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter1.Text = "txtInvoiceFooter1"
        Me.txtInvoiceFooter1.Top = 0.1889764!
        Me.txtInvoiceFooter1.Width = 0.4217574!
        Me.txtInvoiceFooter2.Height = 0.1535433!
        Me.txtInvoiceFooter2.Left = 0.9805555!
        Me.txtInvoiceFooter2.MultiLine = false
        Me.txtInvoiceFooter2.Name = "txtInvoiceFooter2"
        Me.txtInvoiceFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter2.Text = "txtInvoiceFooter2"
        Me.txtInvoiceFooter2.Top = 0.3110237!
        Me.txtInvoiceFooter2.Width = 0.4217574!
        Me.txtInvoiceFooter3.Height = 0.1535433!
        Me.txtInvoiceFooter3.Left = 0.9805555!
        Me.txtInvoiceFooter3.MultiLine = false
        Me.txtInvoiceFooter3.Name = "txtInvoiceFooter3"
        Me.txtInvoiceFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter3.Text = "txtInvoiceFooter3"
        Me.txtInvoiceFooter3.Top = 0.4330709!
        Me.txtInvoiceFooter3.Width = 0.4217574!
        Me.txtInvoiceFooter4.Height = 0.1535433!
        Me.txtInvoiceFooter4.Left = 0.9805555!
        Me.txtInvoiceFooter4.MultiLine = false
        Me.txtInvoiceFooter4.Name = "txtInvoiceFooter4"
        Me.txtInvoiceFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter4.Text = "txtInvoiceFooter4"
        Me.txtInvoiceFooter4.Top = 0.555118!
        Me.txtInvoiceFooter4.Width = 0.4217574!
        Me.txtInvoiceFooter5.Height = 0.1535433!
        Me.txtInvoiceFooter5.Left = 0.9805555!
        Me.txtInvoiceFooter5.MultiLine = false
        Me.txtInvoiceFooter5.Name = "txtInvoiceFooter5"
        Me.txtInvoiceFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter5.Text = "txtInvoiceFooter5"
        Me.txtInvoiceFooter5.Top = 0.6771653!
        Me.txtInvoiceFooter5.Width = 0.4217574!
        Me.txtInvoiceFooter6.Height = 0.1535433!
        Me.txtInvoiceFooter6.Left = 0.9805555!
        Me.txtInvoiceFooter6.MultiLine = false
        Me.txtInvoiceFooter6.Name = "txtInvoiceFooter6"
        Me.txtInvoiceFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter6.Text = "txtInvoiceFooter6"
        Me.txtInvoiceFooter6.Top = 0.7992125!
        Me.txtInvoiceFooter6.Width = 0.4217574!
        Me.txtInvoiceFooter7.Height = 0.1535433!
        Me.txtInvoiceFooter7.Left = 0.9805555!
        Me.txtInvoiceFooter7.MultiLine = false
        Me.txtInvoiceFooter7.Name = "txtInvoiceFooter7"
        Me.txtInvoiceFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter7.Text = "txtInvoiceFooter7"
        Me.txtInvoiceFooter7.Top = 0.9212598!
        Me.txtInvoiceFooter7.Width = 0.4217574!
        Me.txtInvoiceFooter8.Height = 0.1535433!
        Me.txtInvoiceFooter8.Left = 0.9805555!
        Me.txtInvoiceFooter8.MultiLine = false
        Me.txtInvoiceFooter8.Name = "txtInvoiceFooter8"
        Me.txtInvoiceFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter8.Text = "txtInvoiceFooter8"
        Me.txtInvoiceFooter8.Top = 1.043307!
        Me.txtInvoiceFooter8.Width = 0.4217574!
        Me.txtInvoiceFooter9.Height = 0.1535433!
        Me.txtInvoiceFooter9.Left = 0.9805555!
        Me.txtInvoiceFooter9.MultiLine = false
        Me.txtInvoiceFooter9.Name = "txtInvoiceFooter9"
        Me.txtInvoiceFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter9.Text = "txtInvoiceFooter9"
        Me.txtInvoiceFooter9.Top = 1.165354!
        Me.txtInvoiceFooter9.Width = 0.4217574!
        Me.txtInvoiceFooter10.Height = 0.1535433!
        Me.txtInvoiceFooter10.Left = 0.9805555!
        Me.txtInvoiceFooter10.MultiLine = false
        Me.txtInvoiceFooter10.Name = "txtInvoiceFooter10"
        Me.txtInvoiceFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter10.Text = "txtInvoiceFooter10"
        Me.txtInvoiceFooter10.Top = 1.287401!
        Me.txtInvoiceFooter10.Width = 0.4217574!
        Me.txtInvoiceFooter11.Height = 0.1535433!
        Me.txtInvoiceFooter11.Left = 0.9805555!
        Me.txtInvoiceFooter11.MultiLine = false
        Me.txtInvoiceFooter11.Name = "txtInvoiceFooter11"
        Me.txtInvoiceFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter11.Text = "txtInvoiceFooter11"
        Me.txtInvoiceFooter11.Top = 1.409449!
        Me.txtInvoiceFooter11.Width = 0.4217574!
        Me.txtInvoiceFooter12.Height = 0.1535433!
        Me.txtInvoiceFooter12.Left = 0.9643208!
        Me.txtInvoiceFooter12.MultiLine = false
        Me.txtInvoiceFooter12.Name = "txtInvoiceFooter12"
        Me.txtInvoiceFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter12.Text = "txtInvoiceFooter12"
        Me.txtInvoiceFooter12.Top = 1.531496!
        Me.txtInvoiceFooter12.Width = 0.4379922!
        Me.txtInvoiceFooter13.Height = 0.1535433!
        Me.txtInvoiceFooter13.Left = 0.9805555!
        Me.txtInvoiceFooter13.MultiLine = false
        Me.txtInvoiceFooter13.Name = "txtInvoiceFooter13"
        Me.txtInvoiceFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter13.Text = "txtInvoiceFooter13"
        Me.txtInvoiceFooter13.Top = 1.653543!
        Me.txtInvoiceFooter13.Width = 0.4217574!
        Me.txtInvoiceFooter14.Height = 0.1535433!
        Me.txtInvoiceFooter14.Left = 0.9805555!
        Me.txtInvoiceFooter14.MultiLine = false
        Me.txtInvoiceFooter14.Name = "txtInvoiceFooter14"
        Me.txtInvoiceFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter14.Text = "txtInvoiceFooter14"
        Me.txtInvoiceFooter14.Top = 1.775591!
        Me.txtInvoiceFooter14.Width = 0.4217574!
        Me.txtInvoiceFooter15.Height = 0.1535433!
        Me.txtInvoiceFooter15.Left = 0.9805555!
        Me.txtInvoiceFooter15.MultiLine = false
        Me.txtInvoiceFooter15.Name = "txtInvoiceFooter15"
        Me.txtInvoiceFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter15.Text = "txtInvoiceFooter15"
        Me.txtInvoiceFooter15.Top = 1.897637!
        Me.txtInvoiceFooter15.Width = 0.4217574!
        Me.txtInvoiceFooter16.Height = 0.1535433!
        Me.txtInvoiceFooter16.Left = 0.9805555!
        Me.txtInvoiceFooter16.MultiLine = false
        Me.txtInvoiceFooter16.Name = "txtInvoiceFooter16"
        Me.txtInvoiceFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter16.Text = "txtInvoiceFooter16"
        Me.txtInvoiceFooter16.Top = 2.019685!
        Me.txtInvoiceFooter16.Width = 0.4217574!
        Me.txtInvoiceFooter17.Height = 0.1535433!
        Me.txtInvoiceFooter17.Left = 0.9805555!
        Me.txtInvoiceFooter17.MultiLine = false
        Me.txtInvoiceFooter17.Name = "txtInvoiceFooter17"
        Me.txtInvoiceFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter17.Text = "txtInvoiceFooter17"
        Me.txtInvoiceFooter17.Top = 2.141733!
        Me.txtInvoiceFooter17.Width = 0.4217574!
        Me.txtInvoiceFooter18.Height = 0.1535433!
        Me.txtInvoiceFooter18.Left = 0.9805555!
        Me.txtInvoiceFooter18.MultiLine = false
        Me.txtInvoiceFooter18.Name = "txtInvoiceFooter18"
        Me.txtInvoiceFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter18.Text = "txtInvoiceFooter18"
        Me.txtInvoiceFooter18.Top = 2.26378!
        Me.txtInvoiceFooter18.Width = 0.4217574!
        Me.lblInvoiceFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInvoiceFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceFooter1.Height = 0.1535433!
        Me.lblInvoiceFooter1.HyperLink = Nothing
        Me.lblInvoiceFooter1.Left = 0.9810001!
        Me.lblInvoiceFooter1.Name = "lblInvoiceFooter1"
        Me.lblInvoiceFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-se" &
    "t: 0"
        Me.lblInvoiceFooter1.Text = "Reference"
        Me.lblInvoiceFooter1.Top = 0!
        Me.lblInvoiceFooter1.Width = 0.515!
        Me.txtDescriptionFooter19.Height = 0.1535433!
        Me.txtDescriptionFooter19.Left = 3.823611!
        Me.txtDescriptionFooter19.MultiLine = false
        Me.txtDescriptionFooter19.Name = "txtDescriptionFooter19"
        Me.txtDescriptionFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter19.Text = "txtDescriptionFooter19"
        Me.txtDescriptionFooter19.Top = 0.1889764!
        Me.txtDescriptionFooter19.Width = 0.9482889!
        Me.txtDescriptionFooter20.Height = 0.1535433!
        Me.txtDescriptionFooter20.Left = 3.823611!
        Me.txtDescriptionFooter20.MultiLine = false
        Me.txtDescriptionFooter20.Name = "txtDescriptionFooter20"
        Me.txtDescriptionFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter20.Text = "txtDescriptionFooter20"
        Me.txtDescriptionFooter20.Top = 0.3110237!
        Me.txtDescriptionFooter20.Width = 0.9482889!
        Me.txtDescriptionFooter21.Height = 0.1535433!
        Me.txtDescriptionFooter21.Left = 3.823611!
        Me.txtDescriptionFooter21.MultiLine = false
        Me.txtDescriptionFooter21.Name = "txtDescriptionFooter21"
        Me.txtDescriptionFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter21.Text = "txtDescriptionFooter21"
        Me.txtDescriptionFooter21.Top = 0.4330709!
        Me.txtDescriptionFooter21.Width = 0.9482889!
        Me.txtDescriptionFooter22.Height = 0.1535433!
        Me.txtDescriptionFooter22.Left = 3.823611!
        Me.txtDescriptionFooter22.MultiLine = false
        Me.txtDescriptionFooter22.Name = "txtDescriptionFooter22"
        Me.txtDescriptionFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter22.Text = "txtDescriptionFooter22"
        Me.txtDescriptionFooter22.Top = 0.555118!
        Me.txtDescriptionFooter22.Width = 0.9482889!
        Me.txtDescriptionFooter23.Height = 0.1535433!
        Me.txtDescriptionFooter23.Left = 3.823611!
        Me.txtDescriptionFooter23.MultiLine = false
        Me.txtDescriptionFooter23.Name = "txtDescriptionFooter23"
        Me.txtDescriptionFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter23.Text = "txtDescriptionFooter23"
        Me.txtDescriptionFooter23.Top = 0.6771653!
        Me.txtDescriptionFooter23.Width = 0.9482889!
        Me.txtDescriptionFooter24.Height = 0.1535433!
        Me.txtDescriptionFooter24.Left = 3.823611!
        Me.txtDescriptionFooter24.MultiLine = false
        Me.txtDescriptionFooter24.Name = "txtDescriptionFooter24"
        Me.txtDescriptionFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter24.Text = "txtDescriptionFooter24"
        Me.txtDescriptionFooter24.Top = 0.7992125!
        Me.txtDescriptionFooter24.Width = 0.9482889!
        Me.txtDescriptionFooter25.Height = 0.1535433!
        Me.txtDescriptionFooter25.Left = 3.823611!
        Me.txtDescriptionFooter25.MultiLine = false
        Me.txtDescriptionFooter25.Name = "txtDescriptionFooter25"
        Me.txtDescriptionFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter25.Text = "txtDescriptionFooter25"
        Me.txtDescriptionFooter25.Top = 0.9212598!
        Me.txtDescriptionFooter25.Width = 0.9482889!
        Me.txtDescriptionFooter26.Height = 0.1535433!
        Me.txtDescriptionFooter26.Left = 3.823611!
        Me.txtDescriptionFooter26.MultiLine = false
        Me.txtDescriptionFooter26.Name = "txtDescriptionFooter26"
        Me.txtDescriptionFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter26.Text = "txtDescriptionFooter26"
        Me.txtDescriptionFooter26.Top = 1.043307!
        Me.txtDescriptionFooter26.Width = 0.9482889!
        Me.txtDescriptionFooter27.Height = 0.1535433!
        Me.txtDescriptionFooter27.Left = 3.823611!
        Me.txtDescriptionFooter27.MultiLine = false
        Me.txtDescriptionFooter27.Name = "txtDescriptionFooter27"
        Me.txtDescriptionFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter27.Text = "txtDescriptionFooter27"
        Me.txtDescriptionFooter27.Top = 1.165354!
        Me.txtDescriptionFooter27.Width = 0.9482889!
        Me.txtDescriptionFooter28.Height = 0.1535433!
        Me.txtDescriptionFooter28.Left = 3.823611!
        Me.txtDescriptionFooter28.MultiLine = false
        Me.txtDescriptionFooter28.Name = "txtDescriptionFooter28"
        Me.txtDescriptionFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter28.Text = "txtDescriptionFooter28"
        Me.txtDescriptionFooter28.Top = 1.287401!
        Me.txtDescriptionFooter28.Width = 0.9482889!
        Me.txtDescriptionFooter29.Height = 0.1535433!
        Me.txtDescriptionFooter29.Left = 3.823611!
        Me.txtDescriptionFooter29.MultiLine = false
        Me.txtDescriptionFooter29.Name = "txtDescriptionFooter29"
        Me.txtDescriptionFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter29.Text = "txtDescriptionFooter29"
        Me.txtDescriptionFooter29.Top = 1.409449!
        Me.txtDescriptionFooter29.Width = 0.9482889!
        Me.txtDescriptionFooter30.Height = 0.1535433!
        Me.txtDescriptionFooter30.Left = 3.823611!
        Me.txtDescriptionFooter30.MultiLine = false
        Me.txtDescriptionFooter30.Name = "txtDescriptionFooter30"
        Me.txtDescriptionFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter30.Text = "txtDescriptionFooter30"
        Me.txtDescriptionFooter30.Top = 1.531496!
        Me.txtDescriptionFooter30.Width = 0.9482889!
        Me.txtDescriptionFooter31.Height = 0.1535433!
        Me.txtDescriptionFooter31.Left = 3.823611!
        Me.txtDescriptionFooter31.MultiLine = false
        Me.txtDescriptionFooter31.Name = "txtDescriptionFooter31"
        Me.txtDescriptionFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter31.Text = "txtDescriptionFooter31"
        Me.txtDescriptionFooter31.Top = 1.653543!
        Me.txtDescriptionFooter31.Width = 0.9482889!
        Me.txtDescriptionFooter32.Height = 0.1535433!
        Me.txtDescriptionFooter32.Left = 3.823611!
        Me.txtDescriptionFooter32.MultiLine = false
        Me.txtDescriptionFooter32.Name = "txtDescriptionFooter32"
        Me.txtDescriptionFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter32.Text = "txtDescriptionFooter32"
        Me.txtDescriptionFooter32.Top = 1.775591!
        Me.txtDescriptionFooter32.Width = 0.9482889!
        Me.txtDescriptionFooter33.Height = 0.1535433!
        Me.txtDescriptionFooter33.Left = 3.823611!
        Me.txtDescriptionFooter33.MultiLine = false
        Me.txtDescriptionFooter33.Name = "txtDescriptionFooter33"
        Me.txtDescriptionFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter33.Text = "txtDescriptionFooter33"
        Me.txtDescriptionFooter33.Top = 1.897637!
        Me.txtDescriptionFooter33.Width = 0.9482889!
        Me.txtDescriptionFooter34.Height = 0.1535433!
        Me.txtDescriptionFooter34.Left = 3.823611!
        Me.txtDescriptionFooter34.MultiLine = false
        Me.txtDescriptionFooter34.Name = "txtDescriptionFooter34"
        Me.txtDescriptionFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter34.Text = "txtDescriptionFooter34"
        Me.txtDescriptionFooter34.Top = 2.019685!
        Me.txtDescriptionFooter34.Width = 0.9482889!
        Me.txtDescriptionFooter35.Height = 0.1535433!
        Me.txtDescriptionFooter35.Left = 3.823611!
        Me.txtDescriptionFooter35.MultiLine = false
        Me.txtDescriptionFooter35.Name = "txtDescriptionFooter35"
        Me.txtDescriptionFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter35.Text = "txtDescriptionFooter35"
        Me.txtDescriptionFooter35.Top = 2.141733!
        Me.txtDescriptionFooter35.Width = 0.9482889!
        Me.txtDescriptionFooter36.Height = 0.1535433!
        Me.txtDescriptionFooter36.Left = 3.823611!
        Me.txtDescriptionFooter36.MultiLine = false
        Me.txtDescriptionFooter36.Name = "txtDescriptionFooter36"
        Me.txtDescriptionFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter36.Text = "txtDescriptionFooter36"
        Me.txtDescriptionFooter36.Top = 2.26378!
        Me.txtDescriptionFooter36.Width = 0.9482889!
        Me.lblDescriptionFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDescriptionFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescriptionFooter2.Height = 0.1535433!
        Me.lblDescriptionFooter2.HyperLink = Nothing
        Me.lblDescriptionFooter2.Left = 3.823611!
        Me.lblDescriptionFooter2.Name = "lblDescriptionFooter2"
        Me.lblDescriptionFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-s" &
    "et: 0"
        Me.lblDescriptionFooter2.Text = "Memo"
        Me.lblDescriptionFooter2.Top = 0!
        Me.lblDescriptionFooter2.Width = 0.9795389!
        Me.lblInvoiceFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInvoiceFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceFooter2.Height = 0.1535433!
        Me.lblInvoiceFooter2.HyperLink = Nothing
        Me.lblInvoiceFooter2.Left = 4.789!
        Me.lblInvoiceFooter2.Name = "lblInvoiceFooter2"
        Me.lblInvoiceFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-se" &
    "t: 0"
        Me.lblInvoiceFooter2.Text = "Reference"
        Me.lblInvoiceFooter2.Top = 0!
        Me.lblInvoiceFooter2.Width = 0.5055556!
        Me.txtInvoiceFooter19.Height = 0.1535433!
        Me.txtInvoiceFooter19.Left = 4.788542!
        Me.txtInvoiceFooter19.MultiLine = false
        Me.txtInvoiceFooter19.Name = "txtInvoiceFooter19"
        Me.txtInvoiceFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter19.Text = "txtInvoiceFooter19"
        Me.txtInvoiceFooter19.Top = 0.1889764!
        Me.txtInvoiceFooter19.Width = 0.4251643!
        Me.txtInvoiceFooter20.Height = 0.1535433!
        Me.txtInvoiceFooter20.Left = 4.788542!
        Me.txtInvoiceFooter20.MultiLine = false
        Me.txtInvoiceFooter20.Name = "txtInvoiceFooter20"
        Me.txtInvoiceFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter20.Text = "txtInvoiceFooter20"
        Me.txtInvoiceFooter20.Top = 0.3110237!
        Me.txtInvoiceFooter20.Width = 0.4251643!
        Me.txtInvoiceFooter21.Height = 0.1535433!
        Me.txtInvoiceFooter21.Left = 4.788542!
        Me.txtInvoiceFooter21.MultiLine = false
        Me.txtInvoiceFooter21.Name = "txtInvoiceFooter21"
        Me.txtInvoiceFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter21.Text = "txtInvoiceFooter21"
        Me.txtInvoiceFooter21.Top = 0.4330709!
        Me.txtInvoiceFooter21.Width = 0.4251643!
        Me.txtInvoiceFooter22.Height = 0.1535433!
        Me.txtInvoiceFooter22.Left = 4.788542!
        Me.txtInvoiceFooter22.MultiLine = false
        Me.txtInvoiceFooter22.Name = "txtInvoiceFooter22"
        Me.txtInvoiceFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter22.Text = "txtInvoiceFooter22"
        Me.txtInvoiceFooter22.Top = 0.555118!
        Me.txtInvoiceFooter22.Width = 0.4251643!
        Me.txtInvoiceFooter23.Height = 0.1535433!
        Me.txtInvoiceFooter23.Left = 4.788542!
        Me.txtInvoiceFooter23.MultiLine = false
        Me.txtInvoiceFooter23.Name = "txtInvoiceFooter23"
        Me.txtInvoiceFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter23.Text = "txtInvoiceFooter23"
        Me.txtInvoiceFooter23.Top = 0.6771653!
        Me.txtInvoiceFooter23.Width = 0.4251643!
        Me.txtInvoiceFooter24.Height = 0.1535433!
        Me.txtInvoiceFooter24.Left = 4.788542!
        Me.txtInvoiceFooter24.MultiLine = false
        Me.txtInvoiceFooter24.Name = "txtInvoiceFooter24"
        Me.txtInvoiceFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter24.Text = "txtInvoiceFooter24"
        Me.txtInvoiceFooter24.Top = 0.7992125!
        Me.txtInvoiceFooter24.Width = 0.4251643!
        Me.txtInvoiceFooter25.Height = 0.1535433!
        Me.txtInvoiceFooter25.Left = 4.788542!
        Me.txtInvoiceFooter25.MultiLine = false
        Me.txtInvoiceFooter25.Name = "txtInvoiceFooter25"
        Me.txtInvoiceFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter25.Text = "txtInvoiceFooter25"
        Me.txtInvoiceFooter25.Top = 0.9212598!
        Me.txtInvoiceFooter25.Width = 0.4251643!
        Me.txtInvoiceFooter26.Height = 0.1535433!
        Me.txtInvoiceFooter26.Left = 4.788542!
        Me.txtInvoiceFooter26.MultiLine = false
        Me.txtInvoiceFooter26.Name = "txtInvoiceFooter26"
        Me.txtInvoiceFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter26.Text = "txtInvoiceFooter26"
        Me.txtInvoiceFooter26.Top = 1.043307!
        Me.txtInvoiceFooter26.Width = 0.4251643!
        Me.txtInvoiceFooter27.Height = 0.1535433!
        Me.txtInvoiceFooter27.Left = 4.788542!
        Me.txtInvoiceFooter27.MultiLine = false
        Me.txtInvoiceFooter27.Name = "txtInvoiceFooter27"
        Me.txtInvoiceFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter27.Text = "txtInvoiceFooter27"
        Me.txtInvoiceFooter27.Top = 1.165354!
        Me.txtInvoiceFooter27.Width = 0.4251643!
        Me.txtInvoiceFooter28.Height = 0.1535433!
        Me.txtInvoiceFooter28.Left = 4.788542!
        Me.txtInvoiceFooter28.MultiLine = false
        Me.txtInvoiceFooter28.Name = "txtInvoiceFooter28"
        Me.txtInvoiceFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter28.Text = "txtInvoiceFooter28"
        Me.txtInvoiceFooter28.Top = 1.287401!
        Me.txtInvoiceFooter28.Width = 0.4251643!
        Me.txtInvoiceFooter29.Height = 0.1535433!
        Me.txtInvoiceFooter29.Left = 4.788542!
        Me.txtInvoiceFooter29.MultiLine = false
        Me.txtInvoiceFooter29.Name = "txtInvoiceFooter29"
        Me.txtInvoiceFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter29.Text = "txtInvoiceFooter29"
        Me.txtInvoiceFooter29.Top = 1.409449!
        Me.txtInvoiceFooter29.Width = 0.4251643!
        Me.txtInvoiceFooter30.Height = 0.1535433!
        Me.txtInvoiceFooter30.Left = 4.788542!
        Me.txtInvoiceFooter30.MultiLine = false
        Me.txtInvoiceFooter30.Name = "txtInvoiceFooter30"
        Me.txtInvoiceFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter30.Text = "txtInvoiceFooter30"
        Me.txtInvoiceFooter30.Top = 1.531496!
        Me.txtInvoiceFooter30.Width = 0.4251643!
        Me.txtInvoiceFooter31.Height = 0.1535433!
        Me.txtInvoiceFooter31.Left = 4.788542!
        Me.txtInvoiceFooter31.MultiLine = false
        Me.txtInvoiceFooter31.Name = "txtInvoiceFooter31"
        Me.txtInvoiceFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter31.Text = "txtInvoiceFooter31"
        Me.txtInvoiceFooter31.Top = 1.653543!
        Me.txtInvoiceFooter31.Width = 0.4251643!
        Me.txtInvoiceFooter32.Height = 0.1535433!
        Me.txtInvoiceFooter32.Left = 4.788542!
        Me.txtInvoiceFooter32.MultiLine = false
        Me.txtInvoiceFooter32.Name = "txtInvoiceFooter32"
        Me.txtInvoiceFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter32.Text = "txtInvoiceFooter32"
        Me.txtInvoiceFooter32.Top = 1.775591!
        Me.txtInvoiceFooter32.Width = 0.4251643!
        Me.txtInvoiceFooter33.Height = 0.1535433!
        Me.txtInvoiceFooter33.Left = 4.788542!
        Me.txtInvoiceFooter33.MultiLine = false
        Me.txtInvoiceFooter33.Name = "txtInvoiceFooter33"
        Me.txtInvoiceFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter33.Text = "txtInvoiceFooter33"
        Me.txtInvoiceFooter33.Top = 1.897637!
        Me.txtInvoiceFooter33.Width = 0.4251643!
        Me.txtInvoiceFooter34.Height = 0.1535433!
        Me.txtInvoiceFooter34.Left = 4.788542!
        Me.txtInvoiceFooter34.MultiLine = false
        Me.txtInvoiceFooter34.Name = "txtInvoiceFooter34"
        Me.txtInvoiceFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter34.Text = "txtInvoiceFooter34"
        Me.txtInvoiceFooter34.Top = 2.019685!
        Me.txtInvoiceFooter34.Width = 0.4251643!
        Me.txtInvoiceFooter35.Height = 0.1535433!
        Me.txtInvoiceFooter35.Left = 4.788542!
        Me.txtInvoiceFooter35.MultiLine = false
        Me.txtInvoiceFooter35.Name = "txtInvoiceFooter35"
        Me.txtInvoiceFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter35.Text = "txtInvoiceFooter35"
        Me.txtInvoiceFooter35.Top = 2.141733!
        Me.txtInvoiceFooter35.Width = 0.4251643!
        Me.txtInvoiceFooter36.Height = 0.1535433!
        Me.txtInvoiceFooter36.Left = 4.788542!
        Me.txtInvoiceFooter36.MultiLine = false
        Me.txtInvoiceFooter36.Name = "txtInvoiceFooter36"
        Me.txtInvoiceFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter36.Text = "txtInvoiceFooter36"
        Me.txtInvoiceFooter36.Top = 2.26378!
        Me.txtInvoiceFooter36.Width = 0.4251643!
        Me.lblAmountFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmountFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmountFooter2.Height = 0.1535433!
        Me.lblAmountFooter2.HyperLink = Nothing
        Me.lblAmountFooter2.Left = 5.1656!
        Me.lblAmountFooter2.Name = "lblAmountFooter2"
        Me.lblAmountFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 0"
        Me.lblAmountFooter2.Text = "Amount"
        Me.lblAmountFooter2.Top = 0!
        Me.lblAmountFooter2.Width = 0.6361361!
        Me.txtAmountFooter19.CanGrow = false
        Me.txtAmountFooter19.Height = 0.1535433!
        Me.txtAmountFooter19.Left = 5.247917!
        Me.txtAmountFooter19.MultiLine = false
        Me.txtAmountFooter19.Name = "txtAmountFooter19"
        Me.txtAmountFooter19.OutputFormat = resources.GetString("txtAmountFooter19.OutputFormat")
        Me.txtAmountFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter19.Text = "txtAmountFooter19"
        Me.txtAmountFooter19.Top = 0.1889764!
        Me.txtAmountFooter19.Width = 0.5650755!
        Me.txtAmountFooter20.CanGrow = false
        Me.txtAmountFooter20.Height = 0.1535433!
        Me.txtAmountFooter20.Left = 5.247917!
        Me.txtAmountFooter20.MultiLine = false
        Me.txtAmountFooter20.Name = "txtAmountFooter20"
        Me.txtAmountFooter20.OutputFormat = resources.GetString("txtAmountFooter20.OutputFormat")
        Me.txtAmountFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter20.Text = "txtAmountFooter20"
        Me.txtAmountFooter20.Top = 0.3110237!
        Me.txtAmountFooter20.Width = 0.5650755!
        Me.txtAmountFooter21.CanGrow = false
        Me.txtAmountFooter21.Height = 0.1535433!
        Me.txtAmountFooter21.Left = 5.247917!
        Me.txtAmountFooter21.MultiLine = false
        Me.txtAmountFooter21.Name = "txtAmountFooter21"
        Me.txtAmountFooter21.OutputFormat = resources.GetString("txtAmountFooter21.OutputFormat")
        Me.txtAmountFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter21.Text = "txtAmountFooter21"
        Me.txtAmountFooter21.Top = 0.4330709!
        Me.txtAmountFooter21.Width = 0.5650755!
        Me.txtAmountFooter22.CanGrow = false
        Me.txtAmountFooter22.Height = 0.1535433!
        Me.txtAmountFooter22.Left = 5.247917!
        Me.txtAmountFooter22.MultiLine = false
        Me.txtAmountFooter22.Name = "txtAmountFooter22"
        Me.txtAmountFooter22.OutputFormat = resources.GetString("txtAmountFooter22.OutputFormat")
        Me.txtAmountFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter22.Text = "txtAmountFooter22"
        Me.txtAmountFooter22.Top = 0.555118!
        Me.txtAmountFooter22.Width = 0.5650755!
        Me.txtAmountFooter23.CanGrow = false
        Me.txtAmountFooter23.Height = 0.1535433!
        Me.txtAmountFooter23.Left = 5.247917!
	End Sub
End Class
