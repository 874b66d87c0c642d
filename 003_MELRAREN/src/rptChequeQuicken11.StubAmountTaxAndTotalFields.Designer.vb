Partial Friend Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        Me.txtAmount27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount27.Text = "txtAmount27"
        Me.txtAmount27.Top = 1.165354!
        Me.txtAmount27.Width = 0.5650755!
        '
        'txtAmount28
        '
        Me.txtAmount28.CanGrow = False
        Me.txtAmount28.Height = 0.1535433!
        Me.txtAmount28.Left = 5.247917!
        Me.txtAmount28.MultiLine = False
        Me.txtAmount28.Name = "txtAmount28"
        Me.txtAmount28.OutputFormat = resources.GetString("txtAmount28.OutputFormat")
        Me.txtAmount28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount28.Text = "txtAmount28"
        Me.txtAmount28.Top = 1.287401!
        Me.txtAmount28.Width = 0.5650755!
        '
        'txtAmount29
        '
        Me.txtAmount29.CanGrow = False
        Me.txtAmount29.Height = 0.1535433!
        Me.txtAmount29.Left = 5.247917!
        Me.txtAmount29.MultiLine = False
        Me.txtAmount29.Name = "txtAmount29"
        Me.txtAmount29.OutputFormat = resources.GetString("txtAmount29.OutputFormat")
        Me.txtAmount29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount29.Text = "txtAmount29"
        Me.txtAmount29.Top = 1.409449!
        Me.txtAmount29.Width = 0.5650755!
        '
        'txtAmount30
        '
        Me.txtAmount30.CanGrow = False
        Me.txtAmount30.Height = 0.1535433!
        Me.txtAmount30.Left = 5.247917!
        Me.txtAmount30.MultiLine = False
        Me.txtAmount30.Name = "txtAmount30"
        Me.txtAmount30.OutputFormat = resources.GetString("txtAmount30.OutputFormat")
        Me.txtAmount30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount30.Text = "txtAmount30"
        Me.txtAmount30.Top = 1.531496!
        Me.txtAmount30.Width = 0.5650755!
        '
        'txtAmount31
        '
        Me.txtAmount31.CanGrow = False
        Me.txtAmount31.Height = 0.1535433!
        Me.txtAmount31.Left = 5.247917!
        Me.txtAmount31.MultiLine = False
        Me.txtAmount31.Name = "txtAmount31"
        Me.txtAmount31.OutputFormat = resources.GetString("txtAmount31.OutputFormat")
        Me.txtAmount31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount31.Text = "txtAmount31"
        Me.txtAmount31.Top = 1.653543!
        Me.txtAmount31.Width = 0.5650755!
        '
        'txtAmount32
        '
        Me.txtAmount32.CanGrow = False
        Me.txtAmount32.Height = 0.1535433!
        Me.txtAmount32.Left = 5.247917!
        Me.txtAmount32.MultiLine = False
        Me.txtAmount32.Name = "txtAmount32"
        Me.txtAmount32.OutputFormat = resources.GetString("txtAmount32.OutputFormat")
        Me.txtAmount32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount32.Text = "txtAmount32"
        Me.txtAmount32.Top = 1.775591!
        Me.txtAmount32.Width = 0.5650755!
        '
        'txtAmount33
        '
        Me.txtAmount33.CanGrow = False
        Me.txtAmount33.Height = 0.1535433!
        Me.txtAmount33.Left = 5.247917!
        Me.txtAmount33.MultiLine = False
        Me.txtAmount33.Name = "txtAmount33"
        Me.txtAmount33.OutputFormat = resources.GetString("txtAmount33.OutputFormat")
        Me.txtAmount33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount33.Text = "txtAmount33"
        Me.txtAmount33.Top = 1.897637!
        Me.txtAmount33.Width = 0.5650755!
        '
        'txtAmount34
        '
        Me.txtAmount34.CanGrow = False
        Me.txtAmount34.Height = 0.1535433!
        Me.txtAmount34.Left = 5.247917!
        Me.txtAmount34.MultiLine = False
        Me.txtAmount34.Name = "txtAmount34"
        Me.txtAmount34.OutputFormat = resources.GetString("txtAmount34.OutputFormat")
        Me.txtAmount34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount34.Text = "txtAmount34"
        Me.txtAmount34.Top = 2.019685!
        Me.txtAmount34.Width = 0.5650755!
        '
        'txtAmount35
        '
        Me.txtAmount35.CanGrow = False
        Me.txtAmount35.Height = 0.1535433!
        Me.txtAmount35.Left = 5.247917!
        Me.txtAmount35.MultiLine = False
        Me.txtAmount35.Name = "txtAmount35"
        Me.txtAmount35.OutputFormat = resources.GetString("txtAmount35.OutputFormat")
        Me.txtAmount35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount35.Text = "txtAmount35"
        Me.txtAmount35.Top = 2.141733!
        Me.txtAmount35.Width = 0.5650755!
        '
        'txtAmount36
        '
        Me.txtAmount36.CanGrow = False
        Me.txtAmount36.Height = 0.1535433!
        Me.txtAmount36.Left = 5.247917!
        Me.txtAmount36.MultiLine = False
        Me.txtAmount36.Name = "txtAmount36"
        Me.txtAmount36.OutputFormat = resources.GetString("txtAmount36.OutputFormat")
        Me.txtAmount36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount36.Text = "txtAmount36"
        Me.txtAmount36.Top = 2.26378!
        Me.txtAmount36.Width = 0.5650755!
        '
        'lblGST2
        '
        Me.lblGST2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGST2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGST2.Height = 0.1535433!
        Me.lblGST2.HyperLink = Nothing
        Me.lblGST2.Left = 5.763657!
        Me.lblGST2.Name = "lblGST2"
        Me.lblGST2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 1"
        Me.lblGST2.Text = "GST"
        Me.lblGST2.Top = 0!
        Me.lblGST2.Width = 0.5844545!
        '
        'txtGST19
        '
        Me.txtGST19.CanGrow = False
        Me.txtGST19.Height = 0.1535433!
        Me.txtGST19.Left = 5.833681!
        Me.txtGST19.MultiLine = False
        Me.txtGST19.Name = "txtGST19"
        Me.txtGST19.OutputFormat = resources.GetString("txtGST19.OutputFormat")
        Me.txtGST19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST19.Text = "txtGST19"
        Me.txtGST19.Top = 0.1889764!
        Me.txtGST19.Width = 0.4998579!
        '
        'txtGST20
        '
        Me.txtGST20.CanGrow = False
        Me.txtGST20.Height = 0.1535433!
        Me.txtGST20.Left = 5.833681!
        Me.txtGST20.MultiLine = False
        Me.txtGST20.Name = "txtGST20"
        Me.txtGST20.OutputFormat = resources.GetString("txtGST20.OutputFormat")
        Me.txtGST20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST20.Text = "txtGST20"
        Me.txtGST20.Top = 0.3110236!
        Me.txtGST20.Width = 0.4998579!
        '
        'txtGST21
        '
        Me.txtGST21.CanGrow = False
        Me.txtGST21.Height = 0.1535433!
        Me.txtGST21.Left = 5.833681!
        Me.txtGST21.MultiLine = False
        Me.txtGST21.Name = "txtGST21"
        Me.txtGST21.OutputFormat = resources.GetString("txtGST21.OutputFormat")
        Me.txtGST21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST21.Text = "txtGST21"
        Me.txtGST21.Top = 0.4330709!
        Me.txtGST21.Width = 0.4998579!
        '
        'txtGST22
        '
        Me.txtGST22.CanGrow = False
        Me.txtGST22.Height = 0.1535433!
        Me.txtGST22.Left = 5.833681!
        Me.txtGST22.MultiLine = False
        Me.txtGST22.Name = "txtGST22"
        Me.txtGST22.OutputFormat = resources.GetString("txtGST22.OutputFormat")
        Me.txtGST22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST22.Text = "txtGST22"
        Me.txtGST22.Top = 0.5551181!
        Me.txtGST22.Width = 0.4998579!
        '
        'txtGST23
        '
        Me.txtGST23.CanGrow = False
        Me.txtGST23.Height = 0.1535433!
        Me.txtGST23.Left = 5.833681!
        Me.txtGST23.MultiLine = False
        Me.txtGST23.Name = "txtGST23"
        Me.txtGST23.OutputFormat = resources.GetString("txtGST23.OutputFormat")
        Me.txtGST23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST23.Text = "txtGST23"
        Me.txtGST23.Top = 0.6771654!
        Me.txtGST23.Width = 0.4998579!
        '
        'txtGST24
        '
        Me.txtGST24.CanGrow = False
        Me.txtGST24.Height = 0.1535433!
        Me.txtGST24.Left = 5.833681!
        Me.txtGST24.MultiLine = False
        Me.txtGST24.Name = "txtGST24"
        Me.txtGST24.OutputFormat = resources.GetString("txtGST24.OutputFormat")
        Me.txtGST24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST24.Text = "txtGST24"
        Me.txtGST24.Top = 0.7992125!
        Me.txtGST24.Width = 0.4998579!
        '
        'txtGST25
        '
        Me.txtGST25.CanGrow = False
        Me.txtGST25.Height = 0.1535433!
        Me.txtGST25.Left = 5.833681!
        Me.txtGST25.MultiLine = False
        Me.txtGST25.Name = "txtGST25"
        Me.txtGST25.OutputFormat = resources.GetString("txtGST25.OutputFormat")
        Me.txtGST25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST25.Text = "txtGST25"
        Me.txtGST25.Top = 0.9212598!
        Me.txtGST25.Width = 0.4998579!
        '
        'txtGST26
        '
        Me.txtGST26.CanGrow = False
        Me.txtGST26.Height = 0.1535433!
        Me.txtGST26.Left = 5.833681!
        Me.txtGST26.MultiLine = False
        Me.txtGST26.Name = "txtGST26"
        Me.txtGST26.OutputFormat = resources.GetString("txtGST26.OutputFormat")
        Me.txtGST26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST26.Text = "txtGST26"
        Me.txtGST26.Top = 1.043307!
        Me.txtGST26.Width = 0.4998579!
        '
        'txtGST27
        '
        Me.txtGST27.CanGrow = False
        Me.txtGST27.Height = 0.1535433!
        Me.txtGST27.Left = 5.833681!
        Me.txtGST27.MultiLine = False
        Me.txtGST27.Name = "txtGST27"
        Me.txtGST27.OutputFormat = resources.GetString("txtGST27.OutputFormat")
        Me.txtGST27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST27.Text = "txtGST27"
        Me.txtGST27.Top = 1.165354!
        Me.txtGST27.Width = 0.4998579!
        '
        'txtGST28
        '
        Me.txtGST28.CanGrow = False
        Me.txtGST28.Height = 0.1535433!
        Me.txtGST28.Left = 5.833681!
        Me.txtGST28.MultiLine = False
        Me.txtGST28.Name = "txtGST28"
        Me.txtGST28.OutputFormat = resources.GetString("txtGST28.OutputFormat")
        Me.txtGST28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST28.Text = "txtGST28"
        Me.txtGST28.Top = 1.287401!
        Me.txtGST28.Width = 0.4998579!
        '
        'txtGST29
        '
        Me.txtGST29.CanGrow = False
        Me.txtGST29.Height = 0.1535433!
        Me.txtGST29.Left = 5.833681!
        Me.txtGST29.MultiLine = False
        Me.txtGST29.Name = "txtGST29"
        Me.txtGST29.OutputFormat = resources.GetString("txtGST29.OutputFormat")
        Me.txtGST29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST29.Text = "txtGST29"
        Me.txtGST29.Top = 1.409449!
        Me.txtGST29.Width = 0.4998579!
        '
        'txtGST30
        '
        Me.txtGST30.CanGrow = False
        Me.txtGST30.Height = 0.1535433!
        Me.txtGST30.Left = 5.833681!
        Me.txtGST30.MultiLine = False
        Me.txtGST30.Name = "txtGST30"
        Me.txtGST30.OutputFormat = resources.GetString("txtGST30.OutputFormat")
        Me.txtGST30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST30.Text = "txtGST30"
        Me.txtGST30.Top = 1.531496!
        Me.txtGST30.Width = 0.4998579!
        '
        'txtGST31
        '
        Me.txtGST31.CanGrow = False
        Me.txtGST31.Height = 0.1535433!
        Me.txtGST31.Left = 5.833681!
        Me.txtGST31.MultiLine = False
        Me.txtGST31.Name = "txtGST31"
        Me.txtGST31.OutputFormat = resources.GetString("txtGST31.OutputFormat")
        Me.txtGST31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST31.Text = "txtGST31"
        Me.txtGST31.Top = 1.653543!
        Me.txtGST31.Width = 0.4998579!
        '
        'txtGST32
        '
        Me.txtGST32.CanGrow = False
        Me.txtGST32.Height = 0.1535433!
        Me.txtGST32.Left = 5.833681!
        Me.txtGST32.MultiLine = False
        Me.txtGST32.Name = "txtGST32"
        Me.txtGST32.OutputFormat = resources.GetString("txtGST32.OutputFormat")
        Me.txtGST32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST32.Text = "txtGST32"
        Me.txtGST32.Top = 1.775591!
        Me.txtGST32.Width = 0.4998579!
        '
        'txtGST33
        '
        Me.txtGST33.CanGrow = False
        Me.txtGST33.Height = 0.1535433!
        Me.txtGST33.Left = 5.833681!
        Me.txtGST33.MultiLine = False
        Me.txtGST33.Name = "txtGST33"
        Me.txtGST33.OutputFormat = resources.GetString("txtGST33.OutputFormat")
        Me.txtGST33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST33.Text = "txtGST33"
        Me.txtGST33.Top = 1.897637!
        Me.txtGST33.Width = 0.4998579!
        '
        'txtGST34
        '
        Me.txtGST34.CanGrow = False
        Me.txtGST34.Height = 0.1535433!
        Me.txtGST34.Left = 5.833681!
        Me.txtGST34.MultiLine = False
        Me.txtGST34.Name = "txtGST34"
        Me.txtGST34.OutputFormat = resources.GetString("txtGST34.OutputFormat")
        Me.txtGST34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST34.Text = "txtGST34"
        Me.txtGST34.Top = 2.019685!
        Me.txtGST34.Width = 0.4998579!
        '
        'txtGST35
        '
        Me.txtGST35.CanGrow = False
        Me.txtGST35.Height = 0.1535433!
        Me.txtGST35.Left = 5.833681!
        Me.txtGST35.MultiLine = False
        Me.txtGST35.Name = "txtGST35"
        Me.txtGST35.OutputFormat = resources.GetString("txtGST35.OutputFormat")
        Me.txtGST35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST35.Text = "txtGST35"
        Me.txtGST35.Top = 2.141733!
        Me.txtGST35.Width = 0.4998579!
        '
        'txtGST36
        '
        Me.txtGST36.CanGrow = False
        Me.txtGST36.Height = 0.1535433!
        Me.txtGST36.Left = 5.833681!
        Me.txtGST36.MultiLine = False
        Me.txtGST36.Name = "txtGST36"
        Me.txtGST36.OutputFormat = resources.GetString("txtGST36.OutputFormat")
        Me.txtGST36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST36.Text = "txtGST36"
        Me.txtGST36.Top = 2.26378!
        Me.txtGST36.Width = 0.4998579!
        '
        'lblTotal2
        '
        Me.lblTotal2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotal2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal2.Height = 0.1535433!
        Me.lblTotal2.HyperLink = Nothing
        Me.lblTotal2.Left = 6.761806!
        Me.lblTotal2.Name = "lblTotal2"
        Me.lblTotal2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 1"
        Me.lblTotal2.Text = "Total"
        Me.lblTotal2.Top = 0!
        Me.lblTotal2.Width = 0.6951389!
        '
        'txtTotal19
        '
        Me.txtTotal19.CanGrow = False
        Me.txtTotal19.Height = 0.1535433!
        Me.txtTotal19.Left = 6.871875!
        Me.txtTotal19.MultiLine = False
        Me.txtTotal19.Name = "txtTotal19"
        Me.txtTotal19.OutputFormat = resources.GetString("txtTotal19.OutputFormat")
        Me.txtTotal19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal19.Text = "txtTotal19"
        Me.txtTotal19.Top = 0.1889764!
        Me.txtTotal19.Width = 0.5765748!
        '
        'txtTotal20
        '
        Me.txtTotal20.CanGrow = False
        Me.txtTotal20.Height = 0.1535433!
        Me.txtTotal20.Left = 6.871875!
        Me.txtTotal20.MultiLine = False
        Me.txtTotal20.Name = "txtTotal20"
        Me.txtTotal20.OutputFormat = resources.GetString("txtTotal20.OutputFormat")
        Me.txtTotal20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal20.Text = "txtTotal20"
        Me.txtTotal20.Top = 0.3110236!
        Me.txtTotal20.Width = 0.5765748!
        '
        'txtTotal21
        '
        Me.txtTotal21.CanGrow = False
        Me.txtTotal21.Height = 0.1535433!
        Me.txtTotal21.Left = 6.871875!
        Me.txtTotal21.MultiLine = False
        Me.txtTotal21.Name = "txtTotal21"
        Me.txtTotal21.OutputFormat = resources.GetString("txtTotal21.OutputFormat")
        Me.txtTotal21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal21.Text = "txtTotal21"
        Me.txtTotal21.Top = 0.4330709!
        Me.txtTotal21.Width = 0.5765748!
        '
        'txtTotal22
        '
        Me.txtTotal22.CanGrow = False
        Me.txtTotal22.Height = 0.1535433!
        Me.txtTotal22.Left = 6.871875!
        Me.txtTotal22.MultiLine = False
        Me.txtTotal22.Name = "txtTotal22"
        Me.txtTotal22.OutputFormat = resources.GetString("txtTotal22.OutputFormat")
        Me.txtTotal22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal22.Text = "txtTotal22"
        Me.txtTotal22.Top = 0.5551181!
        Me.txtTotal22.Width = 0.5765748!
        '
        'txtTotal23
        '
        Me.txtTotal23.CanGrow = False
        Me.txtTotal23.Height = 0.1535433!
        Me.txtTotal23.Left = 6.871875!
        Me.txtTotal23.MultiLine = False
        Me.txtTotal23.Name = "txtTotal23"
        Me.txtTotal23.OutputFormat = resources.GetString("txtTotal23.OutputFormat")
        Me.txtTotal23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal23.Text = "txtTotal23"
        Me.txtTotal23.Top = 0.6771654!
        Me.txtTotal23.Width = 0.5765748!
        '
        'txtTotal24
        '
        Me.txtTotal24.CanGrow = False
        Me.txtTotal24.Height = 0.1535433!
        Me.txtTotal24.Left = 6.871875!
        Me.txtTotal24.MultiLine = False
        Me.txtTotal24.Name = "txtTotal24"
        Me.txtTotal24.OutputFormat = resources.GetString("txtTotal24.OutputFormat")
        Me.txtTotal24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal24.Text = "txtTotal24"
        Me.txtTotal24.Top = 0.7992125!
        Me.txtTotal24.Width = 0.5765748!
        '
        'txtTotal25
        '
        Me.txtTotal25.CanGrow = False
        Me.txtTotal25.Height = 0.1535433!
        Me.txtTotal25.Left = 6.871875!
        Me.txtTotal25.MultiLine = False
        Me.txtTotal25.Name = "txtTotal25"
        Me.txtTotal25.OutputFormat = resources.GetString("txtTotal25.OutputFormat")
        Me.txtTotal25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal25.Text = "txtTotal25"
        Me.txtTotal25.Top = 0.9212598!
        Me.txtTotal25.Width = 0.5765748!
        '
        'txtTotal26
        '
        Me.txtTotal26.CanGrow = False
        Me.txtTotal26.Height = 0.1535433!
        Me.txtTotal26.Left = 6.871875!
        Me.txtTotal26.MultiLine = False
        Me.txtTotal26.Name = "txtTotal26"
        Me.txtTotal26.OutputFormat = resources.GetString("txtTotal26.OutputFormat")
        Me.txtTotal26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal26.Text = "txtTotal26"
        Me.txtTotal26.Top = 1.043307!
        Me.txtTotal26.Width = 0.5765748!
        '
        'txtTotal27
        '
        Me.txtTotal27.CanGrow = False
        Me.txtTotal27.Height = 0.1535433!
        Me.txtTotal27.Left = 6.871875!
        Me.txtTotal27.MultiLine = False
        Me.txtTotal27.Name = "txtTotal27"
        Me.txtTotal27.OutputFormat = resources.GetString("txtTotal27.OutputFormat")
        Me.txtTotal27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal27.Text = "txtTotal27"
        Me.txtTotal27.Top = 1.165354!
        Me.txtTotal27.Width = 0.5765748!
        '
        'txtTotal28
        '
        Me.txtTotal28.CanGrow = False
        Me.txtTotal28.Height = 0.1535433!
        Me.txtTotal28.Left = 6.871875!
        Me.txtTotal28.MultiLine = False
        Me.txtTotal28.Name = "txtTotal28"
        Me.txtTotal28.OutputFormat = resources.GetString("txtTotal28.OutputFormat")
        Me.txtTotal28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal28.Text = "txtTotal28"
        Me.txtTotal28.Top = 1.287401!
        Me.txtTotal28.Width = 0.5765748!
        '
        'txtTotal29
        '
        Me.txtTotal29.CanGrow = False
        Me.txtTotal29.Height = 0.1535433!
        Me.txtTotal29.Left = 6.871875!
        Me.txtTotal29.MultiLine = False
        Me.txtTotal29.Name = "txtTotal29"
        Me.txtTotal29.OutputFormat = resources.GetString("txtTotal29.OutputFormat")
        Me.txtTotal29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal29.Text = "txtTotal29"
        Me.txtTotal29.Top = 1.409449!
        Me.txtTotal29.Width = 0.5765748!
        '
        'txtTotal30
        '
        Me.txtTotal30.CanGrow = False
        Me.txtTotal30.Height = 0.1535433!
        Me.txtTotal30.Left = 6.871875!
        Me.txtTotal30.MultiLine = False
        Me.txtTotal30.Name = "txtTotal30"
        Me.txtTotal30.OutputFormat = resources.GetString("txtTotal30.OutputFormat")
        Me.txtTotal30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal30.Text = "txtTotal30"
        Me.txtTotal30.Top = 1.531496!
        Me.txtTotal30.Width = 0.5765748!
        '
        'txtTotal31
        '
        Me.txtTotal31.CanGrow = False
        Me.txtTotal31.Height = 0.1535433!
        Me.txtTotal31.Left = 6.871875!
        Me.txtTotal31.MultiLine = False
        Me.txtTotal31.Name = "txtTotal31"
        Me.txtTotal31.OutputFormat = resources.GetString("txtTotal31.OutputFormat")
        Me.txtTotal31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal31.Text = "txtTotal31"
        Me.txtTotal31.Top = 1.653543!
        Me.txtTotal31.Width = 0.5765748!
        '
        'txtTotal32
        '
        Me.txtTotal32.CanGrow = False
        Me.txtTotal32.Height = 0.1535433!
        Me.txtTotal32.Left = 6.871875!
        Me.txtTotal32.MultiLine = False
        Me.txtTotal32.Name = "txtTotal32"
        Me.txtTotal32.OutputFormat = resources.GetString("txtTotal32.OutputFormat")
        Me.txtTotal32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal32.Text = "txtTotal32"
        Me.txtTotal32.Top = 1.775591!
        Me.txtTotal32.Width = 0.5765748!
        '
        'txtTotal33
        '
        Me.txtTotal33.CanGrow = False
        Me.txtTotal33.Height = 0.1535433!
        Me.txtTotal33.Left = 6.871875!
        Me.txtTotal33.MultiLine = False
        Me.txtTotal33.Name = "txtTotal33"
        Me.txtTotal33.OutputFormat = resources.GetString("txtTotal33.OutputFormat")
        Me.txtTotal33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal33.Text = "txtTotal33"
        Me.txtTotal33.Top = 1.897637!
        Me.txtTotal33.Width = 0.5765748!
        '
        'txtTotal34
        '
        Me.txtTotal34.CanGrow = False
        Me.txtTotal34.Height = 0.1535433!
        Me.txtTotal34.Left = 6.871875!
        Me.txtTotal34.MultiLine = False
        Me.txtTotal34.Name = "txtTotal34"
        Me.txtTotal34.OutputFormat = resources.GetString("txtTotal34.OutputFormat")
        Me.txtTotal34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal34.Text = "txtTotal34"
        Me.txtTotal34.Top = 2.019685!
        Me.txtTotal34.Width = 0.5765748!
        '
        'txtTotal35
        '
        Me.txtTotal35.CanGrow = False
        Me.txtTotal35.Height = 0.1535433!
        Me.txtTotal35.Left = 6.871875!
        Me.txtTotal35.MultiLine = False
        Me.txtTotal35.Name = "txtTotal35"
        Me.txtTotal35.OutputFormat = resources.GetString("txtTotal35.OutputFormat")
        Me.txtTotal35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal35.Text = "txtTotal35"
        Me.txtTotal35.Top = 2.141733!
        Me.txtTotal35.Width = 0.5765748!
        '
        'txtTotal36
        '
        Me.txtTotal36.CanGrow = False
        Me.txtTotal36.Height = 0.1535433!
        Me.txtTotal36.Left = 6.871875!
        Me.txtTotal36.MultiLine = False
        Me.txtTotal36.Name = "txtTotal36"
        Me.txtTotal36.OutputFormat = resources.GetString("txtTotal36.OutputFormat")
        Me.txtTotal36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal36.Text = "txtTotal36"
        Me.txtTotal36.Top = 2.26378!
        Me.txtTotal36.Width = 0.5765748!
        '
        'txtPST1
        '
        Me.txtPST1.CanGrow = False
        Me.txtPST1.Height = 0.1535433!
        Me.txtPST1.Left = 2.520896!
        Me.txtPST1.MultiLine = False
        Me.txtPST1.Name = "txtPST1"
        Me.txtPST1.OutputFormat = resources.GetString("txtPST1.OutputFormat")
        Me.txtPST1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST1.Text = "txtPST1"
        Me.txtPST1.Top = 0.1887303!
        Me.txtPST1.Width = 0.496063!
        '
        'txtPST10
        '
        Me.txtPST10.CanGrow = False
        Me.txtPST10.Height = 0.1535433!
        Me.txtPST10.Left = 2.520896!
        Me.txtPST10.MultiLine = False
        Me.txtPST10.Name = "txtPST10"
        Me.txtPST10.OutputFormat = resources.GetString("txtPST10.OutputFormat")
        Me.txtPST10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST10.Text = "txtPST10"
        Me.txtPST10.Top = 1.287155!
        Me.txtPST10.Width = 0.496063!
        '
        'txtPST11
        '
        Me.txtPST11.CanGrow = False
        Me.txtPST11.Height = 0.1535433!
        Me.txtPST11.Left = 2.520896!
        Me.txtPST11.MultiLine = False
        Me.txtPST11.Name = "txtPST11"
        Me.txtPST11.OutputFormat = resources.GetString("txtPST11.OutputFormat")
        Me.txtPST11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST11.Text = "txtPST11"
        Me.txtPST11.Top = 1.409203!
        Me.txtPST11.Width = 0.496063!
        '
        'txtPST12
        '
        Me.txtPST12.CanGrow = False
        Me.txtPST12.Height = 0.1535433!
        Me.txtPST12.Left = 2.520896!
        Me.txtPST12.MultiLine = False
        Me.txtPST12.Name = "txtPST12"
        Me.txtPST12.OutputFormat = resources.GetString("txtPST12.OutputFormat")
        Me.txtPST12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST12.Text = "txtPST12"
        Me.txtPST12.Top = 1.53125!
        Me.txtPST12.Width = 0.496063!
        '
        'txtPST2
        '
        Me.txtPST2.CanGrow = False
        Me.txtPST2.Height = 0.1535433!
        Me.txtPST2.Left = 2.520896!
        Me.txtPST2.MultiLine = False
        Me.txtPST2.Name = "txtPST2"
        Me.txtPST2.OutputFormat = resources.GetString("txtPST2.OutputFormat")
        Me.txtPST2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST2.Text = "txtPST2"
        Me.txtPST2.Top = 0.3107776!
        Me.txtPST2.Width = 0.496063!
        '
        'txtPST3
        '
        Me.txtPST3.CanGrow = False
        Me.txtPST3.Height = 0.1535433!
        Me.txtPST3.Left = 2.520896!
        Me.txtPST3.MultiLine = False
        Me.txtPST3.Name = "txtPST3"
        Me.txtPST3.OutputFormat = resources.GetString("txtPST3.OutputFormat")
        Me.txtPST3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST3.Text = "txtPST3"
        Me.txtPST3.Top = 0.4328248!
        Me.txtPST3.Width = 0.496063!
        '
        'txtPST4
        '
        Me.txtPST4.CanGrow = False
        Me.txtPST4.Height = 0.1535433!
        Me.txtPST4.Left = 2.520896!
        Me.txtPST4.MultiLine = False
        Me.txtPST4.Name = "txtPST4"
        Me.txtPST4.OutputFormat = resources.GetString("txtPST4.OutputFormat")
        Me.txtPST4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST4.Text = "txtPST4"
        Me.txtPST4.Top = 0.554872!
        Me.txtPST4.Width = 0.496063!
        '
        'txtPST5
        '
        Me.txtPST5.CanGrow = False
        Me.txtPST5.Height = 0.1535433!
        Me.txtPST5.Left = 2.520896!
        Me.txtPST5.MultiLine = False
        Me.txtPST5.Name = "txtPST5"
        Me.txtPST5.OutputFormat = resources.GetString("txtPST5.OutputFormat")
        Me.txtPST5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST5.Text = "txtPST5"
        Me.txtPST5.Top = 0.6769192!
        Me.txtPST5.Width = 0.496063!
        '
        'txtPST6
        '
        Me.txtPST6.CanGrow = False
        Me.txtPST6.Height = 0.1535433!
        Me.txtPST6.Left = 2.520896!
        Me.txtPST6.MultiLine = False
        Me.txtPST6.Name = "txtPST6"
        Me.txtPST6.OutputFormat = resources.GetString("txtPST6.OutputFormat")
        Me.txtPST6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST6.Text = "txtPST6"
        Me.txtPST6.Top = 0.7989666!
        Me.txtPST6.Width = 0.496063!
        '
        'txtPST7
        '
        Me.txtPST7.CanGrow = False
        Me.txtPST7.Height = 0.1535433!
        Me.txtPST7.Left = 2.520896!
        Me.txtPST7.MultiLine = False
        Me.txtPST7.Name = "txtPST7"
        Me.txtPST7.OutputFormat = resources.GetString("txtPST7.OutputFormat")
        Me.txtPST7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST7.Text = "txtPST7"
        Me.txtPST7.Top = 0.9210139!
        Me.txtPST7.Width = 0.496063!
        '
        'txtPST8
        '
        Me.txtPST8.CanGrow = False
        Me.txtPST8.Height = 0.1535433!
        Me.txtPST8.Left = 2.520896!
        Me.txtPST8.MultiLine = False
        Me.txtPST8.Name = "txtPST8"
        Me.txtPST8.OutputFormat = resources.GetString("txtPST8.OutputFormat")
        Me.txtPST8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST8.Text = "txtPST8"
        Me.txtPST8.Top = 1.043061!
        Me.txtPST8.Width = 0.496063!
        '
        'txtPST9
        '
        Me.txtPST9.CanGrow = False
        Me.txtPST9.Height = 0.1535433!
        Me.txtPST9.Left = 2.520896!
        Me.txtPST9.MultiLine = False
        Me.txtPST9.Name = "txtPST9"
        Me.txtPST9.OutputFormat = resources.GetString("txtPST9.OutputFormat")
        Me.txtPST9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST9.Text = "txtPST9"
        Me.txtPST9.Top = 1.165108!
        Me.txtPST9.Width = 0.496063!
        '
        'txtPST13
        '
        Me.txtPST13.CanGrow = False
        Me.txtPST13.Height = 0.1535433!
        Me.txtPST13.Left = 2.520896!
        Me.txtPST13.MultiLine = False
        Me.txtPST13.Name = "txtPST13"
        Me.txtPST13.OutputFormat = resources.GetString("txtPST13.OutputFormat")
        Me.txtPST13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST13.Text = "txtPST13"
        Me.txtPST13.Top = 1.653297!
        Me.txtPST13.Width = 0.496063!
        '
        'txtPST14
        '
        Me.txtPST14.CanGrow = False
        Me.txtPST14.Height = 0.1535433!
        Me.txtPST14.Left = 2.520896!
        Me.txtPST14.MultiLine = False
        Me.txtPST14.Name = "txtPST14"
        Me.txtPST14.OutputFormat = resources.GetString("txtPST14.OutputFormat")
        Me.txtPST14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST14.Text = "txtPST14"
        Me.txtPST14.Top = 1.775345!
        Me.txtPST14.Width = 0.496063!
        '
        'txtPST15
        '
        Me.txtPST15.CanGrow = False
        Me.txtPST15.Height = 0.1535433!
        Me.txtPST15.Left = 2.520896!
        Me.txtPST15.MultiLine = False
        Me.txtPST15.Name = "txtPST15"
        Me.txtPST15.OutputFormat = resources.GetString("txtPST15.OutputFormat")
        Me.txtPST15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST15.Text = "txtPST15"
        Me.txtPST15.Top = 1.897391!
        Me.txtPST15.Width = 0.496063!
        '
        'txtPST16
        '
        Me.txtPST16.CanGrow = False
        Me.txtPST16.Height = 0.1535433!
        Me.txtPST16.Left = 2.520896!
        Me.txtPST16.MultiLine = False
        Me.txtPST16.Name = "txtPST16"
        Me.txtPST16.OutputFormat = resources.GetString("txtPST16.OutputFormat")
        Me.txtPST16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST16.Text = "txtPST16"
        Me.txtPST16.Top = 2.019439!
        Me.txtPST16.Width = 0.496063!
        '
        'txtPST17
        '
        Me.txtPST17.CanGrow = False
        Me.txtPST17.Height = 0.1535433!
        Me.txtPST17.Left = 2.520896!
        Me.txtPST17.MultiLine = False
        Me.txtPST17.Name = "txtPST17"
        Me.txtPST17.OutputFormat = resources.GetString("txtPST17.OutputFormat")
        Me.txtPST17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST17.Text = "txtPST17"
        Me.txtPST17.Top = 2.141487!
        Me.txtPST17.Width = 0.496063!
        '
        'txtPST18
        '
        Me.txtPST18.CanGrow = False
        Me.txtPST18.Height = 0.1535433!
        Me.txtPST18.Left = 2.520896!
        Me.txtPST18.MultiLine = False
        Me.txtPST18.Name = "txtPST18"
        Me.txtPST18.OutputFormat = resources.GetString("txtPST18.OutputFormat")
        Me.txtPST18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST18.Text = "txtPST18"
        Me.txtPST18.Top = 2.263534!
        Me.txtPST18.Width = 0.496063!
        '
        'txtPST19
        '
        Me.txtPST19.CanGrow = False
        Me.txtPST19.Height = 0.1535433!
        Me.txtPST19.Left = 6.362328!
        Me.txtPST19.MultiLine = False
        Me.txtPST19.Name = "txtPST19"
        Me.txtPST19.OutputFormat = resources.GetString("txtPST19.OutputFormat")
        Me.txtPST19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST19.Text = "txtPST19"
        Me.txtPST19.Top = 0.1887303!
        Me.txtPST19.Width = 0.496063!
        '
        'txtPST20
        '
        Me.txtPST20.CanGrow = False
        Me.txtPST20.Height = 0.1535433!
        Me.txtPST20.Left = 6.362328!
        Me.txtPST20.MultiLine = False
        Me.txtPST20.Name = "txtPST20"
        Me.txtPST20.OutputFormat = resources.GetString("txtPST20.OutputFormat")
        Me.txtPST20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST20.Text = "txtPST20"
        Me.txtPST20.Top = 0.3107776!
        Me.txtPST20.Width = 0.496063!
        '
        'txtPST21
        '
        Me.txtPST21.CanGrow = False
        Me.txtPST21.Height = 0.1535433!
        Me.txtPST21.Left = 6.362328!
        Me.txtPST21.MultiLine = False
        Me.txtPST21.Name = "txtPST21"
        Me.txtPST21.OutputFormat = resources.GetString("txtPST21.OutputFormat")
        Me.txtPST21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST21.Text = "txtPST21"
        Me.txtPST21.Top = 0.4328248!
        Me.txtPST21.Width = 0.496063!
        '
        'txtPST22
        '
        Me.txtPST22.CanGrow = False
        Me.txtPST22.Height = 0.1535433!
        Me.txtPST22.Left = 6.362328!
        Me.txtPST22.MultiLine = False
        Me.txtPST22.Name = "txtPST22"
        Me.txtPST22.OutputFormat = resources.GetString("txtPST22.OutputFormat")
        Me.txtPST22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST22.Text = "txtPST22"
        Me.txtPST22.Top = 0.554872!
        Me.txtPST22.Width = 0.496063!
        '
        'txtPST23
        '
        Me.txtPST23.CanGrow = False
        Me.txtPST23.Height = 0.1535433!
        Me.txtPST23.Left = 6.362328!
        Me.txtPST23.MultiLine = False
        Me.txtPST23.Name = "txtPST23"
        Me.txtPST23.OutputFormat = resources.GetString("txtPST23.OutputFormat")
        Me.txtPST23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST23.Text = "txtPST23"
        Me.txtPST23.Top = 0.6769192!
        Me.txtPST23.Width = 0.496063!
        '
        'txtPST24
        '
        Me.txtPST24.CanGrow = False
        Me.txtPST24.Height = 0.1535433!
        Me.txtPST24.Left = 6.362328!
        Me.txtPST24.MultiLine = False
    End Sub

End Class
