Partial Friend Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart16()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
        Me.txtDedFooterAmt16.Left = (CType(6.193056!, Single))
        Me.txtDedFooterAmt16.MultiLine = False
        Me.txtDedFooterAmt16.Name = "txtDedFooterAmt16"
        Me.txtDedFooterAmt16.OutputFormat = resources.GetString("txtDedFooterAmt16.OutputFormat")
        Me.txtDedFooterAmt16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt16.Text = "txtDedFooterAmt16"
        Me.txtDedFooterAmt16.Top = (CType(2.019685!, Single))
        Me.txtDedFooterAmt16.Width = (CType(0.5687501!, Single))
        '
        'txtDedFooterAmt17
        '
        Me.txtDedFooterAmt17.CanGrow = False
        Me.txtDedFooterAmt17.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterAmt17.Left = (CType(6.193056!, Single))
        Me.txtDedFooterAmt17.MultiLine = False
        Me.txtDedFooterAmt17.Name = "txtDedFooterAmt17"
        Me.txtDedFooterAmt17.OutputFormat = resources.GetString("txtDedFooterAmt17.OutputFormat")
        Me.txtDedFooterAmt17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt17.Text = "txtDedFooterAmt17"
        Me.txtDedFooterAmt17.Top = (CType(2.141733!, Single))
        Me.txtDedFooterAmt17.Width = (CType(0.5687501!, Single))
        '
        'txtDedFooterAmt18
        '
        Me.txtDedFooterAmt18.CanGrow = False
        Me.txtDedFooterAmt18.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterAmt18.Left = (CType(6.193056!, Single))
        Me.txtDedFooterAmt18.MultiLine = False
        Me.txtDedFooterAmt18.Name = "txtDedFooterAmt18"
        Me.txtDedFooterAmt18.OutputFormat = resources.GetString("txtDedFooterAmt18.OutputFormat")
        Me.txtDedFooterAmt18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterAmt18.Text = "txtDedFooterAmt18"
        Me.txtDedFooterAmt18.Top = (CType(2.26378!, Single))
        Me.txtDedFooterAmt18.Width = (CType(0.5687501!, Single))
        '
        'txtDedFooterYtd13
        '
        Me.txtDedFooterYtd13.CanGrow = False
        Me.txtDedFooterYtd13.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterYtd13.Left = (CType(6.825!, Single))
        Me.txtDedFooterYtd13.MultiLine = False
        Me.txtDedFooterYtd13.Name = "txtDedFooterYtd13"
        Me.txtDedFooterYtd13.OutputFormat = resources.GetString("txtDedFooterYtd13.OutputFormat")
        Me.txtDedFooterYtd13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd13.Text = "txtDedFooterYtd13"
        Me.txtDedFooterYtd13.Top = (CType(1.653543!, Single))
        Me.txtDedFooterYtd13.Width = (CType(0.6319444!, Single))
        '
        'txtDedFooterYtd14
        '
        Me.txtDedFooterYtd14.CanGrow = False
        Me.txtDedFooterYtd14.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterYtd14.Left = (CType(6.825!, Single))
        Me.txtDedFooterYtd14.MultiLine = False
        Me.txtDedFooterYtd14.Name = "txtDedFooterYtd14"
        Me.txtDedFooterYtd14.OutputFormat = resources.GetString("txtDedFooterYtd14.OutputFormat")
        Me.txtDedFooterYtd14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd14.Text = "txtDedFooterYtd14"
        Me.txtDedFooterYtd14.Top = (CType(1.775591!, Single))
        Me.txtDedFooterYtd14.Width = (CType(0.6319444!, Single))
        '
        'txtDedFooterYtd15
        '
        Me.txtDedFooterYtd15.CanGrow = False
        Me.txtDedFooterYtd15.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterYtd15.Left = (CType(6.825!, Single))
        Me.txtDedFooterYtd15.MultiLine = False
        Me.txtDedFooterYtd15.Name = "txtDedFooterYtd15"
        Me.txtDedFooterYtd15.OutputFormat = resources.GetString("txtDedFooterYtd15.OutputFormat")
        Me.txtDedFooterYtd15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd15.Text = "txtDedFooterYtd15"
        Me.txtDedFooterYtd15.Top = (CType(1.897637!, Single))
        Me.txtDedFooterYtd15.Width = (CType(0.6319444!, Single))
        '
        'txtDedFooterYtd16
        '
        Me.txtDedFooterYtd16.CanGrow = False
        Me.txtDedFooterYtd16.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterYtd16.Left = (CType(6.825!, Single))
        Me.txtDedFooterYtd16.MultiLine = False
        Me.txtDedFooterYtd16.Name = "txtDedFooterYtd16"
        Me.txtDedFooterYtd16.OutputFormat = resources.GetString("txtDedFooterYtd16.OutputFormat")
        Me.txtDedFooterYtd16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd16.Text = "txtDedFooterYtd16"
        Me.txtDedFooterYtd16.Top = (CType(2.019685!, Single))
        Me.txtDedFooterYtd16.Width = (CType(0.6319444!, Single))
        '
        'txtDedFooterYtd17
        '
        Me.txtDedFooterYtd17.CanGrow = False
        Me.txtDedFooterYtd17.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterYtd17.Left = (CType(6.825!, Single))
        Me.txtDedFooterYtd17.MultiLine = False
        Me.txtDedFooterYtd17.Name = "txtDedFooterYtd17"
        Me.txtDedFooterYtd17.OutputFormat = resources.GetString("txtDedFooterYtd17.OutputFormat")
        Me.txtDedFooterYtd17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd17.Text = "txtDedFooterYtd17"
        Me.txtDedFooterYtd17.Top = (CType(2.141733!, Single))
        Me.txtDedFooterYtd17.Width = (CType(0.6319444!, Single))
        '
        'txtDedFooterYtd18
        '
        Me.txtDedFooterYtd18.CanGrow = False
        Me.txtDedFooterYtd18.Height = (CType(0.1535433!, Single))
        Me.txtDedFooterYtd18.Left = (CType(6.825!, Single))
        Me.txtDedFooterYtd18.MultiLine = False
        Me.txtDedFooterYtd18.Name = "txtDedFooterYtd18"
        Me.txtDedFooterYtd18.OutputFormat = resources.GetString("txtDedFooterYtd18.OutputFormat")
        Me.txtDedFooterYtd18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtDedFooterYtd18.Text = "txtDedFooterYtd18"
        Me.txtDedFooterYtd18.Top = (CType(2.26378!, Single))
        Me.txtDedFooterYtd18.Width = (CType(0.6319444!, Single))
        '
        'lblRateFooter
        '
        Me.lblRateFooter.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblRateFooter.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblRateFooter.Height = (CType(0.1535433!, Single))
        Me.lblRateFooter.HyperLink = Nothing
        Me.lblRateFooter.Left = (CType(1.254!, Single))
        Me.lblRateFooter.Name = "lblRateFooter"
        Me.lblRateFooter.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 1"
        Me.lblRateFooter.Text = "Rate"
        Me.lblRateFooter.Top = (CType(0.0!, Single))
        Me.lblRateFooter.Width = (CType(0.5239999!, Single))
        '
        'txtRateFooter1
        '
        Me.txtRateFooter1.CanGrow = False
        Me.txtRateFooter1.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter1.Left = (CType(1.388!, Single))
        Me.txtRateFooter1.MultiLine = False
        Me.txtRateFooter1.Name = "txtRateFooter1"
        Me.txtRateFooter1.OutputFormat = resources.GetString("txtRateFooter1.OutputFormat")
        Me.txtRateFooter1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter1.Text = "txtRateFooter1"
        Me.txtRateFooter1.Top = (CType(0.19!, Single))
        Me.txtRateFooter1.Width = (CType(0.39!, Single))
        '
        'txtRateFooter10
        '
        Me.txtRateFooter10.CanGrow = False
        Me.txtRateFooter10.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter10.Left = (CType(1.388!, Single))
        Me.txtRateFooter10.MultiLine = False
        Me.txtRateFooter10.Name = "txtRateFooter10"
        Me.txtRateFooter10.OutputFormat = resources.GetString("txtRateFooter10.OutputFormat")
        Me.txtRateFooter10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter10.Text = "txtRateFooter10"
        Me.txtRateFooter10.Top = (CType(1.287817!, Single))
        Me.txtRateFooter10.Width = (CType(0.39!, Single))
        '
        'txtRateFooter11
        '
        Me.txtRateFooter11.CanGrow = False
        Me.txtRateFooter11.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter11.Left = (CType(1.388!, Single))
        Me.txtRateFooter11.MultiLine = False
        Me.txtRateFooter11.Name = "txtRateFooter11"
        Me.txtRateFooter11.OutputFormat = resources.GetString("txtRateFooter11.OutputFormat")
        Me.txtRateFooter11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter11.Text = "txtRateFooter11"
        Me.txtRateFooter11.Top = (CType(1.409866!, Single))
        Me.txtRateFooter11.Width = (CType(0.39!, Single))
        '
        'txtRateFooter12
        '
        Me.txtRateFooter12.CanGrow = False
        Me.txtRateFooter12.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter12.Left = (CType(1.388!, Single))
        Me.txtRateFooter12.MultiLine = False
        Me.txtRateFooter12.Name = "txtRateFooter12"
        Me.txtRateFooter12.OutputFormat = resources.GetString("txtRateFooter12.OutputFormat")
        Me.txtRateFooter12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter12.Text = "txtRateFooter12"
        Me.txtRateFooter12.Top = (CType(1.531913!, Single))
        Me.txtRateFooter12.Width = (CType(0.39!, Single))
        '
        'txtRateFooter2
        '
        Me.txtRateFooter2.CanGrow = False
        Me.txtRateFooter2.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter2.Left = (CType(1.388!, Single))
        Me.txtRateFooter2.MultiLine = False
        Me.txtRateFooter2.Name = "txtRateFooter2"
        Me.txtRateFooter2.OutputFormat = resources.GetString("txtRateFooter2.OutputFormat")
        Me.txtRateFooter2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter2.Text = "txtRateFooter2"
        Me.txtRateFooter2.Top = (CType(0.3114403!, Single))
        Me.txtRateFooter2.Width = (CType(0.39!, Single))
        '
        'txtRateFooter3
        '
        Me.txtRateFooter3.CanGrow = False
        Me.txtRateFooter3.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter3.Left = (CType(1.388!, Single))
        Me.txtRateFooter3.MultiLine = False
        Me.txtRateFooter3.Name = "txtRateFooter3"
        Me.txtRateFooter3.OutputFormat = resources.GetString("txtRateFooter3.OutputFormat")
        Me.txtRateFooter3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter3.Text = "txtRateFooter3"
        Me.txtRateFooter3.Top = (CType(0.4334876!, Single))
        Me.txtRateFooter3.Width = (CType(0.39!, Single))
        '
        'txtRateFooter4
        '
        Me.txtRateFooter4.CanGrow = False
        Me.txtRateFooter4.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter4.Left = (CType(1.388!, Single))
        Me.txtRateFooter4.MultiLine = False
        Me.txtRateFooter4.Name = "txtRateFooter4"
        Me.txtRateFooter4.OutputFormat = resources.GetString("txtRateFooter4.OutputFormat")
        Me.txtRateFooter4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter4.Text = "txtRateFooter4"
        Me.txtRateFooter4.Top = (CType(0.5555349!, Single))
        Me.txtRateFooter4.Width = (CType(0.39!, Single))
        '
        'txtRateFooter5
        '
        Me.txtRateFooter5.CanGrow = False
        Me.txtRateFooter5.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter5.Left = (CType(1.388!, Single))
        Me.txtRateFooter5.MultiLine = False
        Me.txtRateFooter5.Name = "txtRateFooter5"
        Me.txtRateFooter5.OutputFormat = resources.GetString("txtRateFooter5.OutputFormat")
        Me.txtRateFooter5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter5.Text = "txtRateFooter5"
        Me.txtRateFooter5.Top = (CType(0.6775822!, Single))
        Me.txtRateFooter5.Width = (CType(0.39!, Single))
        '
        'txtRateFooter6
        '
        Me.txtRateFooter6.CanGrow = False
        Me.txtRateFooter6.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter6.Left = (CType(1.388!, Single))
        Me.txtRateFooter6.MultiLine = False
        Me.txtRateFooter6.Name = "txtRateFooter6"
        Me.txtRateFooter6.OutputFormat = resources.GetString("txtRateFooter6.OutputFormat")
        Me.txtRateFooter6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter6.Text = "txtRateFooter6"
        Me.txtRateFooter6.Top = (CType(0.7996292!, Single))
        Me.txtRateFooter6.Width = (CType(0.39!, Single))
        '
        'txtRateFooter7
        '
        Me.txtRateFooter7.CanGrow = False
        Me.txtRateFooter7.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter7.Left = (CType(1.388!, Single))
        Me.txtRateFooter7.MultiLine = False
        Me.txtRateFooter7.Name = "txtRateFooter7"
        Me.txtRateFooter7.OutputFormat = resources.GetString("txtRateFooter7.OutputFormat")
        Me.txtRateFooter7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter7.Text = "txtRateFooter7"
        Me.txtRateFooter7.Top = (CType(0.9216764!, Single))
        Me.txtRateFooter7.Width = (CType(0.39!, Single))
        '
        'txtRateFooter8
        '
        Me.txtRateFooter8.CanGrow = False
        Me.txtRateFooter8.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter8.Left = (CType(1.388!, Single))
        Me.txtRateFooter8.MultiLine = False
        Me.txtRateFooter8.Name = "txtRateFooter8"
        Me.txtRateFooter8.OutputFormat = resources.GetString("txtRateFooter8.OutputFormat")
        Me.txtRateFooter8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter8.Text = "txtRateFooter8"
        Me.txtRateFooter8.Top = (CType(1.043724!, Single))
        Me.txtRateFooter8.Width = (CType(0.39!, Single))
        '
        'txtRateFooter9
        '
        Me.txtRateFooter9.CanGrow = False
        Me.txtRateFooter9.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter9.Left = (CType(1.388!, Single))
        Me.txtRateFooter9.MultiLine = False
        Me.txtRateFooter9.Name = "txtRateFooter9"
        Me.txtRateFooter9.OutputFormat = resources.GetString("txtRateFooter9.OutputFormat")
        Me.txtRateFooter9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter9.Text = "txtRateFooter9"
        Me.txtRateFooter9.Top = (CType(1.165771!, Single))
        Me.txtRateFooter9.Width = (CType(0.39!, Single))
        '
        'txtRateFooter13
        '
        Me.txtRateFooter13.CanGrow = False
        Me.txtRateFooter13.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter13.Left = (CType(1.388!, Single))
        Me.txtRateFooter13.MultiLine = False
        Me.txtRateFooter13.Name = "txtRateFooter13"
        Me.txtRateFooter13.OutputFormat = resources.GetString("txtRateFooter13.OutputFormat")
        Me.txtRateFooter13.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter13.Text = "txtRateFooter13"
        Me.txtRateFooter13.Top = (CType(1.65396!, Single))
        Me.txtRateFooter13.Width = (CType(0.39!, Single))
        '
        'txtRateFooter14
        '
        Me.txtRateFooter14.CanGrow = False
        Me.txtRateFooter14.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter14.Left = (CType(1.388!, Single))
        Me.txtRateFooter14.MultiLine = False
        Me.txtRateFooter14.Name = "txtRateFooter14"
        Me.txtRateFooter14.OutputFormat = resources.GetString("txtRateFooter14.OutputFormat")
        Me.txtRateFooter14.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter14.Text = "txtRateFooter14"
        Me.txtRateFooter14.Top = (CType(1.776008!, Single))
        Me.txtRateFooter14.Width = (CType(0.39!, Single))
        '
        'txtRateFooter15
        '
        Me.txtRateFooter15.CanGrow = False
        Me.txtRateFooter15.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter15.Left = (CType(1.388!, Single))
        Me.txtRateFooter15.MultiLine = False
        Me.txtRateFooter15.Name = "txtRateFooter15"
        Me.txtRateFooter15.OutputFormat = resources.GetString("txtRateFooter15.OutputFormat")
        Me.txtRateFooter15.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter15.Text = "txtRateFooter15"
        Me.txtRateFooter15.Top = (CType(1.898054!, Single))
        Me.txtRateFooter15.Width = (CType(0.39!, Single))
        '
        'txtRateFooter16
        '
        Me.txtRateFooter16.CanGrow = False
        Me.txtRateFooter16.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter16.Left = (CType(1.388!, Single))
        Me.txtRateFooter16.MultiLine = False
        Me.txtRateFooter16.Name = "txtRateFooter16"
        Me.txtRateFooter16.OutputFormat = resources.GetString("txtRateFooter16.OutputFormat")
        Me.txtRateFooter16.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter16.Text = "txtRateFooter16"
        Me.txtRateFooter16.Top = (CType(2.020102!, Single))
        Me.txtRateFooter16.Width = (CType(0.39!, Single))
        '
        'txtRateFooter17
        '
        Me.txtRateFooter17.CanGrow = False
        Me.txtRateFooter17.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter17.Left = (CType(1.388!, Single))
        Me.txtRateFooter17.MultiLine = False
        Me.txtRateFooter17.Name = "txtRateFooter17"
        Me.txtRateFooter17.OutputFormat = resources.GetString("txtRateFooter17.OutputFormat")
        Me.txtRateFooter17.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter17.Text = "txtRateFooter17"
        Me.txtRateFooter17.Top = (CType(2.142149!, Single))
        Me.txtRateFooter17.Width = (CType(0.39!, Single))
        '
        'txtRateFooter18
        '
        Me.txtRateFooter18.CanGrow = False
        Me.txtRateFooter18.Height = (CType(0.1535433!, Single))
        Me.txtRateFooter18.Left = (CType(1.388!, Single))
        Me.txtRateFooter18.MultiLine = False
        Me.txtRateFooter18.Name = "txtRateFooter18"
        Me.txtRateFooter18.OutputFormat = resources.GetString("txtRateFooter18.OutputFormat")
        Me.txtRateFooter18.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; dd" &
    "o-char-set: 0"
        Me.txtRateFooter18.Text = "txtRateFooter18"
        Me.txtRateFooter18.Top = (CType(2.264197!, Single))
        Me.txtRateFooter18.Width = (CType(0.39!, Single))
        '
        'GroupHeader3
        '
        Me.GroupHeader3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picLogo, Me.txtPayeeInfo, Me.txtCompanyInfo, Me.txtChequeAmountWords, Me.txtChequeAmount, Me.txtDate1, Me.txtDate2, Me.txtDate3, Me.txtDate4, Me.txtDate5, Me.txtDate6, Me.txtDate7, Me.txtDate8, Me.txtDateLabel1, Me.txtDateLabel5, Me.txtDateLabel7, Me.txtDateLabel, Me.txtDateLabel8, Me.txtDateLabel6, Me.txtDateLabel4, Me.txtDateLabel3, Me.txtDateLabel2, Me.txtChequeNumber, Me.txtDollarSign, Me.txtSinglePayeeLine, Me.txtMemo})
        Me.GroupHeader3.Height = 3.65625!
        Me.GroupHeader3.Name = "GroupHeader3"
        '
        'picLogo
        '
        Me.picLogo.Height = (CType(0.6875!, Single))
        Me.picLogo.ImageData = Nothing
        Me.picLogo.Left = (CType(0.125!, Single))
        Me.picLogo.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picLogo.Name = "picLogo"
        Me.picLogo.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.picLogo.Top = (CType(0.1875!, Single))
        Me.picLogo.Width = (CType(0.75!, Single))
        '
        'txtPayeeInfo
        '
        Me.txtPayeeInfo.CanGrow = False
        Me.txtPayeeInfo.Height = (CType(0.65!, Single))
        Me.txtPayeeInfo.Left = (CType(0.4375!, Single))
        Me.txtPayeeInfo.Name = "txtPayeeInfo"
        Me.txtPayeeInfo.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtPayeeInfo.Text = "txtPayeeInfo"
        Me.txtPayeeInfo.Top = (CType(1.625!, Single))
        Me.txtPayeeInfo.Width = (CType(4.0!, Single))
        '
        'txtCompanyInfo
        '
        Me.txtCompanyInfo.CanGrow = False
        Me.txtCompanyInfo.Height = (CType(0.65!, Single))
        Me.txtCompanyInfo.Left = (CType(0.95!, Single))
        Me.txtCompanyInfo.Name = "txtCompanyInfo"
        Me.txtCompanyInfo.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; white-space: nowrap; ddo" &
    "-char-set: 1"
        Me.txtCompanyInfo.Text = "txtCompanyInfo"
        Me.txtCompanyInfo.Top = (CType(0.2!, Single))
        Me.txtCompanyInfo.Width = (CType(3.3!, Single))
        '
        'txtChequeAmountWords
        '
        Me.txtChequeAmountWords.CanGrow = False
        Me.txtChequeAmountWords.Height = (CType(0.1902778!, Single))
        Me.txtChequeAmountWords.Left = (CType(0.0625!, Single))
        Me.txtChequeAmountWords.Name = "txtChequeAmountWords"
        Me.txtChequeAmountWords.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtChequeAmountWords.Text = "txtChequeAmountWords"
        Me.txtChequeAmountWords.Top = (CType(1.25!, Single))
        Me.txtChequeAmountWords.Width = (CType(6.125!, Single))
        '
        'txtChequeAmount
        '
        Me.txtChequeAmount.Height = (CType(0.19!, Single))
        Me.txtChequeAmount.HyperLink = Nothing
        Me.txtChequeAmount.Left = (CType(6.3125!, Single))
        Me.txtChequeAmount.Name = "txtChequeAmount"
        Me.txtChequeAmount.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 1"
        Me.txtChequeAmount.Text = "txtChequeAmount"
        Me.txtChequeAmount.Top = (CType(1.25!, Single))
        Me.txtChequeAmount.Width = (CType(1.188!, Single))
        '
        'txtDate1
        '
        Me.txtDate1.CanGrow = False
        Me.txtDate1.Height = (CType(0.19!, Single))
        Me.txtDate1.Left = (CType(6.0625!, Single))
        Me.txtDate1.Name = "txtDate1"
        Me.txtDate1.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate1.Text = "2"
        Me.txtDate1.Top = (CType(0.625!, Single))
        Me.txtDate1.Width = (CType(0.126!, Single))
        '
        'txtDate2
        '
        Me.txtDate2.CanGrow = False
        Me.txtDate2.Height = (CType(0.19!, Single))
        Me.txtDate2.Left = (CType(6.25!, Single))
        Me.txtDate2.Name = "txtDate2"
        Me.txtDate2.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate2.Text = "2"
        Me.txtDate2.Top = (CType(0.625!, Single))
        Me.txtDate2.Width = (CType(0.126!, Single))
        '
        'txtDate3
        '
        Me.txtDate3.CanGrow = False
        Me.txtDate3.Height = (CType(0.19!, Single))
        Me.txtDate3.Left = (CType(6.4375!, Single))
        Me.txtDate3.Name = "txtDate3"
        Me.txtDate3.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate3.Text = "2"
        Me.txtDate3.Top = (CType(0.625!, Single))
        Me.txtDate3.Width = (CType(0.126!, Single))
        '
        'txtDate4
        '
        Me.txtDate4.CanGrow = False
        Me.txtDate4.Height = (CType(0.19!, Single))
        Me.txtDate4.Left = (CType(6.625!, Single))
        Me.txtDate4.Name = "txtDate4"
        Me.txtDate4.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate4.Text = "2"
        Me.txtDate4.Top = (CType(0.625!, Single))
        Me.txtDate4.Width = (CType(0.126!, Single))
        '
        'txtDate5
        '
        Me.txtDate5.CanGrow = False
        Me.txtDate5.Height = (CType(0.19!, Single))
        Me.txtDate5.Left = (CType(6.8125!, Single))
        Me.txtDate5.Name = "txtDate5"
        Me.txtDate5.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate5.Text = "2"
        Me.txtDate5.Top = (CType(0.625!, Single))
        Me.txtDate5.Width = (CType(0.126!, Single))
        '
        'txtDate6
        '
        Me.txtDate6.CanGrow = False
        Me.txtDate6.Height = (CType(0.19!, Single))
        Me.txtDate6.Left = (CType(7.0!, Single))
        Me.txtDate6.Name = "txtDate6"
        Me.txtDate6.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate6.Text = "2"
        Me.txtDate6.Top = (CType(0.625!, Single))
        Me.txtDate6.Width = (CType(0.126!, Single))
        '
        'txtDate7
        '
        Me.txtDate7.CanGrow = False
        Me.txtDate7.Height = (CType(0.19!, Single))
        Me.txtDate7.Left = (CType(7.1875!, Single))
        Me.txtDate7.Name = "txtDate7"
        Me.txtDate7.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate7.Text = "2"
        Me.txtDate7.Top = (CType(0.625!, Single))
        Me.txtDate7.Width = (CType(0.126!, Single))
        '
        'txtDate8
        '
        Me.txtDate8.CanGrow = False
        Me.txtDate8.Height = (CType(0.19!, Single))
        Me.txtDate8.Left = (CType(7.375!, Single))
        Me.txtDate8.Name = "txtDate8"
        Me.txtDate8.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 1"
        Me.txtDate8.Text = "2"
        Me.txtDate8.Top = (CType(0.625!, Single))
        Me.txtDate8.Width = (CType(0.126!, Single))
        '
        'txtDateLabel1
        '
        Me.txtDateLabel1.CanGrow = False
        Me.txtDateLabel1.Height = (CType(0.125!, Single))
        Me.txtDateLabel1.Left = (CType(6.0625!, Single))
        Me.txtDateLabel1.Name = "txtDateLabel1"
        Me.txtDateLabel1.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel1.Text = "Y"
        Me.txtDateLabel1.Top = (CType(0.8125!, Single))
        Me.txtDateLabel1.Width = (CType(0.126!, Single))
        '
        'txtDateLabel5
        '
        Me.txtDateLabel5.CanGrow = False
        Me.txtDateLabel5.Height = (CType(0.125!, Single))
        Me.txtDateLabel5.Left = (CType(6.8125!, Single))
        Me.txtDateLabel5.Name = "txtDateLabel5"
        Me.txtDateLabel5.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel5.Text = "M"
        Me.txtDateLabel5.Top = (CType(0.8125!, Single))
        Me.txtDateLabel5.Width = (CType(0.126!, Single))
        '
        'txtDateLabel7
        '
        Me.txtDateLabel7.CanGrow = False
        Me.txtDateLabel7.Height = (CType(0.125!, Single))
        Me.txtDateLabel7.Left = (CType(7.1875!, Single))
        Me.txtDateLabel7.Name = "txtDateLabel7"
        Me.txtDateLabel7.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel7.Text = "D"
        Me.txtDateLabel7.Top = (CType(0.8125!, Single))
        Me.txtDateLabel7.Width = (CType(0.126!, Single))
        '
        'txtDateLabel
        '
        Me.txtDateLabel.CanGrow = False
        Me.txtDateLabel.Height = (CType(0.19!, Single))
        Me.txtDateLabel.Left = (CType(5.5625!, Single))
        Me.txtDateLabel.Name = "txtDateLabel"
        Me.txtDateLabel.Style = "font-family: Arial; font-size: 8.25pt; font-weight: bold; text-align: right; ddo-" &
    "char-set: 0"
        Me.txtDateLabel.Text = "DATE"
        Me.txtDateLabel.Top = (CType(0.8125!, Single))
        Me.txtDateLabel.Width = (CType(0.4375!, Single))
        '
        'txtDateLabel8
        '
        Me.txtDateLabel8.CanGrow = False
        Me.txtDateLabel8.Height = (CType(0.125!, Single))
        Me.txtDateLabel8.Left = (CType(7.375!, Single))
        Me.txtDateLabel8.Name = "txtDateLabel8"
        Me.txtDateLabel8.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel8.Text = "D"
        Me.txtDateLabel8.Top = (CType(0.8125!, Single))
        Me.txtDateLabel8.Width = (CType(0.126!, Single))
        '
        'txtDateLabel6
        '
        Me.txtDateLabel6.CanGrow = False
        Me.txtDateLabel6.Height = (CType(0.125!, Single))
        Me.txtDateLabel6.Left = (CType(7.0!, Single))
        Me.txtDateLabel6.Name = "txtDateLabel6"
        Me.txtDateLabel6.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel6.Text = "M"
        Me.txtDateLabel6.Top = (CType(0.8125!, Single))
        Me.txtDateLabel6.Width = (CType(0.126!, Single))
        '
        'txtDateLabel4
        '
        Me.txtDateLabel4.CanGrow = False
        Me.txtDateLabel4.Height = (CType(0.125!, Single))
        Me.txtDateLabel4.Left = (CType(6.625!, Single))
        Me.txtDateLabel4.Name = "txtDateLabel4"
        Me.txtDateLabel4.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel4.Text = "Y"
        Me.txtDateLabel4.Top = (CType(0.8125!, Single))
        Me.txtDateLabel4.Width = (CType(0.126!, Single))
        '
        'txtDateLabel3
        '
        Me.txtDateLabel3.CanGrow = False
        Me.txtDateLabel3.Height = (CType(0.125!, Single))
        Me.txtDateLabel3.Left = (CType(6.4375!, Single))
        Me.txtDateLabel3.Name = "txtDateLabel3"
        Me.txtDateLabel3.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel3.Text = "Y"
        Me.txtDateLabel3.Top = (CType(0.8125!, Single))
        Me.txtDateLabel3.Width = (CType(0.126!, Single))
        '
        'txtDateLabel2
        '
        Me.txtDateLabel2.CanGrow = False
        Me.txtDateLabel2.Height = (CType(0.125!, Single))
        Me.txtDateLabel2.Left = (CType(6.25!, Single))
        Me.txtDateLabel2.Name = "txtDateLabel2"
        Me.txtDateLabel2.Style = "font-family: Arial; font-size: 6pt; font-weight: bold; text-align: center; ddo-ch" &
    "ar-set: 0"
        Me.txtDateLabel2.Text = "Y"
        Me.txtDateLabel2.Top = (CType(0.8125!, Single))
        Me.txtDateLabel2.Width = (CType(0.126!, Single))
        '
        'txtChequeNumber
        '
        Me.txtChequeNumber.CanGrow = False
        Me.txtChequeNumber.Height = (CType(0.1875!, Single))
        Me.txtChequeNumber.Left = (CType(6.625!, Single))
        Me.txtChequeNumber.Name = "txtChequeNumber"
        Me.txtChequeNumber.Style = "font-family: Courier New; font-size: 12pt; font-weight: bold; text-align: right;" &
    " ddo-char-set: 0"
        Me.txtChequeNumber.Text = "100"
        Me.txtChequeNumber.Top = (CType(0.25!, Single))
        Me.txtChequeNumber.Width = (CType(0.875!, Single))
        '
        'txtDollarSign
        '
        Me.txtDollarSign.CanGrow = False
        Me.txtDollarSign.Height = (CType(0.19!, Single))
        Me.txtDollarSign.Left = (CType(6.1875!, Single))
        Me.txtDollarSign.Name = "txtDollarSign"
        Me.txtDollarSign.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; text-align: right; ddo-ch" &
    "ar-set: 1"
        Me.txtDollarSign.Text = "$"
        Me.txtDollarSign.Top = (CType(1.25!, Single))
        Me.txtDollarSign.Width = (CType(0.125!, Single))
        '
        'txtSinglePayeeLine
        '
        Me.txtSinglePayeeLine.CanGrow = False
        Me.txtSinglePayeeLine.Height = (CType(0.188!, Single))
        Me.txtSinglePayeeLine.Left = (CType(0.4375!, Single))
        Me.txtSinglePayeeLine.Name = "txtSinglePayeeLine"
        Me.txtSinglePayeeLine.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtSinglePayeeLine.Text = "txtSinglePayeeLine"
        Me.txtSinglePayeeLine.Top = (CType(2.375!, Single))
        Me.txtSinglePayeeLine.Width = (CType(4.0!, Single))
        '
        'txtMemo
        '
        Me.txtMemo.CanGrow = False
        Me.txtMemo.Height = (CType(0.188!, Single))
        Me.txtMemo.Left = (CType(0.438!, Single))
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.Style = "font-family: Arial; font-size: 10pt; font-weight: bold; ddo-char-set: 1"
        Me.txtMemo.Text = "txtMemo"
        Me.txtMemo.Top = (CType(2.63!, Single))
        Me.txtMemo.Width = (CType(4.0!, Single))
        '
        'GroupFooter3
        '
        Me.GroupFooter3.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.subStubGroupFooter})
        Me.GroupFooter3.Height = (CType(0.773!, Single))
        Me.GroupFooter3.Name = "GroupFooter3"
        '
        'subStubGroupFooter
        '
        Me.subStubGroupFooter.CloseBorder = False
        Me.subStubGroupFooter.Height = (CType(0.5!, Single))
        Me.subStubGroupFooter.Left = (CType(0.0!, Single))
        Me.subStubGroupFooter.Name = "subStubGroupFooter"
        Me.subStubGroupFooter.Report = Nothing
        Me.subStubGroupFooter.ReportName = "SubReport1"
        Me.subStubGroupFooter.Top = (CType(0.21!, Single))
        Me.subStubGroupFooter.Width = (CType(7.5!, Single))
        '
        'rptChequeSettler11
        '
        Me.PageSettings.Margins.Bottom = (CType(0.20625!, Single))
        Me.MasterReport = False
        Me.PageSettings.Margins.Left = (CType(0.5!, Single))
        Me.PageSettings.Margins.Right = (CType(0.0!, Single))
        Me.PageSettings.Margins.Top = (CType(0.5!, Single))
        Me.PageSettings.PaperHeight = (CType(11.0!, Single))
        Me.PageSettings.PaperWidth = (CType(8.5!, Single))
        Me.PrintWidth = (CType(7.75!, Single))
        Me.Sections.Add(Me.ReportHeader)
        Me.Sections.Add(Me.PageHeader)
        Me.Sections.Add(Me.GroupHeader1)
        Me.Sections.Add(Me.GroupHeader2)
        Me.Sections.Add(Me.GroupHeader3)
        Me.Sections.Add(Me.Detail)
        Me.Sections.Add(Me.GroupFooter3)
        Me.Sections.Add(Me.GroupFooter2)
        Me.Sections.Add(Me.GroupFooter1)
        Me.Sections.Add(Me.PageFooter)
        Me.Sections.Add(Me.ReportFooter)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-we" &
            "ight: bold; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weigh" &
            "t: bold; font-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-we" &
            "ight: bold; font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.txtReprint, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblGST1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGST18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtTotal18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDescription36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblDescription2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblInvoice2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtInvoice36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAmount2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAmount27, System.ComponentModel.ISupportInitialize).EndInit()
    End Sub

End Class
