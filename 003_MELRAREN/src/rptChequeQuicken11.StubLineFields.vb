Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.Extensibility.Printing

Partial Friend Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport


    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        CType(Me.GroupHeader1, GrapeCity.ActiveReports.SectionReportModel.Section).Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblDescription1, Me.lblAmount1, Me.lblGST1, Me.lblTotal1, Me.txtDescription1, Me.txtDescription2, Me.txtDescription3, Me.txtDescription4, Me.txtDescription5, Me.txtDescription6, Me.txtDescription7, Me.txtDescription8, Me.txtDescription9, Me.txtDescription10, Me.txtDescription11, Me.txtDescription12, Me.txtAmount1, Me.txtAmount2, Me.txtAmount3, Me.txtAmount4, Me.txtAmount5, Me.txtAmount6, Me.txtAmount7, Me.txtAmount8, Me.txtAmount9, Me.txtAmount10, Me.txtAmount11, Me.txtAmount12, Me.txtGST1, Me.txtGST10, Me.txtGST11, Me.txtGST12, Me.txtGST2, Me.txtGST3, Me.txtGST4, Me.txtGST5, Me.txtGST6, Me.txtGST7, Me.txtGST8, Me.txtGST9, Me.txtTotal1, Me.txtTotal11, Me.txtTotal12, Me.txtTotal2, Me.txtTotal3, Me.txtTotal4, Me.txtTotal5, Me.txtTotal6, Me.txtTotal7, Me.txtTotal8, Me.txtTotal9, Me.txtTotal10, Me.txtDescription13, Me.txtDescription14, Me.txtDescription15, Me.txtDescription16, Me.txtDescription17, Me.txtDescription18, Me.txtAmount13, Me.txtAmount14, Me.txtAmount15, Me.txtAmount16, Me.txtAmount17, Me.txtAmount18, Me.txtGST13, Me.txtGST14, Me.txtGST15, Me.txtGST16, Me.txtGST17, Me.txtGST18, Me.txtTotal13, Me.txtTotal14, Me.txtTotal15, Me.txtTotal16, Me.txtTotal17, Me.txtTotal18, Me.txtInvoice1, Me.txtInvoice2, Me.txtInvoice3, Me.txtInvoice4, Me.txtInvoice5, Me.txtInvoice6, Me.txtInvoice7, Me.txtInvoice8, Me.txtInvoice9, Me.txtInvoice10, Me.txtInvoice11, Me.txtInvoice12, Me.txtInvoice13, Me.txtInvoice14, Me.txtInvoice15, Me.txtInvoice16, Me.txtInvoice17, Me.txtInvoice18, Me.lblInvoice1, Me.txtDescription19, Me.txtDescription20, Me.txtDescription21, Me.txtDescription22, Me.txtDescription23, Me.txtDescription24, Me.txtDescription25, Me.txtDescription26, Me.txtDescription27, Me.txtDescription28, Me.txtDescription29, Me.txtDescription30, Me.txtDescription31, Me.txtDescription32, Me.txtDescription33, Me.txtDescription34, Me.txtDescription35, Me.txtDescription36, Me.lblDescription2, Me.lblInvoice2, Me.txtInvoice19, Me.txtInvoice20, Me.txtInvoice21, Me.txtInvoice22, Me.txtInvoice23, Me.txtInvoice24, Me.txtInvoice25, Me.txtInvoice26, Me.txtInvoice27, Me.txtInvoice28, Me.txtInvoice29, Me.txtInvoice30, Me.txtInvoice31, Me.txtInvoice32, Me.txtInvoice33, Me.txtInvoice34, Me.txtInvoice35, Me.txtInvoice36, Me.lblAmount2, Me.txtAmount19, Me.txtAmount20, Me.txtAmount21, Me.txtAmount22, Me.txtAmount23, Me.txtAmount24, Me.txtAmount25, Me.txtAmount26, Me.txtAmount27, Me.txtAmount28, Me.txtAmount29, Me.txtAmount30, Me.txtAmount31, Me.txtAmount32, Me.txtAmount33, Me.txtAmount34, Me.txtAmount35, Me.txtAmount36, Me.lblGST2, Me.txtGST19, Me.txtGST20, Me.txtGST21, Me.txtGST22, Me.txtGST23, Me.txtGST24, Me.txtGST25, Me.txtGST26, Me.txtGST27, Me.txtGST28, Me.txtGST29, Me.txtGST30, Me.txtGST31, Me.txtGST32, Me.txtGST33, Me.txtGST34, Me.txtGST35, Me.txtGST36, Me.lblTotal2, Me.txtTotal19, Me.txtTotal20, Me.txtTotal21, Me.txtTotal22, Me.txtTotal23, Me.txtTotal24, Me.txtTotal25, Me.txtTotal26, Me.txtTotal27, Me.txtTotal28, Me.txtTotal29, Me.txtTotal30, Me.txtTotal31, Me.txtTotal32, Me.txtTotal33, Me.txtTotal34, Me.txtTotal35, Me.txtTotal36, Me.txtPST1, Me.txtPST10, Me.txtPST11, Me.txtPST12, Me.txtPST2, Me.txtPST3, Me.txtPST4, Me.txtPST5, Me.txtPST6, Me.txtPST7, Me.txtPST8, Me.txtPST9, Me.txtPST13, Me.txtPST14, Me.txtPST15, Me.txtPST16, Me.txtPST17, Me.txtPST18, Me.txtPST19, Me.txtPST20, Me.txtPST21, Me.txtPST22, Me.txtPST23, Me.txtPST24, Me.txtPST25, Me.txtPST26, Me.txtPST27, Me.txtPST28, Me.txtPST29, Me.txtPST30, Me.txtPST31, Me.txtPST32, Me.txtPST33, Me.txtPST34, Me.txtPST35, Me.txtPST36, Me.lblPST1, Me.lblPST2})
        Me.GroupHeader1.Height = 3.010417!
        Me.GroupHeader1.Name = "GroupHeader1"
        '
        'lblDescription1
        '
        Me.lblDescription1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDescription1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescription1.Height = 0.1535433!
        Me.lblDescription1.HyperLink = Nothing
        Me.lblDescription1.Left = 0!
        Me.lblDescription1.Name = "lblDescription1"
        Me.lblDescription1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-set" &
    ": 1"
        Me.lblDescription1.Text = "Memo"
        Me.lblDescription1.Top = 0!
        Me.lblDescription1.Width = 0.964!
        '
        'lblAmount1
        '
        Me.lblAmount1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblAmount1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblAmount1.Height = 0.1535433!
        Me.lblAmount1.HyperLink = Nothing
        Me.lblAmount1.Left = 1.496063!
        Me.lblAmount1.Name = "lblAmount1"
        Me.lblAmount1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 1"
        Me.lblAmount1.Text = "Amount"
        Me.lblAmount1.Top = 0!
        Me.lblAmount1.Width = 0.4976869!
        '
        'lblGST1
        '
        Me.lblGST1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGST1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblGST1.Height = 0.1535433!
        Me.lblGST1.HyperLink = Nothing
        Me.lblGST1.Left = 1.952879!
        Me.lblGST1.Name = "lblGST1"
        Me.lblGST1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 1"
        Me.lblGST1.Text = "GST"
        Me.lblGST1.Top = 0!
        Me.lblGST1.Width = 0.551181!
        '
        'lblTotal1
        '
        Me.lblTotal1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotal1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotal1.Height = 0.1535433!
        Me.lblTotal1.HyperLink = Nothing
        Me.lblTotal1.Left = 2.992126!
        Me.lblTotal1.Name = "lblTotal1"
        Me.lblTotal1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 1"
        Me.lblTotal1.Text = "Total"
        Me.lblTotal1.Top = 0!
        Me.lblTotal1.Width = 0.6299212!
        '
        'txtDescription1
        '
        Me.txtDescription1.Height = 0.1535433!
        Me.txtDescription1.Left = 0!
        Me.txtDescription1.MultiLine = False
        Me.txtDescription1.Name = "txtDescription1"
        Me.txtDescription1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription1.Text = "txtDescription1"
        Me.txtDescription1.Top = 0.1889764!
        Me.txtDescription1.Width = 0.944882!
        '
        'txtDescription2
        '
        Me.txtDescription2.Height = 0.1535433!
        Me.txtDescription2.Left = 0!
        Me.txtDescription2.MultiLine = False
        Me.txtDescription2.Name = "txtDescription2"
        Me.txtDescription2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription2.Text = "txtDescription2"
        Me.txtDescription2.Top = 0.3110236!
        Me.txtDescription2.Width = 0.944882!
        '
        'txtDescription3
        '
        Me.txtDescription3.Height = 0.1535433!
        Me.txtDescription3.Left = 0!
        Me.txtDescription3.MultiLine = False
        Me.txtDescription3.Name = "txtDescription3"
        Me.txtDescription3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription3.Text = "txtDescription3"
        Me.txtDescription3.Top = 0.4330709!
        Me.txtDescription3.Width = 0.944882!
        '
        'txtDescription4
        '
        Me.txtDescription4.Height = 0.1535433!
        Me.txtDescription4.Left = 0!
        Me.txtDescription4.MultiLine = False
        Me.txtDescription4.Name = "txtDescription4"
        Me.txtDescription4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription4.Text = "txtDescription4"
        Me.txtDescription4.Top = 0.5551181!
        Me.txtDescription4.Width = 0.944882!
        '
        'txtDescription5
        '
        Me.txtDescription5.Height = 0.1535433!
        Me.txtDescription5.Left = 0!
        Me.txtDescription5.MultiLine = False
        Me.txtDescription5.Name = "txtDescription5"
        Me.txtDescription5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription5.Text = "txtDescription5"
        Me.txtDescription5.Top = 0.6771654!
        Me.txtDescription5.Width = 0.944882!
        '
        'txtDescription6
        '
        Me.txtDescription6.Height = 0.1535433!
        Me.txtDescription6.Left = 0!
        Me.txtDescription6.MultiLine = False
        Me.txtDescription6.Name = "txtDescription6"
        Me.txtDescription6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription6.Text = "txtDescription6"
        Me.txtDescription6.Top = 0.7992125!
        Me.txtDescription6.Width = 0.944882!
        '
        'txtDescription7
        '
        Me.txtDescription7.Height = 0.1535433!
        Me.txtDescription7.Left = 0!
        Me.txtDescription7.MultiLine = False
        Me.txtDescription7.Name = "txtDescription7"
        Me.txtDescription7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription7.Text = "txtDescription7"
        Me.txtDescription7.Top = 0.9212598!
        Me.txtDescription7.Width = 0.944882!
        '
        'txtDescription8
        '
        Me.txtDescription8.Height = 0.1535433!
        Me.txtDescription8.Left = 0!
        Me.txtDescription8.MultiLine = False
        Me.txtDescription8.Name = "txtDescription8"
        Me.txtDescription8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription8.Text = "txtDescription8"
        Me.txtDescription8.Top = 1.043307!
        Me.txtDescription8.Width = 0.944882!
        '
        'txtDescription9
        '
        Me.txtDescription9.Height = 0.1535433!
        Me.txtDescription9.Left = 0!
        Me.txtDescription9.MultiLine = False
        Me.txtDescription9.Name = "txtDescription9"
        Me.txtDescription9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription9.Text = "txtDescription9"
        Me.txtDescription9.Top = 1.165354!
        Me.txtDescription9.Width = 0.944882!
        '
        'txtDescription10
        '
        Me.txtDescription10.Height = 0.1535433!
        Me.txtDescription10.Left = 0!
        Me.txtDescription10.MultiLine = False
        Me.txtDescription10.Name = "txtDescription10"
        Me.txtDescription10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription10.Text = "txtDescription10"
        Me.txtDescription10.Top = 1.287401!
        Me.txtDescription10.Width = 0.944882!
        '
        'txtDescription11
        '
        Me.txtDescription11.Height = 0.1535433!
        Me.txtDescription11.Left = 0!
        Me.txtDescription11.MultiLine = False
        Me.txtDescription11.Name = "txtDescription11"
        Me.txtDescription11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription11.Text = "txtDescription11"
        Me.txtDescription11.Top = 1.409449!
        Me.txtDescription11.Width = 0.944882!
        '
        'txtDescription12
        '
        Me.txtDescription12.Height = 0.1535433!
        Me.txtDescription12.Left = 0!
        Me.txtDescription12.MultiLine = False
        Me.txtDescription12.Name = "txtDescription12"
        Me.txtDescription12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription12.Text = "txtDescription12"
        Me.txtDescription12.Top = 1.531496!
        Me.txtDescription12.Width = 0.944882!
        '
        'txtAmount1
        '
        Me.txtAmount1.CanGrow = False
        Me.txtAmount1.Height = 0.1535433!
        Me.txtAmount1.Left = 1.424306!
        Me.txtAmount1.MultiLine = False
        Me.txtAmount1.Name = "txtAmount1"
        Me.txtAmount1.OutputFormat = resources.GetString("txtAmount1.OutputFormat")
        Me.txtAmount1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount1.Text = "txtAmount1"
        Me.txtAmount1.Top = 0.1889764!
        Me.txtAmount1.Width = 0.5616688!
        '
        'txtAmount2
        '
        Me.txtAmount2.CanGrow = False
        Me.txtAmount2.Height = 0.1535433!
        Me.txtAmount2.Left = 1.424306!
        Me.txtAmount2.MultiLine = False
        Me.txtAmount2.Name = "txtAmount2"
        Me.txtAmount2.OutputFormat = resources.GetString("txtAmount2.OutputFormat")
        Me.txtAmount2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount2.Text = "txtAmount2"
        Me.txtAmount2.Top = 0.3110236!
        Me.txtAmount2.Width = 0.5616688!
        '
        'txtAmount3
        '
        Me.txtAmount3.CanGrow = False
        Me.txtAmount3.Height = 0.1535433!
        Me.txtAmount3.Left = 1.424306!
        Me.txtAmount3.MultiLine = False
        Me.txtAmount3.Name = "txtAmount3"
        Me.txtAmount3.OutputFormat = resources.GetString("txtAmount3.OutputFormat")
        Me.txtAmount3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount3.Text = "txtAmount3"
        Me.txtAmount3.Top = 0.4330709!
        Me.txtAmount3.Width = 0.5616688!
        '
        'txtAmount4
        '
        Me.txtAmount4.CanGrow = False
        Me.txtAmount4.Height = 0.1535433!
        Me.txtAmount4.Left = 1.424306!
        Me.txtAmount4.MultiLine = False
        Me.txtAmount4.Name = "txtAmount4"
        Me.txtAmount4.OutputFormat = resources.GetString("txtAmount4.OutputFormat")
        Me.txtAmount4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount4.Text = "txtAmount4"
        Me.txtAmount4.Top = 0.5551181!
        Me.txtAmount4.Width = 0.5616688!
        '
        'txtAmount5
        '
        Me.txtAmount5.CanGrow = False
        Me.txtAmount5.Height = 0.1535433!
        Me.txtAmount5.Left = 1.424306!
        Me.txtAmount5.MultiLine = False
        Me.txtAmount5.Name = "txtAmount5"
        Me.txtAmount5.OutputFormat = resources.GetString("txtAmount5.OutputFormat")
        Me.txtAmount5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount5.Text = "txtAmount5"
        Me.txtAmount5.Top = 0.6771654!
        Me.txtAmount5.Width = 0.5616688!
        '
        'txtAmount6
        '
        Me.txtAmount6.CanGrow = False
        Me.txtAmount6.Height = 0.1535433!
        Me.txtAmount6.Left = 1.424306!
        Me.txtAmount6.MultiLine = False
        Me.txtAmount6.Name = "txtAmount6"
        Me.txtAmount6.OutputFormat = resources.GetString("txtAmount6.OutputFormat")
        Me.txtAmount6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount6.Text = "txtAmount6"
        Me.txtAmount6.Top = 0.7992125!
        Me.txtAmount6.Width = 0.5616688!
        '
        'txtAmount7
        '
        Me.txtAmount7.CanGrow = False
        Me.txtAmount7.Height = 0.1535433!
        Me.txtAmount7.Left = 1.424306!
        Me.txtAmount7.MultiLine = False
        Me.txtAmount7.Name = "txtAmount7"
        Me.txtAmount7.OutputFormat = resources.GetString("txtAmount7.OutputFormat")
        Me.txtAmount7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount7.Text = "txtAmount7"
        Me.txtAmount7.Top = 0.9212598!
        Me.txtAmount7.Width = 0.5616688!
        '
        'txtAmount8
        '
        Me.txtAmount8.CanGrow = False
        Me.txtAmount8.Height = 0.1535433!
        Me.txtAmount8.Left = 1.424306!
        Me.txtAmount8.MultiLine = False
        Me.txtAmount8.Name = "txtAmount8"
        Me.txtAmount8.OutputFormat = resources.GetString("txtAmount8.OutputFormat")
        Me.txtAmount8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount8.Text = "txtAmount8"
        Me.txtAmount8.Top = 1.043307!
        Me.txtAmount8.Width = 0.5616688!
        '
        'txtAmount9
        '
        Me.txtAmount9.CanGrow = False
        Me.txtAmount9.Height = 0.1535433!
        Me.txtAmount9.Left = 1.424306!
        Me.txtAmount9.MultiLine = False
        Me.txtAmount9.Name = "txtAmount9"
        Me.txtAmount9.OutputFormat = resources.GetString("txtAmount9.OutputFormat")
        Me.txtAmount9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount9.Text = "txtAmount9"
        Me.txtAmount9.Top = 1.165354!
        Me.txtAmount9.Width = 0.5616688!
        '
        'txtAmount10
        '
        Me.txtAmount10.CanGrow = False
        Me.txtAmount10.Height = 0.1535433!
        Me.txtAmount10.Left = 1.424306!
        Me.txtAmount10.MultiLine = False
        Me.txtAmount10.Name = "txtAmount10"
        Me.txtAmount10.OutputFormat = resources.GetString("txtAmount10.OutputFormat")
        Me.txtAmount10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount10.Text = "txtAmount10"
        Me.txtAmount10.Top = 1.287401!
        Me.txtAmount10.Width = 0.5616688!
        '
        'txtAmount11
        '
        Me.txtAmount11.CanGrow = False
        Me.txtAmount11.Height = 0.1535433!
        Me.txtAmount11.Left = 1.424306!
        Me.txtAmount11.MultiLine = False
        Me.txtAmount11.Name = "txtAmount11"
        Me.txtAmount11.OutputFormat = resources.GetString("txtAmount11.OutputFormat")
        Me.txtAmount11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount11.Text = "txtAmount11"
        Me.txtAmount11.Top = 1.409449!
        Me.txtAmount11.Width = 0.5616688!
        '
        'txtAmount12
        '
        Me.txtAmount12.CanGrow = False
        Me.txtAmount12.Height = 0.1535433!
        Me.txtAmount12.Left = 1.424306!
        Me.txtAmount12.MultiLine = False
        Me.txtAmount12.Name = "txtAmount12"
        Me.txtAmount12.OutputFormat = resources.GetString("txtAmount12.OutputFormat")
        Me.txtAmount12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount12.Text = "txtAmount12"
        Me.txtAmount12.Top = 1.531496!
        Me.txtAmount12.Width = 0.5616688!
        '
        'txtGST1
        '
        Me.txtGST1.CanGrow = False
        Me.txtGST1.Height = 0.1535433!
        Me.txtGST1.Left = 2.010069!
        Me.txtGST1.MultiLine = False
        Me.txtGST1.Name = "txtGST1"
        Me.txtGST1.OutputFormat = resources.GetString("txtGST1.OutputFormat")
        Me.txtGST1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST1.Text = "txtGST1"
        Me.txtGST1.Top = 0.1889764!
        Me.txtGST1.Width = 0.4964514!
        '
        'txtGST10
        '
        Me.txtGST10.CanGrow = False
        Me.txtGST10.Height = 0.1535433!
        Me.txtGST10.Left = 2.010069!
        Me.txtGST10.MultiLine = False
        Me.txtGST10.Name = "txtGST10"
        Me.txtGST10.OutputFormat = resources.GetString("txtGST10.OutputFormat")
        Me.txtGST10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST10.Text = "txtGST10"
        Me.txtGST10.Top = 1.287401!
        Me.txtGST10.Width = 0.4964514!
        '
        'txtGST11
        '
        Me.txtGST11.CanGrow = False
        Me.txtGST11.Height = 0.1535433!
        Me.txtGST11.Left = 2.010069!
        Me.txtGST11.MultiLine = False
        Me.txtGST11.Name = "txtGST11"
        Me.txtGST11.OutputFormat = resources.GetString("txtGST11.OutputFormat")
        Me.txtGST11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST11.Text = "txtGST11"
        Me.txtGST11.Top = 1.409449!
        Me.txtGST11.Width = 0.4964514!
        '
        'txtGST12
        '
        Me.txtGST12.CanGrow = False
        Me.txtGST12.Height = 0.1535433!
        Me.txtGST12.Left = 2.010069!
        Me.txtGST12.MultiLine = False
        Me.txtGST12.Name = "txtGST12"
        Me.txtGST12.OutputFormat = resources.GetString("txtGST12.OutputFormat")
        Me.txtGST12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST12.Text = "txtGST12"
        Me.txtGST12.Top = 1.531496!
        Me.txtGST12.Width = 0.4964514!
        '
        'txtGST2
        '
        Me.txtGST2.CanGrow = False
        Me.txtGST2.Height = 0.1535433!
        Me.txtGST2.Left = 2.010069!
        Me.txtGST2.MultiLine = False
        Me.txtGST2.Name = "txtGST2"
        Me.txtGST2.OutputFormat = resources.GetString("txtGST2.OutputFormat")
        Me.txtGST2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST2.Text = "txtGST2"
        Me.txtGST2.Top = 0.3110236!
        Me.txtGST2.Width = 0.4964514!
        '
        'txtGST3
        '
        Me.txtGST3.CanGrow = False
        Me.txtGST3.Height = 0.1535433!
        Me.txtGST3.Left = 2.010069!
        Me.txtGST3.MultiLine = False
        Me.txtGST3.Name = "txtGST3"
        Me.txtGST3.OutputFormat = resources.GetString("txtGST3.OutputFormat")
        Me.txtGST3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST3.Text = "txtGST3"
        Me.txtGST3.Top = 0.4330709!
        Me.txtGST3.Width = 0.4964514!
        '
        'txtGST4
        '
        Me.txtGST4.CanGrow = False
        Me.txtGST4.Height = 0.1535433!
        Me.txtGST4.Left = 2.010069!
        Me.txtGST4.MultiLine = False
        Me.txtGST4.Name = "txtGST4"
        Me.txtGST4.OutputFormat = resources.GetString("txtGST4.OutputFormat")
        Me.txtGST4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST4.Text = "txtGST4"
        Me.txtGST4.Top = 0.5551181!
        Me.txtGST4.Width = 0.4964514!
        '
        'txtGST5
        '
        Me.txtGST5.CanGrow = False
        Me.txtGST5.Height = 0.1535433!
        Me.txtGST5.Left = 2.010069!
        Me.txtGST5.MultiLine = False
        Me.txtGST5.Name = "txtGST5"
        Me.txtGST5.OutputFormat = resources.GetString("txtGST5.OutputFormat")
        Me.txtGST5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST5.Text = "txtGST5"
        Me.txtGST5.Top = 0.6771654!
        Me.txtGST5.Width = 0.4964514!
        '
        'txtGST6
        '
        Me.txtGST6.CanGrow = False
        Me.txtGST6.Height = 0.1535433!
        Me.txtGST6.Left = 2.010069!
        Me.txtGST6.MultiLine = False
        Me.txtGST6.Name = "txtGST6"
        Me.txtGST6.OutputFormat = resources.GetString("txtGST6.OutputFormat")
        Me.txtGST6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST6.Text = "txtGST6"
        Me.txtGST6.Top = 0.7992125!
        Me.txtGST6.Width = 0.4964514!
        '
        'txtGST7
        '
        Me.txtGST7.CanGrow = False
        Me.txtGST7.Height = 0.1535433!
        Me.txtGST7.Left = 2.010069!
        Me.txtGST7.MultiLine = False
        Me.txtGST7.Name = "txtGST7"
        Me.txtGST7.OutputFormat = resources.GetString("txtGST7.OutputFormat")
        Me.txtGST7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST7.Text = "txtGST7"
        Me.txtGST7.Top = 0.9212598!
        Me.txtGST7.Width = 0.4964514!
        '
        'txtGST8
        '
        Me.txtGST8.CanGrow = False
        Me.txtGST8.Height = 0.1535433!
        Me.txtGST8.Left = 2.010069!
        Me.txtGST8.MultiLine = False
        Me.txtGST8.Name = "txtGST8"
        Me.txtGST8.OutputFormat = resources.GetString("txtGST8.OutputFormat")
        Me.txtGST8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST8.Text = "txtGST8"
        Me.txtGST8.Top = 1.043307!
        Me.txtGST8.Width = 0.4964514!
        '
        'txtGST9
        '
        Me.txtGST9.CanGrow = False
        Me.txtGST9.Height = 0.1535433!
        Me.txtGST9.Left = 2.010069!
        Me.txtGST9.MultiLine = False
        Me.txtGST9.Name = "txtGST9"
        Me.txtGST9.OutputFormat = resources.GetString("txtGST9.OutputFormat")
        Me.txtGST9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST9.Text = "txtGST9"
        Me.txtGST9.Top = 1.165354!
        Me.txtGST9.Width = 0.4964514!
        '
        'txtTotal1
        '
        Me.txtTotal1.CanGrow = False
        Me.txtTotal1.Height = 0.1535433!
        Me.txtTotal1.Left = 3.048264!
        Me.txtTotal1.MultiLine = False
        Me.txtTotal1.Name = "txtTotal1"
        Me.txtTotal1.OutputFormat = resources.GetString("txtTotal1.OutputFormat")
        Me.txtTotal1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal1.Text = "txtTotal1"
        Me.txtTotal1.Top = 0.1889764!
        Me.txtTotal1.Width = 0.5731683!
        '
        'txtTotal11
        '
        Me.txtTotal11.CanGrow = False
        Me.txtTotal11.Height = 0.1535433!
        Me.txtTotal11.Left = 3.048264!
        Me.txtTotal11.MultiLine = False
        Me.txtTotal11.Name = "txtTotal11"
        Me.txtTotal11.OutputFormat = resources.GetString("txtTotal11.OutputFormat")
        Me.txtTotal11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal11.Text = "txtTotal11"
        Me.txtTotal11.Top = 1.409449!
        Me.txtTotal11.Width = 0.5731683!
        '
        'txtTotal12
        '
        Me.txtTotal12.CanGrow = False
        Me.txtTotal12.Height = 0.1535433!
        Me.txtTotal12.Left = 3.048264!
        Me.txtTotal12.MultiLine = False
        Me.txtTotal12.Name = "txtTotal12"
        Me.txtTotal12.OutputFormat = resources.GetString("txtTotal12.OutputFormat")
        Me.txtTotal12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal12.Text = "txtTotal12"
        Me.txtTotal12.Top = 1.531496!
        Me.txtTotal12.Width = 0.5731683!
        '
        'txtTotal2
        '
        Me.txtTotal2.CanGrow = False
        Me.txtTotal2.Height = 0.1535433!
        Me.txtTotal2.Left = 3.048264!
        Me.txtTotal2.MultiLine = False
        Me.txtTotal2.Name = "txtTotal2"
        Me.txtTotal2.OutputFormat = resources.GetString("txtTotal2.OutputFormat")
        Me.txtTotal2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal2.Text = "txtTotal2"
        Me.txtTotal2.Top = 0.3110236!
        Me.txtTotal2.Width = 0.5731683!
        '
        'txtTotal3
        '
        Me.txtTotal3.CanGrow = False
        Me.txtTotal3.Height = 0.1535433!
        Me.txtTotal3.Left = 3.048264!
        Me.txtTotal3.MultiLine = False
        Me.txtTotal3.Name = "txtTotal3"
        Me.txtTotal3.OutputFormat = resources.GetString("txtTotal3.OutputFormat")
        Me.txtTotal3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal3.Text = "txtTotal3"
        Me.txtTotal3.Top = 0.4330709!
        Me.txtTotal3.Width = 0.5731683!
        '
        'txtTotal4
        '
        Me.txtTotal4.CanGrow = False
        Me.txtTotal4.Height = 0.1535433!
        Me.txtTotal4.Left = 3.048264!
        Me.txtTotal4.MultiLine = False
        Me.txtTotal4.Name = "txtTotal4"
        Me.txtTotal4.OutputFormat = resources.GetString("txtTotal4.OutputFormat")
        Me.txtTotal4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal4.Text = "txtTotal4"
        Me.txtTotal4.Top = 0.5551181!
        Me.txtTotal4.Width = 0.5731683!
        '
        'txtTotal5
        '
        Me.txtTotal5.CanGrow = False
        Me.txtTotal5.Height = 0.1535433!
        Me.txtTotal5.Left = 3.048264!
        Me.txtTotal5.MultiLine = False
        Me.txtTotal5.Name = "txtTotal5"
        Me.txtTotal5.OutputFormat = resources.GetString("txtTotal5.OutputFormat")
        Me.txtTotal5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal5.Text = "txtTotal5"
        Me.txtTotal5.Top = 0.6771654!
        Me.txtTotal5.Width = 0.5731683!
        '
        'txtTotal6
        '
        Me.txtTotal6.CanGrow = False
        Me.txtTotal6.Height = 0.1535433!
        Me.txtTotal6.Left = 3.048264!
        Me.txtTotal6.MultiLine = False
        Me.txtTotal6.Name = "txtTotal6"
        Me.txtTotal6.OutputFormat = resources.GetString("txtTotal6.OutputFormat")
        Me.txtTotal6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal6.Text = "txtTotal6"
        Me.txtTotal6.Top = 0.7992125!
        Me.txtTotal6.Width = 0.5731683!
        '
        'txtTotal7
        '
        Me.txtTotal7.CanGrow = False
        Me.txtTotal7.Height = 0.1535433!
        Me.txtTotal7.Left = 3.048264!
        Me.txtTotal7.MultiLine = False
        Me.txtTotal7.Name = "txtTotal7"
        Me.txtTotal7.OutputFormat = resources.GetString("txtTotal7.OutputFormat")
        Me.txtTotal7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal7.Text = "txtTotal7"
        Me.txtTotal7.Top = 0.9212598!
        Me.txtTotal7.Width = 0.5731683!
        '
        'txtTotal8
        '
        Me.txtTotal8.CanGrow = False
        Me.txtTotal8.Height = 0.1535433!
        Me.txtTotal8.Left = 3.048264!
        Me.txtTotal8.MultiLine = False
        Me.txtTotal8.Name = "txtTotal8"
        Me.txtTotal8.OutputFormat = resources.GetString("txtTotal8.OutputFormat")
        Me.txtTotal8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal8.Text = "txtTotal8"
        Me.txtTotal8.Top = 1.043307!
        Me.txtTotal8.Width = 0.5731683!
        '
        'txtTotal9
        '
        Me.txtTotal9.CanGrow = False
        Me.txtTotal9.Height = 0.1535433!
        Me.txtTotal9.Left = 3.048264!
        Me.txtTotal9.MultiLine = False
        Me.txtTotal9.Name = "txtTotal9"
        Me.txtTotal9.OutputFormat = resources.GetString("txtTotal9.OutputFormat")
        Me.txtTotal9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal9.Text = "txtTotal9"
        Me.txtTotal9.Top = 1.165354!
        Me.txtTotal9.Width = 0.5731683!
        '
        'txtTotal10
        '
        Me.txtTotal10.CanGrow = False
        Me.txtTotal10.Height = 0.1535433!
        Me.txtTotal10.Left = 3.048264!
        Me.txtTotal10.MultiLine = False
        Me.txtTotal10.Name = "txtTotal10"
        Me.txtTotal10.OutputFormat = resources.GetString("txtTotal10.OutputFormat")
        Me.txtTotal10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotal10.Text = "txtTotal10"
        Me.txtTotal10.Top = 1.287401!
        Me.txtTotal10.Width = 0.5731683!
        '
        'txtDescription13
        '
        Me.txtDescription13.Height = 0.1535433!
        Me.txtDescription13.Left = 0!
        Me.txtDescription13.MultiLine = False
        Me.txtDescription13.Name = "txtDescription13"
        Me.txtDescription13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription13.Text = "txtDescription13"
        Me.txtDescription13.Top = 1.653543!
        Me.txtDescription13.Width = 0.944882!
        '
        'txtDescription14
        '
        Me.txtDescription14.Height = 0.1535433!
        Me.txtDescription14.Left = 0!
        Me.txtDescription14.MultiLine = False
        Me.txtDescription14.Name = "txtDescription14"
        Me.txtDescription14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription14.Text = "txtDescription14"
        Me.txtDescription14.Top = 1.775591!
        Me.txtDescription14.Width = 0.944882!
        '
        'txtDescription15
        '
        Me.txtDescription15.Height = 0.1535433!
        Me.txtDescription15.Left = 0!
        Me.txtDescription15.MultiLine = False
        Me.txtDescription15.Name = "txtDescription15"
        Me.txtDescription15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription15.Text = "txtDescription15"
        Me.txtDescription15.Top = 1.897637!
        Me.txtDescription15.Width = 0.944882!
        '
        'txtDescription16
        '
        Me.txtDescription16.Height = 0.1535433!
        Me.txtDescription16.Left = 0!
        Me.txtDescription16.MultiLine = False
        Me.txtDescription16.Name = "txtDescription16"
        Me.txtDescription16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription16.Text = "txtDescription16"
        Me.txtDescription16.Top = 2.019685!
        Me.txtDescription16.Width = 0.944882!
        '
        'txtDescription17
        '
        Me.txtDescription17.Height = 0.1535433!
        Me.txtDescription17.Left = 0!
        Me.txtDescription17.MultiLine = False
        Me.txtDescription17.Name = "txtDescription17"
        Me.txtDescription17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription17.Text = "txtDescription17"
        Me.txtDescription17.Top = 2.141733!
        Me.txtDescription17.Width = 0.944882!
        '
        'txtDescription18
        '
        Me.txtDescription18.Height = 0.1535433!
        Me.txtDescription18.Left = 0!
        Me.txtDescription18.MultiLine = False
        Me.txtDescription18.Name = "txtDescription18"
        Me.txtDescription18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescription18.Text = "txtDescription18"
        Me.txtDescription18.Top = 2.26378!
        Me.txtDescription18.Width = 0.944882!
        '
        'txtAmount13
        '
        Me.txtAmount13.CanGrow = False
        Me.txtAmount13.Height = 0.1535433!
        Me.txtAmount13.Left = 1.429872!
        Me.txtAmount13.MultiLine = False
        Me.txtAmount13.Name = "txtAmount13"
        Me.txtAmount13.OutputFormat = resources.GetString("txtAmount13.OutputFormat")
        Me.txtAmount13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount13.Text = "txtAmount13"
        Me.txtAmount13.Top = 1.653543!
        Me.txtAmount13.Width = 0.556102!
        '
        'txtAmount14
        '
        Me.txtAmount14.CanGrow = False
        Me.txtAmount14.Height = 0.1535433!
        Me.txtAmount14.Left = 1.424306!
        Me.txtAmount14.MultiLine = False
        Me.txtAmount14.Name = "txtAmount14"
        Me.txtAmount14.OutputFormat = resources.GetString("txtAmount14.OutputFormat")
        Me.txtAmount14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount14.Text = "txtAmount14"
        Me.txtAmount14.Top = 1.775591!
        Me.txtAmount14.Width = 0.5616688!
        '
        'txtAmount15
        '
        Me.txtAmount15.CanGrow = False
        Me.txtAmount15.Height = 0.1535433!
        Me.txtAmount15.Left = 1.424306!
        Me.txtAmount15.MultiLine = False
        Me.txtAmount15.Name = "txtAmount15"
        Me.txtAmount15.OutputFormat = resources.GetString("txtAmount15.OutputFormat")
        Me.txtAmount15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount15.Text = "txtAmount15"
        Me.txtAmount15.Top = 1.897637!
        Me.txtAmount15.Width = 0.5616688!
        '
        'txtAmount16
        '
        Me.txtAmount16.CanGrow = False
        Me.txtAmount16.Height = 0.1535433!
        Me.txtAmount16.Left = 1.424306!
        Me.txtAmount16.MultiLine = False
        Me.txtAmount16.Name = "txtAmount16"
        Me.txtAmount16.OutputFormat = resources.GetString("txtAmount16.OutputFormat")
        Me.txtAmount16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount16.Text = "txtAmount16"
        Me.txtAmount16.Top = 2.019685!
        Me.txtAmount16.Width = 0.5616688!
        '
        'txtAmount17
        '
        Me.txtAmount17.CanGrow = False
        Me.txtAmount17.Height = 0.1535433!
        Me.txtAmount17.Left = 1.424306!
        Me.txtAmount17.MultiLine = False
        Me.txtAmount17.Name = "txtAmount17"
        Me.txtAmount17.OutputFormat = resources.GetString("txtAmount17.OutputFormat")
        Me.txtAmount17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount17.Text = "txtAmount17"
        Me.txtAmount17.Top = 2.141733!
        Me.txtAmount17.Width = 0.5616688!
        '
        'txtAmount18
        '
        Me.txtAmount18.CanGrow = False
        Me.txtAmount18.Height = 0.1535433!
        Me.txtAmount18.Left = 1.424306!
        Me.txtAmount18.MultiLine = False
        Me.txtAmount18.Name = "txtAmount18"
        Me.txtAmount18.OutputFormat = resources.GetString("txtAmount18.OutputFormat")
        Me.txtAmount18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmount18.Text = "txtAmount18"
        Me.txtAmount18.Top = 2.26378!
        Me.txtAmount18.Width = 0.5616688!
        '
        'txtGST13
        '
        Me.txtGST13.CanGrow = False
        Me.txtGST13.Height = 0.1535433!
        Me.txtGST13.Left = 2.010069!
        Me.txtGST13.MultiLine = False
        Me.txtGST13.Name = "txtGST13"
        Me.txtGST13.OutputFormat = resources.GetString("txtGST13.OutputFormat")
        Me.txtGST13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST13.Text = "txtGST13"
        Me.txtGST13.Top = 1.653543!
        Me.txtGST13.Width = 0.4964514!
        '
        'txtGST14
        '
        Me.txtGST14.CanGrow = False
        Me.txtGST14.Height = 0.1535433!
        Me.txtGST14.Left = 2.009474!
        Me.txtGST14.MultiLine = False
        Me.txtGST14.Name = "txtGST14"
        Me.txtGST14.OutputFormat = resources.GetString("txtGST14.OutputFormat")
        Me.txtGST14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST14.Text = "txtGST14"
        Me.txtGST14.Top = 1.775591!
        Me.txtGST14.Width = 0.4970472!
        '
        'txtGST15
        '
        Me.txtGST15.CanGrow = False
        Me.txtGST15.Height = 0.1535433!
        Me.txtGST15.Left = 2.010069!
        Me.txtGST15.MultiLine = False
        Me.txtGST15.Name = "txtGST15"
        Me.txtGST15.OutputFormat = resources.GetString("txtGST15.OutputFormat")
        Me.txtGST15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGST15.Text = "txtGST15"
        Me.txtGST15.Top = 1.897637!
        Me.txtGST15.Width = 0.4964514!
        '
        'txtGST16
        '
        Me.txtGST16.CanGrow = False
        Me.txtGST16.Height = 0.1535433!
        Me.txtGST16.Left = 2.010069!
        Me.txtGST16.MultiLine = False
        Me.txtGST16.Name = "txtGST16"
        Me.txtGST16.OutputFormat = resources.GetString("txtGST16.OutputFormat")
        Me.txtGST16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
    End Sub
End Class
