Partial Friend Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        '
        'txtPST24
        '
        Me.txtPST24.Name = "txtPST24"
        Me.txtPST24.OutputFormat = resources.GetString("txtPST24.OutputFormat")
        Me.txtPST24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
        Me.txtPST36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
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
    " right; ddo-char-set: 1"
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
    " right; ddo-char-set: 1"
        Me.lblPST2.Text = "PST"
        Me.lblPST2.Top = 0!
        Me.lblPST2.Width = 0.5844545!
        '
        'GroupFooter1
        '
        Me.GroupFooter1.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescriptionFooter1, Me.lblAmountFooter1, Me.lblGSTFooter1, Me.lblTotalFooter1, Me.txtDescriptionFooter1, Me.txtDescriptionFooter2, Me.txtDescriptionFooter3, Me.txtDescriptionFooter4, Me.txtDescriptionFooter5, Me.txtDescriptionFooter6, Me.txtDescriptionFooter7, Me.txtDescriptionFooter8, Me.txtDescriptionFooter9, Me.txtDescriptionFooter10, Me.txtDescriptionFooter11, Me.txtDescriptionFooter12, Me.txtAmountFooter1, Me.txtAmountFooter2, Me.txtAmountFooter3, Me.txtAmountFooter4, Me.txtAmountFooter5, Me.txtAmountFooter6, Me.txtAmountFooter7, Me.txtAmountFooter8, Me.txtAmountFooter9, Me.txtAmountFooter10, Me.txtAmountFooter11, Me.txtAmountFooter12, Me.txtGSTFooter1, Me.txtGSTFooter10, Me.txtGSTFooter11, Me.txtGSTFooter12, Me.txtGSTFooter2, Me.txtGSTFooter3, Me.txtGSTFooter4, Me.txtGSTFooter5, Me.txtGSTFooter6, Me.txtGSTFooter7, Me.txtGSTFooter8, Me.txtGSTFooter9, Me.txtTotalFooter1, Me.txtTotalFooter11, Me.txtTotalFooter12, Me.txtTotalFooter2, Me.txtTotalFooter3, Me.txtTotalFooter4, Me.txtTotalFooter5, Me.txtTotalFooter6, Me.txtTotalFooter7, Me.txtTotalFooter8, Me.txtTotalFooter9, Me.txtTotalFooter10, Me.txtDescriptionFooter13, Me.txtDescriptionFooter14, Me.txtDescriptionFooter15, Me.txtDescriptionFooter16, Me.txtDescriptionFooter17, Me.txtDescriptionFooter18, Me.txtAmountFooter13, Me.txtAmountFooter14, Me.txtAmountFooter15, Me.txtAmountFooter16, Me.txtAmountFooter17, Me.txtAmountFooter18, Me.txtGSTFooter13, Me.txtGSTFooter14, Me.txtGSTFooter15, Me.txtGSTFooter16, Me.txtGSTFooter17, Me.txtGSTFooter18, Me.txtTotalFooter13, Me.txtTotalFooter14, Me.txtTotalFooter15, Me.txtTotalFooter16, Me.txtTotalFooter17, Me.txtTotalFooter18, Me.txtInvoiceFooter1, Me.txtInvoiceFooter2, Me.txtInvoiceFooter3, Me.txtInvoiceFooter4, Me.txtInvoiceFooter5, Me.txtInvoiceFooter6, Me.txtInvoiceFooter7, Me.txtInvoiceFooter8, Me.txtInvoiceFooter9, Me.txtInvoiceFooter10, Me.txtInvoiceFooter11, Me.txtInvoiceFooter12, Me.txtInvoiceFooter13, Me.txtInvoiceFooter14, Me.txtInvoiceFooter15, Me.txtInvoiceFooter16, Me.txtInvoiceFooter17, Me.txtInvoiceFooter18, Me.lblInvoiceFooter1, Me.txtDescriptionFooter19, Me.txtDescriptionFooter20, Me.txtDescriptionFooter21, Me.txtDescriptionFooter22, Me.txtDescriptionFooter23, Me.txtDescriptionFooter24, Me.txtDescriptionFooter25, Me.txtDescriptionFooter26, Me.txtDescriptionFooter27, Me.txtDescriptionFooter28, Me.txtDescriptionFooter29, Me.txtDescriptionFooter30, Me.txtDescriptionFooter31, Me.txtDescriptionFooter32, Me.txtDescriptionFooter33, Me.txtDescriptionFooter34, Me.txtDescriptionFooter35, Me.txtDescriptionFooter36, Me.lblDescriptionFooter2, Me.lblInvoiceFooter2, Me.txtInvoiceFooter19, Me.txtInvoiceFooter20, Me.txtInvoiceFooter21, Me.txtInvoiceFooter22, Me.txtInvoiceFooter23, Me.txtInvoiceFooter24, Me.txtInvoiceFooter25, Me.txtInvoiceFooter26, Me.txtInvoiceFooter27, Me.txtInvoiceFooter28, Me.txtInvoiceFooter29, Me.txtInvoiceFooter30, Me.txtInvoiceFooter31, Me.txtInvoiceFooter32, Me.txtInvoiceFooter33, Me.txtInvoiceFooter34, Me.txtInvoiceFooter35, Me.txtInvoiceFooter36, Me.lblAmountFooter2, Me.txtAmountFooter19, Me.txtAmountFooter20, Me.txtAmountFooter21, Me.txtAmountFooter22, Me.txtAmountFooter23, Me.txtAmountFooter24, Me.txtAmountFooter25, Me.txtAmountFooter26, Me.txtAmountFooter27, Me.txtAmountFooter28, Me.txtAmountFooter29, Me.txtAmountFooter30, Me.txtAmountFooter31, Me.txtAmountFooter32, Me.txtAmountFooter33, Me.txtAmountFooter34, Me.txtAmountFooter35, Me.txtAmountFooter36, Me.lblGSTFooter2, Me.txtGSTFooter19, Me.txtGSTFooter20, Me.txtGSTFooter21, Me.txtGSTFooter22, Me.txtGSTFooter23, Me.txtGSTFooter24, Me.txtGSTFooter25, Me.txtGSTFooter26, Me.txtGSTFooter27, Me.txtGSTFooter28, Me.txtGSTFooter29, Me.txtGSTFooter30, Me.txtGSTFooter31, Me.txtGSTFooter32, Me.txtGSTFooter33, Me.txtGSTFooter34, Me.txtGSTFooter35, Me.txtGSTFooter36, Me.lblTotalFooter2, Me.txtTotalFooter19, Me.txtTotalFooter20, Me.txtTotalFooter21, Me.txtTotalFooter22, Me.txtTotalFooter23, Me.txtTotalFooter24, Me.txtTotalFooter25, Me.txtTotalFooter26, Me.txtTotalFooter27, Me.txtTotalFooter28, Me.txtTotalFooter29, Me.txtTotalFooter30, Me.txtTotalFooter31, Me.txtTotalFooter32, Me.txtTotalFooter33, Me.txtTotalFooter34, Me.txtTotalFooter35, Me.txtTotalFooter36, Me.txtPSTFooter1, Me.txtPSTFooter10, Me.txtPSTFooter11, Me.txtPSTFooter12, Me.txtPSTFooter2, Me.txtPSTFooter3, Me.txtPSTFooter4, Me.txtPSTFooter5, Me.txtPSTFooter6, Me.txtPSTFooter7, Me.txtPSTFooter8, Me.txtPSTFooter9, Me.txtPSTFooter13, Me.txtPSTFooter14, Me.txtPSTFooter15, Me.txtPSTFooter16, Me.txtPSTFooter17, Me.txtPSTFooter18, Me.txtPSTFooter19, Me.txtPSTFooter20, Me.txtPSTFooter21, Me.txtPSTFooter22, Me.txtPSTFooter23, Me.txtPSTFooter24, Me.txtPSTFooter25, Me.txtPSTFooter26, Me.txtPSTFooter27, Me.txtPSTFooter28, Me.txtPSTFooter29, Me.txtPSTFooter30, Me.txtPSTFooter31, Me.txtPSTFooter32, Me.txtPSTFooter33, Me.txtPSTFooter34, Me.txtPSTFooter35, Me.txtPSTFooter36, Me.lblPSTFooter1, Me.lblPSTFooter2})
        Me.GroupFooter1.Height = 2.392361!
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
        Me.lblDescriptionFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; vertical-align: bottom; ddo-char-set: 1"
        Me.lblDescriptionFooter1.Text = "Memo"
        Me.lblDescriptionFooter1.Top = 0!
        Me.lblDescriptionFooter1.Width = 0.9810001!
        '
        'lblAmountFooter1
        '
        Me.lblAmountFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmountFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmountFooter1.Height = 0.1535433!
        Me.lblAmountFooter1.HyperLink = Nothing
        Me.lblAmountFooter1.Left = 1.496063!
        Me.lblAmountFooter1.Name = "lblAmountFooter1"
        Me.lblAmountFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo-char-set: 1"
        Me.lblAmountFooter1.Text = "Amount"
        Me.lblAmountFooter1.Top = 0!
        Me.lblAmountFooter1.Width = 0.4976869!
        '
        'lblGSTFooter1
        '
        Me.lblGSTFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGSTFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGSTFooter1.Height = 0.1535433!
        Me.lblGSTFooter1.HyperLink = Nothing
        Me.lblGSTFooter1.Left = 1.952879!
        Me.lblGSTFooter1.Name = "lblGSTFooter1"
        Me.lblGSTFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo-char-set: 1"
        Me.lblGSTFooter1.Text = "GST"
        Me.lblGSTFooter1.Top = 0!
        Me.lblGSTFooter1.Width = 0.551181!
        '
        'lblTotalFooter1
        '
        Me.lblTotalFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalFooter1.Height = 0.1535433!
        Me.lblTotalFooter1.HyperLink = Nothing
        Me.lblTotalFooter1.Left = 2.992126!
        Me.lblTotalFooter1.Name = "lblTotalFooter1"
        Me.lblTotalFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align: right; vertical-align: bottom; ddo-char-set: 1"
        Me.lblTotalFooter1.Text = "Total"
        Me.lblTotalFooter1.Top = 0!
        Me.lblTotalFooter1.Width = 0.6299212!
        '
        'txtDescriptionFooter1
        '
        Me.txtDescriptionFooter1.Height = 0.1535433!
        Me.txtDescriptionFooter1.Left = 0!
        Me.txtDescriptionFooter1.MultiLine = False
        Me.txtDescriptionFooter1.Name = "txtDescriptionFooter1"
        Me.txtDescriptionFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter1.Text = "txtDescriptionFooter1"
        Me.txtDescriptionFooter1.Top = 0.1889764!
        Me.txtDescriptionFooter1.Width = 0.944882!
        '
        'txtDescriptionFooter2
        '
        Me.txtDescriptionFooter2.Height = 0.1535433!
        Me.txtDescriptionFooter2.Left = 0!
        Me.txtDescriptionFooter2.MultiLine = False
        Me.txtDescriptionFooter2.Name = "txtDescriptionFooter2"
        Me.txtDescriptionFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter2.Text = "txtDescriptionFooter2"
        Me.txtDescriptionFooter2.Top = 0.3110237!
        Me.txtDescriptionFooter2.Width = 0.944882!
        '
        'txtDescriptionFooter3
        '
        Me.txtDescriptionFooter3.Height = 0.1535433!
        Me.txtDescriptionFooter3.Left = 0!
        Me.txtDescriptionFooter3.MultiLine = False
        Me.txtDescriptionFooter3.Name = "txtDescriptionFooter3"
        Me.txtDescriptionFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter3.Text = "txtDescriptionFooter3"
        Me.txtDescriptionFooter3.Top = 0.4330709!
        Me.txtDescriptionFooter3.Width = 0.944882!
        '
        'txtDescriptionFooter4
        '
        Me.txtDescriptionFooter4.Height = 0.1535433!
        Me.txtDescriptionFooter4.Left = 0!
        Me.txtDescriptionFooter4.MultiLine = False
        Me.txtDescriptionFooter4.Name = "txtDescriptionFooter4"
        Me.txtDescriptionFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter4.Text = "txtDescriptionFooter4"
        Me.txtDescriptionFooter4.Top = 0.555118!
        Me.txtDescriptionFooter4.Width = 0.944882!
        '
        'txtDescriptionFooter5
        '
        Me.txtDescriptionFooter5.Height = 0.1535433!
        Me.txtDescriptionFooter5.Left = 0!
        Me.txtDescriptionFooter5.MultiLine = False
        Me.txtDescriptionFooter5.Name = "txtDescriptionFooter5"
        Me.txtDescriptionFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter5.Text = "txtDescriptionFooter5"
        Me.txtDescriptionFooter5.Top = 0.6771653!
        Me.txtDescriptionFooter5.Width = 0.944882!
        '
        'txtDescriptionFooter6
        '
        Me.txtDescriptionFooter6.Height = 0.1535433!
        Me.txtDescriptionFooter6.Left = 0!
        Me.txtDescriptionFooter6.MultiLine = False
        Me.txtDescriptionFooter6.Name = "txtDescriptionFooter6"
        Me.txtDescriptionFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter6.Text = "txtDescriptionFooter6"
        Me.txtDescriptionFooter6.Top = 0.7992125!
        Me.txtDescriptionFooter6.Width = 0.944882!
        '
        'txtDescriptionFooter7
        '
        Me.txtDescriptionFooter7.Height = 0.1535433!
        Me.txtDescriptionFooter7.Left = 0!
        Me.txtDescriptionFooter7.MultiLine = False
        Me.txtDescriptionFooter7.Name = "txtDescriptionFooter7"
        Me.txtDescriptionFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter7.Text = "txtDescriptionFooter7"
        Me.txtDescriptionFooter7.Top = 0.9212598!
        Me.txtDescriptionFooter7.Width = 0.944882!
        '
        'txtDescriptionFooter8
        '
        Me.txtDescriptionFooter8.Height = 0.1535433!
        Me.txtDescriptionFooter8.Left = 0!
        Me.txtDescriptionFooter8.MultiLine = False
        Me.txtDescriptionFooter8.Name = "txtDescriptionFooter8"
        Me.txtDescriptionFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter8.Text = "txtDescriptionFooter8"
        Me.txtDescriptionFooter8.Top = 1.043307!
        Me.txtDescriptionFooter8.Width = 0.944882!
        '
        'txtDescriptionFooter9
        '
        Me.txtDescriptionFooter9.Height = 0.1535433!
        Me.txtDescriptionFooter9.Left = 0!
        Me.txtDescriptionFooter9.MultiLine = False
        Me.txtDescriptionFooter9.Name = "txtDescriptionFooter9"
        Me.txtDescriptionFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter9.Text = "txtDescriptionFooter9"
        Me.txtDescriptionFooter9.Top = 1.165354!
        Me.txtDescriptionFooter9.Width = 0.944882!
        '
        'txtDescriptionFooter10
        '
        Me.txtDescriptionFooter10.Height = 0.1535433!
        Me.txtDescriptionFooter10.Left = 0!
        Me.txtDescriptionFooter10.MultiLine = False
        Me.txtDescriptionFooter10.Name = "txtDescriptionFooter10"
        Me.txtDescriptionFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter10.Text = "txtDescriptionFooter10"
        Me.txtDescriptionFooter10.Top = 1.287401!
        Me.txtDescriptionFooter10.Width = 0.944882!
        '
        'txtDescriptionFooter11
        '
        Me.txtDescriptionFooter11.Height = 0.1535433!
        Me.txtDescriptionFooter11.Left = 0!
        Me.txtDescriptionFooter11.MultiLine = False
        Me.txtDescriptionFooter11.Name = "txtDescriptionFooter11"
        Me.txtDescriptionFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter11.Text = "txtDescriptionFooter11"
        Me.txtDescriptionFooter11.Top = 1.409449!
        Me.txtDescriptionFooter11.Width = 0.944882!
        '
        'txtDescriptionFooter12
        '
        Me.txtDescriptionFooter12.Height = 0.1535433!
        Me.txtDescriptionFooter12.Left = 0!
        Me.txtDescriptionFooter12.MultiLine = False
        Me.txtDescriptionFooter12.Name = "txtDescriptionFooter12"
        Me.txtDescriptionFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDescriptionFooter12.Text = "txtDescriptionFooter12"
        Me.txtDescriptionFooter12.Top = 1.531496!
        Me.txtDescriptionFooter12.Width = 0.944882!
        '
        'txtAmountFooter1
        '
        Me.txtAmountFooter1.CanGrow = False
        Me.txtAmountFooter1.Height = 0.1535433!
        Me.txtAmountFooter1.Left = 1.424306!
        Me.txtAmountFooter1.MultiLine = False
        Me.txtAmountFooter1.Name = "txtAmountFooter1"
        Me.txtAmountFooter1.OutputFormat = resources.GetString("txtAmountFooter1.OutputFormat")
        Me.txtAmountFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter1.Text = "txtAmountFooter1"
        Me.txtAmountFooter1.Top = 0.1889764!
        Me.txtAmountFooter1.Width = 0.5616688!
        '
        'txtAmountFooter2
        '
        Me.txtAmountFooter2.CanGrow = False
        Me.txtAmountFooter2.Height = 0.1535433!
        Me.txtAmountFooter2.Left = 1.424306!
        Me.txtAmountFooter2.MultiLine = False
        Me.txtAmountFooter2.Name = "txtAmountFooter2"
        Me.txtAmountFooter2.OutputFormat = resources.GetString("txtAmountFooter2.OutputFormat")
        Me.txtAmountFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter2.Text = "txtAmountFooter2"
        Me.txtAmountFooter2.Top = 0.3110237!
        Me.txtAmountFooter2.Width = 0.5616688!
        '
        'txtAmountFooter3
        '
        Me.txtAmountFooter3.CanGrow = False
        Me.txtAmountFooter3.Height = 0.1535433!
        Me.txtAmountFooter3.Left = 1.424306!
        Me.txtAmountFooter3.MultiLine = False
        Me.txtAmountFooter3.Name = "txtAmountFooter3"
        Me.txtAmountFooter3.OutputFormat = resources.GetString("txtAmountFooter3.OutputFormat")
        Me.txtAmountFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter3.Text = "txtAmountFooter3"
        Me.txtAmountFooter3.Top = 0.4330709!
        Me.txtAmountFooter3.Width = 0.5616688!
        '
        'txtAmountFooter4
        '
        Me.txtAmountFooter4.CanGrow = False
        Me.txtAmountFooter4.Height = 0.1535433!
        Me.txtAmountFooter4.Left = 1.424306!
        Me.txtAmountFooter4.MultiLine = False
        Me.txtAmountFooter4.Name = "txtAmountFooter4"
        Me.txtAmountFooter4.OutputFormat = resources.GetString("txtAmountFooter4.OutputFormat")
        Me.txtAmountFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter4.Text = "txtAmountFooter4"
        Me.txtAmountFooter4.Top = 0.555118!
        Me.txtAmountFooter4.Width = 0.5616688!
        '
        'txtAmountFooter5
        '
        Me.txtAmountFooter5.CanGrow = False
        Me.txtAmountFooter5.Height = 0.1535433!
        Me.txtAmountFooter5.Left = 1.424306!
        Me.txtAmountFooter5.MultiLine = False
        Me.txtAmountFooter5.Name = "txtAmountFooter5"
        Me.txtAmountFooter5.OutputFormat = resources.GetString("txtAmountFooter5.OutputFormat")
        Me.txtAmountFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter5.Text = "txtAmountFooter5"
        Me.txtAmountFooter5.Top = 0.6771653!
        Me.txtAmountFooter5.Width = 0.5616688!
        '
        'txtAmountFooter6
        '
        Me.txtAmountFooter6.CanGrow = False
        Me.txtAmountFooter6.Height = 0.1535433!
        Me.txtAmountFooter6.Left = 1.424306!
        Me.txtAmountFooter6.MultiLine = False
        Me.txtAmountFooter6.Name = "txtAmountFooter6"
        Me.txtAmountFooter6.OutputFormat = resources.GetString("txtAmountFooter6.OutputFormat")
        Me.txtAmountFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter6.Text = "txtAmountFooter6"
        Me.txtAmountFooter6.Top = 0.7992125!
        Me.txtAmountFooter6.Width = 0.5616688!
        '
        'txtAmountFooter7
        '
        Me.txtAmountFooter7.CanGrow = False
        Me.txtAmountFooter7.Height = 0.1535433!
        Me.txtAmountFooter7.Left = 1.424306!
        Me.txtAmountFooter7.MultiLine = False
        Me.txtAmountFooter7.Name = "txtAmountFooter7"
        Me.txtAmountFooter7.OutputFormat = resources.GetString("txtAmountFooter7.OutputFormat")
        Me.txtAmountFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter7.Text = "txtAmountFooter7"
        Me.txtAmountFooter7.Top = 0.9212598!
        Me.txtAmountFooter7.Width = 0.5616688!
        '
        'txtAmountFooter8
        '
        Me.txtAmountFooter8.CanGrow = False
        Me.txtAmountFooter8.Height = 0.1535433!
        Me.txtAmountFooter8.Left = 1.424306!
        Me.txtAmountFooter8.MultiLine = False
        Me.txtAmountFooter8.Name = "txtAmountFooter8"
        Me.txtAmountFooter8.OutputFormat = resources.GetString("txtAmountFooter8.OutputFormat")
        Me.txtAmountFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter8.Text = "txtAmountFooter8"
        Me.txtAmountFooter8.Top = 1.043307!
        Me.txtAmountFooter8.Width = 0.5616688!
        '
        'txtAmountFooter9
        '
        Me.txtAmountFooter9.CanGrow = False
        Me.txtAmountFooter9.Height = 0.1535433!
        Me.txtAmountFooter9.Left = 1.424306!
        Me.txtAmountFooter9.MultiLine = False
        Me.txtAmountFooter9.Name = "txtAmountFooter9"
        Me.txtAmountFooter9.OutputFormat = resources.GetString("txtAmountFooter9.OutputFormat")
        Me.txtAmountFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter9.Text = "txtAmountFooter9"
        Me.txtAmountFooter9.Top = 1.165354!
        Me.txtAmountFooter9.Width = 0.5616688!
        '
        'txtAmountFooter10
        '
        Me.txtAmountFooter10.CanGrow = False
        Me.txtAmountFooter10.Height = 0.1535433!
        Me.txtAmountFooter10.Left = 1.424306!
        Me.txtAmountFooter10.MultiLine = False
        Me.txtAmountFooter10.Name = "txtAmountFooter10"
        Me.txtAmountFooter10.OutputFormat = resources.GetString("txtAmountFooter10.OutputFormat")
        Me.txtAmountFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter10.Text = "txtAmountFooter10"
        Me.txtAmountFooter10.Top = 1.287401!
        Me.txtAmountFooter10.Width = 0.5616688!
        '
        'txtAmountFooter11
        '
        Me.txtAmountFooter11.CanGrow = False
        Me.txtAmountFooter11.Height = 0.1535433!
        Me.txtAmountFooter11.Left = 1.424306!
        Me.txtAmountFooter11.MultiLine = False
        Me.txtAmountFooter11.Name = "txtAmountFooter11"
        Me.txtAmountFooter11.OutputFormat = resources.GetString("txtAmountFooter11.OutputFormat")
        Me.txtAmountFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter11.Text = "txtAmountFooter11"
        Me.txtAmountFooter11.Top = 1.409449!
        Me.txtAmountFooter11.Width = 0.5616688!
        '
        'txtAmountFooter12
        '
        Me.txtAmountFooter12.CanGrow = False
        Me.txtAmountFooter12.Height = 0.1535433!
        Me.txtAmountFooter12.Left = 1.424306!
        Me.txtAmountFooter12.MultiLine = False
        Me.txtAmountFooter12.Name = "txtAmountFooter12"
        Me.txtAmountFooter12.OutputFormat = resources.GetString("txtAmountFooter12.OutputFormat")
        Me.txtAmountFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter12.Text = "txtAmountFooter12"
        Me.txtAmountFooter12.Top = 1.531496!
        Me.txtAmountFooter12.Width = 0.5616688!
        '
        'txtGSTFooter1
        '
        Me.txtGSTFooter1.CanGrow = False
        Me.txtGSTFooter1.Height = 0.1535433!
        Me.txtGSTFooter1.Left = 2.010069!
        Me.txtGSTFooter1.MultiLine = False
        Me.txtGSTFooter1.Name = "txtGSTFooter1"
        Me.txtGSTFooter1.OutputFormat = resources.GetString("txtGSTFooter1.OutputFormat")
        Me.txtGSTFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter1.Text = "txtGSTFooter1"
        Me.txtGSTFooter1.Top = 0.1889764!
        Me.txtGSTFooter1.Width = 0.4964514!
        '
        'txtGSTFooter10
        '
        Me.txtGSTFooter10.CanGrow = False
        Me.txtGSTFooter10.Height = 0.1535433!
        Me.txtGSTFooter10.Left = 2.010069!
        Me.txtGSTFooter10.MultiLine = False
        Me.txtGSTFooter10.Name = "txtGSTFooter10"
        Me.txtGSTFooter10.OutputFormat = resources.GetString("txtGSTFooter10.OutputFormat")
        Me.txtGSTFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter10.Text = "txtGSTFooter10"
        Me.txtGSTFooter10.Top = 1.287401!
        Me.txtGSTFooter10.Width = 0.4964514!
        '
        'txtGSTFooter11
        '
        Me.txtGSTFooter11.CanGrow = False
        Me.txtGSTFooter11.Height = 0.1535433!
        Me.txtGSTFooter11.Left = 2.010069!
        Me.txtGSTFooter11.MultiLine = False
        Me.txtGSTFooter11.Name = "txtGSTFooter11"
        Me.txtGSTFooter11.OutputFormat = resources.GetString("txtGSTFooter11.OutputFormat")
        Me.txtGSTFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter11.Text = "txtGSTFooter11"
        Me.txtGSTFooter11.Top = 1.409449!
        Me.txtGSTFooter11.Width = 0.4964514!
        '
        'txtGSTFooter12
        '
        Me.txtGSTFooter12.CanGrow = False
        Me.txtGSTFooter12.Height = 0.1535433!
        Me.txtGSTFooter12.Left = 2.010069!
        Me.txtGSTFooter12.MultiLine = False
        Me.txtGSTFooter12.Name = "txtGSTFooter12"
        Me.txtGSTFooter12.OutputFormat = resources.GetString("txtGSTFooter12.OutputFormat")
        Me.txtGSTFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter12.Text = "txtGSTFooter12"
        Me.txtGSTFooter12.Top = 1.531496!
        Me.txtGSTFooter12.Width = 0.4964514!
        '
        'txtGSTFooter2
        '
        Me.txtGSTFooter2.CanGrow = False
        Me.txtGSTFooter2.Height = 0.1535433!
        Me.txtGSTFooter2.Left = 2.010069!
        Me.txtGSTFooter2.MultiLine = False
        Me.txtGSTFooter2.Name = "txtGSTFooter2"
        Me.txtGSTFooter2.OutputFormat = resources.GetString("txtGSTFooter2.OutputFormat")
        Me.txtGSTFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter2.Text = "txtGSTFooter2"
        Me.txtGSTFooter2.Top = 0.3110237!
        Me.txtGSTFooter2.Width = 0.4964514!
        '
        'txtGSTFooter3
        '
        Me.txtGSTFooter3.CanGrow = False
        Me.txtGSTFooter3.Height = 0.1535433!
        Me.txtGSTFooter3.Left = 2.010069!
        Me.txtGSTFooter3.MultiLine = False
        Me.txtGSTFooter3.Name = "txtGSTFooter3"
        Me.txtGSTFooter3.OutputFormat = resources.GetString("txtGSTFooter3.OutputFormat")
        Me.txtGSTFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter3.Text = "txtGSTFooter3"
        Me.txtGSTFooter3.Top = 0.4330709!
        Me.txtGSTFooter3.Width = 0.4964514!
        '
        'txtGSTFooter4
        '
        Me.txtGSTFooter4.CanGrow = False
        Me.txtGSTFooter4.Height = 0.1535433!
        Me.txtGSTFooter4.Left = 2.010069!
        Me.txtGSTFooter4.MultiLine = False
        Me.txtGSTFooter4.Name = "txtGSTFooter4"
        Me.txtGSTFooter4.OutputFormat = resources.GetString("txtGSTFooter4.OutputFormat")
        Me.txtGSTFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter4.Text = "txtGSTFooter4"
        Me.txtGSTFooter4.Top = 0.555118!
        Me.txtGSTFooter4.Width = 0.4964514!
        '
        'txtGSTFooter5
        '
        Me.txtGSTFooter5.CanGrow = False
        Me.txtGSTFooter5.Height = 0.1535433!
        Me.txtGSTFooter5.Left = 2.010069!
        Me.txtGSTFooter5.MultiLine = False
        Me.txtGSTFooter5.Name = "txtGSTFooter5"
        Me.txtGSTFooter5.OutputFormat = resources.GetString("txtGSTFooter5.OutputFormat")
        Me.txtGSTFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter5.Text = "txtGSTFooter5"
        Me.txtGSTFooter5.Top = 0.6771653!
        Me.txtGSTFooter5.Width = 0.4964514!
        '
        'txtGSTFooter6
        '
        Me.txtGSTFooter6.CanGrow = False
        Me.txtGSTFooter6.Height = 0.1535433!
        Me.txtGSTFooter6.Left = 2.010069!
        Me.txtGSTFooter6.MultiLine = False
        Me.txtGSTFooter6.Name = "txtGSTFooter6"
        Me.txtGSTFooter6.OutputFormat = resources.GetString("txtGSTFooter6.OutputFormat")
        Me.txtGSTFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter6.Text = "txtGSTFooter6"
        Me.txtGSTFooter6.Top = 0.7992125!
        Me.txtGSTFooter6.Width = 0.4964514!
        '
        'txtGSTFooter7
        '
        Me.txtGSTFooter7.CanGrow = False
        Me.txtGSTFooter7.Height = 0.1535433!
        Me.txtGSTFooter7.Left = 2.010069!
        Me.txtGSTFooter7.MultiLine = False
        Me.txtGSTFooter7.Name = "txtGSTFooter7"
        Me.txtGSTFooter7.OutputFormat = resources.GetString("txtGSTFooter7.OutputFormat")
        Me.txtGSTFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter7.Text = "txtGSTFooter7"
        Me.txtGSTFooter7.Top = 0.9212598!
        Me.txtGSTFooter7.Width = 0.4964514!
        '
        'txtGSTFooter8
        '
        Me.txtGSTFooter8.CanGrow = False
        Me.txtGSTFooter8.Height = 0.1535433!
        Me.txtGSTFooter8.Left = 2.010069!
        Me.txtGSTFooter8.MultiLine = False
        Me.txtGSTFooter8.Name = "txtGSTFooter8"
        Me.txtGSTFooter8.OutputFormat = resources.GetString("txtGSTFooter8.OutputFormat")
        Me.txtGSTFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter8.Text = "txtGSTFooter8"
        Me.txtGSTFooter8.Top = 1.043307!
        Me.txtGSTFooter8.Width = 0.4964514!
        '
        'txtGSTFooter9
        '
        Me.txtGSTFooter9.CanGrow = False
        Me.txtGSTFooter9.Height = 0.1535433!
        Me.txtGSTFooter9.Left = 2.010069!
        Me.txtGSTFooter9.MultiLine = False
        Me.txtGSTFooter9.Name = "txtGSTFooter9"
        Me.txtGSTFooter9.OutputFormat = resources.GetString("txtGSTFooter9.OutputFormat")
        Me.txtGSTFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter9.Text = "txtGSTFooter9"
        Me.txtGSTFooter9.Top = 1.165354!
        Me.txtGSTFooter9.Width = 0.4964514!
        '
        'txtTotalFooter1
        '
        Me.txtTotalFooter1.CanGrow = False
        Me.txtTotalFooter1.Height = 0.1535433!
        Me.txtTotalFooter1.Left = 3.048264!
        Me.txtTotalFooter1.MultiLine = False
        Me.txtTotalFooter1.Name = "txtTotalFooter1"
        Me.txtTotalFooter1.OutputFormat = resources.GetString("txtTotalFooter1.OutputFormat")
        Me.txtTotalFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter1.Text = "txtTotalFooter1"
        Me.txtTotalFooter1.Top = 0.1889764!
        Me.txtTotalFooter1.Width = 0.5731683!
        '
        'txtTotalFooter11
        '
        Me.txtTotalFooter11.CanGrow = False
        Me.txtTotalFooter11.Height = 0.1535433!
        Me.txtTotalFooter11.Left = 3.048264!
        Me.txtTotalFooter11.MultiLine = False
        Me.txtTotalFooter11.Name = "txtTotalFooter11"
        Me.txtTotalFooter11.OutputFormat = resources.GetString("txtTotalFooter11.OutputFormat")
        Me.txtTotalFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter11.Text = "txtTotalFooter11"
        Me.txtTotalFooter11.Top = 1.409449!
        Me.txtTotalFooter11.Width = 0.5731683!
        '
        'txtTotalFooter12
        '
        Me.txtTotalFooter12.CanGrow = False
        Me.txtTotalFooter12.Height = 0.1535433!
        Me.txtTotalFooter12.Left = 3.048264!
        Me.txtTotalFooter12.MultiLine = False
        Me.txtTotalFooter12.Name = "txtTotalFooter12"
        Me.txtTotalFooter12.OutputFormat = resources.GetString("txtTotalFooter12.OutputFormat")
        Me.txtTotalFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter12.Text = "txtTotalFooter12"
        Me.txtTotalFooter12.Top = 1.531496!
        Me.txtTotalFooter12.Width = 0.5731683!
        '
        'txtTotalFooter2
        '
        Me.txtTotalFooter2.CanGrow = False
        Me.txtTotalFooter2.Height = 0.1535433!
        Me.txtTotalFooter2.Left = 3.048264!
        Me.txtTotalFooter2.MultiLine = False
        Me.txtTotalFooter2.Name = "txtTotalFooter2"
        Me.txtTotalFooter2.OutputFormat = resources.GetString("txtTotalFooter2.OutputFormat")
        Me.txtTotalFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter2.Text = "txtTotalFooter2"
        Me.txtTotalFooter2.Top = 0.3110237!
        Me.txtTotalFooter2.Width = 0.5731683!
        '
        'txtTotalFooter3
        '
        Me.txtTotalFooter3.CanGrow = False
        Me.txtTotalFooter3.Height = 0.1535433!
        Me.txtTotalFooter3.Left = 3.048264!
        Me.txtTotalFooter3.MultiLine = False
        Me.txtTotalFooter3.Name = "txtTotalFooter3"
        Me.txtTotalFooter3.OutputFormat = resources.GetString("txtTotalFooter3.OutputFormat")
        Me.txtTotalFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter3.Text = "txtTotalFooter3"
        Me.txtTotalFooter3.Top = 0.4330709!
        Me.txtTotalFooter3.Width = 0.5731683!
        '
        'txtTotalFooter4
        '
        Me.txtTotalFooter4.CanGrow = False
        Me.txtTotalFooter4.Height = 0.1535433!
        Me.txtTotalFooter4.Left = 3.048264!
        Me.txtTotalFooter4.MultiLine = False
        Me.txtTotalFooter4.Name = "txtTotalFooter4"
        Me.txtTotalFooter4.OutputFormat = resources.GetString("txtTotalFooter4.OutputFormat")
        Me.txtTotalFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter4.Text = "txtTotalFooter4"
        Me.txtTotalFooter4.Top = 0.555118!
        Me.txtTotalFooter4.Width = 0.5731683!
        '
        'txtTotalFooter5
        '
        Me.txtTotalFooter5.CanGrow = False
        Me.txtTotalFooter5.Height = 0.1535433!
        Me.txtTotalFooter5.Left = 3.048264!
        Me.txtTotalFooter5.MultiLine = False
        Me.txtTotalFooter5.Name = "txtTotalFooter5"
        Me.txtTotalFooter5.OutputFormat = resources.GetString("txtTotalFooter5.OutputFormat")
        Me.txtTotalFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter5.Text = "txtTotalFooter5"
    End Sub
End Class
