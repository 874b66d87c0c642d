Partial Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart15()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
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
        Me.txtPayFooter13.Left = 0.0!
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
        Me.txtPayFooter14.Left = 0.0!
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
        Me.txtPayFooter15.Left = 0.0!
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
        Me.txtPayFooter16.Left = 0.0!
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
        Me.txtPayFooter17.Left = 0.0!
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
        Me.txtPayFooter18.Left = 0.0!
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
        Me.txtPayFooterAmt13.Left = 1.829195!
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
        Me.txtPayFooterAmt14.Left = 1.829195!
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
        Me.txtPayFooterAmt15.Left = 1.829195!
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
        Me.txtPayFooterAmt16.Left = 1.829195!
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
        Me.txtPayFooterAmt17.Left = 1.829195!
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
        Me.txtPayFooterAmt18.Left = 1.841476!
        Me.txtPayFooterAmt18.MultiLine = False
        Me.txtPayFooterAmt18.Name = "txtPayFooterAmt18"
        Me.txtPayFooterAmt18.OutputFormat = resources.GetString("txtPayFooterAmt18.OutputFormat")
        Me.txtPayFooterAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtPayFooterAmt18.Text = "txtPayFooterAmt18"
        Me.txtPayFooterAmt18.Top = 2.26378!
        Me.txtPayFooterAmt18.Width = 0.5687501!
        '
        'txtPayFooterYtd13
        '
        Me.txtPayFooterYtd13.CanGrow = False
        Me.txtPayFooterYtd13.Height = 0.1535433!
        Me.txtPayFooterYtd13.Left = 2.461139!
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
        Me.txtPayFooterYtd14.Left = 2.461139!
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
        Me.txtPayFooterYtd15.Left = 2.461139!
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
        Me.txtPayFooterYtd16.Left = 2.461139!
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
        Me.txtPayFooterYtd17.Left = 2.461139!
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
        Me.txtPayFooterYtd18.Left = 2.461139!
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
        Me.txtBenFooter13.Left = 3.192!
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
        Me.txtBenFooter14.Left = 3.192!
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
        Me.txtBenFooter15.Left = 3.192!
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
        Me.txtBenFooter16.Left = 3.192!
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
        Me.txtBenFooter17.Left = 3.192!
        Me.txtBenFooter17.MultiLine = False
        Me.txtBenFooter17.Name = "txtBenFooter17"
        Me.txtBenFooter17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter17.Text = "txtBenFooter17"
        Me.txtBenFooter17.Top = 2.141733!
        Me.txtBenFooter17.Width = 0.7583333!
        '
        'txtBenFooter18
        '
        Me.txtBenFooter18.Height = 0.1535433!
        Me.txtBenFooter18.Left = 3.192!
        Me.txtBenFooter18.MultiLine = False
        Me.txtBenFooter18.Name = "txtBenFooter18"
        Me.txtBenFooter18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter18.Text = "txtBenFooter18"
        Me.txtBenFooter18.Top = 2.26378!
        Me.txtBenFooter18.Width = 0.7583333!
        '
        'txtBenFooterAmt13
        '
        Me.txtBenFooterAmt13.CanGrow = False
        Me.txtBenFooterAmt13.Height = 0.1535433!
        Me.txtBenFooterAmt13.Left = 4.013527!
        Me.txtBenFooterAmt13.MultiLine = False
        Me.txtBenFooterAmt13.Name = "txtBenFooterAmt13"
        Me.txtBenFooterAmt13.OutputFormat = resources.GetString("txtBenFooterAmt13.OutputFormat")
        Me.txtBenFooterAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterAmt13.Text = "txtBenFooterAmt13"
        Me.txtBenFooterAmt13.Top = 1.653543!
        Me.txtBenFooterAmt13.Width = 0.5687501!
        '
        'txtBenFooterAmt14
        '
        Me.txtBenFooterAmt14.CanGrow = False
        Me.txtBenFooterAmt14.Height = 0.1535433!
        Me.txtBenFooterAmt14.Left = 4.013527!
        Me.txtBenFooterAmt14.MultiLine = False
        Me.txtBenFooterAmt14.Name = "txtBenFooterAmt14"
        Me.txtBenFooterAmt14.OutputFormat = resources.GetString("txtBenFooterAmt14.OutputFormat")
        Me.txtBenFooterAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterAmt14.Text = "txtBenFooterAmt14"
        Me.txtBenFooterAmt14.Top = 1.775591!
        Me.txtBenFooterAmt14.Width = 0.5687501!
        '
        'txtBenFooterAmt15
        '
        Me.txtBenFooterAmt15.CanGrow = False
        Me.txtBenFooterAmt15.Height = 0.1535433!
        Me.txtBenFooterAmt15.Left = 4.013527!
        Me.txtBenFooterAmt15.MultiLine = False
        Me.txtBenFooterAmt15.Name = "txtBenFooterAmt15"
        Me.txtBenFooterAmt15.OutputFormat = resources.GetString("txtBenFooterAmt15.OutputFormat")
        Me.txtBenFooterAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterAmt15.Text = "txtBenFooterAmt15"
        Me.txtBenFooterAmt15.Top = 1.897637!
        Me.txtBenFooterAmt15.Width = 0.5687501!
        '
        'txtBenFooterAmt16
        '
        Me.txtBenFooterAmt16.CanGrow = False
        Me.txtBenFooterAmt16.Height = 0.1535433!
        Me.txtBenFooterAmt16.Left = 4.013527!
        Me.txtBenFooterAmt16.MultiLine = False
        Me.txtBenFooterAmt16.Name = "txtBenFooterAmt16"
        Me.txtBenFooterAmt16.OutputFormat = resources.GetString("txtBenFooterAmt16.OutputFormat")
        Me.txtBenFooterAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterAmt16.Text = "txtBenFooterAmt16"
        Me.txtBenFooterAmt16.Top = 2.019685!
        Me.txtBenFooterAmt16.Width = 0.5687501!
        '
        'txtBenFooterAmt17
        '
        Me.txtBenFooterAmt17.CanGrow = False
        Me.txtBenFooterAmt17.Height = 0.1535433!
        Me.txtBenFooterAmt17.Left = 4.013527!
        Me.txtBenFooterAmt17.MultiLine = False
        Me.txtBenFooterAmt17.Name = "txtBenFooterAmt17"
        Me.txtBenFooterAmt17.OutputFormat = resources.GetString("txtBenFooterAmt17.OutputFormat")
        Me.txtBenFooterAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterAmt17.Text = "txtBenFooterAmt17"
        Me.txtBenFooterAmt17.Top = 2.141733!
        Me.txtBenFooterAmt17.Width = 0.5687501!
        '
        'txtBenFooterAmt18
        '
        Me.txtBenFooterAmt18.CanGrow = False
        Me.txtBenFooterAmt18.Height = 0.1535433!
        Me.txtBenFooterAmt18.Left = 4.013527!
        Me.txtBenFooterAmt18.MultiLine = False
        Me.txtBenFooterAmt18.Name = "txtBenFooterAmt18"
        Me.txtBenFooterAmt18.OutputFormat = resources.GetString("txtBenFooterAmt18.OutputFormat")
        Me.txtBenFooterAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterAmt18.Text = "txtBenFooterAmt18"
        Me.txtBenFooterAmt18.Top = 2.26378!
        Me.txtBenFooterAmt18.Width = 0.5687501!
        '
        'txtBenFooterYtd13
        '
        Me.txtBenFooterYtd13.CanGrow = False
        Me.txtBenFooterYtd13.Height = 0.1535433!
        Me.txtBenFooterYtd13.Left = 4.645472!
        Me.txtBenFooterYtd13.MultiLine = False
        Me.txtBenFooterYtd13.Name = "txtBenFooterYtd13"
        Me.txtBenFooterYtd13.OutputFormat = resources.GetString("txtBenFooterYtd13.OutputFormat")
        Me.txtBenFooterYtd13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd13.Text = "txtBenFooterYtd13"
        Me.txtBenFooterYtd13.Top = 1.653543!
        Me.txtBenFooterYtd13.Width = 0.6319444!
        '
        'txtBenFooterYtd14
        '
        Me.txtBenFooterYtd14.CanGrow = False
        Me.txtBenFooterYtd14.Height = 0.1535433!
        Me.txtBenFooterYtd14.Left = 4.645472!
        Me.txtBenFooterYtd14.MultiLine = False
        Me.txtBenFooterYtd14.Name = "txtBenFooterYtd14"
        Me.txtBenFooterYtd14.OutputFormat = resources.GetString("txtBenFooterYtd14.OutputFormat")
        Me.txtBenFooterYtd14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd14.Text = "txtBenFooterYtd14"
        Me.txtBenFooterYtd14.Top = 1.775591!
        Me.txtBenFooterYtd14.Width = 0.6319444!
        '
        'txtBenFooterYtd15
        '
        Me.txtBenFooterYtd15.CanGrow = False
        Me.txtBenFooterYtd15.Height = 0.1535433!
        Me.txtBenFooterYtd15.Left = 4.645472!
        Me.txtBenFooterYtd15.MultiLine = False
        Me.txtBenFooterYtd15.Name = "txtBenFooterYtd15"
        Me.txtBenFooterYtd15.OutputFormat = resources.GetString("txtBenFooterYtd15.OutputFormat")
        Me.txtBenFooterYtd15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd15.Text = "txtBenFooterYtd15"
        Me.txtBenFooterYtd15.Top = 1.897637!
        Me.txtBenFooterYtd15.Width = 0.6319444!
        '
        'txtBenFooterYtd16
        '
        Me.txtBenFooterYtd16.CanGrow = False
        Me.txtBenFooterYtd16.Height = 0.1535433!
        Me.txtBenFooterYtd16.Left = 4.645472!
        Me.txtBenFooterYtd16.MultiLine = False
        Me.txtBenFooterYtd16.Name = "txtBenFooterYtd16"
        Me.txtBenFooterYtd16.OutputFormat = resources.GetString("txtBenFooterYtd16.OutputFormat")
        Me.txtBenFooterYtd16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd16.Text = "txtBenFooterYtd16"
        Me.txtBenFooterYtd16.Top = 2.019685!
        Me.txtBenFooterYtd16.Width = 0.6319444!
        '
        'txtBenFooterYtd17
        '
        Me.txtBenFooterYtd17.CanGrow = False
        Me.txtBenFooterYtd17.Height = 0.1535433!
        Me.txtBenFooterYtd17.Left = 4.645472!
        Me.txtBenFooterYtd17.MultiLine = False
        Me.txtBenFooterYtd17.Name = "txtBenFooterYtd17"
        Me.txtBenFooterYtd17.OutputFormat = resources.GetString("txtBenFooterYtd17.OutputFormat")
        Me.txtBenFooterYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd17.Text = "txtBenFooterYtd17"
        Me.txtBenFooterYtd17.Top = 2.141733!
        Me.txtBenFooterYtd17.Width = 0.6319444!
        '
        'txtBenFooterYtd18
        '
        Me.txtBenFooterYtd18.CanGrow = False
        Me.txtBenFooterYtd18.Height = 0.1535433!
        Me.txtBenFooterYtd18.Left = 4.645472!
        Me.txtBenFooterYtd18.MultiLine = False
        Me.txtBenFooterYtd18.Name = "txtBenFooterYtd18"
        Me.txtBenFooterYtd18.OutputFormat = resources.GetString("txtBenFooterYtd18.OutputFormat")
        Me.txtBenFooterYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtBenFooterYtd18.Text = "txtBenFooterYtd18"
        Me.txtBenFooterYtd18.Top = 2.26378!
        Me.txtBenFooterYtd18.Width = 0.6319444!
        '
        'txtDedFooter13
        '
        Me.txtDedFooter13.Height = 0.1535433!
        Me.txtDedFooter13.Left = 5.371528!
        Me.txtDedFooter13.MultiLine = False
        Me.txtDedFooter13.Name = "txtDedFooter13"
        Me.txtDedFooter13.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter13.Text = "txtDedFooter13"
        Me.txtDedFooter13.Top = 1.653543!
        Me.txtDedFooter13.Width = 0.7583333!
        '
        'txtDedFooter14
        '
        Me.txtDedFooter14.Height = 0.1535433!
        Me.txtDedFooter14.Left = 5.371528!
        Me.txtDedFooter14.MultiLine = False
        Me.txtDedFooter14.Name = "txtDedFooter14"
        Me.txtDedFooter14.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter14.Text = "txtDedFooter14"
        Me.txtDedFooter14.Top = 1.775591!
        Me.txtDedFooter14.Width = 0.7583333!
        '
        'txtDedFooter15
        '
        Me.txtDedFooter15.Height = 0.1535433!
        Me.txtDedFooter15.Left = 5.371528!
        Me.txtDedFooter15.MultiLine = False
        Me.txtDedFooter15.Name = "txtDedFooter15"
        Me.txtDedFooter15.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter15.Text = "txtDedFooter15"
        Me.txtDedFooter15.Top = 1.897637!
        Me.txtDedFooter15.Width = 0.7583333!
        '
        'txtDedFooter16
        '
        Me.txtDedFooter16.Height = 0.1535433!
        Me.txtDedFooter16.Left = 5.371528!
        Me.txtDedFooter16.MultiLine = False
        Me.txtDedFooter16.Name = "txtDedFooter16"
        Me.txtDedFooter16.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter16.Text = "txtDedFooter16"
        Me.txtDedFooter16.Top = 2.019685!
        Me.txtDedFooter16.Width = 0.7583333!
        '
        'txtDedFooter17
        '
        Me.txtDedFooter17.Height = 0.1535433!
        Me.txtDedFooter17.Left = 5.371528!
        Me.txtDedFooter17.MultiLine = False
        Me.txtDedFooter17.Name = "txtDedFooter17"
        Me.txtDedFooter17.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter17.Text = "txtDedFooter17"
        Me.txtDedFooter17.Top = 2.141733!
        Me.txtDedFooter17.Width = 0.7583333!
        '
        'txtDedFooter18
        '
        Me.txtDedFooter18.Height = 0.1535433!
        Me.txtDedFooter18.Left = 5.371528!
        Me.txtDedFooter18.MultiLine = False
        Me.txtDedFooter18.Name = "txtDedFooter18"
        Me.txtDedFooter18.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtDedFooter18.Text = "txtDedFooter18"
        Me.txtDedFooter18.Top = 2.26378!
        Me.txtDedFooter18.Width = 0.7583333!
        '
        'txtDedFooterAmt13
        '
        Me.txtDedFooterAmt13.CanGrow = False
        Me.txtDedFooterAmt13.Height = 0.1535433!
        Me.txtDedFooterAmt13.Left = 6.193056!
        Me.txtDedFooterAmt13.MultiLine = False
        Me.txtDedFooterAmt13.Name = "txtDedFooterAmt13"
        Me.txtDedFooterAmt13.OutputFormat = resources.GetString("txtDedFooterAmt13.OutputFormat")
        Me.txtDedFooterAmt13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt13.Text = "txtDedFooterAmt13"
        Me.txtDedFooterAmt13.Top = 1.653543!
        Me.txtDedFooterAmt13.Width = 0.5687501!
        '
        'txtDedFooterAmt14
        '
        Me.txtDedFooterAmt14.CanGrow = False
        Me.txtDedFooterAmt14.Height = 0.1535433!
        Me.txtDedFooterAmt14.Left = 6.193056!
        Me.txtDedFooterAmt14.MultiLine = False
        Me.txtDedFooterAmt14.Name = "txtDedFooterAmt14"
        Me.txtDedFooterAmt14.OutputFormat = resources.GetString("txtDedFooterAmt14.OutputFormat")
        Me.txtDedFooterAmt14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt14.Text = "txtDedFooterAmt14"
        Me.txtDedFooterAmt14.Top = 1.775591!
        Me.txtDedFooterAmt14.Width = 0.5687501!
        '
        'txtDedFooterAmt15
        '
        Me.txtDedFooterAmt15.CanGrow = False
        Me.txtDedFooterAmt15.Height = 0.1535433!
        Me.txtDedFooterAmt15.Left = 6.193056!
        Me.txtDedFooterAmt15.MultiLine = False
        Me.txtDedFooterAmt15.Name = "txtDedFooterAmt15"
        Me.txtDedFooterAmt15.OutputFormat = resources.GetString("txtDedFooterAmt15.OutputFormat")
        Me.txtDedFooterAmt15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt15.Text = "txtDedFooterAmt15"
        Me.txtDedFooterAmt15.Top = 1.897637!
        Me.txtDedFooterAmt15.Width = 0.5687501!
        '
        'txtDedFooterAmt16
        '
        Me.txtDedFooterAmt16.CanGrow = False
        Me.txtDedFooterAmt16.Height = 0.1535433!
    End Sub
End Class
