Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Aggregates
Imports GrapeCity.ActiveReports.Document.Section
Imports VB = Microsoft.VisualBasic
Partial Friend Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart14()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
        Me.txtPayFooterAmt7.Width = 0.5687501!
        '
        'txtPayFooterAmt8
        '
        Me.txtPayFooterAmt8.CanGrow = False
        Me.txtPayFooterAmt8.Height = 0.1535433!
        Me.txtPayFooterAmt8.Left = 1.829195!
        Me.txtPayFooterAmt8.MultiLine = False
        Me.txtPayFooterAmt8.Name = "txtPayFooterAmt8"
        Me.txtPayFooterAmt8.OutputFormat = resources.GetString("txtPayFooterAmt8.OutputFormat")
        Me.txtPayFooterAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterAmt8.Text = "txtPayFooterAmt8"
        Me.txtPayFooterAmt8.Top = 1.043307!
        Me.txtPayFooterAmt8.Width = 0.5687501!
        '
        'txtPayFooterAmt9
        '
        Me.txtPayFooterAmt9.CanGrow = False
        Me.txtPayFooterAmt9.Height = 0.1535433!
        Me.txtPayFooterAmt9.Left = 1.829195!
        Me.txtPayFooterAmt9.MultiLine = False
        Me.txtPayFooterAmt9.Name = "txtPayFooterAmt9"
        Me.txtPayFooterAmt9.OutputFormat = resources.GetString("txtPayFooterAmt9.OutputFormat")
        Me.txtPayFooterAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterAmt9.Text = "txtPayFooterAmt9"
        Me.txtPayFooterAmt9.Top = 1.165354!
        Me.txtPayFooterAmt9.Width = 0.5687501!
        '
        'txtPayFooterYtd1
        '
        Me.txtPayFooterYtd1.CanGrow = False
        Me.txtPayFooterYtd1.Height = 0.1535433!
        Me.txtPayFooterYtd1.Left = 2.461139!
        Me.txtPayFooterYtd1.MultiLine = False
        Me.txtPayFooterYtd1.Name = "txtPayFooterYtd1"
        Me.txtPayFooterYtd1.OutputFormat = resources.GetString("txtPayFooterYtd1.OutputFormat")
        Me.txtPayFooterYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd1.Text = "txtPayFooterYtd1"
        Me.txtPayFooterYtd1.Top = 0.1895833!
        Me.txtPayFooterYtd1.Width = 0.6319444!
        '
        'txtPayFooterYtd2
        '
        Me.txtPayFooterYtd2.CanGrow = False
        Me.txtPayFooterYtd2.Height = 0.1535433!
        Me.txtPayFooterYtd2.Left = 2.461139!
        Me.txtPayFooterYtd2.MultiLine = False
        Me.txtPayFooterYtd2.Name = "txtPayFooterYtd2"
        Me.txtPayFooterYtd2.OutputFormat = resources.GetString("txtPayFooterYtd2.OutputFormat")
        Me.txtPayFooterYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd2.Text = "txtPayFooterYtd2"
        Me.txtPayFooterYtd2.Top = 0.3110236!
        Me.txtPayFooterYtd2.Width = 0.6319444!
        '
        'txtPayFooterYtd3
        '
        Me.txtPayFooterYtd3.CanGrow = False
        Me.txtPayFooterYtd3.Height = 0.1535433!
        Me.txtPayFooterYtd3.Left = 2.461139!
        Me.txtPayFooterYtd3.MultiLine = False
        Me.txtPayFooterYtd3.Name = "txtPayFooterYtd3"
        Me.txtPayFooterYtd3.OutputFormat = resources.GetString("txtPayFooterYtd3.OutputFormat")
        Me.txtPayFooterYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd3.Text = "txtPayFooterYtd3"
        Me.txtPayFooterYtd3.Top = 0.4330709!
        Me.txtPayFooterYtd3.Width = 0.6319444!
        '
        'txtPayFooterYtd4
        '
        Me.txtPayFooterYtd4.CanGrow = False
        Me.txtPayFooterYtd4.Height = 0.1535433!
        Me.txtPayFooterYtd4.Left = 2.461139!
        Me.txtPayFooterYtd4.MultiLine = False
        Me.txtPayFooterYtd4.Name = "txtPayFooterYtd4"
        Me.txtPayFooterYtd4.OutputFormat = resources.GetString("txtPayFooterYtd4.OutputFormat")
        Me.txtPayFooterYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd4.Text = "txtPayFooterYtd4"
        Me.txtPayFooterYtd4.Top = 0.5551181!
        Me.txtPayFooterYtd4.Width = 0.6319444!
        '
        'txtPayFooterYtd5
        '
        Me.txtPayFooterYtd5.CanGrow = False
        Me.txtPayFooterYtd5.Height = 0.1535433!
        Me.txtPayFooterYtd5.Left = 2.461139!
        Me.txtPayFooterYtd5.MultiLine = False
        Me.txtPayFooterYtd5.Name = "txtPayFooterYtd5"
        Me.txtPayFooterYtd5.OutputFormat = resources.GetString("txtPayFooterYtd5.OutputFormat")
        Me.txtPayFooterYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd5.Text = "txtPayFooterYtd5"
        Me.txtPayFooterYtd5.Top = 0.6771654!
        Me.txtPayFooterYtd5.Width = 0.6319444!
        '
        'txtPayFooterYtd6
        '
        Me.txtPayFooterYtd6.CanGrow = False
        Me.txtPayFooterYtd6.Height = 0.1535433!
        Me.txtPayFooterYtd6.Left = 2.461139!
        Me.txtPayFooterYtd6.MultiLine = False
        Me.txtPayFooterYtd6.Name = "txtPayFooterYtd6"
        Me.txtPayFooterYtd6.OutputFormat = resources.GetString("txtPayFooterYtd6.OutputFormat")
        Me.txtPayFooterYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd6.Text = "txtPayFooterYtd6"
        Me.txtPayFooterYtd6.Top = 0.7992125!
        Me.txtPayFooterYtd6.Width = 0.6319444!
        '
        'txtPayFooterYtd7
        '
        Me.txtPayFooterYtd7.CanGrow = False
        Me.txtPayFooterYtd7.Height = 0.1535433!
        Me.txtPayFooterYtd7.Left = 2.461139!
        Me.txtPayFooterYtd7.MultiLine = False
        Me.txtPayFooterYtd7.Name = "txtPayFooterYtd7"
        Me.txtPayFooterYtd7.OutputFormat = resources.GetString("txtPayFooterYtd7.OutputFormat")
        Me.txtPayFooterYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd7.Text = "txtPayFooterYtd7"
        Me.txtPayFooterYtd7.Top = 0.9212598!
        Me.txtPayFooterYtd7.Width = 0.6319444!
        '
        'txtPayFooterYtd8
        '
        Me.txtPayFooterYtd8.CanGrow = False
        Me.txtPayFooterYtd8.Height = 0.1535433!
        Me.txtPayFooterYtd8.Left = 2.461139!
        Me.txtPayFooterYtd8.MultiLine = False
        Me.txtPayFooterYtd8.Name = "txtPayFooterYtd8"
        Me.txtPayFooterYtd8.OutputFormat = resources.GetString("txtPayFooterYtd8.OutputFormat")
        Me.txtPayFooterYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd8.Text = "txtPayFooterYtd8"
        Me.txtPayFooterYtd8.Top = 1.043307!
        Me.txtPayFooterYtd8.Width = 0.6319444!
        '
        'txtPayFooterYtd9
        '
        Me.txtPayFooterYtd9.CanGrow = False
        Me.txtPayFooterYtd9.Height = 0.1535433!
        Me.txtPayFooterYtd9.Left = 2.461139!
        Me.txtPayFooterYtd9.MultiLine = False
        Me.txtPayFooterYtd9.Name = "txtPayFooterYtd9"
        Me.txtPayFooterYtd9.OutputFormat = resources.GetString("txtPayFooterYtd9.OutputFormat")
        Me.txtPayFooterYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd9.Text = "txtPayFooterYtd9"
        Me.txtPayFooterYtd9.Top = 1.165354!
        Me.txtPayFooterYtd9.Width = 0.6319444!
        '
        'txtPayFooterYtd10
        '
        Me.txtPayFooterYtd10.CanGrow = False
        Me.txtPayFooterYtd10.Height = 0.1535433!
        Me.txtPayFooterYtd10.Left = 2.461139!
        Me.txtPayFooterYtd10.MultiLine = False
        Me.txtPayFooterYtd10.Name = "txtPayFooterYtd10"
        Me.txtPayFooterYtd10.OutputFormat = resources.GetString("txtPayFooterYtd10.OutputFormat")
        Me.txtPayFooterYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd10.Text = "txtPayFooterYtd10"
        Me.txtPayFooterYtd10.Top = 1.287401!
        Me.txtPayFooterYtd10.Width = 0.6319444!
        '
        'txtPayFooterYtd11
        '
        Me.txtPayFooterYtd11.CanGrow = False
        Me.txtPayFooterYtd11.Height = 0.1535433!
        Me.txtPayFooterYtd11.Left = 2.461139!
        Me.txtPayFooterYtd11.MultiLine = False
        Me.txtPayFooterYtd11.Name = "txtPayFooterYtd11"
        Me.txtPayFooterYtd11.OutputFormat = resources.GetString("txtPayFooterYtd11.OutputFormat")
        Me.txtPayFooterYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd11.Text = "txtPayFooterYtd11"
        Me.txtPayFooterYtd11.Top = 1.409449!
        Me.txtPayFooterYtd11.Width = 0.6319444!
        '
        'txtPayFooterYtd12
        '
        Me.txtPayFooterYtd12.CanGrow = False
        Me.txtPayFooterYtd12.Height = 0.1535433!
        Me.txtPayFooterYtd12.Left = 2.461139!
        Me.txtPayFooterYtd12.MultiLine = False
        Me.txtPayFooterYtd12.Name = "txtPayFooterYtd12"
        Me.txtPayFooterYtd12.OutputFormat = resources.GetString("txtPayFooterYtd12.OutputFormat")
        Me.txtPayFooterYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtPayFooterYtd12.Text = "txtPayFooterYtd12"
        Me.txtPayFooterYtd12.Top = 1.531496!
        Me.txtPayFooterYtd12.Width = 0.6319444!
        '
        'txtBenFooter1
        '
        Me.txtBenFooter1.Height = 0.1535433!
        Me.txtBenFooter1.Left = 3.192!
        Me.txtBenFooter1.MultiLine = False
        Me.txtBenFooter1.Name = "txtBenFooter1"
        Me.txtBenFooter1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter1.Text = "txtBenFooter1"
        Me.txtBenFooter1.Top = 0.1895833!
        Me.txtBenFooter1.Width = 0.7583333!
        '
        'txtBenFooter2
        '
        Me.txtBenFooter2.Height = 0.1535433!
        Me.txtBenFooter2.Left = 3.192!
        Me.txtBenFooter2.MultiLine = False
        Me.txtBenFooter2.Name = "txtBenFooter2"
        Me.txtBenFooter2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter2.Text = "txtBenFooter2"
        Me.txtBenFooter2.Top = 0.3110236!
        Me.txtBenFooter2.Width = 0.7583333!
        '
        'txtBenFooter3
        '
        Me.txtBenFooter3.Height = 0.1535433!
        Me.txtBenFooter3.Left = 3.192!
        Me.txtBenFooter3.MultiLine = False
        Me.txtBenFooter3.Name = "txtBenFooter3"
        Me.txtBenFooter3.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter3.Text = "txtBenFooter3"
        Me.txtBenFooter3.Top = 0.4330709!
        Me.txtBenFooter3.Width = 0.7583333!
        '
        'txtBenFooter4
        '
        Me.txtBenFooter4.Height = 0.1535433!
        Me.txtBenFooter4.Left = 3.192!
        Me.txtBenFooter4.MultiLine = False
        Me.txtBenFooter4.Name = "txtBenFooter4"
        Me.txtBenFooter4.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter4.Text = "txtBenFooter4"
        Me.txtBenFooter4.Top = 0.5551181!
        Me.txtBenFooter4.Width = 0.7583333!
        '
        'txtBenFooter5
        '
        Me.txtBenFooter5.Height = 0.1535433!
        Me.txtBenFooter5.Left = 3.192!
        Me.txtBenFooter5.MultiLine = False
        Me.txtBenFooter5.Name = "txtBenFooter5"
        Me.txtBenFooter5.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter5.Text = "txtBenFooter5"
        Me.txtBenFooter5.Top = 0.6771654!
        Me.txtBenFooter5.Width = 0.7583333!
        '
        'txtBenFooter6
        '
        Me.txtBenFooter6.Height = 0.1535433!
        Me.txtBenFooter6.Left = 3.192!
        Me.txtBenFooter6.MultiLine = False
        Me.txtBenFooter6.Name = "txtBenFooter6"
        Me.txtBenFooter6.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter6.Text = "txtBenFooter6"
        Me.txtBenFooter6.Top = 0.7992125!
        Me.txtBenFooter6.Width = 0.7583333!
        '
        'txtBenFooter7
        '
        Me.txtBenFooter7.Height = 0.1535433!
        Me.txtBenFooter7.Left = 3.192!
        Me.txtBenFooter7.MultiLine = False
        Me.txtBenFooter7.Name = "txtBenFooter7"
        Me.txtBenFooter7.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter7.Text = "txtBenFooter7"
        Me.txtBenFooter7.Top = 0.9212598!
        Me.txtBenFooter7.Width = 0.7583333!
        '
        'txtBenFooter8
        '
        Me.txtBenFooter8.Height = 0.1535433!
        Me.txtBenFooter8.Left = 3.192!
        Me.txtBenFooter8.MultiLine = False
        Me.txtBenFooter8.Name = "txtBenFooter8"
        Me.txtBenFooter8.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter8.Text = "txtBenFooter8"
        Me.txtBenFooter8.Top = 1.043307!
        Me.txtBenFooter8.Width = 0.7583333!
        '
        'txtBenFooter9
        '
        Me.txtBenFooter9.Height = 0.1535433!
        Me.txtBenFooter9.Left = 3.192!
        Me.txtBenFooter9.MultiLine = False
        Me.txtBenFooter9.Name = "txtBenFooter9"
        Me.txtBenFooter9.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter9.Text = "txtBenFooter9"
        Me.txtBenFooter9.Top = 1.165354!
        Me.txtBenFooter9.Width = 0.7583333!
        '
        'txtBenFooter10
        '
        Me.txtBenFooter10.Height = 0.1535433!
        Me.txtBenFooter10.Left = 3.192!
        Me.txtBenFooter10.MultiLine = False
        Me.txtBenFooter10.Name = "txtBenFooter10"
        Me.txtBenFooter10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter10.Text = "txtBenFooter10"
        Me.txtBenFooter10.Top = 1.287401!
        Me.txtBenFooter10.Width = 0.7583333!
        '
        'txtBenFooter11
        '
        Me.txtBenFooter11.Height = 0.1535433!
        Me.txtBenFooter11.Left = 3.192!
        Me.txtBenFooter11.MultiLine = False
        Me.txtBenFooter11.Name = "txtBenFooter11"
        Me.txtBenFooter11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter11.Text = "txtBenFooter11"
        Me.txtBenFooter11.Top = 1.409449!
        Me.txtBenFooter11.Width = 0.7583333!
        '
        'txtBenFooter12
        '
        Me.txtBenFooter12.Height = 0.1535433!
        Me.txtBenFooter12.Left = 3.192!
        Me.txtBenFooter12.MultiLine = False
        Me.txtBenFooter12.Name = "txtBenFooter12"
        Me.txtBenFooter12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBenFooter12.Text = "txtBenFooter12"
        Me.txtBenFooter12.Top = 1.531496!
        Me.txtBenFooter12.Width = 0.7583333!
        '
        'txtBenFooterAmt1
        '
        Me.txtBenFooterAmt1.CanGrow = False
        Me.txtBenFooterAmt1.Height = 0.1535433!
        Me.txtBenFooterAmt1.Left = 4.013527!
        Me.txtBenFooterAmt1.MultiLine = False
        Me.txtBenFooterAmt1.Name = "txtBenFooterAmt1"
        Me.txtBenFooterAmt1.OutputFormat = resources.GetString("txtBenFooterAmt1.OutputFormat")
        Me.txtBenFooterAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt1.Text = "txtBenFooterAmt1"
        Me.txtBenFooterAmt1.Top = 0.1895833!
        Me.txtBenFooterAmt1.Width = 0.5687501!
        '
        'txtBenFooterAmt2
        '
        Me.txtBenFooterAmt2.CanGrow = False
        Me.txtBenFooterAmt2.Height = 0.1535433!
        Me.txtBenFooterAmt2.Left = 4.013527!
        Me.txtBenFooterAmt2.MultiLine = False
        Me.txtBenFooterAmt2.Name = "txtBenFooterAmt2"
        Me.txtBenFooterAmt2.OutputFormat = resources.GetString("txtBenFooterAmt2.OutputFormat")
        Me.txtBenFooterAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt2.Text = "txtBenFooterAmt2"
        Me.txtBenFooterAmt2.Top = 0.3110236!
        Me.txtBenFooterAmt2.Width = 0.5687501!
        '
        'txtBenFooterAmt3
        '
        Me.txtBenFooterAmt3.CanGrow = False
        Me.txtBenFooterAmt3.Height = 0.1535433!
        Me.txtBenFooterAmt3.Left = 4.013527!
        Me.txtBenFooterAmt3.MultiLine = False
        Me.txtBenFooterAmt3.Name = "txtBenFooterAmt3"
        Me.txtBenFooterAmt3.OutputFormat = resources.GetString("txtBenFooterAmt3.OutputFormat")
        Me.txtBenFooterAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt3.Text = "txtBenFooterAmt3"
        Me.txtBenFooterAmt3.Top = 0.4330709!
        Me.txtBenFooterAmt3.Width = 0.5687501!
        '
        'txtBenFooterAmt4
        '
        Me.txtBenFooterAmt4.CanGrow = False
        Me.txtBenFooterAmt4.Height = 0.1535433!
        Me.txtBenFooterAmt4.Left = 4.013527!
        Me.txtBenFooterAmt4.MultiLine = False
        Me.txtBenFooterAmt4.Name = "txtBenFooterAmt4"
        Me.txtBenFooterAmt4.OutputFormat = resources.GetString("txtBenFooterAmt4.OutputFormat")
        Me.txtBenFooterAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt4.Text = "txtBenFooterAmt4"
        Me.txtBenFooterAmt4.Top = 0.5551181!
        Me.txtBenFooterAmt4.Width = 0.5687501!
        '
        'txtBenFooterAmt5
        '
        Me.txtBenFooterAmt5.CanGrow = False
        Me.txtBenFooterAmt5.Height = 0.1535433!
        Me.txtBenFooterAmt5.Left = 4.007277!
        Me.txtBenFooterAmt5.MultiLine = False
        Me.txtBenFooterAmt5.Name = "txtBenFooterAmt5"
        Me.txtBenFooterAmt5.OutputFormat = resources.GetString("txtBenFooterAmt5.OutputFormat")
        Me.txtBenFooterAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt5.Text = "txtBenFooterAmt5"
        Me.txtBenFooterAmt5.Top = 0.677!
        Me.txtBenFooterAmt5.Width = 0.5687501!
        '
        'txtBenFooterAmt6
        '
        Me.txtBenFooterAmt6.CanGrow = False
        Me.txtBenFooterAmt6.Height = 0.1535433!
        Me.txtBenFooterAmt6.Left = 4.013527!
        Me.txtBenFooterAmt6.MultiLine = False
        Me.txtBenFooterAmt6.Name = "txtBenFooterAmt6"
        Me.txtBenFooterAmt6.OutputFormat = resources.GetString("txtBenFooterAmt6.OutputFormat")
        Me.txtBenFooterAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt6.Text = "txtBenFooterAmt6"
        Me.txtBenFooterAmt6.Top = 0.7992125!
        Me.txtBenFooterAmt6.Width = 0.5687501!
        '
        'txtBenFooterAmt7
        '
        Me.txtBenFooterAmt7.CanGrow = False
        Me.txtBenFooterAmt7.Height = 0.1535433!
        Me.txtBenFooterAmt7.Left = 4.013527!
        Me.txtBenFooterAmt7.MultiLine = False
        Me.txtBenFooterAmt7.Name = "txtBenFooterAmt7"
        Me.txtBenFooterAmt7.OutputFormat = resources.GetString("txtBenFooterAmt7.OutputFormat")
        Me.txtBenFooterAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt7.Text = "txtBenFooterAmt7"
        Me.txtBenFooterAmt7.Top = 0.9212598!
        Me.txtBenFooterAmt7.Width = 0.5687501!
        '
        'txtBenFooterAmt8
        '
        Me.txtBenFooterAmt8.CanGrow = False
        Me.txtBenFooterAmt8.Height = 0.1535433!
        Me.txtBenFooterAmt8.Left = 4.013527!
        Me.txtBenFooterAmt8.MultiLine = False
        Me.txtBenFooterAmt8.Name = "txtBenFooterAmt8"
        Me.txtBenFooterAmt8.OutputFormat = resources.GetString("txtBenFooterAmt8.OutputFormat")
        Me.txtBenFooterAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt8.Text = "txtBenFooterAmt8"
        Me.txtBenFooterAmt8.Top = 1.043307!
        Me.txtBenFooterAmt8.Width = 0.5687501!
        '
        'txtBenFooterAmt9
        '
        Me.txtBenFooterAmt9.CanGrow = False
        Me.txtBenFooterAmt9.Height = 0.1535433!
        Me.txtBenFooterAmt9.Left = 4.013527!
        Me.txtBenFooterAmt9.MultiLine = False
        Me.txtBenFooterAmt9.Name = "txtBenFooterAmt9"
        Me.txtBenFooterAmt9.OutputFormat = resources.GetString("txtBenFooterAmt9.OutputFormat")
        Me.txtBenFooterAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt9.Text = "txtBenFooterAmt9"
        Me.txtBenFooterAmt9.Top = 1.165354!
        Me.txtBenFooterAmt9.Width = 0.5687501!
        '
        'txtBenFooterAmt10
        '
        Me.txtBenFooterAmt10.CanGrow = False
        Me.txtBenFooterAmt10.Height = 0.1535433!
        Me.txtBenFooterAmt10.Left = 4.013527!
        Me.txtBenFooterAmt10.MultiLine = False
        Me.txtBenFooterAmt10.Name = "txtBenFooterAmt10"
        Me.txtBenFooterAmt10.OutputFormat = resources.GetString("txtBenFooterAmt10.OutputFormat")
        Me.txtBenFooterAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt10.Text = "txtBenFooterAmt10"
        Me.txtBenFooterAmt10.Top = 1.287401!
        Me.txtBenFooterAmt10.Width = 0.5687501!
        '
        'txtBenFooterAmt11
        '
        Me.txtBenFooterAmt11.CanGrow = False
        Me.txtBenFooterAmt11.Height = 0.1535433!
        Me.txtBenFooterAmt11.Left = 4.013527!
        Me.txtBenFooterAmt11.MultiLine = False
        Me.txtBenFooterAmt11.Name = "txtBenFooterAmt11"
        Me.txtBenFooterAmt11.OutputFormat = resources.GetString("txtBenFooterAmt11.OutputFormat")
        Me.txtBenFooterAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt11.Text = "txtBenFooterAmt11"
        Me.txtBenFooterAmt11.Top = 1.409449!
        Me.txtBenFooterAmt11.Width = 0.5687501!
        '
        'txtBenFooterAmt12
        '
        Me.txtBenFooterAmt12.CanGrow = False
        Me.txtBenFooterAmt12.Height = 0.1535433!
        Me.txtBenFooterAmt12.Left = 4.013527!
        Me.txtBenFooterAmt12.MultiLine = False
        Me.txtBenFooterAmt12.Name = "txtBenFooterAmt12"
        Me.txtBenFooterAmt12.OutputFormat = resources.GetString("txtBenFooterAmt12.OutputFormat")
        Me.txtBenFooterAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterAmt12.Text = "txtBenFooterAmt12"
        Me.txtBenFooterAmt12.Top = 1.531496!
        Me.txtBenFooterAmt12.Width = 0.5687501!
        '
        'txtBenFooterYtd1
        '
        Me.txtBenFooterYtd1.CanGrow = False
        Me.txtBenFooterYtd1.Height = 0.1535433!
        Me.txtBenFooterYtd1.Left = 4.645472!
        Me.txtBenFooterYtd1.MultiLine = False
        Me.txtBenFooterYtd1.Name = "txtBenFooterYtd1"
        Me.txtBenFooterYtd1.OutputFormat = resources.GetString("txtBenFooterYtd1.OutputFormat")
        Me.txtBenFooterYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd1.Text = "txtBenFooterYtd1"
        Me.txtBenFooterYtd1.Top = 0.1895833!
        Me.txtBenFooterYtd1.Width = 0.6319444!
        '
        'txtBenFooterYtd2
        '
        Me.txtBenFooterYtd2.CanGrow = False
        Me.txtBenFooterYtd2.Height = 0.1535433!
        Me.txtBenFooterYtd2.Left = 4.645472!
        Me.txtBenFooterYtd2.MultiLine = False
        Me.txtBenFooterYtd2.Name = "txtBenFooterYtd2"
        Me.txtBenFooterYtd2.OutputFormat = resources.GetString("txtBenFooterYtd2.OutputFormat")
        Me.txtBenFooterYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd2.Text = "txtBenFooterYtd2"
        Me.txtBenFooterYtd2.Top = 0.3110236!
        Me.txtBenFooterYtd2.Width = 0.6319444!
        '
        'txtBenFooterYtd3
        '
        Me.txtBenFooterYtd3.CanGrow = False
        Me.txtBenFooterYtd3.Height = 0.1535433!
        Me.txtBenFooterYtd3.Left = 4.645472!
        Me.txtBenFooterYtd3.MultiLine = False
        Me.txtBenFooterYtd3.Name = "txtBenFooterYtd3"
        Me.txtBenFooterYtd3.OutputFormat = resources.GetString("txtBenFooterYtd3.OutputFormat")
        Me.txtBenFooterYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd3.Text = "txtBenFooterYtd3"
        Me.txtBenFooterYtd3.Top = 0.4330709!
        Me.txtBenFooterYtd3.Width = 0.6319444!
        '
        'txtBenFooterYtd4
        '
        Me.txtBenFooterYtd4.CanGrow = False
        Me.txtBenFooterYtd4.Height = 0.1535433!
        Me.txtBenFooterYtd4.Left = 4.645472!
        Me.txtBenFooterYtd4.MultiLine = False
        Me.txtBenFooterYtd4.Name = "txtBenFooterYtd4"
        Me.txtBenFooterYtd4.OutputFormat = resources.GetString("txtBenFooterYtd4.OutputFormat")
        Me.txtBenFooterYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd4.Text = "txtBenFooterYtd4"
        Me.txtBenFooterYtd4.Top = 0.5551181!
        Me.txtBenFooterYtd4.Width = 0.6319444!
        '
        'txtBenFooterYtd5
        '
        Me.txtBenFooterYtd5.CanGrow = False
        Me.txtBenFooterYtd5.Height = 0.1535433!
        Me.txtBenFooterYtd5.Left = 4.645472!
        Me.txtBenFooterYtd5.MultiLine = False
        Me.txtBenFooterYtd5.Name = "txtBenFooterYtd5"
        Me.txtBenFooterYtd5.OutputFormat = resources.GetString("txtBenFooterYtd5.OutputFormat")
        Me.txtBenFooterYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd5.Text = "txtBenFooterYtd5"
        Me.txtBenFooterYtd5.Top = 0.6771654!
        Me.txtBenFooterYtd5.Width = 0.6319444!
        '
        'txtBenFooterYtd6
        '
        Me.txtBenFooterYtd6.CanGrow = False
        Me.txtBenFooterYtd6.Height = 0.1535433!
        Me.txtBenFooterYtd6.Left = 4.645472!
        Me.txtBenFooterYtd6.MultiLine = False
        Me.txtBenFooterYtd6.Name = "txtBenFooterYtd6"
        Me.txtBenFooterYtd6.OutputFormat = resources.GetString("txtBenFooterYtd6.OutputFormat")
        Me.txtBenFooterYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd6.Text = "txtBenFooterYtd6"
        Me.txtBenFooterYtd6.Top = 0.7992125!
        Me.txtBenFooterYtd6.Width = 0.6319444!
        '
        'txtBenFooterYtd7
        '
        Me.txtBenFooterYtd7.CanGrow = False
        Me.txtBenFooterYtd7.Height = 0.1535433!
        Me.txtBenFooterYtd7.Left = 4.645472!
        Me.txtBenFooterYtd7.MultiLine = False
        Me.txtBenFooterYtd7.Name = "txtBenFooterYtd7"
        Me.txtBenFooterYtd7.OutputFormat = resources.GetString("txtBenFooterYtd7.OutputFormat")
        Me.txtBenFooterYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd7.Text = "txtBenFooterYtd7"
        Me.txtBenFooterYtd7.Top = 0.9212598!
        Me.txtBenFooterYtd7.Width = 0.6319444!
        '
        'txtBenFooterYtd8
        '
        Me.txtBenFooterYtd8.CanGrow = False
        Me.txtBenFooterYtd8.Height = 0.1535433!
        Me.txtBenFooterYtd8.Left = 4.645472!
        Me.txtBenFooterYtd8.MultiLine = False
        Me.txtBenFooterYtd8.Name = "txtBenFooterYtd8"
        Me.txtBenFooterYtd8.OutputFormat = resources.GetString("txtBenFooterYtd8.OutputFormat")
        Me.txtBenFooterYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd8.Text = "txtBenFooterYtd8"
        Me.txtBenFooterYtd8.Top = 1.043307!
        Me.txtBenFooterYtd8.Width = 0.6319444!
        '
        'txtBenFooterYtd9
        '
        Me.txtBenFooterYtd9.CanGrow = False
        Me.txtBenFooterYtd9.Height = 0.1535433!
        Me.txtBenFooterYtd9.Left = 4.645472!
        Me.txtBenFooterYtd9.MultiLine = False
        Me.txtBenFooterYtd9.Name = "txtBenFooterYtd9"
        Me.txtBenFooterYtd9.OutputFormat = resources.GetString("txtBenFooterYtd9.OutputFormat")
        Me.txtBenFooterYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd9.Text = "txtBenFooterYtd9"
        Me.txtBenFooterYtd9.Top = 1.165354!
        Me.txtBenFooterYtd9.Width = 0.6319444!
        '
        'txtBenFooterYtd10
        '
        Me.txtBenFooterYtd10.CanGrow = False
        Me.txtBenFooterYtd10.Height = 0.1535433!
        Me.txtBenFooterYtd10.Left = 4.645472!
        Me.txtBenFooterYtd10.MultiLine = False
        Me.txtBenFooterYtd10.Name = "txtBenFooterYtd10"
        Me.txtBenFooterYtd10.OutputFormat = resources.GetString("txtBenFooterYtd10.OutputFormat")
        Me.txtBenFooterYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd10.Text = "txtBenFooterYtd10"
        Me.txtBenFooterYtd10.Top = 1.287401!
        Me.txtBenFooterYtd10.Width = 0.6319444!
        '
        'txtBenFooterYtd11
        '
        Me.txtBenFooterYtd11.CanGrow = False
        Me.txtBenFooterYtd11.Height = 0.1535433!
        Me.txtBenFooterYtd11.Left = 4.645472!
        Me.txtBenFooterYtd11.MultiLine = False
        Me.txtBenFooterYtd11.Name = "txtBenFooterYtd11"
        Me.txtBenFooterYtd11.OutputFormat = resources.GetString("txtBenFooterYtd11.OutputFormat")
        Me.txtBenFooterYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
            "o-char-set: 0"
        Me.txtBenFooterYtd11.Text = "txtBenFooterYtd11"
        Me.txtBenFooterYtd11.Top = 1.409449!
        Me.txtBenFooterYtd11.Width = 0.6319444!
        '
        'txtBenFooterYtd12
        '
        Me.txtBenFooterYtd12.CanGrow = False
        Me.txtBenFooterYtd12.Height = 0.1535433!
        Me.txtBenFooterYtd12.Left = 4.645472!
        Me.txtBenFooterYtd12.MultiLine = False
        Me.txtBenFooterYtd12.Name = "txtBenFooterYtd12"
        Me.txtBenFooterYtd12.OutputFormat = resources.GetString("txtBenFooterYtd12.OutputFormat")
        Me.txtBenFooterYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
        Me.txtDedFooterAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
        Me.txtDedFooterAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
        Me.txtDedFooterAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
        Me.txtDedFooterAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
        Me.txtDedFooterAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
        Me.txtDedFooterAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
        Me.txtDedFooterAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" & _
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
    End Sub

End Class
