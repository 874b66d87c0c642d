Partial Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        Me.txtGST16.Text = "txtGST16"
        Me.txtGST16.Top = 2.019685!
        Me.txtGST16.Width = 0.4964514!
        '
        'txtGST17
        '
        Me.txtGST17.CanGrow = False
        Me.txtGST17.Height = 0.1535433!
        Me.txtGST17.Left = 2.010069!
        Me.txtGST17.MultiLine = False
        Me.txtGST17.Name = "txtGST17"
        Me.txtGST17.OutputFormat = resources.GetString("txtGST17.OutputFormat")
        Me.txtGST17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST17.Text = "txtGST17"
        Me.txtGST17.Top = 2.141733!
        Me.txtGST17.Width = 0.4964514!
        '
        'txtGST18
        '
        Me.txtGST18.CanGrow = False
        Me.txtGST18.Height = 0.1535433!
        Me.txtGST18.Left = 2.010069!
        Me.txtGST18.MultiLine = False
        Me.txtGST18.Name = "txtGST18"
        Me.txtGST18.OutputFormat = resources.GetString("txtGST18.OutputFormat")
        Me.txtGST18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST18.Text = "txtGST18"
        Me.txtGST18.Top = 2.26378!
        Me.txtGST18.Width = 0.4964514!
        '
        'txtTotal13
        '
        Me.txtTotal13.CanGrow = False
        Me.txtTotal13.Height = 0.1535433!
        Me.txtTotal13.Left = 3.048264!
        Me.txtTotal13.MultiLine = False
        Me.txtTotal13.Name = "txtTotal13"
        Me.txtTotal13.OutputFormat = resources.GetString("txtTotal13.OutputFormat")
        Me.txtTotal13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal13.Text = "txtTotal13"
        Me.txtTotal13.Top = 1.653543!
        Me.txtTotal13.Width = 0.5731683!
        '
        'txtTotal14
        '
        Me.txtTotal14.CanGrow = False
        Me.txtTotal14.Height = 0.1535433!
        Me.txtTotal14.Left = 3.048264!
        Me.txtTotal14.MultiLine = False
        Me.txtTotal14.Name = "txtTotal14"
        Me.txtTotal14.OutputFormat = resources.GetString("txtTotal14.OutputFormat")
        Me.txtTotal14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal14.Text = "txtTotal14"
        Me.txtTotal14.Top = 1.775591!
        Me.txtTotal14.Width = 0.5731683!
        '
        'txtTotal15
        '
        Me.txtTotal15.CanGrow = False
        Me.txtTotal15.Height = 0.1535433!
        Me.txtTotal15.Left = 3.048264!
        Me.txtTotal15.MultiLine = False
        Me.txtTotal15.Name = "txtTotal15"
        Me.txtTotal15.OutputFormat = resources.GetString("txtTotal15.OutputFormat")
        Me.txtTotal15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal15.Text = "txtTotal15"
        Me.txtTotal15.Top = 1.897637!
        Me.txtTotal15.Width = 0.5731683!
        '
        'txtTotal16
        '
        Me.txtTotal16.CanGrow = False
        Me.txtTotal16.Height = 0.1535433!
        Me.txtTotal16.Left = 3.048264!
        Me.txtTotal16.MultiLine = False
        Me.txtTotal16.Name = "txtTotal16"
        Me.txtTotal16.OutputFormat = resources.GetString("txtTotal16.OutputFormat")
        Me.txtTotal16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal16.Text = "txtTotal16"
        Me.txtTotal16.Top = 2.019685!
        Me.txtTotal16.Width = 0.5731683!
        '
        'txtTotal17
        '
        Me.txtTotal17.CanGrow = False
        Me.txtTotal17.Height = 0.1535433!
        Me.txtTotal17.Left = 3.048264!
        Me.txtTotal17.MultiLine = False
        Me.txtTotal17.Name = "txtTotal17"
        Me.txtTotal17.OutputFormat = resources.GetString("txtTotal17.OutputFormat")
        Me.txtTotal17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal17.Text = "txtTotal17"
        Me.txtTotal17.Top = 2.141733!
        Me.txtTotal17.Width = 0.5731683!
        '
        'txtTotal18
        '
        Me.txtTotal18.CanGrow = False
        Me.txtTotal18.Height = 0.1535433!
        Me.txtTotal18.Left = 3.048264!
        Me.txtTotal18.MultiLine = False
        Me.txtTotal18.Name = "txtTotal18"
        Me.txtTotal18.OutputFormat = resources.GetString("txtTotal18.OutputFormat")
        Me.txtTotal18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal18.Text = "txtTotal18"
        Me.txtTotal18.Top = 2.26378!
        Me.txtTotal18.Width = 0.5731683!
        '
        'txtInvoice1
        '
        Me.txtInvoice1.Height = 0.1535433!
        Me.txtInvoice1.Left = 0.9805555!
        Me.txtInvoice1.MultiLine = False
        Me.txtInvoice1.Name = "txtInvoice1"
        Me.txtInvoice1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice1.Text = "txtInvoice1"
        Me.txtInvoice1.Top = 0.1889764!
        Me.txtInvoice1.Width = 0.4217574!
        '
        'txtInvoice2
        '
        Me.txtInvoice2.Height = 0.1535433!
        Me.txtInvoice2.Left = 0.9805555!
        Me.txtInvoice2.MultiLine = False
        Me.txtInvoice2.Name = "txtInvoice2"
        Me.txtInvoice2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice2.Text = "txtInvoice2"
        Me.txtInvoice2.Top = 0.3110236!
        Me.txtInvoice2.Width = 0.4217574!
        '
        'txtInvoice3
        '
        Me.txtInvoice3.Height = 0.1535433!
        Me.txtInvoice3.Left = 0.9805555!
        Me.txtInvoice3.MultiLine = False
        Me.txtInvoice3.Name = "txtInvoice3"
        Me.txtInvoice3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice3.Text = "txtInvoice3"
        Me.txtInvoice3.Top = 0.4330709!
        Me.txtInvoice3.Width = 0.4217574!
        '
        'txtInvoice4
        '
        Me.txtInvoice4.Height = 0.1535433!
        Me.txtInvoice4.Left = 0.9805555!
        Me.txtInvoice4.MultiLine = False
        Me.txtInvoice4.Name = "txtInvoice4"
        Me.txtInvoice4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice4.Text = "txtInvoice4"
        Me.txtInvoice4.Top = 0.5551181!
        Me.txtInvoice4.Width = 0.4217574!
        '
        'txtInvoice5
        '
        Me.txtInvoice5.Height = 0.1535433!
        Me.txtInvoice5.Left = 0.9805555!
        Me.txtInvoice5.MultiLine = False
        Me.txtInvoice5.Name = "txtInvoice5"
        Me.txtInvoice5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice5.Text = "txtInvoice5"
        Me.txtInvoice5.Top = 0.6771654!
        Me.txtInvoice5.Width = 0.4217574!
        '
        'txtInvoice6
        '
        Me.txtInvoice6.Height = 0.1535433!
        Me.txtInvoice6.Left = 0.9805555!
        Me.txtInvoice6.MultiLine = False
        Me.txtInvoice6.Name = "txtInvoice6"
        Me.txtInvoice6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice6.Text = "txtInvoice6"
        Me.txtInvoice6.Top = 0.7992125!
        Me.txtInvoice6.Width = 0.4217574!
        '
        'txtInvoice7
        '
        Me.txtInvoice7.Height = 0.1535433!
        Me.txtInvoice7.Left = 0.9805555!
        Me.txtInvoice7.MultiLine = False
        Me.txtInvoice7.Name = "txtInvoice7"
        Me.txtInvoice7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice7.Text = "txtInvoice7"
        Me.txtInvoice7.Top = 0.9212598!
        Me.txtInvoice7.Width = 0.4217574!
        '
        'txtInvoice8
        '
        Me.txtInvoice8.Height = 0.1535433!
        Me.txtInvoice8.Left = 0.9805555!
        Me.txtInvoice8.MultiLine = False
        Me.txtInvoice8.Name = "txtInvoice8"
        Me.txtInvoice8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice8.Text = "txtInvoice8"
        Me.txtInvoice8.Top = 1.043307!
        Me.txtInvoice8.Width = 0.4217574!
        '
        'txtInvoice9
        '
        Me.txtInvoice9.Height = 0.1535433!
        Me.txtInvoice9.Left = 0.9805555!
        Me.txtInvoice9.MultiLine = False
        Me.txtInvoice9.Name = "txtInvoice9"
        Me.txtInvoice9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice9.Text = "txtInvoice9"
        Me.txtInvoice9.Top = 1.165354!
        Me.txtInvoice9.Width = 0.4217574!
        '
        'txtInvoice10
        '
        Me.txtInvoice10.Height = 0.1535433!
        Me.txtInvoice10.Left = 0.9805555!
        Me.txtInvoice10.MultiLine = False
        Me.txtInvoice10.Name = "txtInvoice10"
        Me.txtInvoice10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice10.Text = "txtInvoice10"
        Me.txtInvoice10.Top = 1.287401!
        Me.txtInvoice10.Width = 0.4217574!
        '
        'txtInvoice11
        '
        Me.txtInvoice11.Height = 0.1535433!
        Me.txtInvoice11.Left = 0.9805555!
        Me.txtInvoice11.MultiLine = False
        Me.txtInvoice11.Name = "txtInvoice11"
        Me.txtInvoice11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice11.Text = "txtInvoice11"
        Me.txtInvoice11.Top = 1.409449!
        Me.txtInvoice11.Width = 0.4217574!
        '
        'txtInvoice12
        '
        Me.txtInvoice12.Height = 0.1535433!
        Me.txtInvoice12.Left = 0.9643208!
        Me.txtInvoice12.MultiLine = False
        Me.txtInvoice12.Name = "txtInvoice12"
        Me.txtInvoice12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice12.Text = "txtInvoice12"
        Me.txtInvoice12.Top = 1.531496!
        Me.txtInvoice12.Width = 0.4379922!
        '
        'txtInvoice13
        '
        Me.txtInvoice13.Height = 0.1535433!
        Me.txtInvoice13.Left = 0.9805555!
        Me.txtInvoice13.MultiLine = False
        Me.txtInvoice13.Name = "txtInvoice13"
        Me.txtInvoice13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice13.Text = "txtInvoice13"
        Me.txtInvoice13.Top = 1.653543!
        Me.txtInvoice13.Width = 0.4217574!
        '
        'txtInvoice14
        '
        Me.txtInvoice14.Height = 0.1535433!
        Me.txtInvoice14.Left = 0.9805555!
        Me.txtInvoice14.MultiLine = False
        Me.txtInvoice14.Name = "txtInvoice14"
        Me.txtInvoice14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice14.Text = "txtInvoice14"
        Me.txtInvoice14.Top = 1.775591!
        Me.txtInvoice14.Width = 0.4217574!
        '
        'txtInvoice15
        '
        Me.txtInvoice15.Height = 0.1535433!
        Me.txtInvoice15.Left = 0.9805555!
        Me.txtInvoice15.MultiLine = False
        Me.txtInvoice15.Name = "txtInvoice15"
        Me.txtInvoice15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice15.Text = "txtInvoice15"
        Me.txtInvoice15.Top = 1.897637!
        Me.txtInvoice15.Width = 0.4217574!
        '
        'txtInvoice16
        '
        Me.txtInvoice16.Height = 0.1535433!
        Me.txtInvoice16.Left = 0.9805555!
        Me.txtInvoice16.MultiLine = False
        Me.txtInvoice16.Name = "txtInvoice16"
        Me.txtInvoice16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice16.Text = "txtInvoice16"
        Me.txtInvoice16.Top = 2.019685!
        Me.txtInvoice16.Width = 0.4217574!
        '
        'txtInvoice17
        '
        Me.txtInvoice17.Height = 0.1535433!
        Me.txtInvoice17.Left = 0.9805555!
        Me.txtInvoice17.MultiLine = False
        Me.txtInvoice17.Name = "txtInvoice17"
        Me.txtInvoice17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice17.Text = "txtInvoice17"
        Me.txtInvoice17.Top = 2.141733!
        Me.txtInvoice17.Width = 0.4217574!
        '
        'txtInvoice18
        '
        Me.txtInvoice18.Height = 0.1535433!
        Me.txtInvoice18.Left = 0.9805555!
        Me.txtInvoice18.MultiLine = False
        Me.txtInvoice18.Name = "txtInvoice18"
        Me.txtInvoice18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice18.Text = "txtInvoice18"
        Me.txtInvoice18.Top = 2.26378!
        Me.txtInvoice18.Width = 0.4217574!
        '
        'lblInvoice1
        '
        Me.lblInvoice1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInvoice1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoice1.Height = 0.1535433!
        Me.lblInvoice1.HyperLink = Nothing
        Me.lblInvoice1.Left = 0.964!
        Me.lblInvoice1.Name = "lblInvoice1"
        Me.lblInvoice1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-se" &
    "t: 1"
        Me.lblInvoice1.Text = "Reference"
        Me.lblInvoice1.Top = 0!
        Me.lblInvoice1.Width = 0.6420001!
        '
        'txtDescription19
        '
        Me.txtDescription19.Height = 0.1535433!
        Me.txtDescription19.Left = 3.823611!
        Me.txtDescription19.MultiLine = False
        Me.txtDescription19.Name = "txtDescription19"
        Me.txtDescription19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription19.Text = "txtDescription19"
        Me.txtDescription19.Top = 0.1889764!
        Me.txtDescription19.Width = 0.9482889!
        '
        'txtDescription20
        '
        Me.txtDescription20.Height = 0.1535433!
        Me.txtDescription20.Left = 3.823611!
        Me.txtDescription20.MultiLine = False
        Me.txtDescription20.Name = "txtDescription20"
        Me.txtDescription20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription20.Text = "txtDescription20"
        Me.txtDescription20.Top = 0.3110236!
        Me.txtDescription20.Width = 0.9482889!
        '
        'txtDescription21
        '
        Me.txtDescription21.Height = 0.1535433!
        Me.txtDescription21.Left = 3.823611!
        Me.txtDescription21.MultiLine = False
        Me.txtDescription21.Name = "txtDescription21"
        Me.txtDescription21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription21.Text = "txtDescription21"
        Me.txtDescription21.Top = 0.4330709!
        Me.txtDescription21.Width = 0.9482889!
        '
        'txtDescription22
        '
        Me.txtDescription22.Height = 0.1535433!
        Me.txtDescription22.Left = 3.823611!
        Me.txtDescription22.MultiLine = False
        Me.txtDescription22.Name = "txtDescription22"
        Me.txtDescription22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription22.Text = "txtDescription22"
        Me.txtDescription22.Top = 0.5551181!
        Me.txtDescription22.Width = 0.9482889!
        '
        'txtDescription23
        '
        Me.txtDescription23.Height = 0.1535433!
        Me.txtDescription23.Left = 3.823611!
        Me.txtDescription23.MultiLine = False
        Me.txtDescription23.Name = "txtDescription23"
        Me.txtDescription23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription23.Text = "txtDescription23"
        Me.txtDescription23.Top = 0.6771654!
        Me.txtDescription23.Width = 0.9482889!
        '
        'txtDescription24
        '
        Me.txtDescription24.Height = 0.1535433!
        Me.txtDescription24.Left = 3.823611!
        Me.txtDescription24.MultiLine = False
        Me.txtDescription24.Name = "txtDescription24"
        Me.txtDescription24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription24.Text = "txtDescription24"
        Me.txtDescription24.Top = 0.7992125!
        Me.txtDescription24.Width = 0.9482889!
        '
        'txtDescription25
        '
        Me.txtDescription25.Height = 0.1535433!
        Me.txtDescription25.Left = 3.823611!
        Me.txtDescription25.MultiLine = False
        Me.txtDescription25.Name = "txtDescription25"
        Me.txtDescription25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription25.Text = "txtDescription25"
        Me.txtDescription25.Top = 0.9212598!
        Me.txtDescription25.Width = 0.9482889!
        '
        'txtDescription26
        '
        Me.txtDescription26.Height = 0.1535433!
        Me.txtDescription26.Left = 3.823611!
        Me.txtDescription26.MultiLine = False
        Me.txtDescription26.Name = "txtDescription26"
        Me.txtDescription26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription26.Text = "txtDescription26"
        Me.txtDescription26.Top = 1.043307!
        Me.txtDescription26.Width = 0.9482889!
        '
        'txtDescription27
        '
        Me.txtDescription27.Height = 0.1535433!
        Me.txtDescription27.Left = 3.823611!
        Me.txtDescription27.MultiLine = False
        Me.txtDescription27.Name = "txtDescription27"
        Me.txtDescription27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription27.Text = "txtDescription27"
        Me.txtDescription27.Top = 1.165354!
        Me.txtDescription27.Width = 0.9482889!
        '
        'txtDescription28
        '
        Me.txtDescription28.Height = 0.1535433!
        Me.txtDescription28.Left = 3.823611!
        Me.txtDescription28.MultiLine = False
        Me.txtDescription28.Name = "txtDescription28"
        Me.txtDescription28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription28.Text = "txtDescription28"
        Me.txtDescription28.Top = 1.287401!
        Me.txtDescription28.Width = 0.9482889!
        '
        'txtDescription29
        '
        Me.txtDescription29.Height = 0.1535433!
        Me.txtDescription29.Left = 3.823611!
        Me.txtDescription29.MultiLine = False
        Me.txtDescription29.Name = "txtDescription29"
        Me.txtDescription29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription29.Text = "txtDescription29"
        Me.txtDescription29.Top = 1.409449!
        Me.txtDescription29.Width = 0.9482889!
        '
        'txtDescription30
        '
        Me.txtDescription30.Height = 0.1535433!
        Me.txtDescription30.Left = 3.823611!
        Me.txtDescription30.MultiLine = False
        Me.txtDescription30.Name = "txtDescription30"
        Me.txtDescription30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription30.Text = "txtDescription30"
        Me.txtDescription30.Top = 1.531496!
        Me.txtDescription30.Width = 0.9482889!
        '
        'txtDescription31
        '
        Me.txtDescription31.Height = 0.1535433!
        Me.txtDescription31.Left = 3.823611!
        Me.txtDescription31.MultiLine = False
        Me.txtDescription31.Name = "txtDescription31"
        Me.txtDescription31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription31.Text = "txtDescription31"
        Me.txtDescription31.Top = 1.653543!
        Me.txtDescription31.Width = 0.9482889!
        '
        'txtDescription32
        '
        Me.txtDescription32.Height = 0.1535433!
        Me.txtDescription32.Left = 3.823611!
        Me.txtDescription32.MultiLine = False
        Me.txtDescription32.Name = "txtDescription32"
        Me.txtDescription32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription32.Text = "txtDescription32"
        Me.txtDescription32.Top = 1.775591!
        Me.txtDescription32.Width = 0.9482889!
        '
        'txtDescription33
        '
        Me.txtDescription33.Height = 0.1535433!
        Me.txtDescription33.Left = 3.823611!
        Me.txtDescription33.MultiLine = False
        Me.txtDescription33.Name = "txtDescription33"
        Me.txtDescription33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription33.Text = "txtDescription33"
        Me.txtDescription33.Top = 1.897637!
        Me.txtDescription33.Width = 0.9482889!
        '
        'txtDescription34
        '
        Me.txtDescription34.Height = 0.1535433!
        Me.txtDescription34.Left = 3.823611!
        Me.txtDescription34.MultiLine = False
        Me.txtDescription34.Name = "txtDescription34"
        Me.txtDescription34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription34.Text = "txtDescription34"
        Me.txtDescription34.Top = 2.019685!
        Me.txtDescription34.Width = 0.9482889!
        '
        'txtDescription35
        '
        Me.txtDescription35.Height = 0.1535433!
        Me.txtDescription35.Left = 3.823611!
        Me.txtDescription35.MultiLine = False
        Me.txtDescription35.Name = "txtDescription35"
        Me.txtDescription35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription35.Text = "txtDescription35"
        Me.txtDescription35.Top = 2.141733!
        Me.txtDescription35.Width = 0.9482889!
        '
        'txtDescription36
        '
        Me.txtDescription36.Height = 0.1535433!
        Me.txtDescription36.Left = 3.823611!
        Me.txtDescription36.MultiLine = False
        Me.txtDescription36.Name = "txtDescription36"
        Me.txtDescription36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription36.Text = "txtDescription36"
        Me.txtDescription36.Top = 2.26378!
        Me.txtDescription36.Width = 0.9482889!
        '
        'lblDescription2
        '
        Me.lblDescription2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDescription2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescription2.Height = 0.1535433!
        Me.lblDescription2.HyperLink = Nothing
        Me.lblDescription2.Left = 3.823611!
        Me.lblDescription2.Name = "lblDescription2"
        Me.lblDescription2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-s" &
    "et: 1"
        Me.lblDescription2.Text = "Memo"
        Me.lblDescription2.Top = 0!
        Me.lblDescription2.Width = 0.9483894!
        '
        'lblInvoice2
        '
        Me.lblInvoice2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInvoice2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoice2.Height = 0.1535433!
        Me.lblInvoice2.HyperLink = Nothing
        Me.lblInvoice2.Left = 4.772!
        Me.lblInvoice2.Name = "lblInvoice2"
        Me.lblInvoice2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-se" &
    "t: 1"
        Me.lblInvoice2.Text = "Reference"
        Me.lblInvoice2.Top = 0!
        Me.lblInvoice2.Width = 0.5830002!
        '
        'txtInvoice19
        '
        Me.txtInvoice19.Height = 0.1535433!
        Me.txtInvoice19.Left = 4.788542!
        Me.txtInvoice19.MultiLine = False
        Me.txtInvoice19.Name = "txtInvoice19"
        Me.txtInvoice19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice19.Text = "txtInvoice19"
        Me.txtInvoice19.Top = 0.1889764!
        Me.txtInvoice19.Width = 0.4251643!
        '
        'txtInvoice20
        '
        Me.txtInvoice20.Height = 0.1535433!
        Me.txtInvoice20.Left = 4.788542!
        Me.txtInvoice20.MultiLine = False
        Me.txtInvoice20.Name = "txtInvoice20"
        Me.txtInvoice20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice20.Text = "txtInvoice20"
        Me.txtInvoice20.Top = 0.3110236!
        Me.txtInvoice20.Width = 0.4251643!
        '
        'txtInvoice21
        '
        Me.txtInvoice21.Height = 0.1535433!
        Me.txtInvoice21.Left = 4.788542!
        Me.txtInvoice21.MultiLine = False
        Me.txtInvoice21.Name = "txtInvoice21"
        Me.txtInvoice21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice21.Text = "txtInvoice21"
        Me.txtInvoice21.Top = 0.4330709!
        Me.txtInvoice21.Width = 0.4251643!
        '
        'txtInvoice22
        '
        Me.txtInvoice22.Height = 0.1535433!
        Me.txtInvoice22.Left = 4.788542!
        Me.txtInvoice22.MultiLine = False
        Me.txtInvoice22.Name = "txtInvoice22"
        Me.txtInvoice22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice22.Text = "txtInvoice22"
        Me.txtInvoice22.Top = 0.5551181!
        Me.txtInvoice22.Width = 0.4251643!
        '
        'txtInvoice23
        '
        Me.txtInvoice23.Height = 0.1535433!
        Me.txtInvoice23.Left = 4.788542!
        Me.txtInvoice23.MultiLine = False
        Me.txtInvoice23.Name = "txtInvoice23"
        Me.txtInvoice23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice23.Text = "txtInvoice23"
        Me.txtInvoice23.Top = 0.6771654!
        Me.txtInvoice23.Width = 0.4251643!
        '
        'txtInvoice24
        '
        Me.txtInvoice24.Height = 0.1535433!
        Me.txtInvoice24.Left = 4.788542!
        Me.txtInvoice24.MultiLine = False
        Me.txtInvoice24.Name = "txtInvoice24"
        Me.txtInvoice24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice24.Text = "txtInvoice24"
        Me.txtInvoice24.Top = 0.7992125!
        Me.txtInvoice24.Width = 0.4251643!
        '
        'txtInvoice25
        '
        Me.txtInvoice25.Height = 0.1535433!
        Me.txtInvoice25.Left = 4.788542!
        Me.txtInvoice25.MultiLine = False
        Me.txtInvoice25.Name = "txtInvoice25"
        Me.txtInvoice25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice25.Text = "txtInvoice25"
        Me.txtInvoice25.Top = 0.9212598!
        Me.txtInvoice25.Width = 0.4251643!
        '
        'txtInvoice26
        '
        Me.txtInvoice26.Height = 0.1535433!
        Me.txtInvoice26.Left = 4.788542!
        Me.txtInvoice26.MultiLine = False
        Me.txtInvoice26.Name = "txtInvoice26"
        Me.txtInvoice26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice26.Text = "txtInvoice26"
        Me.txtInvoice26.Top = 1.043307!
        Me.txtInvoice26.Width = 0.4251643!
        '
        'txtInvoice27
        '
        Me.txtInvoice27.Height = 0.1535433!
        Me.txtInvoice27.Left = 4.788542!
        Me.txtInvoice27.MultiLine = False
        Me.txtInvoice27.Name = "txtInvoice27"
        Me.txtInvoice27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice27.Text = "txtInvoice27"
        Me.txtInvoice27.Top = 1.165354!
        Me.txtInvoice27.Width = 0.4251643!
        '
        'txtInvoice28
        '
        Me.txtInvoice28.Height = 0.1535433!
        Me.txtInvoice28.Left = 4.788542!
        Me.txtInvoice28.MultiLine = False
        Me.txtInvoice28.Name = "txtInvoice28"
        Me.txtInvoice28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice28.Text = "txtInvoice28"
        Me.txtInvoice28.Top = 1.287401!
        Me.txtInvoice28.Width = 0.4251643!
        '
        'txtInvoice29
        '
        Me.txtInvoice29.Height = 0.1535433!
        Me.txtInvoice29.Left = 4.788542!
        Me.txtInvoice29.MultiLine = False
        Me.txtInvoice29.Name = "txtInvoice29"
        Me.txtInvoice29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice29.Text = "txtInvoice29"
        Me.txtInvoice29.Top = 1.409449!
        Me.txtInvoice29.Width = 0.4251643!
        '
        'txtInvoice30
        '
        Me.txtInvoice30.Height = 0.1535433!
        Me.txtInvoice30.Left = 4.788542!
        Me.txtInvoice30.MultiLine = False
        Me.txtInvoice30.Name = "txtInvoice30"
        Me.txtInvoice30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice30.Text = "txtInvoice30"
        Me.txtInvoice30.Top = 1.531496!
        Me.txtInvoice30.Width = 0.4251643!
        '
        'txtInvoice31
        '
        Me.txtInvoice31.Height = 0.1535433!
        Me.txtInvoice31.Left = 4.788542!
        Me.txtInvoice31.MultiLine = False
        Me.txtInvoice31.Name = "txtInvoice31"
        Me.txtInvoice31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice31.Text = "txtInvoice31"
        Me.txtInvoice31.Top = 1.653543!
        Me.txtInvoice31.Width = 0.4251643!
        '
        'txtInvoice32
        '
        Me.txtInvoice32.Height = 0.1535433!
        Me.txtInvoice32.Left = 4.788542!
        Me.txtInvoice32.MultiLine = False
        Me.txtInvoice32.Name = "txtInvoice32"
        Me.txtInvoice32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice32.Text = "txtInvoice32"
        Me.txtInvoice32.Top = 1.775591!
        Me.txtInvoice32.Width = 0.4251643!
        '
        'txtInvoice33
        '
        Me.txtInvoice33.Height = 0.1535433!
        Me.txtInvoice33.Left = 4.788542!
        Me.txtInvoice33.MultiLine = False
        Me.txtInvoice33.Name = "txtInvoice33"
        Me.txtInvoice33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice33.Text = "txtInvoice33"
        Me.txtInvoice33.Top = 1.897637!
        Me.txtInvoice33.Width = 0.4251643!
        '
        'txtInvoice34
        '
        Me.txtInvoice34.Height = 0.1535433!
        Me.txtInvoice34.Left = 4.788542!
        Me.txtInvoice34.MultiLine = False
        Me.txtInvoice34.Name = "txtInvoice34"
        Me.txtInvoice34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice34.Text = "txtInvoice34"
        Me.txtInvoice34.Top = 2.019685!
        Me.txtInvoice34.Width = 0.4251643!
        '
        'txtInvoice35
        '
        Me.txtInvoice35.Height = 0.1535433!
        Me.txtInvoice35.Left = 4.788542!
        Me.txtInvoice35.MultiLine = False
        Me.txtInvoice35.Name = "txtInvoice35"
        Me.txtInvoice35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice35.Text = "txtInvoice35"
        Me.txtInvoice35.Top = 2.141733!
        Me.txtInvoice35.Width = 0.4251643!
        '
        'txtInvoice36
        '
        Me.txtInvoice36.Height = 0.1535433!
        Me.txtInvoice36.Left = 4.788542!
        Me.txtInvoice36.MultiLine = False
        Me.txtInvoice36.Name = "txtInvoice36"
        Me.txtInvoice36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice36.Text = "txtInvoice36"
        Me.txtInvoice36.Top = 2.26378!
        Me.txtInvoice36.Width = 0.4251643!
        '
        'lblAmount2
        '
        Me.lblAmount2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmount2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmount2.Height = 0.1535433!
        Me.lblAmount2.HyperLink = Nothing
        Me.lblAmount2.Left = 5.1656!
        Me.lblAmount2.Name = "lblAmount2"
        Me.lblAmount2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 1"
        Me.lblAmount2.Text = "Amount"
        Me.lblAmount2.Top = 0!
        Me.lblAmount2.Width = 0.6361361!
        '
        'txtAmount19
        '
        Me.txtAmount19.CanGrow = False
        Me.txtAmount19.Height = 0.1535433!
        Me.txtAmount19.Left = 5.247917!
        Me.txtAmount19.MultiLine = False
        Me.txtAmount19.Name = "txtAmount19"
        Me.txtAmount19.OutputFormat = resources.GetString("txtAmount19.OutputFormat")
        Me.txtAmount19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount19.Text = "txtAmount19"
        Me.txtAmount19.Top = 0.1889764!
        Me.txtAmount19.Width = 0.5650755!
        '
        'txtAmount20
        '
        Me.txtAmount20.CanGrow = False
        Me.txtAmount20.Height = 0.1535433!
        Me.txtAmount20.Left = 5.247917!
        Me.txtAmount20.MultiLine = False
        Me.txtAmount20.Name = "txtAmount20"
        Me.txtAmount20.OutputFormat = resources.GetString("txtAmount20.OutputFormat")
        Me.txtAmount20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount20.Text = "txtAmount20"
        Me.txtAmount20.Top = 0.3110236!
        Me.txtAmount20.Width = 0.5650755!
        '
        'txtAmount21
        '
        Me.txtAmount21.CanGrow = False
        Me.txtAmount21.Height = 0.1535433!
        Me.txtAmount21.Left = 5.247917!
        Me.txtAmount21.MultiLine = False
        Me.txtAmount21.Name = "txtAmount21"
        Me.txtAmount21.OutputFormat = resources.GetString("txtAmount21.OutputFormat")
        Me.txtAmount21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount21.Text = "txtAmount21"
        Me.txtAmount21.Top = 0.4330709!
        Me.txtAmount21.Width = 0.5650755!
        '
        'txtAmount22
        '
        Me.txtAmount22.CanGrow = False
        Me.txtAmount22.Height = 0.1535433!
        Me.txtAmount22.Left = 5.247917!
        Me.txtAmount22.MultiLine = False
        Me.txtAmount22.Name = "txtAmount22"
        Me.txtAmount22.OutputFormat = resources.GetString("txtAmount22.OutputFormat")
        Me.txtAmount22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount22.Text = "txtAmount22"
        Me.txtAmount22.Top = 0.5551181!
        Me.txtAmount22.Width = 0.5650755!
        '
        'txtAmount23
        '
        Me.txtAmount23.CanGrow = False
        Me.txtAmount23.Height = 0.1535433!
        Me.txtAmount23.Left = 5.247917!
        Me.txtAmount23.MultiLine = False
        Me.txtAmount23.Name = "txtAmount23"
        Me.txtAmount23.OutputFormat = resources.GetString("txtAmount23.OutputFormat")
        Me.txtAmount23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount23.Text = "txtAmount23"
        Me.txtAmount23.Top = 0.6771654!
        Me.txtAmount23.Width = 0.5650755!
        '
        'txtAmount24
        '
        Me.txtAmount24.CanGrow = False
        Me.txtAmount24.Height = 0.1535433!
        Me.txtAmount24.Left = 5.247917!
        Me.txtAmount24.MultiLine = False
        Me.txtAmount24.Name = "txtAmount24"
        Me.txtAmount24.OutputFormat = resources.GetString("txtAmount24.OutputFormat")
        Me.txtAmount24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount24.Text = "txtAmount24"
        Me.txtAmount24.Top = 0.7992125!
        Me.txtAmount24.Width = 0.5650755!
        '
        'txtAmount25
        '
        Me.txtAmount25.CanGrow = False
        Me.txtAmount25.Height = 0.1535433!
        Me.txtAmount25.Left = 5.247917!
        Me.txtAmount25.MultiLine = False
        Me.txtAmount25.Name = "txtAmount25"
        Me.txtAmount25.OutputFormat = resources.GetString("txtAmount25.OutputFormat")
        Me.txtAmount25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount25.Text = "txtAmount25"
        Me.txtAmount25.Top = 0.9212598!
        Me.txtAmount25.Width = 0.5650755!
        '
        'txtAmount26
        '
        Me.txtAmount26.CanGrow = False
        Me.txtAmount26.Height = 0.1535433!
        Me.txtAmount26.Left = 5.247917!
        Me.txtAmount26.MultiLine = False
        Me.txtAmount26.Name = "txtAmount26"
        Me.txtAmount26.OutputFormat = resources.GetString("txtAmount26.OutputFormat")
        Me.txtAmount26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount26.Text = "txtAmount26"
        Me.txtAmount26.Top = 1.043307!
        Me.txtAmount26.Width = 0.5650755!
        '
        'txtAmount27
        '
        Me.txtAmount27.CanGrow = False
        Me.txtAmount27.Height = 0.1535433!
        Me.txtAmount27.Left = 5.247917!
        Me.txtAmount27.MultiLine = False
        Me.txtAmount27.Name = "txtAmount27"
        Me.txtAmount27.OutputFormat = resources.GetString("txtAmount27.OutputFormat")
    End Sub

End Class
