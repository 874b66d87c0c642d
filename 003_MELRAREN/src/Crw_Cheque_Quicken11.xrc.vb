Partial Friend Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart15()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        '
        'txtBenFooterYtd8
        '
        Me.txtBenFooterYtd8.Name = "txtBenFooterYtd8"
        Me.txtBenFooterYtd8.OutputFormat = resources.GetString("txtBenFooterYtd8.OutputFormat")
        Me.txtBenFooterYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd8.Text = "txtBenFooterYtd8"
        Me.txtBenFooterYtd8.Top = 1.043307!
        Me.txtBenFooterYtd8.Width = 0.6319444!
        '
        'txtBenFooterYtd9
        '
        Me.txtBenFooterYtd9.CanGrow = False
        Me.txtBenFooterYtd9.Height = 0.1535433!
        Me.txtBenFooterYtd9.Left = 4.640472!
        Me.txtBenFooterYtd9.MultiLine = False
        Me.txtBenFooterYtd9.Name = "txtBenFooterYtd9"
        Me.txtBenFooterYtd9.OutputFormat = resources.GetString("txtBenFooterYtd9.OutputFormat")
        Me.txtBenFooterYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd9.Text = "txtBenFooterYtd9"
        Me.txtBenFooterYtd9.Top = 1.165354!
        Me.txtBenFooterYtd9.Width = 0.6319444!
        '
        'txtBenFooterYtd10
        '
        Me.txtBenFooterYtd10.CanGrow = False
        Me.txtBenFooterYtd10.Height = 0.1535433!
        Me.txtBenFooterYtd10.Left = 4.640472!
        Me.txtBenFooterYtd10.MultiLine = False
        Me.txtBenFooterYtd10.Name = "txtBenFooterYtd10"
        Me.txtBenFooterYtd10.OutputFormat = resources.GetString("txtBenFooterYtd10.OutputFormat")
        Me.txtBenFooterYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd10.Text = "txtBenFooterYtd10"
        Me.txtBenFooterYtd10.Top = 1.287401!
        Me.txtBenFooterYtd10.Width = 0.6319444!
        '
        'txtBenFooterYtd11
        '
        Me.txtBenFooterYtd11.CanGrow = False
        Me.txtBenFooterYtd11.Height = 0.1535433!
        Me.txtBenFooterYtd11.Left = 4.640472!
        Me.txtBenFooterYtd11.MultiLine = False
        Me.txtBenFooterYtd11.Name = "txtBenFooterYtd11"
        Me.txtBenFooterYtd11.OutputFormat = resources.GetString("txtBenFooterYtd11.OutputFormat")
        Me.txtBenFooterYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd11.Text = "txtBenFooterYtd11"
        Me.txtBenFooterYtd11.Top = 1.409449!
        Me.txtBenFooterYtd11.Width = 0.6319444!
        '
        'txtBenFooterYtd12
        '
        Me.txtBenFooterYtd12.CanGrow = False
        Me.txtBenFooterYtd12.Height = 0.1535433!
        Me.txtBenFooterYtd12.Left = 4.640472!
        Me.txtBenFooterYtd12.MultiLine = False
        Me.txtBenFooterYtd12.Name = "txtBenFooterYtd12"
        Me.txtBenFooterYtd12.OutputFormat = resources.GetString("txtBenFooterYtd12.OutputFormat")
        Me.txtBenFooterYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd12.Text = "txtBenFooterYtd12"
        Me.txtBenFooterYtd12.Top = 1.531496!
        Me.txtBenFooterYtd12.Width = 0.6319444!
        '
        'txtDedFooter1
        '
        Me.txtDedFooter1.Height = 0.1535433!
        Me.txtDedFooter1.Left = 5.371528!
        Me.txtDedFooter1.MultiLine = False
        Me.txtDedFooter1.Name = "txtDedFooter1"
        Me.txtDedFooter1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter1.Text = "txtDedFooter1"
        Me.txtDedFooter1.Top = 0.1895833!
        Me.txtDedFooter1.Width = 0.7583333!
        '
        'txtDedFooter2
        '
        Me.txtDedFooter2.Height = 0.1535433!
        Me.txtDedFooter2.Left = 5.371528!
        Me.txtDedFooter2.MultiLine = False
        Me.txtDedFooter2.Name = "txtDedFooter2"
        Me.txtDedFooter2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter2.Text = "txtDedFooter2"
        Me.txtDedFooter2.Top = 0.3129921!
        Me.txtDedFooter2.Width = 0.7583333!
        '
        'txtDedFooter3
        '
        Me.txtDedFooter3.Height = 0.1535433!
        Me.txtDedFooter3.Left = 5.370079!
        Me.txtDedFooter3.MultiLine = False
        Me.txtDedFooter3.Name = "txtDedFooter3"
        Me.txtDedFooter3.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter3.Text = "txtDedFooter3"
        Me.txtDedFooter3.Top = 0.4330709!
        Me.txtDedFooter3.Width = 0.7583333!
        '
        'txtDedFooter4
        '
        Me.txtDedFooter4.Height = 0.126!
        Me.txtDedFooter4.Left = 5.372!
        Me.txtDedFooter4.MultiLine = False
        Me.txtDedFooter4.Name = "txtDedFooter4"
        Me.txtDedFooter4.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter4.Text = "txtDedFooter4"
        Me.txtDedFooter4.Top = 0.5551181!
        Me.txtDedFooter4.Width = 0.7583333!
        '
        'txtDedFooter5
        '
        Me.txtDedFooter5.Height = 0.1535433!
        Me.txtDedFooter5.Left = 5.371528!
        Me.txtDedFooter5.MultiLine = False
        Me.txtDedFooter5.Name = "txtDedFooter5"
        Me.txtDedFooter5.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter5.Text = "txtDedFooter5"
        Me.txtDedFooter5.Top = 0.6771654!
        Me.txtDedFooter5.Width = 0.7583333!
        '
        'txtDedFooter6
        '
        Me.txtDedFooter6.Height = 0.1535433!
        Me.txtDedFooter6.Left = 5.371528!
        Me.txtDedFooter6.MultiLine = False
        Me.txtDedFooter6.Name = "txtDedFooter6"
        Me.txtDedFooter6.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter6.Text = "txtDedFooter6"
        Me.txtDedFooter6.Top = 0.7992125!
        Me.txtDedFooter6.Width = 0.7583333!
        '
        'txtDedFooter7
        '
        Me.txtDedFooter7.Height = 0.1535433!
        Me.txtDedFooter7.Left = 5.371528!
        Me.txtDedFooter7.MultiLine = False
        Me.txtDedFooter7.Name = "txtDedFooter7"
        Me.txtDedFooter7.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter7.Text = "txtDedFooter7"
        Me.txtDedFooter7.Top = 0.9212598!
        Me.txtDedFooter7.Width = 0.7583333!
        '
        'txtDedFooter8
        '
        Me.txtDedFooter8.Height = 0.1535433!
        Me.txtDedFooter8.Left = 5.371528!
        Me.txtDedFooter8.MultiLine = False
        Me.txtDedFooter8.Name = "txtDedFooter8"
        Me.txtDedFooter8.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter8.Text = "txtDedFooter8"
        Me.txtDedFooter8.Top = 1.043307!
        Me.txtDedFooter8.Width = 0.7583333!
        '
        'txtDedFooter9
        '
        Me.txtDedFooter9.Height = 0.1535433!
        Me.txtDedFooter9.Left = 5.371528!
        Me.txtDedFooter9.MultiLine = False
        Me.txtDedFooter9.Name = "txtDedFooter9"
        Me.txtDedFooter9.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter9.Text = "txtDedFooter9"
        Me.txtDedFooter9.Top = 1.165354!
        Me.txtDedFooter9.Width = 0.7583333!
        '
        'txtDedFooter10
        '
        Me.txtDedFooter10.Height = 0.1535433!
        Me.txtDedFooter10.Left = 5.371528!
        Me.txtDedFooter10.MultiLine = False
        Me.txtDedFooter10.Name = "txtDedFooter10"
        Me.txtDedFooter10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter10.Text = "txtDedFooter10"
        Me.txtDedFooter10.Top = 1.287401!
        Me.txtDedFooter10.Width = 0.7583333!
        '
        'txtDedFooter11
        '
        Me.txtDedFooter11.Height = 0.1535433!
        Me.txtDedFooter11.Left = 5.371528!
        Me.txtDedFooter11.MultiLine = False
        Me.txtDedFooter11.Name = "txtDedFooter11"
        Me.txtDedFooter11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter11.Text = "txtDedFooter11"
        Me.txtDedFooter11.Top = 1.409449!
        Me.txtDedFooter11.Width = 0.7583333!
        '
        'txtDedFooter12
        '
        Me.txtDedFooter12.Height = 0.1535433!
        Me.txtDedFooter12.Left = 5.371528!
        Me.txtDedFooter12.MultiLine = False
        Me.txtDedFooter12.Name = "txtDedFooter12"
        Me.txtDedFooter12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter12.Text = "txtDedFooter12"
        Me.txtDedFooter12.Top = 1.531496!
        Me.txtDedFooter12.Width = 0.7583333!
        '
        'txtDedFooterAmt1
        '
        Me.txtDedFooterAmt1.CanGrow = False
        Me.txtDedFooterAmt1.Height = 0.1535433!
        Me.txtDedFooterAmt1.Left = 6.193056!
        Me.txtDedFooterAmt1.MultiLine = False
        Me.txtDedFooterAmt1.Name = "txtDedFooterAmt1"
        Me.txtDedFooterAmt1.OutputFormat = resources.GetString("txtDedFooterAmt1.OutputFormat")
        Me.txtDedFooterAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt1.Text = "txtDedFooterAmt1"
        Me.txtDedFooterAmt1.Top = 0.1895833!
        Me.txtDedFooterAmt1.Width = 0.5604166!
        '
        'txtDedFooterAmt10
        '
        Me.txtDedFooterAmt10.CanGrow = False
        Me.txtDedFooterAmt10.Height = 0.1535433!
        Me.txtDedFooterAmt10.Left = 6.193056!
        Me.txtDedFooterAmt10.MultiLine = False
        Me.txtDedFooterAmt10.Name = "txtDedFooterAmt10"
        Me.txtDedFooterAmt10.OutputFormat = resources.GetString("txtDedFooterAmt10.OutputFormat")
        Me.txtDedFooterAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt10.Text = "txtDedFooterAmt10"
        Me.txtDedFooterAmt10.Top = 1.287401!
        Me.txtDedFooterAmt10.Width = 0.5687501!
        '
        'txtDedFooterAmt11
        '
        Me.txtDedFooterAmt11.CanGrow = False
        Me.txtDedFooterAmt11.Height = 0.1535433!
        Me.txtDedFooterAmt11.Left = 6.193056!
        Me.txtDedFooterAmt11.MultiLine = False
        Me.txtDedFooterAmt11.Name = "txtDedFooterAmt11"
        Me.txtDedFooterAmt11.OutputFormat = resources.GetString("txtDedFooterAmt11.OutputFormat")
        Me.txtDedFooterAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt11.Text = "txtDedFooterAmt11"
        Me.txtDedFooterAmt11.Top = 1.409449!
        Me.txtDedFooterAmt11.Width = 0.5687501!
        '
        'txtDedFooterAmt12
        '
        Me.txtDedFooterAmt12.CanGrow = False
        Me.txtDedFooterAmt12.Height = 0.1535433!
        Me.txtDedFooterAmt12.Left = 6.193056!
        Me.txtDedFooterAmt12.MultiLine = False
        Me.txtDedFooterAmt12.Name = "txtDedFooterAmt12"
        Me.txtDedFooterAmt12.OutputFormat = resources.GetString("txtDedFooterAmt12.OutputFormat")
        Me.txtDedFooterAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt12.Text = "txtDedFooterAmt12"
        Me.txtDedFooterAmt12.Top = 1.531496!
        Me.txtDedFooterAmt12.Width = 0.5687501!
        '
        'txtDedFooterAmt2
        '
        Me.txtDedFooterAmt2.CanGrow = False
        Me.txtDedFooterAmt2.Height = 0.1535433!
        Me.txtDedFooterAmt2.Left = 6.193056!
        Me.txtDedFooterAmt2.MultiLine = False
        Me.txtDedFooterAmt2.Name = "txtDedFooterAmt2"
        Me.txtDedFooterAmt2.OutputFormat = resources.GetString("txtDedFooterAmt2.OutputFormat")
        Me.txtDedFooterAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt2.Text = "txtDedFooterAmt2"
        Me.txtDedFooterAmt2.Top = 0.3110236!
        Me.txtDedFooterAmt2.Width = 0.5687501!
        '
        'txtDedFooterAmt3
        '
        Me.txtDedFooterAmt3.CanGrow = False
        Me.txtDedFooterAmt3.Height = 0.1535433!
        Me.txtDedFooterAmt3.Left = 6.193056!
        Me.txtDedFooterAmt3.MultiLine = False
        Me.txtDedFooterAmt3.Name = "txtDedFooterAmt3"
        Me.txtDedFooterAmt3.OutputFormat = resources.GetString("txtDedFooterAmt3.OutputFormat")
        Me.txtDedFooterAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt3.Text = "txtDedFooterAmt3"
        Me.txtDedFooterAmt3.Top = 0.4330709!
        Me.txtDedFooterAmt3.Width = 0.5687501!
        '
        'txtDedFooterAmt4
        '
        Me.txtDedFooterAmt4.CanGrow = False
        Me.txtDedFooterAmt4.Height = 0.1535433!
        Me.txtDedFooterAmt4.Left = 6.193056!
        Me.txtDedFooterAmt4.MultiLine = False
        Me.txtDedFooterAmt4.Name = "txtDedFooterAmt4"
        Me.txtDedFooterAmt4.OutputFormat = resources.GetString("txtDedFooterAmt4.OutputFormat")
        Me.txtDedFooterAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt4.Text = "txtDedFooterAmt4"
        Me.txtDedFooterAmt4.Top = 0.5551181!
        Me.txtDedFooterAmt4.Width = 0.5687501!
        '
        'txtDedFooterAmt5
        '
        Me.txtDedFooterAmt5.CanGrow = False
        Me.txtDedFooterAmt5.Height = 0.1535433!
        Me.txtDedFooterAmt5.Left = 6.193056!
        Me.txtDedFooterAmt5.MultiLine = False
        Me.txtDedFooterAmt5.Name = "txtDedFooterAmt5"
        Me.txtDedFooterAmt5.OutputFormat = resources.GetString("txtDedFooterAmt5.OutputFormat")
        Me.txtDedFooterAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt5.Text = "txtDedFooterAmt5"
        Me.txtDedFooterAmt5.Top = 0.6771654!
        Me.txtDedFooterAmt5.Width = 0.5687501!
        '
        'txtDedFooterAmt6
        '
        Me.txtDedFooterAmt6.CanGrow = False
        Me.txtDedFooterAmt6.Height = 0.1535433!
        Me.txtDedFooterAmt6.Left = 6.193056!
        Me.txtDedFooterAmt6.MultiLine = False
        Me.txtDedFooterAmt6.Name = "txtDedFooterAmt6"
        Me.txtDedFooterAmt6.OutputFormat = resources.GetString("txtDedFooterAmt6.OutputFormat")
        Me.txtDedFooterAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt6.Text = "txtDedFooterAmt6"
        Me.txtDedFooterAmt6.Top = 0.7992125!
        Me.txtDedFooterAmt6.Width = 0.5687501!
        '
        'txtDedFooterAmt7
        '
        Me.txtDedFooterAmt7.CanGrow = False
        Me.txtDedFooterAmt7.Height = 0.1535433!
        Me.txtDedFooterAmt7.Left = 6.193056!
        Me.txtDedFooterAmt7.MultiLine = False
        Me.txtDedFooterAmt7.Name = "txtDedFooterAmt7"
        Me.txtDedFooterAmt7.OutputFormat = resources.GetString("txtDedFooterAmt7.OutputFormat")
        Me.txtDedFooterAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt7.Text = "txtDedFooterAmt7"
        Me.txtDedFooterAmt7.Top = 0.9212598!
        Me.txtDedFooterAmt7.Width = 0.5687501!
        '
        'txtDedFooterAmt8
        '
        Me.txtDedFooterAmt8.CanGrow = False
        Me.txtDedFooterAmt8.Height = 0.1535433!
        Me.txtDedFooterAmt8.Left = 6.193056!
        Me.txtDedFooterAmt8.MultiLine = False
        Me.txtDedFooterAmt8.Name = "txtDedFooterAmt8"
        Me.txtDedFooterAmt8.OutputFormat = resources.GetString("txtDedFooterAmt8.OutputFormat")
        Me.txtDedFooterAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt8.Text = "txtDedFooterAmt8"
        Me.txtDedFooterAmt8.Top = 1.043307!
        Me.txtDedFooterAmt8.Width = 0.5687501!
        '
        'txtDedFooterAmt9
        '
        Me.txtDedFooterAmt9.CanGrow = False
        Me.txtDedFooterAmt9.Height = 0.1535433!
        Me.txtDedFooterAmt9.Left = 6.193056!
        Me.txtDedFooterAmt9.MultiLine = False
        Me.txtDedFooterAmt9.Name = "txtDedFooterAmt9"
        Me.txtDedFooterAmt9.OutputFormat = resources.GetString("txtDedFooterAmt9.OutputFormat")
        Me.txtDedFooterAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt9.Text = "txtDedFooterAmt9"
        Me.txtDedFooterAmt9.Top = 1.165354!
        Me.txtDedFooterAmt9.Width = 0.5687501!
        '
        'txtDedFooterYtd1
        '
        Me.txtDedFooterYtd1.CanGrow = False
        Me.txtDedFooterYtd1.Height = 0.1535433!
        Me.txtDedFooterYtd1.Left = 6.825!
        Me.txtDedFooterYtd1.MultiLine = False
        Me.txtDedFooterYtd1.Name = "txtDedFooterYtd1"
        Me.txtDedFooterYtd1.OutputFormat = resources.GetString("txtDedFooterYtd1.OutputFormat")
        Me.txtDedFooterYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd1.Text = "txtDedFooterYtd1"
        Me.txtDedFooterYtd1.Top = 0.1895833!
        Me.txtDedFooterYtd1.Width = 0.6319444!
        '
        'txtDedFooterYtd2
        '
        Me.txtDedFooterYtd2.CanGrow = False
        Me.txtDedFooterYtd2.Height = 0.1535433!
        Me.txtDedFooterYtd2.Left = 6.825!
        Me.txtDedFooterYtd2.MultiLine = False
        Me.txtDedFooterYtd2.Name = "txtDedFooterYtd2"
        Me.txtDedFooterYtd2.OutputFormat = resources.GetString("txtDedFooterYtd2.OutputFormat")
        Me.txtDedFooterYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd2.Text = "txtDedFooterYtd2"
        Me.txtDedFooterYtd2.Top = 0.3110236!
        Me.txtDedFooterYtd2.Width = 0.6319444!
        '
        'txtDedFooterYtd3
        '
        Me.txtDedFooterYtd3.CanGrow = False
        Me.txtDedFooterYtd3.Height = 0.1535433!
        Me.txtDedFooterYtd3.Left = 6.825!
        Me.txtDedFooterYtd3.MultiLine = False
        Me.txtDedFooterYtd3.Name = "txtDedFooterYtd3"
        Me.txtDedFooterYtd3.OutputFormat = resources.GetString("txtDedFooterYtd3.OutputFormat")
        Me.txtDedFooterYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd3.Text = "txtDedFooterYtd3"
        Me.txtDedFooterYtd3.Top = 0.4330709!
        Me.txtDedFooterYtd3.Width = 0.6319444!
        '
        'txtDedFooterYtd4
        '
        Me.txtDedFooterYtd4.CanGrow = False
        Me.txtDedFooterYtd4.Height = 0.1535433!
        Me.txtDedFooterYtd4.Left = 6.824148!
        Me.txtDedFooterYtd4.MultiLine = False
        Me.txtDedFooterYtd4.Name = "txtDedFooterYtd4"
        Me.txtDedFooterYtd4.OutputFormat = resources.GetString("txtDedFooterYtd4.OutputFormat")
        Me.txtDedFooterYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd4.Text = "txtDedFooterYtd4"
        Me.txtDedFooterYtd4.Top = 0.5551181!
        Me.txtDedFooterYtd4.Width = 0.6319444!
        '
        'txtDedFooterYtd5
        '
        Me.txtDedFooterYtd5.CanGrow = False
        Me.txtDedFooterYtd5.Height = 0.1535433!
        Me.txtDedFooterYtd5.Left = 6.825!
        Me.txtDedFooterYtd5.MultiLine = False
        Me.txtDedFooterYtd5.Name = "txtDedFooterYtd5"
        Me.txtDedFooterYtd5.OutputFormat = resources.GetString("txtDedFooterYtd5.OutputFormat")
        Me.txtDedFooterYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd5.Text = "txtDedFooterYtd5"
        Me.txtDedFooterYtd5.Top = 0.6771654!
        Me.txtDedFooterYtd5.Width = 0.6319444!
        '
        'txtDedFooterYtd6
        '
        Me.txtDedFooterYtd6.CanGrow = False
        Me.txtDedFooterYtd6.Height = 0.1535433!
        Me.txtDedFooterYtd6.Left = 6.825!
        Me.txtDedFooterYtd6.MultiLine = False
        Me.txtDedFooterYtd6.Name = "txtDedFooterYtd6"
        Me.txtDedFooterYtd6.OutputFormat = resources.GetString("txtDedFooterYtd6.OutputFormat")
        Me.txtDedFooterYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd6.Text = "txtDedFooterYtd6"
        Me.txtDedFooterYtd6.Top = 0.7992125!
        Me.txtDedFooterYtd6.Width = 0.6319444!
        '
        'txtDedFooterYtd7
        '
        Me.txtDedFooterYtd7.CanGrow = False
        Me.txtDedFooterYtd7.Height = 0.1535433!
        Me.txtDedFooterYtd7.Left = 6.825!
        Me.txtDedFooterYtd7.MultiLine = False
        Me.txtDedFooterYtd7.Name = "txtDedFooterYtd7"
        Me.txtDedFooterYtd7.OutputFormat = resources.GetString("txtDedFooterYtd7.OutputFormat")
        Me.txtDedFooterYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd7.Text = "txtDedFooterYtd7"
        Me.txtDedFooterYtd7.Top = 0.9212598!
        Me.txtDedFooterYtd7.Width = 0.6319444!
        '
        'txtDedFooterYtd8
        '
        Me.txtDedFooterYtd8.CanGrow = False
        Me.txtDedFooterYtd8.Height = 0.1535433!
        Me.txtDedFooterYtd8.Left = 6.825!
        Me.txtDedFooterYtd8.MultiLine = False
        Me.txtDedFooterYtd8.Name = "txtDedFooterYtd8"
        Me.txtDedFooterYtd8.OutputFormat = resources.GetString("txtDedFooterYtd8.OutputFormat")
        Me.txtDedFooterYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd8.Text = "txtDedFooterYtd8"
        Me.txtDedFooterYtd8.Top = 1.043307!
        Me.txtDedFooterYtd8.Width = 0.6319444!
        '
        'txtDedFooterYtd9
        '
        Me.txtDedFooterYtd9.CanGrow = False
        Me.txtDedFooterYtd9.Height = 0.1535433!
        Me.txtDedFooterYtd9.Left = 6.825!
        Me.txtDedFooterYtd9.MultiLine = False
        Me.txtDedFooterYtd9.Name = "txtDedFooterYtd9"
        Me.txtDedFooterYtd9.OutputFormat = resources.GetString("txtDedFooterYtd9.OutputFormat")
        Me.txtDedFooterYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd9.Text = "txtDedFooterYtd9"
        Me.txtDedFooterYtd9.Top = 1.165354!
        Me.txtDedFooterYtd9.Width = 0.6319444!
        '
        'txtDedFooterYtd10
        '
        Me.txtDedFooterYtd10.CanGrow = False
        Me.txtDedFooterYtd10.Height = 0.1535433!
        Me.txtDedFooterYtd10.Left = 6.825!
        Me.txtDedFooterYtd10.MultiLine = False
        Me.txtDedFooterYtd10.Name = "txtDedFooterYtd10"
        Me.txtDedFooterYtd10.OutputFormat = resources.GetString("txtDedFooterYtd10.OutputFormat")
        Me.txtDedFooterYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd10.Text = "txtDedFooterYtd10"
        Me.txtDedFooterYtd10.Top = 1.287401!
        Me.txtDedFooterYtd10.Width = 0.6319444!
        '
        'txtDedFooterYtd11
        '
        Me.txtDedFooterYtd11.CanGrow = False
        Me.txtDedFooterYtd11.Height = 0.1535433!
        Me.txtDedFooterYtd11.Left = 6.825!
        Me.txtDedFooterYtd11.MultiLine = False
        Me.txtDedFooterYtd11.Name = "txtDedFooterYtd11"
        Me.txtDedFooterYtd11.OutputFormat = resources.GetString("txtDedFooterYtd11.OutputFormat")
        Me.txtDedFooterYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd11.Text = "txtDedFooterYtd11"
        Me.txtDedFooterYtd11.Top = 1.409449!
        Me.txtDedFooterYtd11.Width = 0.6319444!
        '
        'txtDedFooterYtd12
        '
        Me.txtDedFooterYtd12.CanGrow = False
        Me.txtDedFooterYtd12.Height = 0.1535433!
        Me.txtDedFooterYtd12.Left = 6.825!
        Me.txtDedFooterYtd12.MultiLine = False
        Me.txtDedFooterYtd12.Name = "txtDedFooterYtd12"
        Me.txtDedFooterYtd12.OutputFormat = resources.GetString("txtDedFooterYtd12.OutputFormat")
        Me.txtDedFooterYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd12.Text = "txtDedFooterYtd12"
        Me.txtDedFooterYtd12.Top = 1.531496!
        Me.txtDedFooterYtd12.Width = 0.6319444!
        '
        'txtPayFooter13
        '
        Me.txtPayFooter13.Height = 0.1535433!
        Me.txtPayFooter13.Left = 0!
        Me.txtPayFooter13.MultiLine = False
        Me.txtPayFooter13.Name = "txtPayFooter13"
        Me.txtPayFooter13.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter13.Text = "txtPayFooter13"
        Me.txtPayFooter13.Top = 1.653543!
        Me.txtPayFooter13.Width = 0.7583333!
        '
        'txtPayFooter14
        '
        Me.txtPayFooter14.Height = 0.1535433!
        Me.txtPayFooter14.Left = 0!
        Me.txtPayFooter14.MultiLine = False
        Me.txtPayFooter14.Name = "txtPayFooter14"
        Me.txtPayFooter14.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter14.Text = "txtPayFooter14"
        Me.txtPayFooter14.Top = 1.775591!
        Me.txtPayFooter14.Width = 0.7583333!
        '
        'txtPayFooter15
        '
        Me.txtPayFooter15.Height = 0.1535433!
        Me.txtPayFooter15.Left = 0!
        Me.txtPayFooter15.MultiLine = False
        Me.txtPayFooter15.Name = "txtPayFooter15"
        Me.txtPayFooter15.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter15.Text = "txtPayFooter15"
        Me.txtPayFooter15.Top = 1.897637!
        Me.txtPayFooter15.Width = 0.7583333!
        '
        'txtPayFooter16
        '
        Me.txtPayFooter16.Height = 0.1535433!
        Me.txtPayFooter16.Left = 0!
        Me.txtPayFooter16.MultiLine = False
        Me.txtPayFooter16.Name = "txtPayFooter16"
        Me.txtPayFooter16.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter16.Text = "txtPayFooter16"
        Me.txtPayFooter16.Top = 2.019685!
        Me.txtPayFooter16.Width = 0.7583333!
        '
        'txtPayFooter17
        '
        Me.txtPayFooter17.Height = 0.1535433!
        Me.txtPayFooter17.Left = 0!
        Me.txtPayFooter17.MultiLine = False
        Me.txtPayFooter17.Name = "txtPayFooter17"
        Me.txtPayFooter17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter17.Text = "txtPayFooter17"
        Me.txtPayFooter17.Top = 2.141733!
        Me.txtPayFooter17.Width = 0.7583333!
        '
        'txtPayFooter18
        '
        Me.txtPayFooter18.Height = 0.1535433!
        Me.txtPayFooter18.Left = 0!
        Me.txtPayFooter18.MultiLine = False
        Me.txtPayFooter18.Name = "txtPayFooter18"
        Me.txtPayFooter18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtPayFooter18.Text = "txtPayFooter18"
        Me.txtPayFooter18.Top = 2.26378!
        Me.txtPayFooter18.Width = 0.7583333!
        '
        'txtHoursFooter13
        '
        Me.txtHoursFooter13.CanGrow = False
        Me.txtHoursFooter13.Height = 0.1535433!
        Me.txtHoursFooter13.Left = 0.8215278!
        Me.txtHoursFooter13.MultiLine = False
        Me.txtHoursFooter13.Name = "txtHoursFooter13"
        Me.txtHoursFooter13.OutputFormat = resources.GetString("txtHoursFooter13.OutputFormat")
        Me.txtHoursFooter13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter13.Text = "txtHoursFooter13"
        Me.txtHoursFooter13.Top = 1.653543!
        Me.txtHoursFooter13.Width = 0.5055556!
        '
        'txtHoursFooter14
        '
        Me.txtHoursFooter14.CanGrow = False
        Me.txtHoursFooter14.Height = 0.1535433!
        Me.txtHoursFooter14.Left = 0.8215278!
        Me.txtHoursFooter14.MultiLine = False
        Me.txtHoursFooter14.Name = "txtHoursFooter14"
        Me.txtHoursFooter14.OutputFormat = resources.GetString("txtHoursFooter14.OutputFormat")
        Me.txtHoursFooter14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter14.Text = "txtHoursFooter14"
        Me.txtHoursFooter14.Top = 1.775591!
        Me.txtHoursFooter14.Width = 0.5055556!
        '
        'txtHoursFooter15
        '
        Me.txtHoursFooter15.CanGrow = False
        Me.txtHoursFooter15.Height = 0.1535433!
        Me.txtHoursFooter15.Left = 0.8215278!
        Me.txtHoursFooter15.MultiLine = False
        Me.txtHoursFooter15.Name = "txtHoursFooter15"
        Me.txtHoursFooter15.OutputFormat = resources.GetString("txtHoursFooter15.OutputFormat")
        Me.txtHoursFooter15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter15.Text = "txtHoursFooter15"
        Me.txtHoursFooter15.Top = 1.897637!
        Me.txtHoursFooter15.Width = 0.5055556!
        '
        'txtHoursFooter16
        '
        Me.txtHoursFooter16.CanGrow = False
        Me.txtHoursFooter16.Height = 0.1535433!
        Me.txtHoursFooter16.Left = 0.8215278!
        Me.txtHoursFooter16.MultiLine = False
        Me.txtHoursFooter16.Name = "txtHoursFooter16"
        Me.txtHoursFooter16.OutputFormat = resources.GetString("txtHoursFooter16.OutputFormat")
        Me.txtHoursFooter16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter16.Text = "txtHoursFooter16"
        Me.txtHoursFooter16.Top = 2.019685!
        Me.txtHoursFooter16.Width = 0.5055556!
        '
        'txtHoursFooter17
        '
        Me.txtHoursFooter17.CanGrow = False
        Me.txtHoursFooter17.Height = 0.1535433!
        Me.txtHoursFooter17.Left = 0.8215278!
        Me.txtHoursFooter17.MultiLine = False
        Me.txtHoursFooter17.Name = "txtHoursFooter17"
        Me.txtHoursFooter17.OutputFormat = resources.GetString("txtHoursFooter17.OutputFormat")
        Me.txtHoursFooter17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter17.Text = "txtHoursFooter17"
        Me.txtHoursFooter17.Top = 2.141733!
        Me.txtHoursFooter17.Width = 0.5055556!
        '
        'txtHoursFooter18
        '
        Me.txtHoursFooter18.CanGrow = False
        Me.txtHoursFooter18.Height = 0.1535433!
        Me.txtHoursFooter18.Left = 0.8215278!
        Me.txtHoursFooter18.MultiLine = False
        Me.txtHoursFooter18.Name = "txtHoursFooter18"
        Me.txtHoursFooter18.OutputFormat = resources.GetString("txtHoursFooter18.OutputFormat")
        Me.txtHoursFooter18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtHoursFooter18.Text = "txtHoursFooter18"
        Me.txtHoursFooter18.Top = 2.26378!
        Me.txtHoursFooter18.Width = 0.5055556!
        '
        'txtPayFooterAmt13
        '
        Me.txtPayFooterAmt13.CanGrow = False
        Me.txtPayFooterAmt13.Height = 0.1535433!
        Me.txtPayFooterAmt13.Left = 1.814195!
        Me.txtPayFooterAmt13.MultiLine = False
        Me.txtPayFooterAmt13.Name = "txtPayFooterAmt13"
        Me.txtPayFooterAmt13.OutputFormat = resources.GetString("txtPayFooterAmt13.OutputFormat")
        Me.txtPayFooterAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt13.Text = "txtPayFooterAmt13"
        Me.txtPayFooterAmt13.Top = 1.653543!
        Me.txtPayFooterAmt13.Width = 0.5687501!
        '
        'txtPayFooterAmt14
        '
        Me.txtPayFooterAmt14.CanGrow = False
        Me.txtPayFooterAmt14.Height = 0.1535433!
        Me.txtPayFooterAmt14.Left = 1.814195!
        Me.txtPayFooterAmt14.MultiLine = False
        Me.txtPayFooterAmt14.Name = "txtPayFooterAmt14"
        Me.txtPayFooterAmt14.OutputFormat = resources.GetString("txtPayFooterAmt14.OutputFormat")
        Me.txtPayFooterAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt14.Text = "txtPayFooterAmt14"
        Me.txtPayFooterAmt14.Top = 1.775591!
        Me.txtPayFooterAmt14.Width = 0.5687501!
        '
        'txtPayFooterAmt15
        '
        Me.txtPayFooterAmt15.CanGrow = False
        Me.txtPayFooterAmt15.Height = 0.1535433!
        Me.txtPayFooterAmt15.Left = 1.814195!
        Me.txtPayFooterAmt15.MultiLine = False
        Me.txtPayFooterAmt15.Name = "txtPayFooterAmt15"
        Me.txtPayFooterAmt15.OutputFormat = resources.GetString("txtPayFooterAmt15.OutputFormat")
        Me.txtPayFooterAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt15.Text = "txtPayFooterAmt15"
        Me.txtPayFooterAmt15.Top = 1.897637!
        Me.txtPayFooterAmt15.Width = 0.5687501!
        '
        'txtPayFooterAmt16
        '
        Me.txtPayFooterAmt16.CanGrow = False
        Me.txtPayFooterAmt16.Height = 0.1535433!
        Me.txtPayFooterAmt16.Left = 1.814195!
        Me.txtPayFooterAmt16.MultiLine = False
        Me.txtPayFooterAmt16.Name = "txtPayFooterAmt16"
        Me.txtPayFooterAmt16.OutputFormat = resources.GetString("txtPayFooterAmt16.OutputFormat")
        Me.txtPayFooterAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt16.Text = "txtPayFooterAmt16"
        Me.txtPayFooterAmt16.Top = 2.019685!
        Me.txtPayFooterAmt16.Width = 0.5687501!
        '
        'txtPayFooterAmt17
        '
        Me.txtPayFooterAmt17.CanGrow = False
        Me.txtPayFooterAmt17.Height = 0.1535433!
        Me.txtPayFooterAmt17.Left = 1.814195!
        Me.txtPayFooterAmt17.MultiLine = False
        Me.txtPayFooterAmt17.Name = "txtPayFooterAmt17"
        Me.txtPayFooterAmt17.OutputFormat = resources.GetString("txtPayFooterAmt17.OutputFormat")
        Me.txtPayFooterAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt17.Text = "txtPayFooterAmt17"
        Me.txtPayFooterAmt17.Top = 2.141733!
        Me.txtPayFooterAmt17.Width = 0.5687501!
        '
        'txtPayFooterAmt18
        '
        Me.txtPayFooterAmt18.CanGrow = False
        Me.txtPayFooterAmt18.Height = 0.1535433!
        Me.txtPayFooterAmt18.Left = 1.816!
        Me.txtPayFooterAmt18.MultiLine = False
        Me.txtPayFooterAmt18.Name = "txtPayFooterAmt18"
        Me.txtPayFooterAmt18.OutputFormat = resources.GetString("txtPayFooterAmt18.OutputFormat")
        Me.txtPayFooterAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt18.Text = "txtPayFooterAmt18"
        Me.txtPayFooterAmt18.Top = 2.264!
        Me.txtPayFooterAmt18.Width = 0.5687501!
        '
        'txtPayFooterYtd13
        '
        Me.txtPayFooterYtd13.CanGrow = False
        Me.txtPayFooterYtd13.Height = 0.1535433!
        Me.txtPayFooterYtd13.Left = 2.446139!
        Me.txtPayFooterYtd13.MultiLine = False
        Me.txtPayFooterYtd13.Name = "txtPayFooterYtd13"
        Me.txtPayFooterYtd13.OutputFormat = resources.GetString("txtPayFooterYtd13.OutputFormat")
        Me.txtPayFooterYtd13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterYtd13.Text = "txtPayFooterYtd13"
        Me.txtPayFooterYtd13.Top = 1.653543!
        Me.txtPayFooterYtd13.Width = 0.6319444!
        '
        'txtPayFooterYtd14
        '
        Me.txtPayFooterYtd14.CanGrow = False
        Me.txtPayFooterYtd14.Height = 0.1535433!
        Me.txtPayFooterYtd14.Left = 2.446139!
        Me.txtPayFooterYtd14.MultiLine = False
        Me.txtPayFooterYtd14.Name = "txtPayFooterYtd14"
        Me.txtPayFooterYtd14.OutputFormat = resources.GetString("txtPayFooterYtd14.OutputFormat")
        Me.txtPayFooterYtd14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterYtd14.Text = "txtPayFooterYtd14"
        Me.txtPayFooterYtd14.Top = 1.775591!
        Me.txtPayFooterYtd14.Width = 0.6319444!
        '
        'txtPayFooterYtd15
        '
        Me.txtPayFooterYtd15.CanGrow = False
        Me.txtPayFooterYtd15.Height = 0.1535433!
        Me.txtPayFooterYtd15.Left = 2.446139!
        Me.txtPayFooterYtd15.MultiLine = False
        Me.txtPayFooterYtd15.Name = "txtPayFooterYtd15"
        Me.txtPayFooterYtd15.OutputFormat = resources.GetString("txtPayFooterYtd15.OutputFormat")
        Me.txtPayFooterYtd15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterYtd15.Text = "txtPayFooterYtd15"
        Me.txtPayFooterYtd15.Top = 1.897637!
        Me.txtPayFooterYtd15.Width = 0.6319444!
        '
        'txtPayFooterYtd16
        '
        Me.txtPayFooterYtd16.CanGrow = False
        Me.txtPayFooterYtd16.Height = 0.1535433!
        Me.txtPayFooterYtd16.Left = 2.446139!
        Me.txtPayFooterYtd16.MultiLine = False
        Me.txtPayFooterYtd16.Name = "txtPayFooterYtd16"
        Me.txtPayFooterYtd16.OutputFormat = resources.GetString("txtPayFooterYtd16.OutputFormat")
        Me.txtPayFooterYtd16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterYtd16.Text = "txtPayFooterYtd16"
        Me.txtPayFooterYtd16.Top = 2.019685!
        Me.txtPayFooterYtd16.Width = 0.6319444!
        '
        'txtPayFooterYtd17
        '
        Me.txtPayFooterYtd17.CanGrow = False
        Me.txtPayFooterYtd17.Height = 0.1535433!
        Me.txtPayFooterYtd17.Left = 2.446139!
        Me.txtPayFooterYtd17.MultiLine = False
        Me.txtPayFooterYtd17.Name = "txtPayFooterYtd17"
        Me.txtPayFooterYtd17.OutputFormat = resources.GetString("txtPayFooterYtd17.OutputFormat")
        Me.txtPayFooterYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterYtd17.Text = "txtPayFooterYtd17"
        Me.txtPayFooterYtd17.Top = 2.141733!
        Me.txtPayFooterYtd17.Width = 0.6319444!
        '
        'txtPayFooterYtd18
        '
        Me.txtPayFooterYtd18.CanGrow = False
        Me.txtPayFooterYtd18.Height = 0.1535433!
        Me.txtPayFooterYtd18.Left = 2.446139!
        Me.txtPayFooterYtd18.MultiLine = False
        Me.txtPayFooterYtd18.Name = "txtPayFooterYtd18"
        Me.txtPayFooterYtd18.OutputFormat = resources.GetString("txtPayFooterYtd18.OutputFormat")
        Me.txtPayFooterYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterYtd18.Text = "txtPayFooterYtd18"
        Me.txtPayFooterYtd18.Top = 2.26378!
        Me.txtPayFooterYtd18.Width = 0.6319444!
        '
        'txtBenFooter13
        '
        Me.txtBenFooter13.Height = 0.1535433!
        Me.txtBenFooter13.Left = 3.187!
        Me.txtBenFooter13.MultiLine = False
        Me.txtBenFooter13.Name = "txtBenFooter13"
        Me.txtBenFooter13.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter13.Text = "txtBenFooter13"
        Me.txtBenFooter13.Top = 1.653543!
        Me.txtBenFooter13.Width = 0.7583333!
        '
        'txtBenFooter14
        '
        Me.txtBenFooter14.Height = 0.1535433!
        Me.txtBenFooter14.Left = 3.187!
        Me.txtBenFooter14.MultiLine = False
        Me.txtBenFooter14.Name = "txtBenFooter14"
        Me.txtBenFooter14.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter14.Text = "txtBenFooter14"
        Me.txtBenFooter14.Top = 1.775591!
        Me.txtBenFooter14.Width = 0.7583333!
        '
        'txtBenFooter15
        '
        Me.txtBenFooter15.Height = 0.1535433!
        Me.txtBenFooter15.Left = 3.187!
        Me.txtBenFooter15.MultiLine = False
        Me.txtBenFooter15.Name = "txtBenFooter15"
        Me.txtBenFooter15.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter15.Text = "txtBenFooter15"
        Me.txtBenFooter15.Top = 1.897637!
        Me.txtBenFooter15.Width = 0.7583333!
        '
        'txtBenFooter16
        '
        Me.txtBenFooter16.Height = 0.1535433!
        Me.txtBenFooter16.Left = 3.187!
        Me.txtBenFooter16.MultiLine = False
        Me.txtBenFooter16.Name = "txtBenFooter16"
        Me.txtBenFooter16.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter16.Text = "txtBenFooter16"
        Me.txtBenFooter16.Top = 2.019685!
        Me.txtBenFooter16.Width = 0.7583333!
        '
        'txtBenFooter17
        '
        Me.txtBenFooter17.Height = 0.1535433!
        Me.txtBenFooter17.Left = 3.187!
        Me.txtBenFooter17.MultiLine = False

    End Sub

End Class
