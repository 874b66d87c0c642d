Partial Friend Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

#Region "Active Report Designer generated code"
    Private Sub InitializeComponentPart6()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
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
    " right; ddo-char-set: 0"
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
        Me.txtPST24.Name = "txtPST24"
        Me.txtPST24.OutputFormat = resources.GetString("txtPST24.OutputFormat")
        Me.txtPST24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST24.Text = "txtPST24"
        Me.txtPST24.Top = 0.7989666!
        Me.txtPST24.Width = 0.496063!
        '
        'txtPST25
        '
        Me.txtPST25.CanGrow = False
        Me.txtPST25.Height = 0.1535433!
        Me.txtPST25.Left = 6.362328!
        Me.txtPST25.MultiLine = False
        Me.txtPST25.Name = "txtPST25"
        Me.txtPST25.OutputFormat = resources.GetString("txtPST25.OutputFormat")
        Me.txtPST25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST25.Text = "txtPST25"
        Me.txtPST25.Top = 0.9210139!
        Me.txtPST25.Width = 0.496063!
        '
        'txtPST26
        '
        Me.txtPST26.CanGrow = False
        Me.txtPST26.Height = 0.1535433!
        Me.txtPST26.Left = 6.362328!
        Me.txtPST26.MultiLine = False
        Me.txtPST26.Name = "txtPST26"
        Me.txtPST26.OutputFormat = resources.GetString("txtPST26.OutputFormat")
        Me.txtPST26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST26.Text = "txtPST26"
        Me.txtPST26.Top = 1.043061!
        Me.txtPST26.Width = 0.496063!
        '
        'txtPST27
        '
        Me.txtPST27.CanGrow = False
        Me.txtPST27.Height = 0.1535433!
        Me.txtPST27.Left = 6.362328!
        Me.txtPST27.MultiLine = False
        Me.txtPST27.Name = "txtPST27"
        Me.txtPST27.OutputFormat = resources.GetString("txtPST27.OutputFormat")
        Me.txtPST27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST27.Text = "txtPST27"
        Me.txtPST27.Top = 1.165108!
        Me.txtPST27.Width = 0.496063!
        '
        'txtPST28
        '
        Me.txtPST28.CanGrow = False
        Me.txtPST28.Height = 0.1535433!
        Me.txtPST28.Left = 6.362328!
        Me.txtPST28.MultiLine = False
        Me.txtPST28.Name = "txtPST28"
        Me.txtPST28.OutputFormat = resources.GetString("txtPST28.OutputFormat")
        Me.txtPST28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST28.Text = "txtPST28"
        Me.txtPST28.Top = 1.287155!
        Me.txtPST28.Width = 0.496063!
        '
        'txtPST29
        '
        Me.txtPST29.CanGrow = False
        Me.txtPST29.Height = 0.1535433!
        Me.txtPST29.Left = 6.362328!
        Me.txtPST29.MultiLine = False
        Me.txtPST29.Name = "txtPST29"
        Me.txtPST29.OutputFormat = resources.GetString("txtPST29.OutputFormat")
        Me.txtPST29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST29.Text = "txtPST29"
        Me.txtPST29.Top = 1.409203!
        Me.txtPST29.Width = 0.496063!
        '
        'txtPST30
        '
        Me.txtPST30.CanGrow = False
        Me.txtPST30.Height = 0.1535433!
        Me.txtPST30.Left = 6.362328!
        Me.txtPST30.MultiLine = False
        Me.txtPST30.Name = "txtPST30"
        Me.txtPST30.OutputFormat = resources.GetString("txtPST30.OutputFormat")
        Me.txtPST30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST30.Text = "txtPST30"
        Me.txtPST30.Top = 1.53125!
        Me.txtPST30.Width = 0.496063!
        '
        'txtPST31
        '
        Me.txtPST31.CanGrow = False
        Me.txtPST31.Height = 0.1535433!
        Me.txtPST31.Left = 6.362328!
        Me.txtPST31.MultiLine = False
        Me.txtPST31.Name = "txtPST31"
        Me.txtPST31.OutputFormat = resources.GetString("txtPST31.OutputFormat")
        Me.txtPST31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST31.Text = "txtPST31"
        Me.txtPST31.Top = 1.653297!
        Me.txtPST31.Width = 0.496063!
        '
        'txtPST32
        '
        Me.txtPST32.CanGrow = False
        Me.txtPST32.Height = 0.1535433!
        Me.txtPST32.Left = 6.362328!
        Me.txtPST32.MultiLine = False
        Me.txtPST32.Name = "txtPST32"
        Me.txtPST32.OutputFormat = resources.GetString("txtPST32.OutputFormat")
        Me.txtPST32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST32.Text = "txtPST32"
        Me.txtPST32.Top = 1.775345!
        Me.txtPST32.Width = 0.496063!
        '
        'txtPST33
        '
        Me.txtPST33.CanGrow = False
        Me.txtPST33.Height = 0.1535433!
        Me.txtPST33.Left = 6.362328!
        Me.txtPST33.MultiLine = False
        Me.txtPST33.Name = "txtPST33"
        Me.txtPST33.OutputFormat = resources.GetString("txtPST33.OutputFormat")
        Me.txtPST33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST33.Text = "txtPST33"
        Me.txtPST33.Top = 1.897391!
        Me.txtPST33.Width = 0.496063!
        '
        'txtPST34
        '
        Me.txtPST34.CanGrow = False
        Me.txtPST34.Height = 0.1535433!
        Me.txtPST34.Left = 6.362328!
        Me.txtPST34.MultiLine = False
        Me.txtPST34.Name = "txtPST34"
        Me.txtPST34.OutputFormat = resources.GetString("txtPST34.OutputFormat")
        Me.txtPST34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST34.Text = "txtPST34"
        Me.txtPST34.Top = 2.019439!
        Me.txtPST34.Width = 0.496063!
        '
        'txtPST35
        '
        Me.txtPST35.CanGrow = False
        Me.txtPST35.Height = 0.1535433!
        Me.txtPST35.Left = 6.362328!
        Me.txtPST35.MultiLine = False
        Me.txtPST35.Name = "txtPST35"
        Me.txtPST35.OutputFormat = resources.GetString("txtPST35.OutputFormat")
        Me.txtPST35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST35.Text = "txtPST35"
        Me.txtPST35.Top = 2.141487!
        Me.txtPST35.Width = 0.496063!
        '
        'txtPST36
        '
        Me.txtPST36.CanGrow = False
        Me.txtPST36.Height = 0.1535433!
        Me.txtPST36.Left = 6.362328!
        Me.txtPST36.MultiLine = False
        Me.txtPST36.Name = "txtPST36"
        Me.txtPST36.OutputFormat = resources.GetString("txtPST36.OutputFormat")
        Me.txtPST36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtPST36.Text = "txtPST36"
        Me.txtPST36.Top = 2.263534!
        Me.txtPST36.Width = 0.496063!
        '
        'lblPST1
        '
        Me.lblPST1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPST1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPST1.Height = 0.1535433!
        Me.lblPST1.HyperLink = Nothing
        Me.lblPST1.Left = 2.50406!
        Me.lblPST1.Name = "lblPST1"
        Me.lblPST1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 0"
        Me.lblPST1.Text = "PST"
        Me.lblPST1.Top = 0!
        Me.lblPST1.Width = 0.519316!
        '
        'lblPST2
        '
        Me.lblPST2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPST2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblPST2.Height = 0.1535433!
        Me.lblPST2.HyperLink = Nothing
        Me.lblPST2.Left = 6.282972!
        Me.lblPST2.Name = "lblPST2"
        Me.lblPST2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 0"
        Me.lblPST2.Text = "PST"
        Me.lblPST2.Top = 0!
        Me.lblPST2.Width = 0.5844545!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescriptionFooter1, Me.lblAmountFooter1, Me.lblGSTFooter1, Me.lblTotalFooter1, Me.txtDescriptionFooter1, Me.txtDescriptionFooter2, Me.txtDescriptionFooter3, Me.txtDescriptionFooter4, Me.txtDescriptionFooter5, Me.txtDescriptionFooter6, Me.txtDescriptionFooter7, Me.txtDescriptionFooter8, Me.txtDescriptionFooter9, Me.txtDescriptionFooter10, Me.txtDescriptionFooter11, Me.txtDescriptionFooter12, Me.txtAmountFooter1, Me.txtAmountFooter2, Me.txtAmountFooter3, Me.txtAmountFooter4, Me.txtAmountFooter5, Me.txtAmountFooter6, Me.txtAmountFooter7, Me.txtAmountFooter8, Me.txtAmountFooter9, Me.txtAmountFooter10, Me.txtAmountFooter11, Me.txtAmountFooter12, Me.txtGSTFooter1, Me.txtGSTFooter10, Me.txtGSTFooter11, Me.txtGSTFooter12, Me.txtGSTFooter2, Me.txtGSTFooter3, Me.txtGSTFooter4, Me.txtGSTFooter5, Me.txtGSTFooter6, Me.txtGSTFooter7, Me.txtGSTFooter8, Me.txtGSTFooter9, Me.txtTotalFooter1, Me.txtTotalFooter11, Me.txtTotalFooter12, Me.txtTotalFooter2, Me.txtTotalFooter3, Me.txtTotalFooter4, Me.txtTotalFooter5, Me.txtTotalFooter6, Me.txtTotalFooter7, Me.txtTotalFooter8, Me.txtTotalFooter9, Me.txtTotalFooter10, Me.txtDescriptionFooter13, Me.txtDescriptionFooter14, Me.txtDescriptionFooter15, Me.txtDescriptionFooter16, Me.txtDescriptionFooter17, Me.txtDescriptionFooter18, Me.txtAmountFooter13, Me.txtAmountFooter14, Me.txtAmountFooter15, Me.txtAmountFooter16, Me.txtAmountFooter17, Me.txtAmountFooter18, Me.txtGSTFooter13, Me.txtGSTFooter14, Me.txtGSTFooter15, Me.txtGSTFooter16, Me.txtGSTFooter17, Me.txtGSTFooter18, Me.txtTotalFooter13, Me.txtTotalFooter14, Me.txtTotalFooter15, Me.txtTotalFooter16, Me.txtTotalFooter17, Me.txtTotalFooter18, Me.txtInvoiceFooter1, Me.txtInvoiceFooter2, Me.txtInvoiceFooter3, Me.txtInvoiceFooter4, Me.txtInvoiceFooter5, Me.txtInvoiceFooter6, Me.txtInvoiceFooter7, Me.txtInvoiceFooter8, Me.txtInvoiceFooter9, Me.txtInvoiceFooter10, Me.txtInvoiceFooter11, Me.txtInvoiceFooter12, Me.txtInvoiceFooter13, Me.txtInvoiceFooter14, Me.txtInvoiceFooter15, Me.txtInvoiceFooter16, Me.txtInvoiceFooter17, Me.txtInvoiceFooter18, Me.lblInvoiceFooter1, Me.txtDescriptionFooter19, Me.txtDescriptionFooter20, Me.txtDescriptionFooter21, Me.txtDescriptionFooter22, Me.txtDescriptionFooter23, Me.txtDescriptionFooter24, Me.txtDescriptionFooter25, Me.txtDescriptionFooter26, Me.txtDescriptionFooter27, Me.txtDescriptionFooter28, Me.txtDescriptionFooter29, Me.txtDescriptionFooter30, Me.txtDescriptionFooter31, Me.txtDescriptionFooter32, Me.txtDescriptionFooter33, Me.txtDescriptionFooter34, Me.txtDescriptionFooter35, Me.txtDescriptionFooter36, Me.lblDescriptionFooter2, Me.lblInvoiceFooter2, Me.txtInvoiceFooter19, Me.txtInvoiceFooter20, Me.txtInvoiceFooter21, Me.txtInvoiceFooter22, Me.txtInvoiceFooter23, Me.txtInvoiceFooter24, Me.txtInvoiceFooter25, Me.txtInvoiceFooter26, Me.txtInvoiceFooter27, Me.txtInvoiceFooter28, Me.txtInvoiceFooter29, Me.txtInvoiceFooter30, Me.txtInvoiceFooter31, Me.txtInvoiceFooter32, Me.txtInvoiceFooter33, Me.txtInvoiceFooter34, Me.txtInvoiceFooter35, Me.txtInvoiceFooter36, Me.lblAmountFooter2, Me.txtAmountFooter19, Me.txtAmountFooter20, Me.txtAmountFooter21, Me.txtAmountFooter22, Me.txtAmountFooter23, Me.txtAmountFooter24, Me.txtAmountFooter25, Me.txtAmountFooter26, Me.txtAmountFooter27, Me.txtAmountFooter28, Me.txtAmountFooter29, Me.txtAmountFooter30, Me.txtAmountFooter31, Me.txtAmountFooter32, Me.txtAmountFooter33, Me.txtAmountFooter34, Me.txtAmountFooter35, Me.txtAmountFooter36, Me.lblGSTFooter2, Me.txtGSTFooter19, Me.txtGSTFooter20, Me.txtGSTFooter21, Me.txtGSTFooter22, Me.txtGSTFooter23, Me.txtGSTFooter24, Me.txtGSTFooter25, Me.txtGSTFooter26, Me.txtGSTFooter27, Me.txtGSTFooter28, Me.txtGSTFooter29, Me.txtGSTFooter30, Me.txtGSTFooter31, Me.txtGSTFooter32, Me.txtGSTFooter33, Me.txtGSTFooter34, Me.txtGSTFooter35, Me.txtGSTFooter36, Me.lblTotalFooter2, Me.txtTotalFooter19, Me.txtTotalFooter20, Me.txtTotalFooter21, Me.txtTotalFooter22, Me.txtTotalFooter23, Me.txtTotalFooter24, Me.txtTotalFooter25, Me.txtTotalFooter26, Me.txtTotalFooter27, Me.txtTotalFooter28, Me.txtTotalFooter29, Me.txtTotalFooter30, Me.txtTotalFooter31, Me.txtTotalFooter32, Me.txtTotalFooter33, Me.txtTotalFooter34, Me.txtTotalFooter35, Me.txtTotalFooter36, Me.txtPSTFooter1, Me.txtPSTFooter10, Me.txtPSTFooter11, Me.txtPSTFooter12, Me.txtPSTFooter2, Me.txtPSTFooter3, Me.txtPSTFooter4, Me.txtPSTFooter5, Me.txtPSTFooter6, Me.txtPSTFooter7, Me.txtPSTFooter8, Me.txtPSTFooter9, Me.txtPSTFooter13, Me.txtPSTFooter14, Me.txtPSTFooter15, Me.txtPSTFooter16, Me.txtPSTFooter17, Me.txtPSTFooter18, Me.txtPSTFooter19, Me.txtPSTFooter20, Me.txtPSTFooter21, Me.txtPSTFooter22, Me.txtPSTFooter23, Me.txtPSTFooter24, Me.txtPSTFooter25, Me.txtPSTFooter26, Me.txtPSTFooter27, Me.txtPSTFooter28, Me.txtPSTFooter29, Me.txtPSTFooter30, Me.txtPSTFooter31, Me.txtPSTFooter32, Me.txtPSTFooter33, Me.txtPSTFooter34, Me.txtPSTFooter35, Me.txtPSTFooter36, Me.lblPSTFooter1, Me.lblPSTFooter2})
        Me.GroupFooter1.Height = 2.416667!
        Me.GroupFooter1.Name = "GroupFooter1"
        '
        'lblDescriptionFooter1
        '
        Me.lblDescriptionFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDescriptionFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescriptionFooter1.Height = 0.1535433!
        Me.lblDescriptionFooter1.HyperLink = Nothing
        Me.lblDescriptionFooter1.Left = 0!
        Me.lblDescriptionFooter1.Name = "lblDescriptionFooter1"
        Me.lblDescriptionFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-" &
    "set: 0"
        Me.lblDescriptionFooter1.Text = "Memo"
        Me.lblDescriptionFooter1.Top = 0!
        Me.lblDescriptionFooter1.Width = 1.023622!
        '
        'lblAmountFooter1
        '
        Me.lblAmountFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmountFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmountFooter1.Height = 0.1535433!
        Me.lblAmountFooter1.HyperLink = Nothing
        Me.lblAmountFooter1.Left = 1.496063!
        Me.lblAmountFooter1.Name = "lblAmountFooter1"
        Me.lblAmountFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align" &
    ": right; ddo-char-set: 0"
        Me.lblAmountFooter1.Text = "Amount"
        Me.lblAmountFooter1.Top = 0!
        Me.lblAmountFooter1.Width = 0.4976869!
        '
        'lblGSTFooter1
        '
        Me.lblGSTFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGSTFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
    End Sub
#End Region
End Class
