Partial Class rptChequeQuicken11
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        '
        'txtHoursFooter1
        '
        Me.txtHoursFooter1.Left = 0.8215278!
        Me.txtHoursFooter1.MultiLine = false
        Me.txtHoursFooter1.Name = "txtHoursFooter1"
        Me.txtHoursFooter1.OutputFormat = resources.GetString("txtHoursFooter1.OutputFormat")
        Me.txtHoursFooter1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter1.Text = "txtHoursFooter1"
        Me.txtHoursFooter1.Top = 0.1895833!
        Me.txtHoursFooter1.Width = 0.5055556!
        '
        'txtHoursFooter10
        '
        Me.txtHoursFooter10.CanGrow = false
        Me.txtHoursFooter10.Height = 0.1535433!
        Me.txtHoursFooter10.Left = 0.8215278!
        Me.txtHoursFooter10.MultiLine = false
        Me.txtHoursFooter10.Name = "txtHoursFooter10"
        Me.txtHoursFooter10.OutputFormat = resources.GetString("txtHoursFooter10.OutputFormat")
        Me.txtHoursFooter10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter10.Text = "txtHoursFooter10"
        Me.txtHoursFooter10.Top = 1.287401!
        Me.txtHoursFooter10.Width = 0.5055556!
        '
        'txtHoursFooter11
        '
        Me.txtHoursFooter11.CanGrow = false
        Me.txtHoursFooter11.Height = 0.1535433!
        Me.txtHoursFooter11.Left = 0.8215278!
        Me.txtHoursFooter11.MultiLine = false
        Me.txtHoursFooter11.Name = "txtHoursFooter11"
        Me.txtHoursFooter11.OutputFormat = resources.GetString("txtHoursFooter11.OutputFormat")
        Me.txtHoursFooter11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter11.Text = "txtHoursFooter11"
        Me.txtHoursFooter11.Top = 1.409449!
        Me.txtHoursFooter11.Width = 0.5055556!
        '
        'txtHoursFooter12
        '
        Me.txtHoursFooter12.CanGrow = false
        Me.txtHoursFooter12.Height = 0.1535433!
        Me.txtHoursFooter12.Left = 0.8215278!
        Me.txtHoursFooter12.MultiLine = false
        Me.txtHoursFooter12.Name = "txtHoursFooter12"
        Me.txtHoursFooter12.OutputFormat = resources.GetString("txtHoursFooter12.OutputFormat")
        Me.txtHoursFooter12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter12.Text = "txtHoursFooter12"
        Me.txtHoursFooter12.Top = 1.531496!
        Me.txtHoursFooter12.Width = 0.5055556!
        '
        'txtHoursFooter2
        '
        Me.txtHoursFooter2.CanGrow = false
        Me.txtHoursFooter2.Height = 0.1535433!
        Me.txtHoursFooter2.Left = 0.8215278!
        Me.txtHoursFooter2.MultiLine = false
        Me.txtHoursFooter2.Name = "txtHoursFooter2"
        Me.txtHoursFooter2.OutputFormat = resources.GetString("txtHoursFooter2.OutputFormat")
        Me.txtHoursFooter2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter2.Text = "txtHoursFooter2"
        Me.txtHoursFooter2.Top = 0.3110236!
        Me.txtHoursFooter2.Width = 0.5055556!
        '
        'txtHoursFooter3
        '
        Me.txtHoursFooter3.CanGrow = false
        Me.txtHoursFooter3.Height = 0.1535433!
        Me.txtHoursFooter3.Left = 0.8215278!
        Me.txtHoursFooter3.MultiLine = false
        Me.txtHoursFooter3.Name = "txtHoursFooter3"
        Me.txtHoursFooter3.OutputFormat = resources.GetString("txtHoursFooter3.OutputFormat")
        Me.txtHoursFooter3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter3.Text = "txtHoursFooter3"
        Me.txtHoursFooter3.Top = 0.4330709!
        Me.txtHoursFooter3.Width = 0.5055556!
        '
        'txtHoursFooter4
        '
        Me.txtHoursFooter4.CanGrow = false
        Me.txtHoursFooter4.Height = 0.1535433!
        Me.txtHoursFooter4.Left = 0.8215278!
        Me.txtHoursFooter4.MultiLine = false
        Me.txtHoursFooter4.Name = "txtHoursFooter4"
        Me.txtHoursFooter4.OutputFormat = resources.GetString("txtHoursFooter4.OutputFormat")
        Me.txtHoursFooter4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter4.Text = "txtHoursFooter4"
        Me.txtHoursFooter4.Top = 0.5551181!
        Me.txtHoursFooter4.Width = 0.5055556!
        '
        'txtHoursFooter5
        '
        Me.txtHoursFooter5.CanGrow = false
        Me.txtHoursFooter5.Height = 0.1535433!
        Me.txtHoursFooter5.Left = 0.8215278!
        Me.txtHoursFooter5.MultiLine = false
        Me.txtHoursFooter5.Name = "txtHoursFooter5"
        Me.txtHoursFooter5.OutputFormat = resources.GetString("txtHoursFooter5.OutputFormat")
        Me.txtHoursFooter5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter5.Text = "txtHoursFooter5"
        Me.txtHoursFooter5.Top = 0.6771654!
        Me.txtHoursFooter5.Width = 0.5055556!
        '
        'txtHoursFooter6
        '
        Me.txtHoursFooter6.CanGrow = false
        Me.txtHoursFooter6.Height = 0.1535433!
        Me.txtHoursFooter6.Left = 0.8215278!
        Me.txtHoursFooter6.MultiLine = false
        Me.txtHoursFooter6.Name = "txtHoursFooter6"
        Me.txtHoursFooter6.OutputFormat = resources.GetString("txtHoursFooter6.OutputFormat")
        Me.txtHoursFooter6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter6.Text = "txtHoursFooter6"
        Me.txtHoursFooter6.Top = 0.7992125!
        Me.txtHoursFooter6.Width = 0.5055556!
        '
        'txtHoursFooter7
        '
        Me.txtHoursFooter7.CanGrow = false
        Me.txtHoursFooter7.Height = 0.1535433!
        Me.txtHoursFooter7.Left = 0.8215278!
        Me.txtHoursFooter7.MultiLine = false
        Me.txtHoursFooter7.Name = "txtHoursFooter7"
        Me.txtHoursFooter7.OutputFormat = resources.GetString("txtHoursFooter7.OutputFormat")
        Me.txtHoursFooter7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter7.Text = "txtHoursFooter7"
        Me.txtHoursFooter7.Top = 0.9212598!
        Me.txtHoursFooter7.Width = 0.5055556!
        '
        'txtHoursFooter8
        '
        Me.txtHoursFooter8.CanGrow = false
        Me.txtHoursFooter8.Height = 0.1535433!
        Me.txtHoursFooter8.Left = 0.8215278!
        Me.txtHoursFooter8.MultiLine = false
        Me.txtHoursFooter8.Name = "txtHoursFooter8"
        Me.txtHoursFooter8.OutputFormat = resources.GetString("txtHoursFooter8.OutputFormat")
        Me.txtHoursFooter8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter8.Text = "txtHoursFooter8"
        Me.txtHoursFooter8.Top = 1.043307!
        Me.txtHoursFooter8.Width = 0.5055556!
        '
        'txtHoursFooter9
        '
        Me.txtHoursFooter9.CanGrow = false
        Me.txtHoursFooter9.Height = 0.1535433!
        Me.txtHoursFooter9.Left = 0.8215278!
        Me.txtHoursFooter9.MultiLine = false
        Me.txtHoursFooter9.Name = "txtHoursFooter9"
        Me.txtHoursFooter9.OutputFormat = resources.GetString("txtHoursFooter9.OutputFormat")
        Me.txtHoursFooter9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtHoursFooter9.Text = "txtHoursFooter9"
        Me.txtHoursFooter9.Top = 1.165354!
        Me.txtHoursFooter9.Width = 0.5055556!
        '
        'txtPayFooterAmt1
        '
        Me.txtPayFooterAmt1.CanGrow = false
        Me.txtPayFooterAmt1.Height = 0.1535433!
        Me.txtPayFooterAmt1.Left = 1.814195!
        Me.txtPayFooterAmt1.MultiLine = false
        Me.txtPayFooterAmt1.Name = "txtPayFooterAmt1"
        Me.txtPayFooterAmt1.OutputFormat = resources.GetString("txtPayFooterAmt1.OutputFormat")
        Me.txtPayFooterAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt1.Text = "txtPayFooterAmt1"
        Me.txtPayFooterAmt1.Top = 0.1895833!
        Me.txtPayFooterAmt1.Width = 0.5687501!
        '
        'txtPayFooterAmt10
        '
        Me.txtPayFooterAmt10.CanGrow = false
        Me.txtPayFooterAmt10.Height = 0.1535433!
        Me.txtPayFooterAmt10.Left = 1.814195!
        Me.txtPayFooterAmt10.MultiLine = false
        Me.txtPayFooterAmt10.Name = "txtPayFooterAmt10"
        Me.txtPayFooterAmt10.OutputFormat = resources.GetString("txtPayFooterAmt10.OutputFormat")
        Me.txtPayFooterAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt10.Text = "txtPayFooterAmt10"
        Me.txtPayFooterAmt10.Top = 1.287401!
        Me.txtPayFooterAmt10.Width = 0.5687501!
        '
        'txtPayFooterAmt11
        '
        Me.txtPayFooterAmt11.CanGrow = false
        Me.txtPayFooterAmt11.Height = 0.1535433!
        Me.txtPayFooterAmt11.Left = 1.814195!
        Me.txtPayFooterAmt11.MultiLine = false
        Me.txtPayFooterAmt11.Name = "txtPayFooterAmt11"
        Me.txtPayFooterAmt11.OutputFormat = resources.GetString("txtPayFooterAmt11.OutputFormat")
        Me.txtPayFooterAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt11.Text = "txtPayFooterAmt11"
        Me.txtPayFooterAmt11.Top = 1.409449!
        Me.txtPayFooterAmt11.Width = 0.5687501!
        '
        'txtPayFooterAmt12
        '
        Me.txtPayFooterAmt12.CanGrow = false
        Me.txtPayFooterAmt12.Height = 0.1535433!
        Me.txtPayFooterAmt12.Left = 1.814195!
        Me.txtPayFooterAmt12.MultiLine = false
        Me.txtPayFooterAmt12.Name = "txtPayFooterAmt12"
        Me.txtPayFooterAmt12.OutputFormat = resources.GetString("txtPayFooterAmt12.OutputFormat")
        Me.txtPayFooterAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt12.Text = "txtPayFooterAmt12"
        Me.txtPayFooterAmt12.Top = 1.531496!
        Me.txtPayFooterAmt12.Width = 0.5687501!
        '
        'txtPayFooterAmt2
        '
        Me.txtPayFooterAmt2.CanGrow = false
        Me.txtPayFooterAmt2.Height = 0.1535433!
        Me.txtPayFooterAmt2.Left = 1.814195!
        Me.txtPayFooterAmt2.MultiLine = false
        Me.txtPayFooterAmt2.Name = "txtPayFooterAmt2"
        Me.txtPayFooterAmt2.OutputFormat = resources.GetString("txtPayFooterAmt2.OutputFormat")
        Me.txtPayFooterAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt2.Text = "txtPayFooterAmt2"
        Me.txtPayFooterAmt2.Top = 0.3110236!
        Me.txtPayFooterAmt2.Width = 0.5687501!
        '
        'txtPayFooterAmt3
        '
        Me.txtPayFooterAmt3.CanGrow = false
        Me.txtPayFooterAmt3.Height = 0.1535433!
        Me.txtPayFooterAmt3.Left = 1.814195!
        Me.txtPayFooterAmt3.MultiLine = false
        Me.txtPayFooterAmt3.Name = "txtPayFooterAmt3"
        Me.txtPayFooterAmt3.OutputFormat = resources.GetString("txtPayFooterAmt3.OutputFormat")
        Me.txtPayFooterAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt3.Text = "txtPayFooterAmt3"
        Me.txtPayFooterAmt3.Top = 0.4330709!
        Me.txtPayFooterAmt3.Width = 0.5687501!
        '
        'txtPayFooterAmt4
        '
        Me.txtPayFooterAmt4.CanGrow = false
        Me.txtPayFooterAmt4.Height = 0.1535433!
        Me.txtPayFooterAmt4.Left = 1.814195!
        Me.txtPayFooterAmt4.MultiLine = false
        Me.txtPayFooterAmt4.Name = "txtPayFooterAmt4"
        Me.txtPayFooterAmt4.OutputFormat = resources.GetString("txtPayFooterAmt4.OutputFormat")
        Me.txtPayFooterAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt4.Text = "txtPayFooterAmt4"
        Me.txtPayFooterAmt4.Top = 0.5551181!
        Me.txtPayFooterAmt4.Width = 0.5687501!
        '
        'txtPayFooterAmt5
        '
        Me.txtPayFooterAmt5.CanGrow = false
        Me.txtPayFooterAmt5.Height = 0.1535433!
        Me.txtPayFooterAmt5.Left = 1.814195!
        Me.txtPayFooterAmt5.MultiLine = false
        Me.txtPayFooterAmt5.Name = "txtPayFooterAmt5"
        Me.txtPayFooterAmt5.OutputFormat = resources.GetString("txtPayFooterAmt5.OutputFormat")
        Me.txtPayFooterAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt5.Text = "txtPayFooterAmt5"
        Me.txtPayFooterAmt5.Top = 0.6771654!
        Me.txtPayFooterAmt5.Width = 0.5687501!
        '
        'txtPayFooterAmt6
        '
        Me.txtPayFooterAmt6.CanGrow = false
        Me.txtPayFooterAmt6.Height = 0.1535433!
        Me.txtPayFooterAmt6.Left = 1.814195!
        Me.txtPayFooterAmt6.MultiLine = false
        Me.txtPayFooterAmt6.Name = "txtPayFooterAmt6"
        Me.txtPayFooterAmt6.OutputFormat = resources.GetString("txtPayFooterAmt6.OutputFormat")
        Me.txtPayFooterAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt6.Text = "txtPayFooterAmt6"
        Me.txtPayFooterAmt6.Top = 0.7992125!
        Me.txtPayFooterAmt6.Width = 0.5687501!
        '
        'txtPayFooterAmt7
        '
        Me.txtPayFooterAmt7.CanGrow = false
        Me.txtPayFooterAmt7.Height = 0.1535433!
        Me.txtPayFooterAmt7.Left = 1.814195!
        Me.txtPayFooterAmt7.MultiLine = false
        Me.txtPayFooterAmt7.Name = "txtPayFooterAmt7"
        Me.txtPayFooterAmt7.OutputFormat = resources.GetString("txtPayFooterAmt7.OutputFormat")
        Me.txtPayFooterAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt7.Text = "txtPayFooterAmt7"
        Me.txtPayFooterAmt7.Top = 0.9212598!
        Me.txtPayFooterAmt7.Width = 0.5687501!
        '
        'txtPayFooterAmt8
        '
        Me.txtPayFooterAmt8.CanGrow = false
        Me.txtPayFooterAmt8.Height = 0.1535433!
        Me.txtPayFooterAmt8.Left = 1.814195!
        Me.txtPayFooterAmt8.MultiLine = false
        Me.txtPayFooterAmt8.Name = "txtPayFooterAmt8"
        Me.txtPayFooterAmt8.OutputFormat = resources.GetString("txtPayFooterAmt8.OutputFormat")
        Me.txtPayFooterAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt8.Text = "txtPayFooterAmt8"
        Me.txtPayFooterAmt8.Top = 1.043307!
        Me.txtPayFooterAmt8.Width = 0.5687501!
        '
        'txtPayFooterAmt9
        '
        Me.txtPayFooterAmt9.CanGrow = false
        Me.txtPayFooterAmt9.Height = 0.1535433!
        Me.txtPayFooterAmt9.Left = 1.814195!
        Me.txtPayFooterAmt9.MultiLine = false
        Me.txtPayFooterAmt9.Name = "txtPayFooterAmt9"
        Me.txtPayFooterAmt9.OutputFormat = resources.GetString("txtPayFooterAmt9.OutputFormat")
        Me.txtPayFooterAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterAmt9.Text = "txtPayFooterAmt9"
        Me.txtPayFooterAmt9.Top = 1.165354!
        Me.txtPayFooterAmt9.Width = 0.5687501!
        '
        'txtPayFooterYtd1
        '
        Me.txtPayFooterYtd1.CanGrow = false
        Me.txtPayFooterYtd1.Height = 0.1535433!
        Me.txtPayFooterYtd1.Left = 2.446139!
        Me.txtPayFooterYtd1.MultiLine = false
        Me.txtPayFooterYtd1.Name = "txtPayFooterYtd1"
        Me.txtPayFooterYtd1.OutputFormat = resources.GetString("txtPayFooterYtd1.OutputFormat")
        Me.txtPayFooterYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd1.Text = "txtPayFooterYtd1"
        Me.txtPayFooterYtd1.Top = 0.1895833!
        Me.txtPayFooterYtd1.Width = 0.6319444!
        '
        'txtPayFooterYtd2
        '
        Me.txtPayFooterYtd2.CanGrow = false
        Me.txtPayFooterYtd2.Height = 0.1535433!
        Me.txtPayFooterYtd2.Left = 2.446139!
        Me.txtPayFooterYtd2.MultiLine = false
        Me.txtPayFooterYtd2.Name = "txtPayFooterYtd2"
        Me.txtPayFooterYtd2.OutputFormat = resources.GetString("txtPayFooterYtd2.OutputFormat")
        Me.txtPayFooterYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd2.Text = "txtPayFooterYtd2"
        Me.txtPayFooterYtd2.Top = 0.3110236!
        Me.txtPayFooterYtd2.Width = 0.6319444!
        '
        'txtPayFooterYtd3
        '
        Me.txtPayFooterYtd3.CanGrow = false
        Me.txtPayFooterYtd3.Height = 0.1535433!
        Me.txtPayFooterYtd3.Left = 2.446139!
        Me.txtPayFooterYtd3.MultiLine = false
        Me.txtPayFooterYtd3.Name = "txtPayFooterYtd3"
        Me.txtPayFooterYtd3.OutputFormat = resources.GetString("txtPayFooterYtd3.OutputFormat")
        Me.txtPayFooterYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd3.Text = "txtPayFooterYtd3"
        Me.txtPayFooterYtd3.Top = 0.4330709!
        Me.txtPayFooterYtd3.Width = 0.6319444!
        '
        'txtPayFooterYtd4
        '
        Me.txtPayFooterYtd4.CanGrow = false
        Me.txtPayFooterYtd4.Height = 0.1535433!
        Me.txtPayFooterYtd4.Left = 2.446139!
        Me.txtPayFooterYtd4.MultiLine = false
        Me.txtPayFooterYtd4.Name = "txtPayFooterYtd4"
        Me.txtPayFooterYtd4.OutputFormat = resources.GetString("txtPayFooterYtd4.OutputFormat")
        Me.txtPayFooterYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd4.Text = "txtPayFooterYtd4"
        Me.txtPayFooterYtd4.Top = 0.5551181!
        Me.txtPayFooterYtd4.Width = 0.6319444!
        '
        'txtPayFooterYtd5
        '
        Me.txtPayFooterYtd5.CanGrow = false
        Me.txtPayFooterYtd5.Height = 0.1535433!
        Me.txtPayFooterYtd5.Left = 2.446139!
        Me.txtPayFooterYtd5.MultiLine = false
        Me.txtPayFooterYtd5.Name = "txtPayFooterYtd5"
        Me.txtPayFooterYtd5.OutputFormat = resources.GetString("txtPayFooterYtd5.OutputFormat")
        Me.txtPayFooterYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd5.Text = "txtPayFooterYtd5"
        Me.txtPayFooterYtd5.Top = 0.6771654!
        Me.txtPayFooterYtd5.Width = 0.6319444!
        '
        'txtPayFooterYtd6
        '
        Me.txtPayFooterYtd6.CanGrow = false
        Me.txtPayFooterYtd6.Height = 0.1535433!
        Me.txtPayFooterYtd6.Left = 2.446139!
        Me.txtPayFooterYtd6.MultiLine = false
        Me.txtPayFooterYtd6.Name = "txtPayFooterYtd6"
        Me.txtPayFooterYtd6.OutputFormat = resources.GetString("txtPayFooterYtd6.OutputFormat")
        Me.txtPayFooterYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd6.Text = "txtPayFooterYtd6"
        Me.txtPayFooterYtd6.Top = 0.7992125!
        Me.txtPayFooterYtd6.Width = 0.6319444!
        '
        'txtPayFooterYtd7
        '
        Me.txtPayFooterYtd7.CanGrow = false
        Me.txtPayFooterYtd7.Height = 0.1535433!
        Me.txtPayFooterYtd7.Left = 2.446139!
        Me.txtPayFooterYtd7.MultiLine = false
        Me.txtPayFooterYtd7.Name = "txtPayFooterYtd7"
        Me.txtPayFooterYtd7.OutputFormat = resources.GetString("txtPayFooterYtd7.OutputFormat")
        Me.txtPayFooterYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd7.Text = "txtPayFooterYtd7"
        Me.txtPayFooterYtd7.Top = 0.9212598!
        Me.txtPayFooterYtd7.Width = 0.6319444!
        '
        'txtPayFooterYtd8
        '
        Me.txtPayFooterYtd8.CanGrow = false
        Me.txtPayFooterYtd8.Height = 0.1535433!
        Me.txtPayFooterYtd8.Left = 2.446139!
        Me.txtPayFooterYtd8.MultiLine = false
        Me.txtPayFooterYtd8.Name = "txtPayFooterYtd8"
        Me.txtPayFooterYtd8.OutputFormat = resources.GetString("txtPayFooterYtd8.OutputFormat")
        Me.txtPayFooterYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd8.Text = "txtPayFooterYtd8"
        Me.txtPayFooterYtd8.Top = 1.043307!
        Me.txtPayFooterYtd8.Width = 0.6319444!
        '
        'txtPayFooterYtd9
        '
        Me.txtPayFooterYtd9.CanGrow = false
        Me.txtPayFooterYtd9.Height = 0.1535433!
        Me.txtPayFooterYtd9.Left = 2.446139!
        Me.txtPayFooterYtd9.MultiLine = false
        Me.txtPayFooterYtd9.Name = "txtPayFooterYtd9"
        Me.txtPayFooterYtd9.OutputFormat = resources.GetString("txtPayFooterYtd9.OutputFormat")
        Me.txtPayFooterYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd9.Text = "txtPayFooterYtd9"
        Me.txtPayFooterYtd9.Top = 1.165354!
        Me.txtPayFooterYtd9.Width = 0.6319444!
        '
        'txtPayFooterYtd10
        '
        Me.txtPayFooterYtd10.CanGrow = false
        Me.txtPayFooterYtd10.Height = 0.1535433!
        Me.txtPayFooterYtd10.Left = 2.446139!
        Me.txtPayFooterYtd10.MultiLine = false
        Me.txtPayFooterYtd10.Name = "txtPayFooterYtd10"
        Me.txtPayFooterYtd10.OutputFormat = resources.GetString("txtPayFooterYtd10.OutputFormat")
        Me.txtPayFooterYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd10.Text = "txtPayFooterYtd10"
        Me.txtPayFooterYtd10.Top = 1.287401!
        Me.txtPayFooterYtd10.Width = 0.6319444!
        '
        'txtPayFooterYtd11
        '
        Me.txtPayFooterYtd11.CanGrow = false
        Me.txtPayFooterYtd11.Height = 0.1535433!
        Me.txtPayFooterYtd11.Left = 2.446139!
        Me.txtPayFooterYtd11.MultiLine = false
        Me.txtPayFooterYtd11.Name = "txtPayFooterYtd11"
        Me.txtPayFooterYtd11.OutputFormat = resources.GetString("txtPayFooterYtd11.OutputFormat")
        Me.txtPayFooterYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd11.Text = "txtPayFooterYtd11"
        Me.txtPayFooterYtd11.Top = 1.409449!
        Me.txtPayFooterYtd11.Width = 0.6319444!
        '
        'txtPayFooterYtd12
        '
        Me.txtPayFooterYtd12.CanGrow = false
        Me.txtPayFooterYtd12.Height = 0.1535433!
        Me.txtPayFooterYtd12.Left = 2.446139!
        Me.txtPayFooterYtd12.MultiLine = false
        Me.txtPayFooterYtd12.Name = "txtPayFooterYtd12"
        Me.txtPayFooterYtd12.OutputFormat = resources.GetString("txtPayFooterYtd12.OutputFormat")
        Me.txtPayFooterYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtPayFooterYtd12.Text = "txtPayFooterYtd12"
        Me.txtPayFooterYtd12.Top = 1.531496!
        Me.txtPayFooterYtd12.Width = 0.6319444!
        '
        'txtBenFooter1
        '
        Me.txtBenFooter1.Height = 0.1535433!
        Me.txtBenFooter1.Left = 3.187!
        Me.txtBenFooter1.MultiLine = false
        Me.txtBenFooter1.Name = "txtBenFooter1"
        Me.txtBenFooter1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter1.Text = "txtBenFooter1"
        Me.txtBenFooter1.Top = 0.1895833!
        Me.txtBenFooter1.Width = 0.7583333!
        '
        'txtBenFooter2
        '
        Me.txtBenFooter2.Height = 0.1535433!
        Me.txtBenFooter2.Left = 3.187!
        Me.txtBenFooter2.MultiLine = false
        Me.txtBenFooter2.Name = "txtBenFooter2"
        Me.txtBenFooter2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter2.Text = "txtBenFooter2"
        Me.txtBenFooter2.Top = 0.3110236!
        Me.txtBenFooter2.Width = 0.7583333!
        '
        'txtBenFooter3
        '
        Me.txtBenFooter3.Height = 0.1535433!
        Me.txtBenFooter3.Left = 3.187!
        Me.txtBenFooter3.MultiLine = false
        Me.txtBenFooter3.Name = "txtBenFooter3"
        Me.txtBenFooter3.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter3.Text = "txtBenFooter3"
        Me.txtBenFooter3.Top = 0.4330709!
        Me.txtBenFooter3.Width = 0.7583333!
        '
        'txtBenFooter4
        '
        Me.txtBenFooter4.Height = 0.1535433!
        Me.txtBenFooter4.Left = 3.187!
        Me.txtBenFooter4.MultiLine = false
        Me.txtBenFooter4.Name = "txtBenFooter4"
        Me.txtBenFooter4.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter4.Text = "txtBenFooter4"
        Me.txtBenFooter4.Top = 0.5551181!
        Me.txtBenFooter4.Width = 0.7583333!
        '
        'txtBenFooter5
        '
        Me.txtBenFooter5.Height = 0.1535433!
        Me.txtBenFooter5.Left = 3.187!
        Me.txtBenFooter5.MultiLine = false
        Me.txtBenFooter5.Name = "txtBenFooter5"
        Me.txtBenFooter5.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter5.Text = "txtBenFooter5"
        Me.txtBenFooter5.Top = 0.6771654!
        Me.txtBenFooter5.Width = 0.7583333!
        '
        'txtBenFooter6
        '
        Me.txtBenFooter6.Height = 0.1535433!
        Me.txtBenFooter6.Left = 3.187!
        Me.txtBenFooter6.MultiLine = false
        Me.txtBenFooter6.Name = "txtBenFooter6"
        Me.txtBenFooter6.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter6.Text = "txtBenFooter6"
        Me.txtBenFooter6.Top = 0.7992125!
        Me.txtBenFooter6.Width = 0.7583333!
        '
        'txtBenFooter7
        '
        Me.txtBenFooter7.Height = 0.1535433!
        Me.txtBenFooter7.Left = 3.187!
        Me.txtBenFooter7.MultiLine = false
        Me.txtBenFooter7.Name = "txtBenFooter7"
        Me.txtBenFooter7.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter7.Text = "txtBenFooter7"
        Me.txtBenFooter7.Top = 0.9212598!
        Me.txtBenFooter7.Width = 0.7583333!
        '
        'txtBenFooter8
        '
        Me.txtBenFooter8.Height = 0.1535433!
        Me.txtBenFooter8.Left = 3.187!
        Me.txtBenFooter8.MultiLine = false
        Me.txtBenFooter8.Name = "txtBenFooter8"
        Me.txtBenFooter8.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter8.Text = "txtBenFooter8"
        Me.txtBenFooter8.Top = 1.043307!
        Me.txtBenFooter8.Width = 0.7583333!
        '
        'txtBenFooter9
        '
        Me.txtBenFooter9.Height = 0.1535433!
        Me.txtBenFooter9.Left = 3.187!
        Me.txtBenFooter9.MultiLine = false
        Me.txtBenFooter9.Name = "txtBenFooter9"
        Me.txtBenFooter9.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter9.Text = "txtBenFooter9"
        Me.txtBenFooter9.Top = 1.165354!
        Me.txtBenFooter9.Width = 0.7583333!
        '
        'txtBenFooter10
        '
        Me.txtBenFooter10.Height = 0.1535433!
        Me.txtBenFooter10.Left = 3.187!
        Me.txtBenFooter10.MultiLine = false
        Me.txtBenFooter10.Name = "txtBenFooter10"
        Me.txtBenFooter10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter10.Text = "txtBenFooter10"
        Me.txtBenFooter10.Top = 1.287401!
        Me.txtBenFooter10.Width = 0.7583333!
        '
        'txtBenFooter11
        '
        Me.txtBenFooter11.Height = 0.1535433!
        Me.txtBenFooter11.Left = 3.187!
        Me.txtBenFooter11.MultiLine = false
        Me.txtBenFooter11.Name = "txtBenFooter11"
        Me.txtBenFooter11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter11.Text = "txtBenFooter11"
        Me.txtBenFooter11.Top = 1.409449!
        Me.txtBenFooter11.Width = 0.7583333!
        '
        'txtBenFooter12
        '
        Me.txtBenFooter12.Height = 0.1535433!
        Me.txtBenFooter12.Left = 3.187!
        Me.txtBenFooter12.MultiLine = false
        Me.txtBenFooter12.Name = "txtBenFooter12"
        Me.txtBenFooter12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter12.Text = "txtBenFooter12"
        Me.txtBenFooter12.Top = 1.531496!
        Me.txtBenFooter12.Width = 0.7583333!
        '
        'txtBenFooterAmt1
        '
        Me.txtBenFooterAmt1.CanGrow = false
        Me.txtBenFooterAmt1.Height = 0.1535433!
        Me.txtBenFooterAmt1.Left = 4.008528!
        Me.txtBenFooterAmt1.MultiLine = false
        Me.txtBenFooterAmt1.Name = "txtBenFooterAmt1"
        Me.txtBenFooterAmt1.OutputFormat = resources.GetString("txtBenFooterAmt1.OutputFormat")
        Me.txtBenFooterAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt1.Text = "txtBenFooterAmt1"
        Me.txtBenFooterAmt1.Top = 0.1895833!
        Me.txtBenFooterAmt1.Width = 0.5687501!
        '
        'txtBenFooterAmt2
        '
        Me.txtBenFooterAmt2.CanGrow = false
        Me.txtBenFooterAmt2.Height = 0.1535433!
        Me.txtBenFooterAmt2.Left = 4.008528!
        Me.txtBenFooterAmt2.MultiLine = false
        Me.txtBenFooterAmt2.Name = "txtBenFooterAmt2"
        Me.txtBenFooterAmt2.OutputFormat = resources.GetString("txtBenFooterAmt2.OutputFormat")
        Me.txtBenFooterAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt2.Text = "txtBenFooterAmt2"
        Me.txtBenFooterAmt2.Top = 0.3110236!
        Me.txtBenFooterAmt2.Width = 0.5687501!
        '
        'txtBenFooterAmt3
        '
        Me.txtBenFooterAmt3.CanGrow = false
        Me.txtBenFooterAmt3.Height = 0.1535433!
        Me.txtBenFooterAmt3.Left = 4.008528!
        Me.txtBenFooterAmt3.MultiLine = false
        Me.txtBenFooterAmt3.Name = "txtBenFooterAmt3"
        Me.txtBenFooterAmt3.OutputFormat = resources.GetString("txtBenFooterAmt3.OutputFormat")
        Me.txtBenFooterAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt3.Text = "txtBenFooterAmt3"
        Me.txtBenFooterAmt3.Top = 0.4330709!
        Me.txtBenFooterAmt3.Width = 0.5687501!
        '
        'txtBenFooterAmt4
        '
        Me.txtBenFooterAmt4.CanGrow = false
        Me.txtBenFooterAmt4.Height = 0.1535433!
        Me.txtBenFooterAmt4.Left = 4.008528!
        Me.txtBenFooterAmt4.MultiLine = false
        Me.txtBenFooterAmt4.Name = "txtBenFooterAmt4"
        Me.txtBenFooterAmt4.OutputFormat = resources.GetString("txtBenFooterAmt4.OutputFormat")
        Me.txtBenFooterAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt4.Text = "txtBenFooterAmt4"
        Me.txtBenFooterAmt4.Top = 0.5551181!
        Me.txtBenFooterAmt4.Width = 0.5687501!
        '
        'txtBenFooterAmt5
        '
        Me.txtBenFooterAmt5.CanGrow = false
        Me.txtBenFooterAmt5.Height = 0.1535433!
        Me.txtBenFooterAmt5.Left = 4.022635!
        Me.txtBenFooterAmt5.MultiLine = false
        Me.txtBenFooterAmt5.Name = "txtBenFooterAmt5"
        Me.txtBenFooterAmt5.OutputFormat = resources.GetString("txtBenFooterAmt5.OutputFormat")
        Me.txtBenFooterAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt5.Text = "txtBenFooterAmt5"
        Me.txtBenFooterAmt5.Top = 0.6771654!
        Me.txtBenFooterAmt5.Width = 0.5687501!
        '
        'txtBenFooterAmt6
        '
        Me.txtBenFooterAmt6.CanGrow = false
        Me.txtBenFooterAmt6.Height = 0.1535433!
        Me.txtBenFooterAmt6.Left = 4.008528!
        Me.txtBenFooterAmt6.MultiLine = false
        Me.txtBenFooterAmt6.Name = "txtBenFooterAmt6"
        Me.txtBenFooterAmt6.OutputFormat = resources.GetString("txtBenFooterAmt6.OutputFormat")
        Me.txtBenFooterAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt6.Text = "txtBenFooterAmt6"
        Me.txtBenFooterAmt6.Top = 0.7992125!
        Me.txtBenFooterAmt6.Width = 0.5687501!
        '
        'txtBenFooterAmt7
        '
        Me.txtBenFooterAmt7.CanGrow = false
        Me.txtBenFooterAmt7.Height = 0.1535433!
        Me.txtBenFooterAmt7.Left = 4.008528!
        Me.txtBenFooterAmt7.MultiLine = false
        Me.txtBenFooterAmt7.Name = "txtBenFooterAmt7"
        Me.txtBenFooterAmt7.OutputFormat = resources.GetString("txtBenFooterAmt7.OutputFormat")
        Me.txtBenFooterAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt7.Text = "txtBenFooterAmt7"
        Me.txtBenFooterAmt7.Top = 0.9212598!
        Me.txtBenFooterAmt7.Width = 0.5687501!
        '
        'txtBenFooterAmt8
        '
        Me.txtBenFooterAmt8.CanGrow = false
        Me.txtBenFooterAmt8.Height = 0.1535433!
        Me.txtBenFooterAmt8.Left = 4.008528!
        Me.txtBenFooterAmt8.MultiLine = false
        Me.txtBenFooterAmt8.Name = "txtBenFooterAmt8"
        Me.txtBenFooterAmt8.OutputFormat = resources.GetString("txtBenFooterAmt8.OutputFormat")
        Me.txtBenFooterAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt8.Text = "txtBenFooterAmt8"
        Me.txtBenFooterAmt8.Top = 1.043307!
        Me.txtBenFooterAmt8.Width = 0.5687501!
        '
        'txtBenFooterAmt9
        '
        Me.txtBenFooterAmt9.CanGrow = false
        Me.txtBenFooterAmt9.Height = 0.1535433!
        Me.txtBenFooterAmt9.Left = 4.008528!
        Me.txtBenFooterAmt9.MultiLine = false
        Me.txtBenFooterAmt9.Name = "txtBenFooterAmt9"
        Me.txtBenFooterAmt9.OutputFormat = resources.GetString("txtBenFooterAmt9.OutputFormat")
        Me.txtBenFooterAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt9.Text = "txtBenFooterAmt9"
        Me.txtBenFooterAmt9.Top = 1.165354!
        Me.txtBenFooterAmt9.Width = 0.5687501!
        '
        'txtBenFooterAmt10
        '
        Me.txtBenFooterAmt10.CanGrow = false
        Me.txtBenFooterAmt10.Height = 0.1535433!
        Me.txtBenFooterAmt10.Left = 4.008528!
        Me.txtBenFooterAmt10.MultiLine = false
        Me.txtBenFooterAmt10.Name = "txtBenFooterAmt10"
        Me.txtBenFooterAmt10.OutputFormat = resources.GetString("txtBenFooterAmt10.OutputFormat")
        Me.txtBenFooterAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt10.Text = "txtBenFooterAmt10"
        Me.txtBenFooterAmt10.Top = 1.287401!
        Me.txtBenFooterAmt10.Width = 0.5687501!
        '
        'txtBenFooterAmt11
        '
        Me.txtBenFooterAmt11.CanGrow = false
        Me.txtBenFooterAmt11.Height = 0.1535433!
        Me.txtBenFooterAmt11.Left = 4.008528!
        Me.txtBenFooterAmt11.MultiLine = false
        Me.txtBenFooterAmt11.Name = "txtBenFooterAmt11"
        Me.txtBenFooterAmt11.OutputFormat = resources.GetString("txtBenFooterAmt11.OutputFormat")
        Me.txtBenFooterAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt11.Text = "txtBenFooterAmt11"
        Me.txtBenFooterAmt11.Top = 1.409449!
        Me.txtBenFooterAmt11.Width = 0.5687501!
        '
        'txtBenFooterAmt12
        '
        Me.txtBenFooterAmt12.CanGrow = false
        Me.txtBenFooterAmt12.Height = 0.1535433!
        Me.txtBenFooterAmt12.Left = 4.008528!
        Me.txtBenFooterAmt12.MultiLine = false
        Me.txtBenFooterAmt12.Name = "txtBenFooterAmt12"
        Me.txtBenFooterAmt12.OutputFormat = resources.GetString("txtBenFooterAmt12.OutputFormat")
        Me.txtBenFooterAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterAmt12.Text = "txtBenFooterAmt12"
        Me.txtBenFooterAmt12.Top = 1.531496!
        Me.txtBenFooterAmt12.Width = 0.5687501!
        '
        'txtBenFooterYtd1
        '
        Me.txtBenFooterYtd1.CanGrow = false
        Me.txtBenFooterYtd1.Height = 0.1535433!
        Me.txtBenFooterYtd1.Left = 4.640472!
        Me.txtBenFooterYtd1.MultiLine = false
        Me.txtBenFooterYtd1.Name = "txtBenFooterYtd1"
        Me.txtBenFooterYtd1.OutputFormat = resources.GetString("txtBenFooterYtd1.OutputFormat")
        Me.txtBenFooterYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterYtd1.Text = "txtBenFooterYtd1"
        Me.txtBenFooterYtd1.Top = 0.1895833!
        Me.txtBenFooterYtd1.Width = 0.6319444!
        '
        'txtBenFooterYtd2
        '
        Me.txtBenFooterYtd2.CanGrow = false
        Me.txtBenFooterYtd2.Height = 0.1535433!
        Me.txtBenFooterYtd2.Left = 4.640472!
        Me.txtBenFooterYtd2.MultiLine = false
        Me.txtBenFooterYtd2.Name = "txtBenFooterYtd2"
        Me.txtBenFooterYtd2.OutputFormat = resources.GetString("txtBenFooterYtd2.OutputFormat")
        Me.txtBenFooterYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterYtd2.Text = "txtBenFooterYtd2"
        Me.txtBenFooterYtd2.Top = 0.3110236!
        Me.txtBenFooterYtd2.Width = 0.6319444!
        '
        'txtBenFooterYtd3
        '
        Me.txtBenFooterYtd3.CanGrow = false
        Me.txtBenFooterYtd3.Height = 0.1535433!
        Me.txtBenFooterYtd3.Left = 4.640472!
        Me.txtBenFooterYtd3.MultiLine = false
        Me.txtBenFooterYtd3.Name = "txtBenFooterYtd3"
        Me.txtBenFooterYtd3.OutputFormat = resources.GetString("txtBenFooterYtd3.OutputFormat")
        Me.txtBenFooterYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterYtd3.Text = "txtBenFooterYtd3"
        Me.txtBenFooterYtd3.Top = 0.4330709!
        Me.txtBenFooterYtd3.Width = 0.6319444!
        '
        'txtBenFooterYtd4
        '
        Me.txtBenFooterYtd4.CanGrow = false
        Me.txtBenFooterYtd4.Height = 0.1535433!
        Me.txtBenFooterYtd4.Left = 4.640472!
        Me.txtBenFooterYtd4.MultiLine = false
        Me.txtBenFooterYtd4.Name = "txtBenFooterYtd4"
        Me.txtBenFooterYtd4.OutputFormat = resources.GetString("txtBenFooterYtd4.OutputFormat")
        Me.txtBenFooterYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterYtd4.Text = "txtBenFooterYtd4"
        Me.txtBenFooterYtd4.Top = 0.5551181!
        Me.txtBenFooterYtd4.Width = 0.6319444!
        '
        'txtBenFooterYtd5
        '
        Me.txtBenFooterYtd5.CanGrow = false
        Me.txtBenFooterYtd5.Height = 0.1535433!
        Me.txtBenFooterYtd5.Left = 4.640472!
        Me.txtBenFooterYtd5.MultiLine = false
        Me.txtBenFooterYtd5.Name = "txtBenFooterYtd5"
        Me.txtBenFooterYtd5.OutputFormat = resources.GetString("txtBenFooterYtd5.OutputFormat")
        Me.txtBenFooterYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterYtd5.Text = "txtBenFooterYtd5"
        Me.txtBenFooterYtd5.Top = 0.6771654!
        Me.txtBenFooterYtd5.Width = 0.6319444!
        '
        'txtBenFooterYtd6
        '
        Me.txtBenFooterYtd6.CanGrow = false
        Me.txtBenFooterYtd6.Height = 0.1535433!
        Me.txtBenFooterYtd6.Left = 4.640472!
        Me.txtBenFooterYtd6.MultiLine = false
        Me.txtBenFooterYtd6.Name = "txtBenFooterYtd6"
        Me.txtBenFooterYtd6.OutputFormat = resources.GetString("txtBenFooterYtd6.OutputFormat")
        Me.txtBenFooterYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterYtd6.Text = "txtBenFooterYtd6"
        Me.txtBenFooterYtd6.Top = 0.7992125!
        Me.txtBenFooterYtd6.Width = 0.6319444!
        '
        'txtBenFooterYtd7
        '
        Me.txtBenFooterYtd7.CanGrow = false
        Me.txtBenFooterYtd7.Height = 0.1535433!
        Me.txtBenFooterYtd7.Left = 4.640472!
        Me.txtBenFooterYtd7.MultiLine = false
        Me.txtBenFooterYtd7.Name = "txtBenFooterYtd7"
        Me.txtBenFooterYtd7.OutputFormat = resources.GetString("txtBenFooterYtd7.OutputFormat")
        Me.txtBenFooterYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd"& _ 
    "o-char-set: 0"
        Me.txtBenFooterYtd7.Text = "txtBenFooterYtd7"
        Me.txtBenFooterYtd7.Top = 0.9212598!
        Me.txtBenFooterYtd7.Width = 0.6319444!
        '
        'txtBenFooterYtd8
        '
        Me.txtBenFooterYtd8.CanGrow = false
        Me.txtBenFooterYtd8.Height = 0.1535433!
        Me.txtBenFooterYtd8.Left = 4.640472!
        Me.txtBenFooterYtd8.MultiLine = false

    End Sub
End Class
