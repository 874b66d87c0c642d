Partial Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        Me.txtInvoiceFooter19.Left = 4.788542!
        Me.txtInvoiceFooter19.MultiLine = False
        Me.txtInvoiceFooter19.Name = "txtInvoiceFooter19"
        Me.txtInvoiceFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter19.Text = "txtInvoiceFooter19"
        Me.txtInvoiceFooter19.Top = 0.1889764!
        Me.txtInvoiceFooter19.Width = 0.4251643!
        '
        'txtInvoiceFooter20
        '
        Me.txtInvoiceFooter20.Height = 0.1535433!
        Me.txtInvoiceFooter20.Left = 4.788542!
        Me.txtInvoiceFooter20.MultiLine = False
        Me.txtInvoiceFooter20.Name = "txtInvoiceFooter20"
        Me.txtInvoiceFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter20.Text = "txtInvoiceFooter20"
        Me.txtInvoiceFooter20.Top = 0.3110237!
        Me.txtInvoiceFooter20.Width = 0.4251643!
        '
        'txtInvoiceFooter21
        '
        Me.txtInvoiceFooter21.Height = 0.1535433!
        Me.txtInvoiceFooter21.Left = 4.788542!
        Me.txtInvoiceFooter21.MultiLine = False
        Me.txtInvoiceFooter21.Name = "txtInvoiceFooter21"
        Me.txtInvoiceFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter21.Text = "txtInvoiceFooter21"
        Me.txtInvoiceFooter21.Top = 0.4330709!
        Me.txtInvoiceFooter21.Width = 0.4251643!
        '
        'txtInvoiceFooter22
        '
        Me.txtInvoiceFooter22.Height = 0.1535433!
        Me.txtInvoiceFooter22.Left = 4.788542!
        Me.txtInvoiceFooter22.MultiLine = False
        Me.txtInvoiceFooter22.Name = "txtInvoiceFooter22"
        Me.txtInvoiceFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter22.Text = "txtInvoiceFooter22"
        Me.txtInvoiceFooter22.Top = 0.555118!
        Me.txtInvoiceFooter22.Width = 0.4251643!
        '
        'txtInvoiceFooter23
        '
        Me.txtInvoiceFooter23.Height = 0.1535433!
        Me.txtInvoiceFooter23.Left = 4.788542!
        Me.txtInvoiceFooter23.MultiLine = False
        Me.txtInvoiceFooter23.Name = "txtInvoiceFooter23"
        Me.txtInvoiceFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter23.Text = "txtInvoiceFooter23"
        Me.txtInvoiceFooter23.Top = 0.6771653!
        Me.txtInvoiceFooter23.Width = 0.4251643!
        '
        'txtInvoiceFooter24
        '
        Me.txtInvoiceFooter24.Height = 0.1535433!
        Me.txtInvoiceFooter24.Left = 4.788542!
        Me.txtInvoiceFooter24.MultiLine = False
        Me.txtInvoiceFooter24.Name = "txtInvoiceFooter24"
        Me.txtInvoiceFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter24.Text = "txtInvoiceFooter24"
        Me.txtInvoiceFooter24.Top = 0.7992125!
        Me.txtInvoiceFooter24.Width = 0.4251643!
        '
        'txtInvoiceFooter25
        '
        Me.txtInvoiceFooter25.Height = 0.1535433!
        Me.txtInvoiceFooter25.Left = 4.788542!
        Me.txtInvoiceFooter25.MultiLine = False
        Me.txtInvoiceFooter25.Name = "txtInvoiceFooter25"
        Me.txtInvoiceFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter25.Text = "txtInvoiceFooter25"
        Me.txtInvoiceFooter25.Top = 0.9212598!
        Me.txtInvoiceFooter25.Width = 0.4251643!
        '
        'txtInvoiceFooter26
        '
        Me.txtInvoiceFooter26.Height = 0.1535433!
        Me.txtInvoiceFooter26.Left = 4.788542!
        Me.txtInvoiceFooter26.MultiLine = False
        Me.txtInvoiceFooter26.Name = "txtInvoiceFooter26"
        Me.txtInvoiceFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter26.Text = "txtInvoiceFooter26"
        Me.txtInvoiceFooter26.Top = 1.043307!
        Me.txtInvoiceFooter26.Width = 0.4251643!
        '
        'txtInvoiceFooter27
        '
        Me.txtInvoiceFooter27.Height = 0.1535433!
        Me.txtInvoiceFooter27.Left = 4.788542!
        Me.txtInvoiceFooter27.MultiLine = False
        Me.txtInvoiceFooter27.Name = "txtInvoiceFooter27"
        Me.txtInvoiceFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter27.Text = "txtInvoiceFooter27"
        Me.txtInvoiceFooter27.Top = 1.165354!
        Me.txtInvoiceFooter27.Width = 0.4251643!
        '
        'txtInvoiceFooter28
        '
        Me.txtInvoiceFooter28.Height = 0.1535433!
        Me.txtInvoiceFooter28.Left = 4.788542!
        Me.txtInvoiceFooter28.MultiLine = False
        Me.txtInvoiceFooter28.Name = "txtInvoiceFooter28"
        Me.txtInvoiceFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter28.Text = "txtInvoiceFooter28"
        Me.txtInvoiceFooter28.Top = 1.287401!
        Me.txtInvoiceFooter28.Width = 0.4251643!
        '
        'txtInvoiceFooter29
        '
        Me.txtInvoiceFooter29.Height = 0.1535433!
        Me.txtInvoiceFooter29.Left = 4.788542!
        Me.txtInvoiceFooter29.MultiLine = False
        Me.txtInvoiceFooter29.Name = "txtInvoiceFooter29"
        Me.txtInvoiceFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter29.Text = "txtInvoiceFooter29"
        Me.txtInvoiceFooter29.Top = 1.409449!
        Me.txtInvoiceFooter29.Width = 0.4251643!
        '
        'txtInvoiceFooter30
        '
        Me.txtInvoiceFooter30.Height = 0.1535433!
        Me.txtInvoiceFooter30.Left = 4.788542!
        Me.txtInvoiceFooter30.MultiLine = False
        Me.txtInvoiceFooter30.Name = "txtInvoiceFooter30"
        Me.txtInvoiceFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter30.Text = "txtInvoiceFooter30"
        Me.txtInvoiceFooter30.Top = 1.531496!
        Me.txtInvoiceFooter30.Width = 0.4251643!
        '
        'txtInvoiceFooter31
        '
        Me.txtInvoiceFooter31.Height = 0.1535433!
        Me.txtInvoiceFooter31.Left = 4.788542!
        Me.txtInvoiceFooter31.MultiLine = False
        Me.txtInvoiceFooter31.Name = "txtInvoiceFooter31"
        Me.txtInvoiceFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter31.Text = "txtInvoiceFooter31"
        Me.txtInvoiceFooter31.Top = 1.653543!
        Me.txtInvoiceFooter31.Width = 0.4251643!
        '
        'txtInvoiceFooter32
        '
        Me.txtInvoiceFooter32.Height = 0.1535433!
        Me.txtInvoiceFooter32.Left = 4.788542!
        Me.txtInvoiceFooter32.MultiLine = False
        Me.txtInvoiceFooter32.Name = "txtInvoiceFooter32"
        Me.txtInvoiceFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter32.Text = "txtInvoiceFooter32"
        Me.txtInvoiceFooter32.Top = 1.775591!
        Me.txtInvoiceFooter32.Width = 0.4251643!
        '
        'txtInvoiceFooter33
        '
        Me.txtInvoiceFooter33.Height = 0.1535433!
        Me.txtInvoiceFooter33.Left = 4.788542!
        Me.txtInvoiceFooter33.MultiLine = False
        Me.txtInvoiceFooter33.Name = "txtInvoiceFooter33"
        Me.txtInvoiceFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter33.Text = "txtInvoiceFooter33"
        Me.txtInvoiceFooter33.Top = 1.897637!
        Me.txtInvoiceFooter33.Width = 0.4251643!
        '
        'txtInvoiceFooter34
        '
        Me.txtInvoiceFooter34.Height = 0.1535433!
        Me.txtInvoiceFooter34.Left = 4.788542!
        Me.txtInvoiceFooter34.MultiLine = False
        Me.txtInvoiceFooter34.Name = "txtInvoiceFooter34"
        Me.txtInvoiceFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter34.Text = "txtInvoiceFooter34"
        Me.txtInvoiceFooter34.Top = 2.019685!
        Me.txtInvoiceFooter34.Width = 0.4251643!
        '
        'txtInvoiceFooter35
        '
        Me.txtInvoiceFooter35.Height = 0.1535433!
        Me.txtInvoiceFooter35.Left = 4.788542!
        Me.txtInvoiceFooter35.MultiLine = False
        Me.txtInvoiceFooter35.Name = "txtInvoiceFooter35"
        Me.txtInvoiceFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter35.Text = "txtInvoiceFooter35"
        Me.txtInvoiceFooter35.Top = 2.141733!
        Me.txtInvoiceFooter35.Width = 0.4251643!
        '
        'txtInvoiceFooter36
        '
        Me.txtInvoiceFooter36.Height = 0.1535433!
        Me.txtInvoiceFooter36.Left = 4.788542!
        Me.txtInvoiceFooter36.MultiLine = False
        Me.txtInvoiceFooter36.Name = "txtInvoiceFooter36"
        Me.txtInvoiceFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter36.Text = "txtInvoiceFooter36"
        Me.txtInvoiceFooter36.Top = 2.26378!
        Me.txtInvoiceFooter36.Width = 0.4251643!
        '
        'lblAmountFooter2
        '
        Me.lblAmountFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmountFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmountFooter2.Height = 0.1535433!
        Me.lblAmountFooter2.HyperLink = Nothing
        Me.lblAmountFooter2.Left = 5.1656!
        Me.lblAmountFooter2.Name = "lblAmountFooter2"
        Me.lblAmountFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align" &
    ": right; vertical-align: bottom; ddo-char-set: 1"
        Me.lblAmountFooter2.Text = "Amount"
        Me.lblAmountFooter2.Top = 0.0!
        Me.lblAmountFooter2.Width = 0.6361361!
        '
        'txtAmountFooter19
        '
        Me.txtAmountFooter19.CanGrow = False
        Me.txtAmountFooter19.Height = 0.1535433!
        Me.txtAmountFooter19.Left = 5.247917!
        Me.txtAmountFooter19.MultiLine = False
        Me.txtAmountFooter19.Name = "txtAmountFooter19"
        Me.txtAmountFooter19.OutputFormat = resources.GetString("txtAmountFooter19.OutputFormat")
        Me.txtAmountFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter19.Text = "txtAmountFooter19"
        Me.txtAmountFooter19.Top = 0.1889764!
        Me.txtAmountFooter19.Width = 0.5650755!
        '
        'txtAmountFooter20
        '
        Me.txtAmountFooter20.CanGrow = False
        Me.txtAmountFooter20.Height = 0.1535433!
        Me.txtAmountFooter20.Left = 5.247917!
        Me.txtAmountFooter20.MultiLine = False
        Me.txtAmountFooter20.Name = "txtAmountFooter20"
        Me.txtAmountFooter20.OutputFormat = resources.GetString("txtAmountFooter20.OutputFormat")
        Me.txtAmountFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter20.Text = "txtAmountFooter20"
        Me.txtAmountFooter20.Top = 0.3110237!
        Me.txtAmountFooter20.Width = 0.5650755!
        '
        'txtAmountFooter21
        '
        Me.txtAmountFooter21.CanGrow = False
        Me.txtAmountFooter21.Height = 0.1535433!
        Me.txtAmountFooter21.Left = 5.247917!
        Me.txtAmountFooter21.MultiLine = False
        Me.txtAmountFooter21.Name = "txtAmountFooter21"
        Me.txtAmountFooter21.OutputFormat = resources.GetString("txtAmountFooter21.OutputFormat")
        Me.txtAmountFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter21.Text = "txtAmountFooter21"
        Me.txtAmountFooter21.Top = 0.4330709!
        Me.txtAmountFooter21.Width = 0.5650755!
        '
        'txtAmountFooter22
        '
        Me.txtAmountFooter22.CanGrow = False
        Me.txtAmountFooter22.Height = 0.1535433!
        Me.txtAmountFooter22.Left = 5.247917!
        Me.txtAmountFooter22.MultiLine = False
        Me.txtAmountFooter22.Name = "txtAmountFooter22"
        Me.txtAmountFooter22.OutputFormat = resources.GetString("txtAmountFooter22.OutputFormat")
        Me.txtAmountFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter22.Text = "txtAmountFooter22"
        Me.txtAmountFooter22.Top = 0.555118!
        Me.txtAmountFooter22.Width = 0.5650755!
        '
        'txtAmountFooter23
        '
        Me.txtAmountFooter23.CanGrow = False
        Me.txtAmountFooter23.Height = 0.1535433!
        Me.txtAmountFooter23.Left = 5.247917!
        Me.txtAmountFooter23.MultiLine = False
        Me.txtAmountFooter23.Name = "txtAmountFooter23"
        Me.txtAmountFooter23.OutputFormat = resources.GetString("txtAmountFooter23.OutputFormat")
        Me.txtAmountFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter23.Text = "txtAmountFooter23"
        Me.txtAmountFooter23.Top = 0.6771653!
        Me.txtAmountFooter23.Width = 0.5650755!
        '
        'txtAmountFooter24
        '
        Me.txtAmountFooter24.CanGrow = False
        Me.txtAmountFooter24.Height = 0.1535433!
        Me.txtAmountFooter24.Left = 5.247917!
        Me.txtAmountFooter24.MultiLine = False
        Me.txtAmountFooter24.Name = "txtAmountFooter24"
        Me.txtAmountFooter24.OutputFormat = resources.GetString("txtAmountFooter24.OutputFormat")
        Me.txtAmountFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter24.Text = "txtAmountFooter24"
        Me.txtAmountFooter24.Top = 0.7992125!
        Me.txtAmountFooter24.Width = 0.5650755!
        '
        'txtAmountFooter25
        '
        Me.txtAmountFooter25.CanGrow = False
        Me.txtAmountFooter25.Height = 0.1535433!
        Me.txtAmountFooter25.Left = 5.247917!
        Me.txtAmountFooter25.MultiLine = False
        Me.txtAmountFooter25.Name = "txtAmountFooter25"
        Me.txtAmountFooter25.OutputFormat = resources.GetString("txtAmountFooter25.OutputFormat")
        Me.txtAmountFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter25.Text = "txtAmountFooter25"
        Me.txtAmountFooter25.Top = 0.9212598!
        Me.txtAmountFooter25.Width = 0.5650755!
        '
        'txtAmountFooter26
        '
        Me.txtAmountFooter26.CanGrow = False
        Me.txtAmountFooter26.Height = 0.1535433!
        Me.txtAmountFooter26.Left = 5.247917!
        Me.txtAmountFooter26.MultiLine = False
        Me.txtAmountFooter26.Name = "txtAmountFooter26"
        Me.txtAmountFooter26.OutputFormat = resources.GetString("txtAmountFooter26.OutputFormat")
        Me.txtAmountFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter26.Text = "txtAmountFooter26"
        Me.txtAmountFooter26.Top = 1.043307!
        Me.txtAmountFooter26.Width = 0.5650755!
        '
        'txtAmountFooter27
        '
        Me.txtAmountFooter27.CanGrow = False
        Me.txtAmountFooter27.Height = 0.1535433!
        Me.txtAmountFooter27.Left = 5.247917!
        Me.txtAmountFooter27.MultiLine = False
        Me.txtAmountFooter27.Name = "txtAmountFooter27"
        Me.txtAmountFooter27.OutputFormat = resources.GetString("txtAmountFooter27.OutputFormat")
        Me.txtAmountFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter27.Text = "txtAmountFooter27"
        Me.txtAmountFooter27.Top = 1.165354!
        Me.txtAmountFooter27.Width = 0.5650755!
        '
        'txtAmountFooter28
        '
        Me.txtAmountFooter28.CanGrow = False
        Me.txtAmountFooter28.Height = 0.1535433!
        Me.txtAmountFooter28.Left = 5.247917!
        Me.txtAmountFooter28.MultiLine = False
        Me.txtAmountFooter28.Name = "txtAmountFooter28"
        Me.txtAmountFooter28.OutputFormat = resources.GetString("txtAmountFooter28.OutputFormat")
        Me.txtAmountFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter28.Text = "txtAmountFooter28"
        Me.txtAmountFooter28.Top = 1.287401!
        Me.txtAmountFooter28.Width = 0.5650755!
        '
        'txtAmountFooter29
        '
        Me.txtAmountFooter29.CanGrow = False
        Me.txtAmountFooter29.Height = 0.1535433!
        Me.txtAmountFooter29.Left = 5.247917!
        Me.txtAmountFooter29.MultiLine = False
        Me.txtAmountFooter29.Name = "txtAmountFooter29"
        Me.txtAmountFooter29.OutputFormat = resources.GetString("txtAmountFooter29.OutputFormat")
        Me.txtAmountFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter29.Text = "txtAmountFooter29"
        Me.txtAmountFooter29.Top = 1.409449!
        Me.txtAmountFooter29.Width = 0.5650755!
        '
        'txtAmountFooter30
        '
        Me.txtAmountFooter30.CanGrow = False
        Me.txtAmountFooter30.Height = 0.1535433!
        Me.txtAmountFooter30.Left = 5.247917!
        Me.txtAmountFooter30.MultiLine = False
        Me.txtAmountFooter30.Name = "txtAmountFooter30"
        Me.txtAmountFooter30.OutputFormat = resources.GetString("txtAmountFooter30.OutputFormat")
        Me.txtAmountFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter30.Text = "txtAmountFooter30"
        Me.txtAmountFooter30.Top = 1.531496!
        Me.txtAmountFooter30.Width = 0.5650755!
        '
        'txtAmountFooter31
        '
        Me.txtAmountFooter31.CanGrow = False
        Me.txtAmountFooter31.Height = 0.1535433!
        Me.txtAmountFooter31.Left = 5.247917!
        Me.txtAmountFooter31.MultiLine = False
        Me.txtAmountFooter31.Name = "txtAmountFooter31"
        Me.txtAmountFooter31.OutputFormat = resources.GetString("txtAmountFooter31.OutputFormat")
        Me.txtAmountFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter31.Text = "txtAmountFooter31"
        Me.txtAmountFooter31.Top = 1.653543!
        Me.txtAmountFooter31.Width = 0.5650755!
        '
        'txtAmountFooter32
        '
        Me.txtAmountFooter32.CanGrow = False
        Me.txtAmountFooter32.Height = 0.1535433!
        Me.txtAmountFooter32.Left = 5.247917!
        Me.txtAmountFooter32.MultiLine = False
        Me.txtAmountFooter32.Name = "txtAmountFooter32"
        Me.txtAmountFooter32.OutputFormat = resources.GetString("txtAmountFooter32.OutputFormat")
        Me.txtAmountFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter32.Text = "txtAmountFooter32"
        Me.txtAmountFooter32.Top = 1.775591!
        Me.txtAmountFooter32.Width = 0.5650755!
        '
        'txtAmountFooter33
        '
        Me.txtAmountFooter33.CanGrow = False
        Me.txtAmountFooter33.Height = 0.1535433!
        Me.txtAmountFooter33.Left = 5.247917!
        Me.txtAmountFooter33.MultiLine = False
        Me.txtAmountFooter33.Name = "txtAmountFooter33"
        Me.txtAmountFooter33.OutputFormat = resources.GetString("txtAmountFooter33.OutputFormat")
        Me.txtAmountFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter33.Text = "txtAmountFooter33"
        Me.txtAmountFooter33.Top = 1.897637!
        Me.txtAmountFooter33.Width = 0.5650755!
        '
        'txtAmountFooter34
        '
        Me.txtAmountFooter34.CanGrow = False
        Me.txtAmountFooter34.Height = 0.1535433!
        Me.txtAmountFooter34.Left = 5.247917!
        Me.txtAmountFooter34.MultiLine = False
        Me.txtAmountFooter34.Name = "txtAmountFooter34"
        Me.txtAmountFooter34.OutputFormat = resources.GetString("txtAmountFooter34.OutputFormat")
        Me.txtAmountFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter34.Text = "txtAmountFooter34"
        Me.txtAmountFooter34.Top = 2.019685!
        Me.txtAmountFooter34.Width = 0.5650755!
        '
        'txtAmountFooter35
        '
        Me.txtAmountFooter35.CanGrow = False
        Me.txtAmountFooter35.Height = 0.1535433!
        Me.txtAmountFooter35.Left = 5.247917!
        Me.txtAmountFooter35.MultiLine = False
        Me.txtAmountFooter35.Name = "txtAmountFooter35"
        Me.txtAmountFooter35.OutputFormat = resources.GetString("txtAmountFooter35.OutputFormat")
        Me.txtAmountFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter35.Text = "txtAmountFooter35"
        Me.txtAmountFooter35.Top = 2.141733!
        Me.txtAmountFooter35.Width = 0.5650755!
        '
        'txtAmountFooter36
        '
        Me.txtAmountFooter36.CanGrow = False
        Me.txtAmountFooter36.Height = 0.1535433!
        Me.txtAmountFooter36.Left = 5.247917!
        Me.txtAmountFooter36.MultiLine = False
        Me.txtAmountFooter36.Name = "txtAmountFooter36"
        Me.txtAmountFooter36.OutputFormat = resources.GetString("txtAmountFooter36.OutputFormat")
        Me.txtAmountFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter36.Text = "txtAmountFooter36"
        Me.txtAmountFooter36.Top = 2.26378!
        Me.txtAmountFooter36.Width = 0.5650755!
        '
        'lblGSTFooter2
        '
        Me.lblGSTFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGSTFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGSTFooter2.Height = 0.1535433!
        Me.lblGSTFooter2.HyperLink = Nothing
        Me.lblGSTFooter2.Left = 5.763657!
        Me.lblGSTFooter2.Name = "lblGSTFooter2"
        Me.lblGSTFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align" &
    ": right; vertical-align: bottom; ddo-char-set: 1"
        Me.lblGSTFooter2.Text = "GST"
        Me.lblGSTFooter2.Top = 0.0!
        Me.lblGSTFooter2.Width = 0.5844545!
        '
        'txtGSTFooter19
        '
        Me.txtGSTFooter19.CanGrow = False
        Me.txtGSTFooter19.Height = 0.1535433!
        Me.txtGSTFooter19.Left = 5.833681!
        Me.txtGSTFooter19.MultiLine = False
        Me.txtGSTFooter19.Name = "txtGSTFooter19"
        Me.txtGSTFooter19.OutputFormat = resources.GetString("txtGSTFooter19.OutputFormat")
        Me.txtGSTFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter19.Text = "txtGSTFooter19"
        Me.txtGSTFooter19.Top = 0.1889764!
        Me.txtGSTFooter19.Width = 0.4998579!
        '
        'txtGSTFooter20
        '
        Me.txtGSTFooter20.CanGrow = False
        Me.txtGSTFooter20.Height = 0.1535433!
        Me.txtGSTFooter20.Left = 5.833681!
        Me.txtGSTFooter20.MultiLine = False
        Me.txtGSTFooter20.Name = "txtGSTFooter20"
        Me.txtGSTFooter20.OutputFormat = resources.GetString("txtGSTFooter20.OutputFormat")
        Me.txtGSTFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter20.Text = "txtGSTFooter20"
        Me.txtGSTFooter20.Top = 0.3110237!
        Me.txtGSTFooter20.Width = 0.4998579!
        '
        'txtGSTFooter21
        '
        Me.txtGSTFooter21.CanGrow = False
        Me.txtGSTFooter21.Height = 0.1535433!
        Me.txtGSTFooter21.Left = 5.833681!
        Me.txtGSTFooter21.MultiLine = False
        Me.txtGSTFooter21.Name = "txtGSTFooter21"
        Me.txtGSTFooter21.OutputFormat = resources.GetString("txtGSTFooter21.OutputFormat")
        Me.txtGSTFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter21.Text = "txtGSTFooter21"
        Me.txtGSTFooter21.Top = 0.4330709!
        Me.txtGSTFooter21.Width = 0.4998579!
        '
        'txtGSTFooter22
        '
        Me.txtGSTFooter22.CanGrow = False
        Me.txtGSTFooter22.Height = 0.1535433!
        Me.txtGSTFooter22.Left = 5.833681!
        Me.txtGSTFooter22.MultiLine = False
        Me.txtGSTFooter22.Name = "txtGSTFooter22"
        Me.txtGSTFooter22.OutputFormat = resources.GetString("txtGSTFooter22.OutputFormat")
        Me.txtGSTFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter22.Text = "txtGSTFooter22"
        Me.txtGSTFooter22.Top = 0.555118!
        Me.txtGSTFooter22.Width = 0.4998579!
        '
        'txtGSTFooter23
        '
        Me.txtGSTFooter23.CanGrow = False
        Me.txtGSTFooter23.Height = 0.1535433!
        Me.txtGSTFooter23.Left = 5.833681!
        Me.txtGSTFooter23.MultiLine = False
        Me.txtGSTFooter23.Name = "txtGSTFooter23"
        Me.txtGSTFooter23.OutputFormat = resources.GetString("txtGSTFooter23.OutputFormat")
        Me.txtGSTFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter23.Text = "txtGSTFooter23"
        Me.txtGSTFooter23.Top = 0.6771653!
        Me.txtGSTFooter23.Width = 0.4998579!
        '
        'txtGSTFooter24
        '
        Me.txtGSTFooter24.CanGrow = False
        Me.txtGSTFooter24.Height = 0.1535433!
        Me.txtGSTFooter24.Left = 5.833681!
        Me.txtGSTFooter24.MultiLine = False
        Me.txtGSTFooter24.Name = "txtGSTFooter24"
        Me.txtGSTFooter24.OutputFormat = resources.GetString("txtGSTFooter24.OutputFormat")
        Me.txtGSTFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter24.Text = "txtGSTFooter24"
        Me.txtGSTFooter24.Top = 0.7992125!
        Me.txtGSTFooter24.Width = 0.4998579!
        '
        'txtGSTFooter25
        '
        Me.txtGSTFooter25.CanGrow = False
        Me.txtGSTFooter25.Height = 0.1535433!
        Me.txtGSTFooter25.Left = 5.833681!
        Me.txtGSTFooter25.MultiLine = False
        Me.txtGSTFooter25.Name = "txtGSTFooter25"
        Me.txtGSTFooter25.OutputFormat = resources.GetString("txtGSTFooter25.OutputFormat")
        Me.txtGSTFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter25.Text = "txtGSTFooter25"
        Me.txtGSTFooter25.Top = 0.9212598!
        Me.txtGSTFooter25.Width = 0.4998579!
        '
        'txtGSTFooter26
        '
        Me.txtGSTFooter26.CanGrow = False
        Me.txtGSTFooter26.Height = 0.1535433!
        Me.txtGSTFooter26.Left = 5.833681!
        Me.txtGSTFooter26.MultiLine = False
        Me.txtGSTFooter26.Name = "txtGSTFooter26"
        Me.txtGSTFooter26.OutputFormat = resources.GetString("txtGSTFooter26.OutputFormat")
        Me.txtGSTFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter26.Text = "txtGSTFooter26"
        Me.txtGSTFooter26.Top = 1.043307!
        Me.txtGSTFooter26.Width = 0.4998579!
        '
        'txtGSTFooter27
        '
        Me.txtGSTFooter27.CanGrow = False
        Me.txtGSTFooter27.Height = 0.1535433!
        Me.txtGSTFooter27.Left = 5.833681!
        Me.txtGSTFooter27.MultiLine = False
        Me.txtGSTFooter27.Name = "txtGSTFooter27"
        Me.txtGSTFooter27.OutputFormat = resources.GetString("txtGSTFooter27.OutputFormat")
        Me.txtGSTFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter27.Text = "txtGSTFooter27"
        Me.txtGSTFooter27.Top = 1.165354!
        Me.txtGSTFooter27.Width = 0.4998579!
        '
        'txtGSTFooter28
        '
        Me.txtGSTFooter28.CanGrow = False
        Me.txtGSTFooter28.Height = 0.1535433!
        Me.txtGSTFooter28.Left = 5.833681!
        Me.txtGSTFooter28.MultiLine = False
        Me.txtGSTFooter28.Name = "txtGSTFooter28"
        Me.txtGSTFooter28.OutputFormat = resources.GetString("txtGSTFooter28.OutputFormat")
        Me.txtGSTFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter28.Text = "txtGSTFooter28"
        Me.txtGSTFooter28.Top = 1.287401!
        Me.txtGSTFooter28.Width = 0.4998579!
        '
        'txtGSTFooter29
        '
        Me.txtGSTFooter29.CanGrow = False
        Me.txtGSTFooter29.Height = 0.1535433!
        Me.txtGSTFooter29.Left = 5.833681!
        Me.txtGSTFooter29.MultiLine = False
        Me.txtGSTFooter29.Name = "txtGSTFooter29"
        Me.txtGSTFooter29.OutputFormat = resources.GetString("txtGSTFooter29.OutputFormat")
        Me.txtGSTFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter29.Text = "txtGSTFooter29"
        Me.txtGSTFooter29.Top = 1.409449!
        Me.txtGSTFooter29.Width = 0.4998579!
        '
        'txtGSTFooter30
        '
        Me.txtGSTFooter30.CanGrow = False
        Me.txtGSTFooter30.Height = 0.1535433!
        Me.txtGSTFooter30.Left = 5.833681!
        Me.txtGSTFooter30.MultiLine = False
        Me.txtGSTFooter30.Name = "txtGSTFooter30"
        Me.txtGSTFooter30.OutputFormat = resources.GetString("txtGSTFooter30.OutputFormat")
        Me.txtGSTFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter30.Text = "txtGSTFooter30"
        Me.txtGSTFooter30.Top = 1.531496!
        Me.txtGSTFooter30.Width = 0.4998579!
        '
        'txtGSTFooter31
        '
        Me.txtGSTFooter31.CanGrow = False
        Me.txtGSTFooter31.Height = 0.1535433!
        Me.txtGSTFooter31.Left = 5.833681!
        Me.txtGSTFooter31.MultiLine = False
        Me.txtGSTFooter31.Name = "txtGSTFooter31"
        Me.txtGSTFooter31.OutputFormat = resources.GetString("txtGSTFooter31.OutputFormat")
        Me.txtGSTFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter31.Text = "txtGSTFooter31"
        Me.txtGSTFooter31.Top = 1.653543!
        Me.txtGSTFooter31.Width = 0.4998579!
        '
        'txtGSTFooter32
        '
        Me.txtGSTFooter32.CanGrow = False
        Me.txtGSTFooter32.Height = 0.1535433!
        Me.txtGSTFooter32.Left = 5.833681!
        Me.txtGSTFooter32.MultiLine = False
        Me.txtGSTFooter32.Name = "txtGSTFooter32"
        Me.txtGSTFooter32.OutputFormat = resources.GetString("txtGSTFooter32.OutputFormat")
        Me.txtGSTFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter32.Text = "txtGSTFooter32"
        Me.txtGSTFooter32.Top = 1.775591!
        Me.txtGSTFooter32.Width = 0.4998579!
        '
        'txtGSTFooter33
        '
        Me.txtGSTFooter33.CanGrow = False
        Me.txtGSTFooter33.Height = 0.1535433!
        Me.txtGSTFooter33.Left = 5.833681!
        Me.txtGSTFooter33.MultiLine = False
        Me.txtGSTFooter33.Name = "txtGSTFooter33"
        Me.txtGSTFooter33.OutputFormat = resources.GetString("txtGSTFooter33.OutputFormat")
        Me.txtGSTFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter33.Text = "txtGSTFooter33"
        Me.txtGSTFooter33.Top = 1.897637!
        Me.txtGSTFooter33.Width = 0.4998579!
        '
        'txtGSTFooter34
        '
        Me.txtGSTFooter34.CanGrow = False
        Me.txtGSTFooter34.Height = 0.1535433!
        Me.txtGSTFooter34.Left = 5.833681!
        Me.txtGSTFooter34.MultiLine = False
        Me.txtGSTFooter34.Name = "txtGSTFooter34"
        Me.txtGSTFooter34.OutputFormat = resources.GetString("txtGSTFooter34.OutputFormat")
        Me.txtGSTFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter34.Text = "txtGSTFooter34"
        Me.txtGSTFooter34.Top = 2.019685!
        Me.txtGSTFooter34.Width = 0.4998579!
        '
        'txtGSTFooter35
        '
        Me.txtGSTFooter35.CanGrow = False
        Me.txtGSTFooter35.Height = 0.1535433!
        Me.txtGSTFooter35.Left = 5.833681!
        Me.txtGSTFooter35.MultiLine = False
        Me.txtGSTFooter35.Name = "txtGSTFooter35"
        Me.txtGSTFooter35.OutputFormat = resources.GetString("txtGSTFooter35.OutputFormat")
        Me.txtGSTFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter35.Text = "txtGSTFooter35"
        Me.txtGSTFooter35.Top = 2.141733!
        Me.txtGSTFooter35.Width = 0.4998579!
        '
        'txtGSTFooter36
        '
        Me.txtGSTFooter36.CanGrow = False
        Me.txtGSTFooter36.Height = 0.1535433!
        Me.txtGSTFooter36.Left = 5.833681!
        Me.txtGSTFooter36.MultiLine = False
        Me.txtGSTFooter36.Name = "txtGSTFooter36"
        Me.txtGSTFooter36.OutputFormat = resources.GetString("txtGSTFooter36.OutputFormat")
        Me.txtGSTFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter36.Text = "txtGSTFooter36"
        Me.txtGSTFooter36.Top = 2.26378!
        Me.txtGSTFooter36.Width = 0.4998579!
        '
        'lblTotalFooter2
        '
        Me.lblTotalFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalFooter2.Height = 0.1535433!
        Me.lblTotalFooter2.HyperLink = Nothing
        Me.lblTotalFooter2.Left = 6.761806!
        Me.lblTotalFooter2.Name = "lblTotalFooter2"
        Me.lblTotalFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align" &
    ": right; vertical-align: bottom; ddo-char-set: 1"
        Me.lblTotalFooter2.Text = "Total"
        Me.lblTotalFooter2.Top = 0.0!
        Me.lblTotalFooter2.Width = 0.6951389!
        '
        'txtTotalFooter19
        '
        Me.txtTotalFooter19.CanGrow = False
        Me.txtTotalFooter19.Height = 0.1535433!
        Me.txtTotalFooter19.Left = 6.871875!
        Me.txtTotalFooter19.MultiLine = False
        Me.txtTotalFooter19.Name = "txtTotalFooter19"
        Me.txtTotalFooter19.OutputFormat = resources.GetString("txtTotalFooter19.OutputFormat")
        Me.txtTotalFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter19.Text = "txtTotalFooter19"
        Me.txtTotalFooter19.Top = 0.1889764!
        Me.txtTotalFooter19.Width = 0.5765748!
        '
        'txtTotalFooter20
        '
        Me.txtTotalFooter20.CanGrow = False
        Me.txtTotalFooter20.Height = 0.1535433!
        Me.txtTotalFooter20.Left = 6.871875!
        Me.txtTotalFooter20.MultiLine = False
        Me.txtTotalFooter20.Name = "txtTotalFooter20"
        Me.txtTotalFooter20.OutputFormat = resources.GetString("txtTotalFooter20.OutputFormat")
        Me.txtTotalFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter20.Text = "txtTotalFooter20"
        Me.txtTotalFooter20.Top = 0.3110237!
        Me.txtTotalFooter20.Width = 0.5765748!
        '
        'txtTotalFooter21
        '
        Me.txtTotalFooter21.CanGrow = False
        Me.txtTotalFooter21.Height = 0.1535433!
        Me.txtTotalFooter21.Left = 6.871875!
        Me.txtTotalFooter21.MultiLine = False
        Me.txtTotalFooter21.Name = "txtTotalFooter21"
        Me.txtTotalFooter21.OutputFormat = resources.GetString("txtTotalFooter21.OutputFormat")
        Me.txtTotalFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter21.Text = "txtTotalFooter21"
        Me.txtTotalFooter21.Top = 0.4330709!
        Me.txtTotalFooter21.Width = 0.5765748!
        '
        'txtTotalFooter22
        '
        Me.txtTotalFooter22.CanGrow = False
        Me.txtTotalFooter22.Height = 0.1535433!
        Me.txtTotalFooter22.Left = 6.871875!
        Me.txtTotalFooter22.MultiLine = False
        Me.txtTotalFooter22.Name = "txtTotalFooter22"
        Me.txtTotalFooter22.OutputFormat = resources.GetString("txtTotalFooter22.OutputFormat")
        Me.txtTotalFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter22.Text = "txtTotalFooter22"
        Me.txtTotalFooter22.Top = 0.555118!
        Me.txtTotalFooter22.Width = 0.5765748!
        '
        'txtTotalFooter23
        '
        Me.txtTotalFooter23.CanGrow = False
        Me.txtTotalFooter23.Height = 0.1535433!
        Me.txtTotalFooter23.Left = 6.871875!
        Me.txtTotalFooter23.MultiLine = False
        Me.txtTotalFooter23.Name = "txtTotalFooter23"
        Me.txtTotalFooter23.OutputFormat = resources.GetString("txtTotalFooter23.OutputFormat")
        Me.txtTotalFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter23.Text = "txtTotalFooter23"
        Me.txtTotalFooter23.Top = 0.6771653!
        Me.txtTotalFooter23.Width = 0.5765748!
        '
        'txtTotalFooter24
        '
        Me.txtTotalFooter24.CanGrow = False
        Me.txtTotalFooter24.Height = 0.1535433!
        Me.txtTotalFooter24.Left = 6.871875!
        Me.txtTotalFooter24.MultiLine = False
        Me.txtTotalFooter24.Name = "txtTotalFooter24"
        Me.txtTotalFooter24.OutputFormat = resources.GetString("txtTotalFooter24.OutputFormat")
        Me.txtTotalFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter24.Text = "txtTotalFooter24"
        Me.txtTotalFooter24.Top = 0.7992125!
        Me.txtTotalFooter24.Width = 0.5765748!
        '
        'txtTotalFooter25
        '
        Me.txtTotalFooter25.CanGrow = False
        Me.txtTotalFooter25.Height = 0.1535433!
        Me.txtTotalFooter25.Left = 6.871875!
        Me.txtTotalFooter25.MultiLine = False
        Me.txtTotalFooter25.Name = "txtTotalFooter25"
        Me.txtTotalFooter25.OutputFormat = resources.GetString("txtTotalFooter25.OutputFormat")
        Me.txtTotalFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter25.Text = "txtTotalFooter25"
        Me.txtTotalFooter25.Top = 0.9212598!
        Me.txtTotalFooter25.Width = 0.5765748!
        '
        'txtTotalFooter26
        '
        Me.txtTotalFooter26.CanGrow = False
        Me.txtTotalFooter26.Height = 0.1535433!
        Me.txtTotalFooter26.Left = 6.871875!
        Me.txtTotalFooter26.MultiLine = False
        Me.txtTotalFooter26.Name = "txtTotalFooter26"
        Me.txtTotalFooter26.OutputFormat = resources.GetString("txtTotalFooter26.OutputFormat")
        Me.txtTotalFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter26.Text = "txtTotalFooter26"
        Me.txtTotalFooter26.Top = 1.043307!
        Me.txtTotalFooter26.Width = 0.5765748!
        '
        'txtTotalFooter27
        '
        Me.txtTotalFooter27.CanGrow = False
        Me.txtTotalFooter27.Height = 0.1535433!
        Me.txtTotalFooter27.Left = 6.871875!
        Me.txtTotalFooter27.MultiLine = False
        Me.txtTotalFooter27.Name = "txtTotalFooter27"
        Me.txtTotalFooter27.OutputFormat = resources.GetString("txtTotalFooter27.OutputFormat")
        Me.txtTotalFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter27.Text = "txtTotalFooter27"
        Me.txtTotalFooter27.Top = 1.165354!
        Me.txtTotalFooter27.Width = 0.5765748!
        '
        'txtTotalFooter28
        '
        Me.txtTotalFooter28.CanGrow = False
    End Sub
End Class
