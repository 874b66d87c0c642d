Partial Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport
    'NOTE: The following procedure is required by the report designer
    'It can be modified using the report designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart12()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        Me.txtBenYtd9.CanGrow = False
        Me.txtBenYtd9.Height = 0.1535433!
        Me.txtBenYtd9.Left = 4.644477!
        Me.txtBenYtd9.MultiLine = False
        Me.txtBenYtd9.Name = "txtBenYtd9"
        Me.txtBenYtd9.OutputFormat = resources.GetString("txtBenYtd9.OutputFormat")
        Me.txtBenYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenYtd9.Text = "txtBenYtd9"
        Me.txtBenYtd9.Top = 1.165354!
        Me.txtBenYtd9.Width = 0.6319444!
        '
        'txtBenYtd10
        '
        Me.txtBenYtd10.CanGrow = False
        Me.txtBenYtd10.Height = 0.1535433!
        Me.txtBenYtd10.Left = 4.644477!
        Me.txtBenYtd10.MultiLine = False
        Me.txtBenYtd10.Name = "txtBenYtd10"
        Me.txtBenYtd10.OutputFormat = resources.GetString("txtBenYtd10.OutputFormat")
        Me.txtBenYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenYtd10.Text = "txtBenYtd10"
        Me.txtBenYtd10.Top = 1.287401!
        Me.txtBenYtd10.Width = 0.6319444!
        '
        'txtBenYtd11
        '
        Me.txtBenYtd11.CanGrow = False
        Me.txtBenYtd11.Height = 0.1535433!
        Me.txtBenYtd11.Left = 4.644477!
        Me.txtBenYtd11.MultiLine = False
        Me.txtBenYtd11.Name = "txtBenYtd11"
        Me.txtBenYtd11.OutputFormat = resources.GetString("txtBenYtd11.OutputFormat")
        Me.txtBenYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenYtd11.Text = "txtBenYtd11"
        Me.txtBenYtd11.Top = 1.409449!
        Me.txtBenYtd11.Width = 0.6319444!
        '
        'txtBenYtd12
        '
        Me.txtBenYtd12.CanGrow = False
        Me.txtBenYtd12.Height = 0.1535433!
        Me.txtBenYtd12.Left = 4.644477!
        Me.txtBenYtd12.MultiLine = False
        Me.txtBenYtd12.Name = "txtBenYtd12"
        Me.txtBenYtd12.OutputFormat = resources.GetString("txtBenYtd12.OutputFormat")
        Me.txtBenYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenYtd12.Text = "txtBenYtd12"
        Me.txtBenYtd12.Top = 1.531496!
        Me.txtBenYtd12.Width = 0.6319444!
        '
        'txtDed1
        '
        Me.txtDed1.Height = 0.1535433!
        Me.txtDed1.Left = 5.371528!
        Me.txtDed1.MultiLine = False
        Me.txtDed1.Name = "txtDed1"
        Me.txtDed1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed1.Text = "txtDed1"
        Me.txtDed1.Top = 0.1895833!
        Me.txtDed1.Width = 0.7583333!
        '
        'txtDed2
        '
        Me.txtDed2.Height = 0.1535433!
        Me.txtDed2.Left = 5.371528!
        Me.txtDed2.MultiLine = False
        Me.txtDed2.Name = "txtDed2"
        Me.txtDed2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed2.Text = "txtDed2"
        Me.txtDed2.Top = 0.3129921!
        Me.txtDed2.Width = 0.7583333!
        '
        'txtDed3
        '
        Me.txtDed3.Height = 0.1535433!
        Me.txtDed3.Left = 5.370079!
        Me.txtDed3.MultiLine = False
        Me.txtDed3.Name = "txtDed3"
        Me.txtDed3.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed3.Text = "txtDed3"
        Me.txtDed3.Top = 0.4330709!
        Me.txtDed3.Width = 0.7583333!
        '
        'txtDed4
        '
        Me.txtDed4.Height = 0.126!
        Me.txtDed4.Left = 5.372!
        Me.txtDed4.MultiLine = False
        Me.txtDed4.Name = "txtDed4"
        Me.txtDed4.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed4.Text = "txtDed4"
        Me.txtDed4.Top = 0.5551181!
        Me.txtDed4.Width = 0.7583333!
        '
        'txtDed5
        '
        Me.txtDed5.Height = 0.1535433!
        Me.txtDed5.Left = 5.371528!
        Me.txtDed5.MultiLine = False
        Me.txtDed5.Name = "txtDed5"
        Me.txtDed5.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed5.Text = "txtDed5"
        Me.txtDed5.Top = 0.6771654!
        Me.txtDed5.Width = 0.7583333!
        '
        'txtDed6
        '
        Me.txtDed6.Height = 0.1535433!
        Me.txtDed6.Left = 5.371528!
        Me.txtDed6.MultiLine = False
        Me.txtDed6.Name = "txtDed6"
        Me.txtDed6.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed6.Text = "txtDed6"
        Me.txtDed6.Top = 0.7992125!
        Me.txtDed6.Width = 0.7583333!
        '
        'txtDed7
        '
        Me.txtDed7.Height = 0.1535433!
        Me.txtDed7.Left = 5.371528!
        Me.txtDed7.MultiLine = False
        Me.txtDed7.Name = "txtDed7"
        Me.txtDed7.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed7.Text = "txtDed7"
        Me.txtDed7.Top = 0.9212598!
        Me.txtDed7.Width = 0.7583333!
        '
        'txtDed8
        '
        Me.txtDed8.Height = 0.1535433!
        Me.txtDed8.Left = 5.371528!
        Me.txtDed8.MultiLine = False
        Me.txtDed8.Name = "txtDed8"
        Me.txtDed8.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed8.Text = "txtDed8"
        Me.txtDed8.Top = 1.043307!
        Me.txtDed8.Width = 0.7583333!
        '
        'txtDed9
        '
        Me.txtDed9.Height = 0.1535433!
        Me.txtDed9.Left = 5.371528!
        Me.txtDed9.MultiLine = False
        Me.txtDed9.Name = "txtDed9"
        Me.txtDed9.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed9.Text = "txtDed9"
        Me.txtDed9.Top = 1.165354!
        Me.txtDed9.Width = 0.7583333!
        '
        'txtDed10
        '
        Me.txtDed10.Height = 0.1535433!
        Me.txtDed10.Left = 5.371528!
        Me.txtDed10.MultiLine = False
        Me.txtDed10.Name = "txtDed10"
        Me.txtDed10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed10.Text = "txtDed10"
        Me.txtDed10.Top = 1.287401!
        Me.txtDed10.Width = 0.7583333!
        '
        'txtDed11
        '
        Me.txtDed11.Height = 0.1535433!
        Me.txtDed11.Left = 5.371528!
        Me.txtDed11.MultiLine = False
        Me.txtDed11.Name = "txtDed11"
        Me.txtDed11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed11.Text = "txtDed11"
        Me.txtDed11.Top = 1.409449!
        Me.txtDed11.Width = 0.7583333!
        '
        'txtDed12
        '
        Me.txtDed12.Height = 0.1535433!
        Me.txtDed12.Left = 5.371528!
        Me.txtDed12.MultiLine = False
        Me.txtDed12.Name = "txtDed12"
        Me.txtDed12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDed12.Text = "txtDed12"
        Me.txtDed12.Top = 1.531496!
        Me.txtDed12.Width = 0.7583333!
        '
        'txtDedAmt1
        '
        Me.txtDedAmt1.CanGrow = False
        Me.txtDedAmt1.Height = 0.1535433!
        Me.txtDedAmt1.Left = 6.193056!
        Me.txtDedAmt1.MultiLine = False
        Me.txtDedAmt1.Name = "txtDedAmt1"
        Me.txtDedAmt1.OutputFormat = resources.GetString("txtDedAmt1.OutputFormat")
        Me.txtDedAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt1.Text = "txtDedAmt1"
        Me.txtDedAmt1.Top = 0.1895833!
        Me.txtDedAmt1.Width = 0.5604166!
        '
        'txtDedAmt10
        '
        Me.txtDedAmt10.CanGrow = False
        Me.txtDedAmt10.Height = 0.1535433!
        Me.txtDedAmt10.Left = 6.193056!
        Me.txtDedAmt10.MultiLine = False
        Me.txtDedAmt10.Name = "txtDedAmt10"
        Me.txtDedAmt10.OutputFormat = resources.GetString("txtDedAmt10.OutputFormat")
        Me.txtDedAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt10.Text = "txtDedAmt10"
        Me.txtDedAmt10.Top = 1.287401!
        Me.txtDedAmt10.Width = 0.5687501!
        '
        'txtDedAmt11
        '
        Me.txtDedAmt11.CanGrow = False
        Me.txtDedAmt11.Height = 0.1535433!
        Me.txtDedAmt11.Left = 6.193056!
        Me.txtDedAmt11.MultiLine = False
        Me.txtDedAmt11.Name = "txtDedAmt11"
        Me.txtDedAmt11.OutputFormat = resources.GetString("txtDedAmt11.OutputFormat")
        Me.txtDedAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt11.Text = "txtDedAmt11"
        Me.txtDedAmt11.Top = 1.409449!
        Me.txtDedAmt11.Width = 0.5687501!
        '
        'txtDedAmt12
        '
        Me.txtDedAmt12.CanGrow = False
        Me.txtDedAmt12.Height = 0.1535433!
        Me.txtDedAmt12.Left = 6.193056!
        Me.txtDedAmt12.MultiLine = False
        Me.txtDedAmt12.Name = "txtDedAmt12"
        Me.txtDedAmt12.OutputFormat = resources.GetString("txtDedAmt12.OutputFormat")
        Me.txtDedAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt12.Text = "txtDedAmt12"
        Me.txtDedAmt12.Top = 1.531496!
        Me.txtDedAmt12.Width = 0.5687501!
        '
        'txtDedAmt2
        '
        Me.txtDedAmt2.CanGrow = False
        Me.txtDedAmt2.Height = 0.1535433!
        Me.txtDedAmt2.Left = 6.193056!
        Me.txtDedAmt2.MultiLine = False
        Me.txtDedAmt2.Name = "txtDedAmt2"
        Me.txtDedAmt2.OutputFormat = resources.GetString("txtDedAmt2.OutputFormat")
        Me.txtDedAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt2.Text = "txtDedAmt2"
        Me.txtDedAmt2.Top = 0.3110236!
        Me.txtDedAmt2.Width = 0.5687501!
        '
        'txtDedAmt3
        '
        Me.txtDedAmt3.CanGrow = False
        Me.txtDedAmt3.Height = 0.1535433!
        Me.txtDedAmt3.Left = 6.193056!
        Me.txtDedAmt3.MultiLine = False
        Me.txtDedAmt3.Name = "txtDedAmt3"
        Me.txtDedAmt3.OutputFormat = resources.GetString("txtDedAmt3.OutputFormat")
        Me.txtDedAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt3.Text = "txtDedAmt3"
        Me.txtDedAmt3.Top = 0.4330709!
        Me.txtDedAmt3.Width = 0.5687501!
        '
        'txtDedAmt4
        '
        Me.txtDedAmt4.CanGrow = False
        Me.txtDedAmt4.Height = 0.1535433!
        Me.txtDedAmt4.Left = 6.193056!
        Me.txtDedAmt4.MultiLine = False
        Me.txtDedAmt4.Name = "txtDedAmt4"
        Me.txtDedAmt4.OutputFormat = resources.GetString("txtDedAmt4.OutputFormat")
        Me.txtDedAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt4.Text = "txtDedAmt4"
        Me.txtDedAmt4.Top = 0.5551181!
        Me.txtDedAmt4.Width = 0.5687501!
        '
        'txtDedAmt5
        '
        Me.txtDedAmt5.CanGrow = False
        Me.txtDedAmt5.Height = 0.1535433!
        Me.txtDedAmt5.Left = 6.193056!
        Me.txtDedAmt5.MultiLine = False
        Me.txtDedAmt5.Name = "txtDedAmt5"
        Me.txtDedAmt5.OutputFormat = resources.GetString("txtDedAmt5.OutputFormat")
        Me.txtDedAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt5.Text = "txtDedAmt5"
        Me.txtDedAmt5.Top = 0.6771654!
        Me.txtDedAmt5.Width = 0.5687501!
        '
        'txtDedAmt6
        '
        Me.txtDedAmt6.CanGrow = False
        Me.txtDedAmt6.Height = 0.1535433!
        Me.txtDedAmt6.Left = 6.193056!
        Me.txtDedAmt6.MultiLine = False
        Me.txtDedAmt6.Name = "txtDedAmt6"
        Me.txtDedAmt6.OutputFormat = resources.GetString("txtDedAmt6.OutputFormat")
        Me.txtDedAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt6.Text = "txtDedAmt6"
        Me.txtDedAmt6.Top = 0.7992125!
        Me.txtDedAmt6.Width = 0.5687501!
        '
        'txtDedAmt7
        '
        Me.txtDedAmt7.CanGrow = False
        Me.txtDedAmt7.Height = 0.1535433!
        Me.txtDedAmt7.Left = 6.193056!
        Me.txtDedAmt7.MultiLine = False
        Me.txtDedAmt7.Name = "txtDedAmt7"
        Me.txtDedAmt7.OutputFormat = resources.GetString("txtDedAmt7.OutputFormat")
        Me.txtDedAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt7.Text = "txtDedAmt7"
        Me.txtDedAmt7.Top = 0.9212598!
        Me.txtDedAmt7.Width = 0.5687501!
        '
        'txtDedAmt8
        '
        Me.txtDedAmt8.CanGrow = False
        Me.txtDedAmt8.Height = 0.1535433!
        Me.txtDedAmt8.Left = 6.193056!
        Me.txtDedAmt8.MultiLine = False
        Me.txtDedAmt8.Name = "txtDedAmt8"
        Me.txtDedAmt8.OutputFormat = resources.GetString("txtDedAmt8.OutputFormat")
        Me.txtDedAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt8.Text = "txtDedAmt8"
        Me.txtDedAmt8.Top = 1.043307!
        Me.txtDedAmt8.Width = 0.5687501!
        '
        'txtDedAmt9
        '
        Me.txtDedAmt9.CanGrow = False
        Me.txtDedAmt9.Height = 0.1535433!
        Me.txtDedAmt9.Left = 6.193056!
        Me.txtDedAmt9.MultiLine = False
        Me.txtDedAmt9.Name = "txtDedAmt9"
        Me.txtDedAmt9.OutputFormat = resources.GetString("txtDedAmt9.OutputFormat")
        Me.txtDedAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedAmt9.Text = "txtDedAmt9"
        Me.txtDedAmt9.Top = 1.165354!
        Me.txtDedAmt9.Width = 0.5687501!
        '
        'txtDedYtd1
        '
        Me.txtDedYtd1.CanGrow = False
        Me.txtDedYtd1.Height = 0.1535433!
        Me.txtDedYtd1.Left = 6.825!
        Me.txtDedYtd1.MultiLine = False
        Me.txtDedYtd1.Name = "txtDedYtd1"
        Me.txtDedYtd1.OutputFormat = resources.GetString("txtDedYtd1.OutputFormat")
        Me.txtDedYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd1.Text = "txtDedYtd1"
        Me.txtDedYtd1.Top = 0.1895833!
        Me.txtDedYtd1.Width = 0.6319444!
        '
        'txtDedYtd2
        '
        Me.txtDedYtd2.CanGrow = False
        Me.txtDedYtd2.Height = 0.1535433!
        Me.txtDedYtd2.Left = 6.825!
        Me.txtDedYtd2.MultiLine = False
        Me.txtDedYtd2.Name = "txtDedYtd2"
        Me.txtDedYtd2.OutputFormat = resources.GetString("txtDedYtd2.OutputFormat")
        Me.txtDedYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd2.Text = "txtDedYtd2"
        Me.txtDedYtd2.Top = 0.3110236!
        Me.txtDedYtd2.Width = 0.6319444!
        '
        'txtDedYtd3
        '
        Me.txtDedYtd3.CanGrow = False
        Me.txtDedYtd3.Height = 0.1535433!
        Me.txtDedYtd3.Left = 6.825!
        Me.txtDedYtd3.MultiLine = False
        Me.txtDedYtd3.Name = "txtDedYtd3"
        Me.txtDedYtd3.OutputFormat = resources.GetString("txtDedYtd3.OutputFormat")
        Me.txtDedYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd3.Text = "txtDedYtd3"
        Me.txtDedYtd3.Top = 0.4330709!
        Me.txtDedYtd3.Width = 0.6319444!
        '
        'txtDedYtd4
        '
        Me.txtDedYtd4.CanGrow = False
        Me.txtDedYtd4.Height = 0.1535433!
        Me.txtDedYtd4.Left = 6.824148!
        Me.txtDedYtd4.MultiLine = False
        Me.txtDedYtd4.Name = "txtDedYtd4"
        Me.txtDedYtd4.OutputFormat = resources.GetString("txtDedYtd4.OutputFormat")
        Me.txtDedYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd4.Text = "txtDedYtd4"
        Me.txtDedYtd4.Top = 0.5551181!
        Me.txtDedYtd4.Width = 0.6319444!
        '
        'txtDedYtd5
        '
        Me.txtDedYtd5.CanGrow = False
        Me.txtDedYtd5.Height = 0.1535433!
        Me.txtDedYtd5.Left = 6.825!
        Me.txtDedYtd5.MultiLine = False
        Me.txtDedYtd5.Name = "txtDedYtd5"
        Me.txtDedYtd5.OutputFormat = resources.GetString("txtDedYtd5.OutputFormat")
        Me.txtDedYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd5.Text = "txtDedYtd5"
        Me.txtDedYtd5.Top = 0.6771654!
        Me.txtDedYtd5.Width = 0.6319444!
        '
        'txtDedYtd6
        '
        Me.txtDedYtd6.CanGrow = False
        Me.txtDedYtd6.Height = 0.1535433!
        Me.txtDedYtd6.Left = 6.825!
        Me.txtDedYtd6.MultiLine = False
        Me.txtDedYtd6.Name = "txtDedYtd6"
        Me.txtDedYtd6.OutputFormat = resources.GetString("txtDedYtd6.OutputFormat")
        Me.txtDedYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd6.Text = "txtDedYtd6"
        Me.txtDedYtd6.Top = 0.7992125!
        Me.txtDedYtd6.Width = 0.6319444!
        '
        'txtDedYtd7
        '
        Me.txtDedYtd7.CanGrow = False
        Me.txtDedYtd7.Height = 0.1535433!
        Me.txtDedYtd7.Left = 6.825!
        Me.txtDedYtd7.MultiLine = False
        Me.txtDedYtd7.Name = "txtDedYtd7"
        Me.txtDedYtd7.OutputFormat = resources.GetString("txtDedYtd7.OutputFormat")
        Me.txtDedYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd7.Text = "txtDedYtd7"
        Me.txtDedYtd7.Top = 0.9212598!
        Me.txtDedYtd7.Width = 0.6319444!
        '
        'txtDedYtd8
        '
        Me.txtDedYtd8.CanGrow = False
        Me.txtDedYtd8.Height = 0.1535433!
        Me.txtDedYtd8.Left = 6.825!
        Me.txtDedYtd8.MultiLine = False
        Me.txtDedYtd8.Name = "txtDedYtd8"
        Me.txtDedYtd8.OutputFormat = resources.GetString("txtDedYtd8.OutputFormat")
        Me.txtDedYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd8.Text = "txtDedYtd8"
        Me.txtDedYtd8.Top = 1.043307!
        Me.txtDedYtd8.Width = 0.6319444!
        '
        'txtDedYtd9
        '
        Me.txtDedYtd9.CanGrow = False
        Me.txtDedYtd9.Height = 0.1535433!
        Me.txtDedYtd9.Left = 6.825!
        Me.txtDedYtd9.MultiLine = False
        Me.txtDedYtd9.Name = "txtDedYtd9"
        Me.txtDedYtd9.OutputFormat = resources.GetString("txtDedYtd9.OutputFormat")
        Me.txtDedYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd9.Text = "txtDedYtd9"
        Me.txtDedYtd9.Top = 1.165354!
        Me.txtDedYtd9.Width = 0.6319444!
        '
        'txtDedYtd10
        '
        Me.txtDedYtd10.CanGrow = False
        Me.txtDedYtd10.Height = 0.1535433!
        Me.txtDedYtd10.Left = 6.825!
        Me.txtDedYtd10.MultiLine = False
        Me.txtDedYtd10.Name = "txtDedYtd10"
        Me.txtDedYtd10.OutputFormat = resources.GetString("txtDedYtd10.OutputFormat")
        Me.txtDedYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd10.Text = "txtDedYtd10"
        Me.txtDedYtd10.Top = 1.287401!
        Me.txtDedYtd10.Width = 0.6319444!
        '
        'txtDedYtd11
        '
        Me.txtDedYtd11.CanGrow = False
        Me.txtDedYtd11.Height = 0.1535433!
        Me.txtDedYtd11.Left = 6.825!
        Me.txtDedYtd11.MultiLine = False
        Me.txtDedYtd11.Name = "txtDedYtd11"
        Me.txtDedYtd11.OutputFormat = resources.GetString("txtDedYtd11.OutputFormat")
        Me.txtDedYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd11.Text = "txtDedYtd11"
        Me.txtDedYtd11.Top = 1.409449!
        Me.txtDedYtd11.Width = 0.6319444!
        '
        'txtDedYtd12
        '
        Me.txtDedYtd12.CanGrow = False
        Me.txtDedYtd12.Height = 0.1535433!
        Me.txtDedYtd12.Left = 6.825!
        Me.txtDedYtd12.MultiLine = False
        Me.txtDedYtd12.Name = "txtDedYtd12"
        Me.txtDedYtd12.OutputFormat = resources.GetString("txtDedYtd12.OutputFormat")
        Me.txtDedYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedYtd12.Text = "txtDedYtd12"
        Me.txtDedYtd12.Top = 1.531496!
        Me.txtDedYtd12.Width = 0.6319444!
        '
        'txtPay13
        '
        Me.txtPay13.Height = 0.1535433!
        Me.txtPay13.Left = 0!
        Me.txtPay13.MultiLine = False
        Me.txtPay13.Name = "txtPay13"
        Me.txtPay13.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay13.Text = "txtPay13"
        Me.txtPay13.Top = 1.653543!
        Me.txtPay13.Width = 0.7583333!
        '
        'txtPay14
        '
        Me.txtPay14.Height = 0.1535433!
        Me.txtPay14.Left = 0!
        Me.txtPay14.MultiLine = False
        Me.txtPay14.Name = "txtPay14"
        Me.txtPay14.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay14.Text = "txtPay14"
        Me.txtPay14.Top = 1.775591!
        Me.txtPay14.Width = 0.7583333!
        '
        'txtPay15
        '
        Me.txtPay15.Height = 0.1535433!
        Me.txtPay15.Left = 0!
        Me.txtPay15.MultiLine = False
        Me.txtPay15.Name = "txtPay15"
        Me.txtPay15.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay15.Text = "txtPay15"
        Me.txtPay15.Top = 1.897637!
        Me.txtPay15.Width = 0.7583333!
        '
        'txtPay16
        '
        Me.txtPay16.Height = 0.1535433!
        Me.txtPay16.Left = 0!
        Me.txtPay16.MultiLine = False
        Me.txtPay16.Name = "txtPay16"
        Me.txtPay16.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay16.Text = "txtPay16"
        Me.txtPay16.Top = 2.019685!
        Me.txtPay16.Width = 0.7583333!
        '
        'txtPay17
        '
        Me.txtPay17.Height = 0.1535433!
        Me.txtPay17.Left = 0!
        Me.txtPay17.MultiLine = False
        Me.txtPay17.Name = "txtPay17"
        Me.txtPay17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay17.Text = "txtPay17"
        Me.txtPay17.Top = 2.141733!
        Me.txtPay17.Width = 0.7583333!
        '
        'txtPay18
        '
        Me.txtPay18.Height = 0.1535433!
        Me.txtPay18.Left = 0!
        Me.txtPay18.MultiLine = False
        Me.txtPay18.Name = "txtPay18"
        Me.txtPay18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPay18.Text = "txtPay18"
        Me.txtPay18.Top = 2.26378!
        Me.txtPay18.Width = 0.7583333!
        '
        'txtHours13
        '
        Me.txtHours13.CanGrow = False
        Me.txtHours13.Height = 0.1535433!
        Me.txtHours13.Left = 0.8215278!
        Me.txtHours13.MultiLine = False
        Me.txtHours13.Name = "txtHours13"
        Me.txtHours13.OutputFormat = resources.GetString("txtHours13.OutputFormat")
        Me.txtHours13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHours13.Text = "txtHours13"
        Me.txtHours13.Top = 1.653543!
        Me.txtHours13.Width = 0.5055556!
        '
        'txtHours14
        '
        Me.txtHours14.CanGrow = False
        Me.txtHours14.Height = 0.1535433!
        Me.txtHours14.Left = 0.8215278!
        Me.txtHours14.MultiLine = False
        Me.txtHours14.Name = "txtHours14"
        Me.txtHours14.OutputFormat = resources.GetString("txtHours14.OutputFormat")
        Me.txtHours14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHours14.Text = "txtHours14"
        Me.txtHours14.Top = 1.775591!
        Me.txtHours14.Width = 0.5055556!
        '
        'txtHours15
        '
        Me.txtHours15.CanGrow = False
        Me.txtHours15.Height = 0.1535433!
        Me.txtHours15.Left = 0.8215278!
        Me.txtHours15.MultiLine = False
        Me.txtHours15.Name = "txtHours15"
        Me.txtHours15.OutputFormat = resources.GetString("txtHours15.OutputFormat")
        Me.txtHours15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHours15.Text = "txtHours15"
        Me.txtHours15.Top = 1.897637!
        Me.txtHours15.Width = 0.5055556!
        '
        'txtHours16
        '
        Me.txtHours16.CanGrow = False
        Me.txtHours16.Height = 0.1535433!
        Me.txtHours16.Left = 0.8215278!
        Me.txtHours16.MultiLine = False
        Me.txtHours16.Name = "txtHours16"
        Me.txtHours16.OutputFormat = resources.GetString("txtHours16.OutputFormat")
        Me.txtHours16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHours16.Text = "txtHours16"
        Me.txtHours16.Top = 2.019685!
        Me.txtHours16.Width = 0.5055556!
        '
        'txtHours17
        '
        Me.txtHours17.CanGrow = False
        Me.txtHours17.Height = 0.1535433!
        Me.txtHours17.Left = 0.8215278!
        Me.txtHours17.MultiLine = False
        Me.txtHours17.Name = "txtHours17"
        Me.txtHours17.OutputFormat = resources.GetString("txtHours17.OutputFormat")
        Me.txtHours17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHours17.Text = "txtHours17"
        Me.txtHours17.Top = 2.141733!
        Me.txtHours17.Width = 0.5055556!
        '
        'txtHours18
        '
        Me.txtHours18.CanGrow = False
        Me.txtHours18.Height = 0.1535433!
        Me.txtHours18.Left = 0.8215278!
        Me.txtHours18.MultiLine = False
        Me.txtHours18.Name = "txtHours18"
        Me.txtHours18.OutputFormat = resources.GetString("txtHours18.OutputFormat")
        Me.txtHours18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHours18.Text = "txtHours18"
        Me.txtHours18.Top = 2.26378!
        Me.txtHours18.Width = 0.5055556!
        '
        'txtPayAmt13
        '
        Me.txtPayAmt13.CanGrow = False
        Me.txtPayAmt13.Height = 0.1535433!
        Me.txtPayAmt13.Left = 1.820195!
        Me.txtPayAmt13.MultiLine = False
        Me.txtPayAmt13.Name = "txtPayAmt13"
        Me.txtPayAmt13.OutputFormat = resources.GetString("txtPayAmt13.OutputFormat")
        Me.txtPayAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayAmt13.Text = "txtPayAmt13"
        Me.txtPayAmt13.Top = 1.653543!
        Me.txtPayAmt13.Width = 0.5687501!
        '
        'txtPayAmt14
        '
        Me.txtPayAmt14.CanGrow = False
        Me.txtPayAmt14.Height = 0.1535433!
        Me.txtPayAmt14.Left = 1.820195!
        Me.txtPayAmt14.MultiLine = False
        Me.txtPayAmt14.Name = "txtPayAmt14"
        Me.txtPayAmt14.OutputFormat = resources.GetString("txtPayAmt14.OutputFormat")
        Me.txtPayAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayAmt14.Text = "txtPayAmt14"
        Me.txtPayAmt14.Top = 1.775591!
        Me.txtPayAmt14.Width = 0.5687501!
        '
        'txtPayAmt15
        '
        Me.txtPayAmt15.CanGrow = False
        Me.txtPayAmt15.Height = 0.1535433!
        Me.txtPayAmt15.Left = 1.820195!
        Me.txtPayAmt15.MultiLine = False
        Me.txtPayAmt15.Name = "txtPayAmt15"
        Me.txtPayAmt15.OutputFormat = resources.GetString("txtPayAmt15.OutputFormat")
        Me.txtPayAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayAmt15.Text = "txtPayAmt15"
        Me.txtPayAmt15.Top = 1.897637!
        Me.txtPayAmt15.Width = 0.5687501!
        '
        'txtPayAmt16
        '
        Me.txtPayAmt16.CanGrow = False
        Me.txtPayAmt16.Height = 0.1535433!
        Me.txtPayAmt16.Left = 1.820195!
        Me.txtPayAmt16.MultiLine = False
        Me.txtPayAmt16.Name = "txtPayAmt16"
        Me.txtPayAmt16.OutputFormat = resources.GetString("txtPayAmt16.OutputFormat")
        Me.txtPayAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayAmt16.Text = "txtPayAmt16"
        Me.txtPayAmt16.Top = 2.019685!
        Me.txtPayAmt16.Width = 0.5687501!
        '
        'txtPayAmt17
        '
        Me.txtPayAmt17.CanGrow = False
        Me.txtPayAmt17.Height = 0.1535433!
        Me.txtPayAmt17.Left = 1.820195!
        Me.txtPayAmt17.MultiLine = False
        Me.txtPayAmt17.Name = "txtPayAmt17"
        Me.txtPayAmt17.OutputFormat = resources.GetString("txtPayAmt17.OutputFormat")
        Me.txtPayAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayAmt17.Text = "txtPayAmt17"
        Me.txtPayAmt17.Top = 2.141733!
        Me.txtPayAmt17.Width = 0.5687501!
        '
        'txtPayAmt18
        '
        Me.txtPayAmt18.CanGrow = False
        Me.txtPayAmt18.Height = 0.1535433!
        Me.txtPayAmt18.Left = 1.822!
        Me.txtPayAmt18.MultiLine = False
        Me.txtPayAmt18.Name = "txtPayAmt18"
        Me.txtPayAmt18.OutputFormat = resources.GetString("txtPayAmt18.OutputFormat")
        Me.txtPayAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayAmt18.Text = "txtPayAmt18"
        Me.txtPayAmt18.Top = 2.264!
        Me.txtPayAmt18.Width = 0.5687501!
        '
        'txtPayYtd13
        '
        Me.txtPayYtd13.CanGrow = False
        Me.txtPayYtd13.Height = 0.1535433!
        Me.txtPayYtd13.Left = 2.452139!
        Me.txtPayYtd13.MultiLine = False
        Me.txtPayYtd13.Name = "txtPayYtd13"
        Me.txtPayYtd13.OutputFormat = resources.GetString("txtPayYtd13.OutputFormat")
        Me.txtPayYtd13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayYtd13.Text = "txtPayYtd13"
        Me.txtPayYtd13.Top = 1.653543!
        Me.txtPayYtd13.Width = 0.6319444!
        '
        'txtPayYtd14
        '
        Me.txtPayYtd14.CanGrow = False
        Me.txtPayYtd14.Height = 0.1535433!
        Me.txtPayYtd14.Left = 2.452139!
        Me.txtPayYtd14.MultiLine = False
        Me.txtPayYtd14.Name = "txtPayYtd14"
        Me.txtPayYtd14.OutputFormat = resources.GetString("txtPayYtd14.OutputFormat")
        Me.txtPayYtd14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayYtd14.Text = "txtPayYtd14"
        Me.txtPayYtd14.Top = 1.775591!
        Me.txtPayYtd14.Width = 0.6319444!
        '
        'txtPayYtd15
        '
        Me.txtPayYtd15.CanGrow = False
        Me.txtPayYtd15.Height = 0.1535433!
        Me.txtPayYtd15.Left = 2.452139!
        Me.txtPayYtd15.MultiLine = False
        Me.txtPayYtd15.Name = "txtPayYtd15"
        Me.txtPayYtd15.OutputFormat = resources.GetString("txtPayYtd15.OutputFormat")
        Me.txtPayYtd15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayYtd15.Text = "txtPayYtd15"
        Me.txtPayYtd15.Top = 1.897637!
        Me.txtPayYtd15.Width = 0.6319444!
        '
        'txtPayYtd16
        '
        Me.txtPayYtd16.CanGrow = False
        Me.txtPayYtd16.Height = 0.1535433!
        Me.txtPayYtd16.Left = 2.452139!
        Me.txtPayYtd16.MultiLine = False
        Me.txtPayYtd16.Name = "txtPayYtd16"
        Me.txtPayYtd16.OutputFormat = resources.GetString("txtPayYtd16.OutputFormat")
        Me.txtPayYtd16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayYtd16.Text = "txtPayYtd16"
        Me.txtPayYtd16.Top = 2.019685!
        Me.txtPayYtd16.Width = 0.6319444!
        '
        'txtPayYtd17
        '
        Me.txtPayYtd17.CanGrow = False
        Me.txtPayYtd17.Height = 0.1535433!
        Me.txtPayYtd17.Left = 2.452139!
        Me.txtPayYtd17.MultiLine = False
        Me.txtPayYtd17.Name = "txtPayYtd17"
        Me.txtPayYtd17.OutputFormat = resources.GetString("txtPayYtd17.OutputFormat")
        Me.txtPayYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayYtd17.Text = "txtPayYtd17"
        Me.txtPayYtd17.Top = 2.141733!
        Me.txtPayYtd17.Width = 0.6319444!
        '
        'txtPayYtd18
        '
        Me.txtPayYtd18.CanGrow = False
        Me.txtPayYtd18.Height = 0.1535433!
        Me.txtPayYtd18.Left = 2.452139!
        Me.txtPayYtd18.MultiLine = False
        Me.txtPayYtd18.Name = "txtPayYtd18"
        Me.txtPayYtd18.OutputFormat = resources.GetString("txtPayYtd18.OutputFormat")
        Me.txtPayYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayYtd18.Text = "txtPayYtd18"
        Me.txtPayYtd18.Top = 2.26378!
        Me.txtPayYtd18.Width = 0.6319444!
        '
        'txtBen13
        '
        Me.txtBen13.Height = 0.1535433!
        Me.txtBen13.Left = 3.191!
        Me.txtBen13.MultiLine = False
        Me.txtBen13.Name = "txtBen13"
        Me.txtBen13.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen13.Text = "txtBen13"
        Me.txtBen13.Top = 1.653543!
        Me.txtBen13.Width = 0.7583333!
        '
        'txtBen14
        '
        Me.txtBen14.Height = 0.1535433!
        Me.txtBen14.Left = 3.191!
        Me.txtBen14.MultiLine = False
        Me.txtBen14.Name = "txtBen14"
        Me.txtBen14.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen14.Text = "txtBen14"
        Me.txtBen14.Top = 1.775591!
        Me.txtBen14.Width = 0.7583333!
        '
        'txtBen15
        '
        Me.txtBen15.Height = 0.1535433!
        Me.txtBen15.Left = 3.191!
        Me.txtBen15.MultiLine = False
        Me.txtBen15.Name = "txtBen15"
        Me.txtBen15.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen15.Text = "txtBen15"
        Me.txtBen15.Top = 1.897637!
        Me.txtBen15.Width = 0.7583333!
        '
        'txtBen16
        '
        Me.txtBen16.Height = 0.1535433!
        Me.txtBen16.Left = 3.191!
        Me.txtBen16.MultiLine = False
        Me.txtBen16.Name = "txtBen16"
        Me.txtBen16.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen16.Text = "txtBen16"
        Me.txtBen16.Top = 2.019685!
        Me.txtBen16.Width = 0.7583333!
        '
        'txtBen17
        '
        Me.txtBen17.Height = 0.1535433!
        Me.txtBen17.Left = 3.191!
        Me.txtBen17.MultiLine = False
        Me.txtBen17.Name = "txtBen17"
        Me.txtBen17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen17.Text = "txtBen17"
        Me.txtBen17.Top = 2.141733!
        Me.txtBen17.Width = 0.7583333!
        '
        'txtBen18
        '
        Me.txtBen18.Height = 0.1535433!
        Me.txtBen18.Left = 3.191!
        Me.txtBen18.MultiLine = False
        Me.txtBen18.Name = "txtBen18"
        Me.txtBen18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen18.Text = "txtBen18"
        Me.txtBen18.Top = 2.26378!
        Me.txtBen18.Width = 0.7583333!
        '
        'txtBenAmt13
        '
        Me.txtBenAmt13.CanGrow = False
        Me.txtBenAmt13.Height = 0.1535433!
        Me.txtBenAmt13.Left = 4.012528!
        Me.txtBenAmt13.MultiLine = False
        Me.txtBenAmt13.Name = "txtBenAmt13"
        Me.txtBenAmt13.OutputFormat = resources.GetString("txtBenAmt13.OutputFormat")
        Me.txtBenAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenAmt13.Text = "txtBenAmt13"
        Me.txtBenAmt13.Top = 1.653543!
        Me.txtBenAmt13.Width = 0.5687501!
        '
        'txtBenAmt14
        '
        Me.txtBenAmt14.CanGrow = False
        Me.txtBenAmt14.Height = 0.1535433!
        Me.txtBenAmt14.Left = 4.012528!
        Me.txtBenAmt14.MultiLine = False
        Me.txtBenAmt14.Name = "txtBenAmt14"
        Me.txtBenAmt14.OutputFormat = resources.GetString("txtBenAmt14.OutputFormat")
        Me.txtBenAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenAmt14.Text = "txtBenAmt14"
        Me.txtBenAmt14.Top = 1.775591!
        Me.txtBenAmt14.Width = 0.5687501!
        '
        'txtBenAmt15
        '
        Me.txtBenAmt15.CanGrow = False
        Me.txtBenAmt15.Height = 0.1535433!
        Me.txtBenAmt15.Left = 4.012528!
        Me.txtBenAmt15.MultiLine = False
        Me.txtBenAmt15.Name = "txtBenAmt15"
        Me.txtBenAmt15.OutputFormat = resources.GetString("txtBenAmt15.OutputFormat")
        Me.txtBenAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenAmt15.Text = "txtBenAmt15"
        Me.txtBenAmt15.Top = 1.897637!
        Me.txtBenAmt15.Width = 0.5687501!
        '
        'txtBenAmt16
        '
        Me.txtBenAmt16.CanGrow = False
        Me.txtBenAmt16.Height = 0.1535433!
        Me.txtBenAmt16.Left = 4.012528!
        Me.txtBenAmt16.MultiLine = False
        Me.txtBenAmt16.Name = "txtBenAmt16"
        Me.txtBenAmt16.OutputFormat = resources.GetString("txtBenAmt16.OutputFormat")
        Me.txtBenAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenAmt16.Text = "txtBenAmt16"
        Me.txtBenAmt16.Top = 2.019685!
        Me.txtBenAmt16.Width = 0.5687501!
        '
        'txtBenAmt17
        '
        Me.txtBenAmt17.CanGrow = False
        Me.txtBenAmt17.Height = 0.1535433!
        Me.txtBenAmt17.Left = 4.012528!
        Me.txtBenAmt17.MultiLine = False
        Me.txtBenAmt17.Name = "txtBenAmt17"
        Me.txtBenAmt17.OutputFormat = resources.GetString("txtBenAmt17.OutputFormat")
        Me.txtBenAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenAmt17.Text = "txtBenAmt17"
        Me.txtBenAmt17.Top = 2.141733!
        Me.txtBenAmt17.Width = 0.5687501!
        '
        'txtBenAmt18
        '
        Me.txtBenAmt18.CanGrow = False
        Me.txtBenAmt18.Height = 0.1535433!
        Me.txtBenAmt18.Left = 4.012528!
    End Sub
End Class
