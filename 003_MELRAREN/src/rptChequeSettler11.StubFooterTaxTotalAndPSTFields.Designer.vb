Partial Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart9()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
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
        Me.lblGSTFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 0"
        Me.lblGSTFooter2.Text = "GST"
        Me.lblGSTFooter2.Top = 0!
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
        Me.lblTotalFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 0"
        Me.lblTotalFooter2.Text = "Total"
        Me.lblTotalFooter2.Top = 0!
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
        Me.txtTotalFooter28.Height = 0.1535433!
        Me.txtTotalFooter28.Left = 6.871875!
        Me.txtTotalFooter28.MultiLine = False
        Me.txtTotalFooter28.Name = "txtTotalFooter28"
        Me.txtTotalFooter28.OutputFormat = resources.GetString("txtTotalFooter28.OutputFormat")
        Me.txtTotalFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter28.Text = "txtTotalFooter28"
        Me.txtTotalFooter28.Top = 1.287401!
        Me.txtTotalFooter28.Width = 0.5765748!
        '
        'txtTotalFooter29
        '
        Me.txtTotalFooter29.CanGrow = False
        Me.txtTotalFooter29.Height = 0.1535433!
        Me.txtTotalFooter29.Left = 6.871875!
        Me.txtTotalFooter29.MultiLine = False
        Me.txtTotalFooter29.Name = "txtTotalFooter29"
        Me.txtTotalFooter29.OutputFormat = resources.GetString("txtTotalFooter29.OutputFormat")
        Me.txtTotalFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter29.Text = "txtTotalFooter29"
        Me.txtTotalFooter29.Top = 1.409449!
        Me.txtTotalFooter29.Width = 0.5765748!
        '
        'txtTotalFooter30
        '
        Me.txtTotalFooter30.CanGrow = False
        Me.txtTotalFooter30.Height = 0.1535433!
        Me.txtTotalFooter30.Left = 6.871875!
        Me.txtTotalFooter30.MultiLine = False
        Me.txtTotalFooter30.Name = "txtTotalFooter30"
        Me.txtTotalFooter30.OutputFormat = resources.GetString("txtTotalFooter30.OutputFormat")
        Me.txtTotalFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter30.Text = "txtTotalFooter30"
        Me.txtTotalFooter30.Top = 1.531496!
        Me.txtTotalFooter30.Width = 0.5765748!
        '
        'txtTotalFooter31
        '
        Me.txtTotalFooter31.CanGrow = False
        Me.txtTotalFooter31.Height = 0.1535433!
        Me.txtTotalFooter31.Left = 6.871875!
        Me.txtTotalFooter31.MultiLine = False
        Me.txtTotalFooter31.Name = "txtTotalFooter31"
        Me.txtTotalFooter31.OutputFormat = resources.GetString("txtTotalFooter31.OutputFormat")
        Me.txtTotalFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter31.Text = "txtTotalFooter31"
        Me.txtTotalFooter31.Top = 1.653543!
        Me.txtTotalFooter31.Width = 0.5765748!
        '
        'txtTotalFooter32
        '
        Me.txtTotalFooter32.CanGrow = False
        Me.txtTotalFooter32.Height = 0.1535433!
        Me.txtTotalFooter32.Left = 6.871875!
        Me.txtTotalFooter32.MultiLine = False
        Me.txtTotalFooter32.Name = "txtTotalFooter32"
        Me.txtTotalFooter32.OutputFormat = resources.GetString("txtTotalFooter32.OutputFormat")
        Me.txtTotalFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter32.Text = "txtTotalFooter32"
        Me.txtTotalFooter32.Top = 1.775591!
        Me.txtTotalFooter32.Width = 0.5765748!
        '
        'txtTotalFooter33
        '
        Me.txtTotalFooter33.CanGrow = False
        Me.txtTotalFooter33.Height = 0.1535433!
        Me.txtTotalFooter33.Left = 6.871875!
        Me.txtTotalFooter33.MultiLine = False
        Me.txtTotalFooter33.Name = "txtTotalFooter33"
        Me.txtTotalFooter33.OutputFormat = resources.GetString("txtTotalFooter33.OutputFormat")
        Me.txtTotalFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter33.Text = "txtTotalFooter33"
        Me.txtTotalFooter33.Top = 1.897637!
        Me.txtTotalFooter33.Width = 0.5765748!
        '
        'txtTotalFooter34
        '
        Me.txtTotalFooter34.CanGrow = False
        Me.txtTotalFooter34.Height = 0.1535433!
        Me.txtTotalFooter34.Left = 6.871875!
        Me.txtTotalFooter34.MultiLine = False
        Me.txtTotalFooter34.Name = "txtTotalFooter34"
        Me.txtTotalFooter34.OutputFormat = resources.GetString("txtTotalFooter34.OutputFormat")
        Me.txtTotalFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter34.Text = "txtTotalFooter34"
        Me.txtTotalFooter34.Top = 2.019685!
        Me.txtTotalFooter34.Width = 0.5765748!
        '
        'txtTotalFooter35
        '
        Me.txtTotalFooter35.CanGrow = False
        Me.txtTotalFooter35.Height = 0.1535433!
        Me.txtTotalFooter35.Left = 6.871875!
        Me.txtTotalFooter35.MultiLine = False
        Me.txtTotalFooter35.Name = "txtTotalFooter35"
        Me.txtTotalFooter35.OutputFormat = resources.GetString("txtTotalFooter35.OutputFormat")
        Me.txtTotalFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter35.Text = "txtTotalFooter35"
        Me.txtTotalFooter35.Top = 2.141733!
        Me.txtTotalFooter35.Width = 0.5765748!
        '
        'txtTotalFooter36
        '
        Me.txtTotalFooter36.CanGrow = False
        Me.txtTotalFooter36.Height = 0.1535433!
        Me.txtTotalFooter36.Left = 6.871875!
        Me.txtTotalFooter36.MultiLine = False
        Me.txtTotalFooter36.Name = "txtTotalFooter36"
        Me.txtTotalFooter36.OutputFormat = resources.GetString("txtTotalFooter36.OutputFormat")
        Me.txtTotalFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter36.Text = "txtTotalFooter36"
        Me.txtTotalFooter36.Top = 2.26378!
        Me.txtTotalFooter36.Width = 0.5765748!
        '
        'txtPSTFooter1
        '
        Me.txtPSTFooter1.CanGrow = False
        Me.txtPSTFooter1.Height = 0.1535433!
        Me.txtPSTFooter1.Left = 2.520896!
        Me.txtPSTFooter1.MultiLine = False
        Me.txtPSTFooter1.Name = "txtPSTFooter1"
        Me.txtPSTFooter1.OutputFormat = resources.GetString("txtPSTFooter1.OutputFormat")
        Me.txtPSTFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter1.Text = "txtPSTFooter1"
        Me.txtPSTFooter1.Top = 0.1887303!
        Me.txtPSTFooter1.Width = 0.496063!
        '
        'txtPSTFooter10
        '
        Me.txtPSTFooter10.CanGrow = False
        Me.txtPSTFooter10.Height = 0.1535433!
        Me.txtPSTFooter10.Left = 2.520896!
        Me.txtPSTFooter10.MultiLine = False
        Me.txtPSTFooter10.Name = "txtPSTFooter10"
        Me.txtPSTFooter10.OutputFormat = resources.GetString("txtPSTFooter10.OutputFormat")
        Me.txtPSTFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter10.Text = "txtPSTFooter10"
        Me.txtPSTFooter10.Top = 1.287155!
        Me.txtPSTFooter10.Width = 0.496063!
        '
        'txtPSTFooter11
        '
        Me.txtPSTFooter11.CanGrow = False
        Me.txtPSTFooter11.Height = 0.1535433!
        Me.txtPSTFooter11.Left = 2.520896!
        Me.txtPSTFooter11.MultiLine = False
        Me.txtPSTFooter11.Name = "txtPSTFooter11"
        Me.txtPSTFooter11.OutputFormat = resources.GetString("txtPSTFooter11.OutputFormat")
        Me.txtPSTFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter11.Text = "txtPSTFooter11"
        Me.txtPSTFooter11.Top = 1.409203!
        Me.txtPSTFooter11.Width = 0.496063!
        '
        'txtPSTFooter12
        '
        Me.txtPSTFooter12.CanGrow = False
        Me.txtPSTFooter12.Height = 0.1535433!
        Me.txtPSTFooter12.Left = 2.520896!
        Me.txtPSTFooter12.MultiLine = False
        Me.txtPSTFooter12.Name = "txtPSTFooter12"
        Me.txtPSTFooter12.OutputFormat = resources.GetString("txtPSTFooter12.OutputFormat")
        Me.txtPSTFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter12.Text = "txtPSTFooter12"
        Me.txtPSTFooter12.Top = 1.53125!
        Me.txtPSTFooter12.Width = 0.496063!
        '
        'txtPSTFooter2
        '
        Me.txtPSTFooter2.CanGrow = False
        Me.txtPSTFooter2.Height = 0.1535433!
        Me.txtPSTFooter2.Left = 2.520896!
        Me.txtPSTFooter2.MultiLine = False
        Me.txtPSTFooter2.Name = "txtPSTFooter2"
        Me.txtPSTFooter2.OutputFormat = resources.GetString("txtPSTFooter2.OutputFormat")
        Me.txtPSTFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter2.Text = "txtPSTFooter2"
        Me.txtPSTFooter2.Top = 0.3107776!
        Me.txtPSTFooter2.Width = 0.496063!
        '
        'txtPSTFooter3
        '
        Me.txtPSTFooter3.CanGrow = False
        Me.txtPSTFooter3.Height = 0.1535433!
        Me.txtPSTFooter3.Left = 2.520896!
        Me.txtPSTFooter3.MultiLine = False
        Me.txtPSTFooter3.Name = "txtPSTFooter3"
        Me.txtPSTFooter3.OutputFormat = resources.GetString("txtPSTFooter3.OutputFormat")
        Me.txtPSTFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter3.Text = "txtPSTFooter3"
        Me.txtPSTFooter3.Top = 0.4328248!
        Me.txtPSTFooter3.Width = 0.496063!
        '
        'txtPSTFooter4
        '
        Me.txtPSTFooter4.CanGrow = False
        Me.txtPSTFooter4.Height = 0.1535433!
        Me.txtPSTFooter4.Left = 2.520896!
        Me.txtPSTFooter4.MultiLine = False
        Me.txtPSTFooter4.Name = "txtPSTFooter4"
        Me.txtPSTFooter4.OutputFormat = resources.GetString("txtPSTFooter4.OutputFormat")
        Me.txtPSTFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter4.Text = "txtPSTFooter4"
        Me.txtPSTFooter4.Top = 0.5548722!
        Me.txtPSTFooter4.Width = 0.496063!
        '
        'txtPSTFooter5
        '
        Me.txtPSTFooter5.CanGrow = False
        Me.txtPSTFooter5.Height = 0.1535433!
        Me.txtPSTFooter5.Left = 2.520896!
        Me.txtPSTFooter5.MultiLine = False
        Me.txtPSTFooter5.Name = "txtPSTFooter5"
        Me.txtPSTFooter5.OutputFormat = resources.GetString("txtPSTFooter5.OutputFormat")
        Me.txtPSTFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter5.Text = "txtPSTFooter5"
        Me.txtPSTFooter5.Top = 0.6769194!
        Me.txtPSTFooter5.Width = 0.496063!
        '
        'txtPSTFooter6
        '
        Me.txtPSTFooter6.CanGrow = False
        Me.txtPSTFooter6.Height = 0.1535433!
        Me.txtPSTFooter6.Left = 2.520896!
        Me.txtPSTFooter6.MultiLine = False
        Me.txtPSTFooter6.Name = "txtPSTFooter6"
        Me.txtPSTFooter6.OutputFormat = resources.GetString("txtPSTFooter6.OutputFormat")
        Me.txtPSTFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter6.Text = "txtPSTFooter6"
        Me.txtPSTFooter6.Top = 0.7989666!
        Me.txtPSTFooter6.Width = 0.496063!
        '
        'txtPSTFooter7
        '
        Me.txtPSTFooter7.CanGrow = False
        Me.txtPSTFooter7.Height = 0.1535433!
        Me.txtPSTFooter7.Left = 2.520896!
        Me.txtPSTFooter7.MultiLine = False
        Me.txtPSTFooter7.Name = "txtPSTFooter7"
        Me.txtPSTFooter7.OutputFormat = resources.GetString("txtPSTFooter7.OutputFormat")
        Me.txtPSTFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter7.Text = "txtPSTFooter7"
        Me.txtPSTFooter7.Top = 0.9210139!
        Me.txtPSTFooter7.Width = 0.496063!
        '
        'txtPSTFooter8
        '
        Me.txtPSTFooter8.CanGrow = False
        Me.txtPSTFooter8.Height = 0.1535433!
        Me.txtPSTFooter8.Left = 2.520896!
        Me.txtPSTFooter8.MultiLine = False
        Me.txtPSTFooter8.Name = "txtPSTFooter8"
        Me.txtPSTFooter8.OutputFormat = resources.GetString("txtPSTFooter8.OutputFormat")
        Me.txtPSTFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter8.Text = "txtPSTFooter8"
        Me.txtPSTFooter8.Top = 1.043061!
        Me.txtPSTFooter8.Width = 0.496063!
        '
        'txtPSTFooter9
        '
        Me.txtPSTFooter9.CanGrow = False
        Me.txtPSTFooter9.Height = 0.1535433!
        Me.txtPSTFooter9.Left = 2.520896!
        Me.txtPSTFooter9.MultiLine = False
        Me.txtPSTFooter9.Name = "txtPSTFooter9"
        Me.txtPSTFooter9.OutputFormat = resources.GetString("txtPSTFooter9.OutputFormat")
        Me.txtPSTFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPSTFooter9.Text = "txtPSTFooter9"
        Me.txtPSTFooter9.Top = 1.165108!
        Me.txtPSTFooter9.Width = 0.496063!
        '
        'txtPSTFooter13
        '
        Me.txtPSTFooter13.CanGrow = False
        Me.txtPSTFooter13.Height = 0.1535433!
        Me.txtPSTFooter13.Left = 2.520896!
        Me.txtPSTFooter13.MultiLine = False
        Me.txtPSTFooter13.Name = "txtPSTFooter13"
        Me.txtPSTFooter13.OutputFormat = resources.GetString("txtPSTFooter13.OutputFormat")
        Me.txtPSTFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
    End Sub

End Class
