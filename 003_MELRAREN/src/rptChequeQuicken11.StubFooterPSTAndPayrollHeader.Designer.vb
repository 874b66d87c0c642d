Partial Class rptChequeQuicken11
   Inherits GrapeCity.ActiveReports.SectionReport

#Region "ActiveReport Designer generated code"

   Private Sub InitializeComponentPart10()
      Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
      Me.txtTotalFooter28.Height = 0.1535433!
      Me.txtTotalFooter28.Left = 6.871875!
      Me.txtTotalFooter28.MultiLine = False
      Me.txtTotalFooter28.Name = "txtTotalFooter28"
      Me.txtTotalFooter28.OutputFormat = resources.GetString("txtTotalFooter28.OutputFormat")
      Me.txtTotalFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter28.Text = "txtTotalFooter28"
      Me.txtTotalFooter28.Top = 1.287401!
      Me.txtTotalFooter28.Width = 0.5765748!
      '
      'txtTotalFooter29
      '
      Me.txtTotalFooter29.CanGrow = False
      Me.txtTotalFooter29.Height = 0.1535433!
      Me.txtTotalFooter29.Left = 6.871875!
      Me.txtTotalFooter29.MultiLine = False
      Me.txtTotalFooter29.Name = "txtTotalFooter29"
      Me.txtTotalFooter29.OutputFormat = resources.GetString("txtTotalFooter29.OutputFormat")
      Me.txtTotalFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter29.Text = "txtTotalFooter29"
      Me.txtTotalFooter29.Top = 1.409449!
      Me.txtTotalFooter29.Width = 0.5765748!
      '
      'txtTotalFooter30
      '
      Me.txtTotalFooter30.CanGrow = False
      Me.txtTotalFooter30.Height = 0.1535433!
      Me.txtTotalFooter30.Left = 6.871875!
      Me.txtTotalFooter30.MultiLine = False
      Me.txtTotalFooter30.Name = "txtTotalFooter30"
      Me.txtTotalFooter30.OutputFormat = resources.GetString("txtTotalFooter30.OutputFormat")
      Me.txtTotalFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter30.Text = "txtTotalFooter30"
      Me.txtTotalFooter30.Top = 1.531496!
      Me.txtTotalFooter30.Width = 0.5765748!
      '
      'txtTotalFooter31
      '
      Me.txtTotalFooter31.CanGrow = False
      Me.txtTotalFooter31.Height = 0.1535433!
      Me.txtTotalFooter31.Left = 6.871875!
      Me.txtTotalFooter31.MultiLine = False
      Me.txtTotalFooter31.Name = "txtTotalFooter31"
      Me.txtTotalFooter31.OutputFormat = resources.GetString("txtTotalFooter31.OutputFormat")
      Me.txtTotalFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter31.Text = "txtTotalFooter31"
      Me.txtTotalFooter31.Top = 1.653543!
      Me.txtTotalFooter31.Width = 0.5765748!
      '
      'txtTotalFooter32
      '
      Me.txtTotalFooter32.CanGrow = False
      Me.txtTotalFooter32.Height = 0.1535433!
      Me.txtTotalFooter32.Left = 6.871875!
      Me.txtTotalFooter32.MultiLine = False
      Me.txtTotalFooter32.Name = "txtTotalFooter32"
      Me.txtTotalFooter32.OutputFormat = resources.GetString("txtTotalFooter32.OutputFormat")
      Me.txtTotalFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter32.Text = "txtTotalFooter32"
      Me.txtTotalFooter32.Top = 1.775591!
      Me.txtTotalFooter32.Width = 0.5765748!
      '
      'txtTotalFooter33
      '
      Me.txtTotalFooter33.CanGrow = False
      Me.txtTotalFooter33.Height = 0.1535433!
      Me.txtTotalFooter33.Left = 6.871875!
      Me.txtTotalFooter33.MultiLine = False
      Me.txtTotalFooter33.Name = "txtTotalFooter33"
      Me.txtTotalFooter33.OutputFormat = resources.GetString("txtTotalFooter33.OutputFormat")
      Me.txtTotalFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter33.Text = "txtTotalFooter33"
      Me.txtTotalFooter33.Top = 1.897637!
      Me.txtTotalFooter33.Width = 0.5765748!
      '
      'txtTotalFooter34
      '
      Me.txtTotalFooter34.CanGrow = False
      Me.txtTotalFooter34.Height = 0.1535433!
      Me.txtTotalFooter34.Left = 6.871875!
      Me.txtTotalFooter34.MultiLine = False
      Me.txtTotalFooter34.Name = "txtTotalFooter34"
      Me.txtTotalFooter34.OutputFormat = resources.GetString("txtTotalFooter34.OutputFormat")
      Me.txtTotalFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter34.Text = "txtTotalFooter34"
      Me.txtTotalFooter34.Top = 2.019685!
      Me.txtTotalFooter34.Width = 0.5765748!
      '
      'txtTotalFooter35
      '
      Me.txtTotalFooter35.CanGrow = False
      Me.txtTotalFooter35.Height = 0.1535433!
      Me.txtTotalFooter35.Left = 6.871875!
      Me.txtTotalFooter35.MultiLine = False
      Me.txtTotalFooter35.Name = "txtTotalFooter35"
      Me.txtTotalFooter35.OutputFormat = resources.GetString("txtTotalFooter35.OutputFormat")
      Me.txtTotalFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter35.Text = "txtTotalFooter35"
      Me.txtTotalFooter35.Top = 2.141733!
      Me.txtTotalFooter35.Width = 0.5765748!
      '
      'txtTotalFooter36
      '
      Me.txtTotalFooter36.CanGrow = False
      Me.txtTotalFooter36.Height = 0.1535433!
      Me.txtTotalFooter36.Left = 6.871875!
      Me.txtTotalFooter36.MultiLine = False
      Me.txtTotalFooter36.Name = "txtTotalFooter36"
      Me.txtTotalFooter36.OutputFormat = resources.GetString("txtTotalFooter36.OutputFormat")
      Me.txtTotalFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtTotalFooter36.Text = "txtTotalFooter36"
      Me.txtTotalFooter36.Top = 2.26378!
      Me.txtTotalFooter36.Width = 0.5765748!
      '
      'txtPSTFooter1
      '
      Me.txtPSTFooter1.CanGrow = False
      Me.txtPSTFooter1.Height = 0.1535433!
      Me.txtPSTFooter1.Left = 2.520896!
      Me.txtPSTFooter1.MultiLine = False
      Me.txtPSTFooter1.Name = "txtPSTFooter1"
      Me.txtPSTFooter1.OutputFormat = resources.GetString("txtPSTFooter1.OutputFormat")
      Me.txtPSTFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter1.Text = "txtPSTFooter1"
      Me.txtPSTFooter1.Top = 0.1887303!
      Me.txtPSTFooter1.Width = 0.496063!
      '
      'txtPSTFooter10
      '
      Me.txtPSTFooter10.CanGrow = False
      Me.txtPSTFooter10.Height = 0.1535433!
      Me.txtPSTFooter10.Left = 2.520896!
      Me.txtPSTFooter10.MultiLine = False
      Me.txtPSTFooter10.Name = "txtPSTFooter10"
      Me.txtPSTFooter10.OutputFormat = resources.GetString("txtPSTFooter10.OutputFormat")
      Me.txtPSTFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter10.Text = "txtPSTFooter10"
      Me.txtPSTFooter10.Top = 1.287155!
      Me.txtPSTFooter10.Width = 0.496063!
      '
      'txtPSTFooter11
      '
      Me.txtPSTFooter11.CanGrow = False
      Me.txtPSTFooter11.Height = 0.1535433!
      Me.txtPSTFooter11.Left = 2.520896!
      Me.txtPSTFooter11.MultiLine = False
      Me.txtPSTFooter11.Name = "txtPSTFooter11"
      Me.txtPSTFooter11.OutputFormat = resources.GetString("txtPSTFooter11.OutputFormat")
      Me.txtPSTFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter11.Text = "txtPSTFooter11"
      Me.txtPSTFooter11.Top = 1.409203!
      Me.txtPSTFooter11.Width = 0.496063!
      '
      'txtPSTFooter12
      '
      Me.txtPSTFooter12.CanGrow = False
      Me.txtPSTFooter12.Height = 0.1535433!
      Me.txtPSTFooter12.Left = 2.520896!
      Me.txtPSTFooter12.MultiLine = False
      Me.txtPSTFooter12.Name = "txtPSTFooter12"
      Me.txtPSTFooter12.OutputFormat = resources.GetString("txtPSTFooter12.OutputFormat")
      Me.txtPSTFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter12.Text = "txtPSTFooter12"
      Me.txtPSTFooter12.Top = 1.53125!
      Me.txtPSTFooter12.Width = 0.496063!
      '
      'txtPSTFooter2
      '
      Me.txtPSTFooter2.CanGrow = False
      Me.txtPSTFooter2.Height = 0.1535433!
      Me.txtPSTFooter2.Left = 2.520896!
      Me.txtPSTFooter2.MultiLine = False
      Me.txtPSTFooter2.Name = "txtPSTFooter2"
      Me.txtPSTFooter2.OutputFormat = resources.GetString("txtPSTFooter2.OutputFormat")
      Me.txtPSTFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter2.Text = "txtPSTFooter2"
      Me.txtPSTFooter2.Top = 0.3107776!
      Me.txtPSTFooter2.Width = 0.496063!
      '
      'txtPSTFooter3
      '
      Me.txtPSTFooter3.CanGrow = False
      Me.txtPSTFooter3.Height = 0.1535433!
      Me.txtPSTFooter3.Left = 2.520896!
      Me.txtPSTFooter3.MultiLine = False
      Me.txtPSTFooter3.Name = "txtPSTFooter3"
      Me.txtPSTFooter3.OutputFormat = resources.GetString("txtPSTFooter3.OutputFormat")
      Me.txtPSTFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter3.Text = "txtPSTFooter3"
      Me.txtPSTFooter3.Top = 0.4328248!
      Me.txtPSTFooter3.Width = 0.496063!
      '
      'txtPSTFooter4
      '
      Me.txtPSTFooter4.CanGrow = False
      Me.txtPSTFooter4.Height = 0.1535433!
      Me.txtPSTFooter4.Left = 2.520896!
      Me.txtPSTFooter4.MultiLine = False
      Me.txtPSTFooter4.Name = "txtPSTFooter4"
      Me.txtPSTFooter4.OutputFormat = resources.GetString("txtPSTFooter4.OutputFormat")
      Me.txtPSTFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter4.Text = "txtPSTFooter4"
      Me.txtPSTFooter4.Top = 0.5548722!
      Me.txtPSTFooter4.Width = 0.496063!
      '
      'txtPSTFooter5
      '
      Me.txtPSTFooter5.CanGrow = False
      Me.txtPSTFooter5.Height = 0.1535433!
      Me.txtPSTFooter5.Left = 2.520896!
      Me.txtPSTFooter5.MultiLine = False
      Me.txtPSTFooter5.Name = "txtPSTFooter5"
      Me.txtPSTFooter5.OutputFormat = resources.GetString("txtPSTFooter5.OutputFormat")
      Me.txtPSTFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter5.Text = "txtPSTFooter5"
      Me.txtPSTFooter5.Top = 0.6769194!
      Me.txtPSTFooter5.Width = 0.496063!
      '
      'txtPSTFooter6
      '
      Me.txtPSTFooter6.CanGrow = False
      Me.txtPSTFooter6.Height = 0.1535433!
      Me.txtPSTFooter6.Left = 2.520896!
      Me.txtPSTFooter6.MultiLine = False
      Me.txtPSTFooter6.Name = "txtPSTFooter6"
      Me.txtPSTFooter6.OutputFormat = resources.GetString("txtPSTFooter6.OutputFormat")
      Me.txtPSTFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter6.Text = "txtPSTFooter6"
      Me.txtPSTFooter6.Top = 0.7989666!
      Me.txtPSTFooter6.Width = 0.496063!
      '
      'txtPSTFooter7
      '
      Me.txtPSTFooter7.CanGrow = False
      Me.txtPSTFooter7.Height = 0.1535433!
      Me.txtPSTFooter7.Left = 2.520896!
      Me.txtPSTFooter7.MultiLine = False
      Me.txtPSTFooter7.Name = "txtPSTFooter7"
      Me.txtPSTFooter7.OutputFormat = resources.GetString("txtPSTFooter7.OutputFormat")
      Me.txtPSTFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter7.Text = "txtPSTFooter7"
      Me.txtPSTFooter7.Top = 0.9210139!
      Me.txtPSTFooter7.Width = 0.496063!
      '
      'txtPSTFooter8
      '
      Me.txtPSTFooter8.CanGrow = False
      Me.txtPSTFooter8.Height = 0.1535433!
      Me.txtPSTFooter8.Left = 2.520896!
      Me.txtPSTFooter8.MultiLine = False
      Me.txtPSTFooter8.Name = "txtPSTFooter8"
      Me.txtPSTFooter8.OutputFormat = resources.GetString("txtPSTFooter8.OutputFormat")
      Me.txtPSTFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter8.Text = "txtPSTFooter8"
      Me.txtPSTFooter8.Top = 1.043061!
      Me.txtPSTFooter8.Width = 0.496063!
      '
      'txtPSTFooter9
      '
      Me.txtPSTFooter9.CanGrow = False
      Me.txtPSTFooter9.Height = 0.1535433!
      Me.txtPSTFooter9.Left = 2.520896!
      Me.txtPSTFooter9.MultiLine = False
      Me.txtPSTFooter9.Name = "txtPSTFooter9"
      Me.txtPSTFooter9.OutputFormat = resources.GetString("txtPSTFooter9.OutputFormat")
      Me.txtPSTFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter9.Text = "txtPSTFooter9"
      Me.txtPSTFooter9.Top = 1.165108!
      Me.txtPSTFooter9.Width = 0.496063!
      '
      'txtPSTFooter13
      '
      Me.txtPSTFooter13.CanGrow = False
      Me.txtPSTFooter13.Height = 0.1535433!
      Me.txtPSTFooter13.Left = 2.520896!
      Me.txtPSTFooter13.MultiLine = False
      Me.txtPSTFooter13.Name = "txtPSTFooter13"
      Me.txtPSTFooter13.OutputFormat = resources.GetString("txtPSTFooter13.OutputFormat")
      Me.txtPSTFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter13.Text = "txtPSTFooter13"
      Me.txtPSTFooter13.Top = 1.653297!
      Me.txtPSTFooter13.Width = 0.496063!
      '
      'txtPSTFooter14
      '
      Me.txtPSTFooter14.CanGrow = False
      Me.txtPSTFooter14.Height = 0.1535433!
      Me.txtPSTFooter14.Left = 2.520896!
      Me.txtPSTFooter14.MultiLine = False
      Me.txtPSTFooter14.Name = "txtPSTFooter14"
      Me.txtPSTFooter14.OutputFormat = resources.GetString("txtPSTFooter14.OutputFormat")
      Me.txtPSTFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter14.Text = "txtPSTFooter14"
      Me.txtPSTFooter14.Top = 1.775345!
      Me.txtPSTFooter14.Width = 0.496063!
      '
      'txtPSTFooter15
      '
      Me.txtPSTFooter15.CanGrow = False
      Me.txtPSTFooter15.Height = 0.1535433!
      Me.txtPSTFooter15.Left = 2.520896!
      Me.txtPSTFooter15.MultiLine = False
      Me.txtPSTFooter15.Name = "txtPSTFooter15"
      Me.txtPSTFooter15.OutputFormat = resources.GetString("txtPSTFooter15.OutputFormat")
      Me.txtPSTFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter15.Text = "txtPSTFooter15"
      Me.txtPSTFooter15.Top = 1.897391!
      Me.txtPSTFooter15.Width = 0.496063!
      '
      'txtPSTFooter16
      '
      Me.txtPSTFooter16.CanGrow = False
      Me.txtPSTFooter16.Height = 0.1535433!
      Me.txtPSTFooter16.Left = 2.520896!
      Me.txtPSTFooter16.MultiLine = False
      Me.txtPSTFooter16.Name = "txtPSTFooter16"
      Me.txtPSTFooter16.OutputFormat = resources.GetString("txtPSTFooter16.OutputFormat")
      Me.txtPSTFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter16.Text = "txtPSTFooter16"
      Me.txtPSTFooter16.Top = 2.019439!
      Me.txtPSTFooter16.Width = 0.496063!
      '
      'txtPSTFooter17
      '
      Me.txtPSTFooter17.CanGrow = False
      Me.txtPSTFooter17.Height = 0.1535433!
      Me.txtPSTFooter17.Left = 2.520896!
      Me.txtPSTFooter17.MultiLine = False
      Me.txtPSTFooter17.Name = "txtPSTFooter17"
      Me.txtPSTFooter17.OutputFormat = resources.GetString("txtPSTFooter17.OutputFormat")
      Me.txtPSTFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter17.Text = "txtPSTFooter17"
      Me.txtPSTFooter17.Top = 2.141487!
      Me.txtPSTFooter17.Width = 0.496063!
      '
      'txtPSTFooter18
      '
      Me.txtPSTFooter18.CanGrow = False
      Me.txtPSTFooter18.Height = 0.1535433!
      Me.txtPSTFooter18.Left = 2.520896!
      Me.txtPSTFooter18.MultiLine = False
      Me.txtPSTFooter18.Name = "txtPSTFooter18"
      Me.txtPSTFooter18.OutputFormat = resources.GetString("txtPSTFooter18.OutputFormat")
      Me.txtPSTFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter18.Text = "txtPSTFooter18"
      Me.txtPSTFooter18.Top = 2.263534!
      Me.txtPSTFooter18.Width = 0.496063!
      '
      'txtPSTFooter19
      '
      Me.txtPSTFooter19.CanGrow = False
      Me.txtPSTFooter19.Height = 0.1535433!
      Me.txtPSTFooter19.Left = 6.362328!
      Me.txtPSTFooter19.MultiLine = False
      Me.txtPSTFooter19.Name = "txtPSTFooter19"
      Me.txtPSTFooter19.OutputFormat = resources.GetString("txtPSTFooter19.OutputFormat")
      Me.txtPSTFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter19.Text = "txtPSTFooter19"
      Me.txtPSTFooter19.Top = 0.1887303!
      Me.txtPSTFooter19.Width = 0.496063!
      '
      'txtPSTFooter20
      '
      Me.txtPSTFooter20.CanGrow = False
      Me.txtPSTFooter20.Height = 0.1535433!
      Me.txtPSTFooter20.Left = 6.362328!
      Me.txtPSTFooter20.MultiLine = False
      Me.txtPSTFooter20.Name = "txtPSTFooter20"
      Me.txtPSTFooter20.OutputFormat = resources.GetString("txtPSTFooter20.OutputFormat")
      Me.txtPSTFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter20.Text = "txtPSTFooter20"
      Me.txtPSTFooter20.Top = 0.3107776!
      Me.txtPSTFooter20.Width = 0.496063!
      '
      'txtPSTFooter21
      '
      Me.txtPSTFooter21.CanGrow = False
      Me.txtPSTFooter21.Height = 0.1535433!
      Me.txtPSTFooter21.Left = 6.362328!
      Me.txtPSTFooter21.MultiLine = False
      Me.txtPSTFooter21.Name = "txtPSTFooter21"
      Me.txtPSTFooter21.OutputFormat = resources.GetString("txtPSTFooter21.OutputFormat")
      Me.txtPSTFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter21.Text = "txtPSTFooter21"
      Me.txtPSTFooter21.Top = 0.4328248!
      Me.txtPSTFooter21.Width = 0.496063!
      '
      'txtPSTFooter22
      '
      Me.txtPSTFooter22.CanGrow = False
      Me.txtPSTFooter22.Height = 0.1535433!
      Me.txtPSTFooter22.Left = 6.362328!
      Me.txtPSTFooter22.MultiLine = False
      Me.txtPSTFooter22.Name = "txtPSTFooter22"
      Me.txtPSTFooter22.OutputFormat = resources.GetString("txtPSTFooter22.OutputFormat")
      Me.txtPSTFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter22.Text = "txtPSTFooter22"
      Me.txtPSTFooter22.Top = 0.5548722!
      Me.txtPSTFooter22.Width = 0.496063!
      '
      'txtPSTFooter23
      '
      Me.txtPSTFooter23.CanGrow = False
      Me.txtPSTFooter23.Height = 0.1535433!
      Me.txtPSTFooter23.Left = 6.362328!
      Me.txtPSTFooter23.MultiLine = False
      Me.txtPSTFooter23.Name = "txtPSTFooter23"
      Me.txtPSTFooter23.OutputFormat = resources.GetString("txtPSTFooter23.OutputFormat")
      Me.txtPSTFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter23.Text = "txtPSTFooter23"
      Me.txtPSTFooter23.Top = 0.6769194!
      Me.txtPSTFooter23.Width = 0.496063!
      '
      'txtPSTFooter24
      '
      Me.txtPSTFooter24.CanGrow = False
      Me.txtPSTFooter24.Height = 0.1535433!
      Me.txtPSTFooter24.Left = 6.362328!
      Me.txtPSTFooter24.MultiLine = False
      Me.txtPSTFooter24.Name = "txtPSTFooter24"
      Me.txtPSTFooter24.OutputFormat = resources.GetString("txtPSTFooter24.OutputFormat")
      Me.txtPSTFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter24.Text = "txtPSTFooter24"
      Me.txtPSTFooter24.Top = 0.7989666!
      Me.txtPSTFooter24.Width = 0.496063!
      '
      'txtPSTFooter25
      '
      Me.txtPSTFooter25.CanGrow = False
      Me.txtPSTFooter25.Height = 0.1535433!
      Me.txtPSTFooter25.Left = 6.362328!
      Me.txtPSTFooter25.MultiLine = False
      Me.txtPSTFooter25.Name = "txtPSTFooter25"
      Me.txtPSTFooter25.OutputFormat = resources.GetString("txtPSTFooter25.OutputFormat")
      Me.txtPSTFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter25.Text = "txtPSTFooter25"
      Me.txtPSTFooter25.Top = 0.9210139!
      Me.txtPSTFooter25.Width = 0.496063!
      '
      'txtPSTFooter26
      '
      Me.txtPSTFooter26.CanGrow = False
      Me.txtPSTFooter26.Height = 0.1535433!
      Me.txtPSTFooter26.Left = 6.362328!
      Me.txtPSTFooter26.MultiLine = False
      Me.txtPSTFooter26.Name = "txtPSTFooter26"
      Me.txtPSTFooter26.OutputFormat = resources.GetString("txtPSTFooter26.OutputFormat")
      Me.txtPSTFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter26.Text = "txtPSTFooter26"
      Me.txtPSTFooter26.Top = 1.043061!
      Me.txtPSTFooter26.Width = 0.496063!
      '
      'txtPSTFooter27
      '
      Me.txtPSTFooter27.CanGrow = False
      Me.txtPSTFooter27.Height = 0.1535433!
      Me.txtPSTFooter27.Left = 6.362328!
      Me.txtPSTFooter27.MultiLine = False
      Me.txtPSTFooter27.Name = "txtPSTFooter27"
      Me.txtPSTFooter27.OutputFormat = resources.GetString("txtPSTFooter27.OutputFormat")
      Me.txtPSTFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter27.Text = "txtPSTFooter27"
      Me.txtPSTFooter27.Top = 1.165108!
      Me.txtPSTFooter27.Width = 0.496063!
      '
      'txtPSTFooter28
      '
      Me.txtPSTFooter28.CanGrow = False
      Me.txtPSTFooter28.Height = 0.1535433!
      Me.txtPSTFooter28.Left = 6.362328!
      Me.txtPSTFooter28.MultiLine = False
      Me.txtPSTFooter28.Name = "txtPSTFooter28"
      Me.txtPSTFooter28.OutputFormat = resources.GetString("txtPSTFooter28.OutputFormat")
      Me.txtPSTFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter28.Text = "txtPSTFooter28"
      Me.txtPSTFooter28.Top = 1.287155!
      Me.txtPSTFooter28.Width = 0.496063!
      '
      'txtPSTFooter29
      '
      Me.txtPSTFooter29.CanGrow = False
      Me.txtPSTFooter29.Height = 0.1535433!
      Me.txtPSTFooter29.Left = 6.362328!
      Me.txtPSTFooter29.MultiLine = False
      Me.txtPSTFooter29.Name = "txtPSTFooter29"
      Me.txtPSTFooter29.OutputFormat = resources.GetString("txtPSTFooter29.OutputFormat")
      Me.txtPSTFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter29.Text = "txtPSTFooter29"
      Me.txtPSTFooter29.Top = 1.409203!
      Me.txtPSTFooter29.Width = 0.496063!
      '
      'txtPSTFooter30
      '
      Me.txtPSTFooter30.CanGrow = False
      Me.txtPSTFooter30.Height = 0.1535433!
      Me.txtPSTFooter30.Left = 6.362328!
      Me.txtPSTFooter30.MultiLine = False
      Me.txtPSTFooter30.Name = "txtPSTFooter30"
      Me.txtPSTFooter30.OutputFormat = resources.GetString("txtPSTFooter30.OutputFormat")
      Me.txtPSTFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter30.Text = "txtPSTFooter30"
      Me.txtPSTFooter30.Top = 1.53125!
      Me.txtPSTFooter30.Width = 0.496063!
      '
      'txtPSTFooter31
      '
      Me.txtPSTFooter31.CanGrow = False
      Me.txtPSTFooter31.Height = 0.1535433!
      Me.txtPSTFooter31.Left = 6.362328!
      Me.txtPSTFooter31.MultiLine = False
      Me.txtPSTFooter31.Name = "txtPSTFooter31"
      Me.txtPSTFooter31.OutputFormat = resources.GetString("txtPSTFooter31.OutputFormat")
      Me.txtPSTFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter31.Text = "txtPSTFooter31"
      Me.txtPSTFooter31.Top = 1.653297!
      Me.txtPSTFooter31.Width = 0.496063!
      '
      'txtPSTFooter32
      '
      Me.txtPSTFooter32.CanGrow = False
      Me.txtPSTFooter32.Height = 0.1535433!
      Me.txtPSTFooter32.Left = 6.362328!
      Me.txtPSTFooter32.MultiLine = False
      Me.txtPSTFooter32.Name = "txtPSTFooter32"
      Me.txtPSTFooter32.OutputFormat = resources.GetString("txtPSTFooter32.OutputFormat")
      Me.txtPSTFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter32.Text = "txtPSTFooter32"
      Me.txtPSTFooter32.Top = 1.775345!
      Me.txtPSTFooter32.Width = 0.496063!
      '
      'txtPSTFooter33
      '
      Me.txtPSTFooter33.CanGrow = False
      Me.txtPSTFooter33.Height = 0.1535433!
      Me.txtPSTFooter33.Left = 6.362328!
      Me.txtPSTFooter33.MultiLine = False
      Me.txtPSTFooter33.Name = "txtPSTFooter33"
      Me.txtPSTFooter33.OutputFormat = resources.GetString("txtPSTFooter33.OutputFormat")
      Me.txtPSTFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter33.Text = "txtPSTFooter33"
      Me.txtPSTFooter33.Top = 1.897391!
      Me.txtPSTFooter33.Width = 0.496063!
      '
      'txtPSTFooter34
      '
      Me.txtPSTFooter34.CanGrow = False
      Me.txtPSTFooter34.Height = 0.1535433!
      Me.txtPSTFooter34.Left = 6.362328!
      Me.txtPSTFooter34.MultiLine = False
      Me.txtPSTFooter34.Name = "txtPSTFooter34"
      Me.txtPSTFooter34.OutputFormat = resources.GetString("txtPSTFooter34.OutputFormat")
      Me.txtPSTFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter34.Text = "txtPSTFooter34"
      Me.txtPSTFooter34.Top = 2.019439!
      Me.txtPSTFooter34.Width = 0.496063!
      '
      'txtPSTFooter35
      '
      Me.txtPSTFooter35.CanGrow = False
      Me.txtPSTFooter35.Height = 0.1535433!
      Me.txtPSTFooter35.Left = 6.362328!
      Me.txtPSTFooter35.MultiLine = False
      Me.txtPSTFooter35.Name = "txtPSTFooter35"
      Me.txtPSTFooter35.OutputFormat = resources.GetString("txtPSTFooter35.OutputFormat")
      Me.txtPSTFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter35.Text = "txtPSTFooter35"
      Me.txtPSTFooter35.Top = 2.141487!
      Me.txtPSTFooter35.Width = 0.496063!
      '
      'txtPSTFooter36
      '
      Me.txtPSTFooter36.CanGrow = False
      Me.txtPSTFooter36.Height = 0.1535433!
      Me.txtPSTFooter36.Left = 6.362328!
      Me.txtPSTFooter36.MultiLine = False
      Me.txtPSTFooter36.Name = "txtPSTFooter36"
      Me.txtPSTFooter36.OutputFormat = resources.GetString("txtPSTFooter36.OutputFormat")
      Me.txtPSTFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space:" & _
          " nowrap; ddo-char-set: 0"
      Me.txtPSTFooter36.Text = "txtPSTFooter36"
      Me.txtPSTFooter36.Top = 2.263534!
      Me.txtPSTFooter36.Width = 0.496063!
      '
      'lblPSTFooter1
      '
      Me.lblPSTFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblPSTFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblPSTFooter1.Height = 0.1535433!
      Me.lblPSTFooter1.HyperLink = Nothing
      Me.lblPSTFooter1.Left = 2.50406!
      Me.lblPSTFooter1.Name = "lblPSTFooter1"
      Me.lblPSTFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" & _
          " right; vertical-align: bottom; ddo-char-set: 1"
      Me.lblPSTFooter1.Text = "PST"
      Me.lblPSTFooter1.Top = 0!
      Me.lblPSTFooter1.Width = 0.519316!
      '
      'lblPSTFooter2
      '
      Me.lblPSTFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblPSTFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblPSTFooter2.Height = 0.1535433!
      Me.lblPSTFooter2.HyperLink = Nothing
      Me.lblPSTFooter2.Left = 6.282972!
      Me.lblPSTFooter2.Name = "lblPSTFooter2"
      Me.lblPSTFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" & _
          " right; vertical-align: bottom; ddo-char-set: 1"
      Me.lblPSTFooter2.Text = "PST"
      Me.lblPSTFooter2.Top = 0!
      Me.lblPSTFooter2.Width = 0.5844545!
      '
      'GroupHeader2
      '
      Me.GroupHeader2.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.lblHours, Me.lblPayAmount, Me.lblDeduction, Me.lblDeductionYtd, Me.lblPayType, Me.lblPayYtd, Me.lblBenefit, Me.lblBenefitAmount, Me.lblBenefitYtd, Me.lblDeductionAmount, Me.txtPay1, Me.txtPay10, Me.txtPay11, Me.txtPay12, Me.txtPay2, Me.txtPay3, Me.txtPay4, Me.txtPay5, Me.txtPay6, Me.txtPay7, Me.txtPay8, Me.txtPay9, Me.txtHours1, Me.txtHours10, Me.txtHours11, Me.txtHours12, Me.txtHours2, Me.txtHours3, Me.txtHours4, Me.txtHours5, Me.txtHours6, Me.txtHours7, Me.txtHours8, Me.txtHours9, Me.txtPayAmt1, Me.txtPayAmt10, Me.txtPayAmt11, Me.txtPayAmt12, Me.txtPayAmt2, Me.txtPayAmt3, Me.txtPayAmt4, Me.txtPayAmt5, Me.txtPayAmt6, Me.txtPayAmt7, Me.txtPayAmt8, Me.txtPayAmt9, Me.txtPayYtd1, Me.txtPayYtd2, Me.txtPayYtd3, Me.txtPayYtd4, Me.txtPayYtd5, Me.txtPayYtd6, Me.txtPayYtd7, Me.txtPayYtd8, Me.txtPayYtd9, Me.txtPayYtd10, Me.txtPayYtd11, Me.txtPayYtd12, Me.txtBen1, Me.txtBen2, Me.txtBen3, Me.txtBen4, Me.txtBen5, Me.txtBen6, Me.txtBen7, Me.txtBen8, Me.txtBen9, Me.txtBen10, Me.txtBen11, Me.txtBen12, Me.txtBenAmt1, Me.txtBenAmt2, Me.txtBenAmt3, Me.txtBenAmt4, Me.txtBenAmt5, Me.txtBenAmt6, Me.txtBenAmt7, Me.txtBenAmt8, Me.txtBenAmt9, Me.txtBenAmt10, Me.txtBenAmt11, Me.txtBenAmt12, Me.txtBenYtd1, Me.txtBenYtd2, Me.txtBenYtd3, Me.txtBenYtd4, Me.txtBenYtd5, Me.txtBenYtd6, Me.txtBenYtd7, Me.txtBenYtd8, Me.txtBenYtd9, Me.txtBenYtd10, Me.txtBenYtd11, Me.txtBenYtd12, Me.txtDed1, Me.txtDed2, Me.txtDed3, Me.txtDed4, Me.txtDed5, Me.txtDed6, Me.txtDed7, Me.txtDed8, Me.txtDed9, Me.txtDed10, Me.txtDed11, Me.txtDed12, Me.txtDedAmt1, Me.txtDedAmt10, Me.txtDedAmt11, Me.txtDedAmt12, Me.txtDedAmt2, Me.txtDedAmt3, Me.txtDedAmt4, Me.txtDedAmt5, Me.txtDedAmt6, Me.txtDedAmt7, Me.txtDedAmt8, Me.txtDedAmt9, Me.txtDedYtd1, Me.txtDedYtd2, Me.txtDedYtd3, Me.txtDedYtd4, Me.txtDedYtd5, Me.txtDedYtd6, Me.txtDedYtd7, Me.txtDedYtd8, Me.txtDedYtd9, Me.txtDedYtd10, Me.txtDedYtd11, Me.txtDedYtd12, Me.txtPay13, Me.txtPay14, Me.txtPay15, Me.txtPay16, Me.txtPay17, Me.txtPay18, Me.txtHours13, Me.txtHours14, Me.txtHours15, Me.txtHours16, Me.txtHours17, Me.txtHours18, Me.txtPayAmt13, Me.txtPayAmt14, Me.txtPayAmt15, Me.txtPayAmt16, Me.txtPayAmt17, Me.txtPayAmt18, Me.txtPayYtd13, Me.txtPayYtd14, Me.txtPayYtd15, Me.txtPayYtd16, Me.txtPayYtd17, Me.txtPayYtd18, Me.txtBen13, Me.txtBen14, Me.txtBen15, Me.txtBen16, Me.txtBen17, Me.txtBen18, Me.txtBenAmt13, Me.txtBenAmt14, Me.txtBenAmt15, Me.txtBenAmt16, Me.txtBenAmt17, Me.txtBenAmt18, Me.txtBenYtd13, Me.txtBenYtd14, Me.txtBenYtd15, Me.txtBenYtd16, Me.txtBenYtd17, Me.txtBenYtd18, Me.txtDed13, Me.txtDed14, Me.txtDed15, Me.txtDed16, Me.txtDed17, Me.txtDed18, Me.txtDedAmt13, Me.txtDedAmt14, Me.txtDedAmt15, Me.txtDedAmt16, Me.txtDedAmt17, Me.txtDedAmt18, Me.txtDedYtd13, Me.txtDedYtd14, Me.txtDedYtd15, Me.txtDedYtd16, Me.txtDedYtd17, Me.txtDedYtd18, Me.lblRate, Me.txtRate1, Me.txtRate10, Me.txtRate11, Me.txtRate12, Me.txtRate2, Me.txtRate3, Me.txtRate4, Me.txtRate5, Me.txtRate6, Me.txtRate7, Me.txtRate8, Me.txtRate9, Me.txtRate13, Me.txtRate14, Me.txtRate15, Me.txtRate16, Me.txtRate17, Me.txtRate18})
      Me.GroupHeader2.Height = 3.0!
      Me.GroupHeader2.Name = "GroupHeader2"
      '
      'lblHours
      '
      Me.lblHours.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblHours.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblHours.Height = 0.1535433!
      Me.lblHours.HyperLink = Nothing
      Me.lblHours.Left = 0.7583333!
      Me.lblHours.Name = "lblHours"
      Me.lblHours.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: righ" & _
          "t; ddo-char-set: 1"
      Me.lblHours.Text = "Hours"
      Me.lblHours.Top = 0!
      Me.lblHours.Width = 0.5687501!
      '
      'lblPayAmount
      '
      Me.lblPayAmount.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblPayAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblPayAmount.Height = 0.1535433!
      Me.lblPayAmount.HyperLink = Nothing
      Me.lblPayAmount.Left = 1.757!
      Me.lblPayAmount.Name = "lblPayAmount"
      Me.lblPayAmount.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: rig" & _
          "ht; ddo-char-set: 1"
      Me.lblPayAmount.Text = "Amount"
      Me.lblPayAmount.Top = 0!
      Me.lblPayAmount.Width = 0.6319444!
      '
      'lblDeduction
      '
      Me.lblDeduction.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblDeduction.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblDeduction.Height = 0.1535433!
      Me.lblDeduction.HyperLink = Nothing
      Me.lblDeduction.Left = 5.371528!
      Me.lblDeduction.Name = "lblDeduction"
      Me.lblDeduction.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; ddo-char-set: 1" & _
          ""
      Me.lblDeduction.Text = "Deduction"
      Me.lblDeduction.Top = 0!
      Me.lblDeduction.Width = 0.7583333!
      '
      'lblDeductionYtd
      '
      Me.lblDeductionYtd.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblDeductionYtd.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblDeductionYtd.Height = 0.1535433!
      Me.lblDeductionYtd.HyperLink = Nothing
      Me.lblDeductionYtd.Left = 6.761806!
      Me.lblDeductionYtd.Name = "lblDeductionYtd"
      Me.lblDeductionYtd.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: rig" & _
          "ht; ddo-char-set: 1"
      Me.lblDeductionYtd.Text = "YTD"
      Me.lblDeductionYtd.Top = 0!
      Me.lblDeductionYtd.Width = 0.6951389!
      '
      'lblPayType
      '
      Me.lblPayType.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblPayType.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblPayType.Height = 0.1535433!
      Me.lblPayType.HyperLink = Nothing
      Me.lblPayType.Left = 0!
      Me.lblPayType.Name = "lblPayType"
      Me.lblPayType.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; ddo-char-set: 1" & _
          ""
      Me.lblPayType.Text = "Pay Type"
      Me.lblPayType.Top = 0!
      Me.lblPayType.Width = 0.7583333!
      '
      'lblPayYtd
      '
      Me.lblPayYtd.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblPayYtd.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblPayYtd.Height = 0.1535433!
      Me.lblPayYtd.HyperLink = Nothing
      Me.lblPayYtd.Left = 2.388945!
      Me.lblPayYtd.Name = "lblPayYtd"
      Me.lblPayYtd.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: righ" & _
          "t; ddo-char-set: 1"
      Me.lblPayYtd.Text = "YTD"
      Me.lblPayYtd.Top = 0!
      Me.lblPayYtd.Width = 0.6951389!
      '
      'lblBenefit
      '
      Me.lblBenefit.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblBenefit.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblBenefit.Height = 0.1535433!
      Me.lblBenefit.HyperLink = Nothing
      Me.lblBenefit.Left = 3.191!
      Me.lblBenefit.Name = "lblBenefit"
      Me.lblBenefit.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; ddo-char-set: 1" & _
          ""
      Me.lblBenefit.Text = "Benefit"
      Me.lblBenefit.Top = 0!
      Me.lblBenefit.Width = 0.7583333!
      '
      'lblBenefitAmount
      '
      Me.lblBenefitAmount.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblBenefitAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblBenefitAmount.Height = 0.1535433!
      Me.lblBenefitAmount.HyperLink = Nothing
      Me.lblBenefitAmount.Left = 3.949333!
      Me.lblBenefitAmount.Name = "lblBenefitAmount"
      Me.lblBenefitAmount.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: rig" & _
          "ht; ddo-char-set: 1"
      Me.lblBenefitAmount.Text = "Amount"
      Me.lblBenefitAmount.Top = 0!
      Me.lblBenefitAmount.Width = 0.6319444!
      '
      'lblBenefitYtd
      '
      Me.lblBenefitYtd.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblBenefitYtd.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblBenefitYtd.Height = 0.1535433!
      Me.lblBenefitYtd.HyperLink = Nothing
      Me.lblBenefitYtd.Left = 4.581282!
      Me.lblBenefitYtd.Name = "lblBenefitYtd"
      Me.lblBenefitYtd.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: rig" & _
          "ht; ddo-char-set: 1"
      Me.lblBenefitYtd.Text = "YTD"
      Me.lblBenefitYtd.Top = 0!
      Me.lblBenefitYtd.Width = 0.6951389!
      '
      'lblDeductionAmount
      '
      Me.lblDeductionAmount.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
      Me.lblDeductionAmount.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
      Me.lblDeductionAmount.Height = 0.1535433!
      Me.lblDeductionAmount.HyperLink = Nothing
      Me.lblDeductionAmount.Left = 6.129861!
      Me.lblDeductionAmount.Name = "lblDeductionAmount"
      Me.lblDeductionAmount.Style = "font-family: Arial Black; font-size: 6.75pt; font-weight: normal; text-align: rig" & _
          "ht; ddo-char-set: 1"
      Me.lblDeductionAmount.Text = "Amount"
      Me.lblDeductionAmount.Top = 0!
      Me.lblDeductionAmount.Width = 0.6319444!
      '
      'txtPay1
      '
      Me.txtPay1.Height = 0.1535433!
      Me.txtPay1.Left = 0!
      Me.txtPay1.MultiLine = False
      Me.txtPay1.Name = "txtPay1"
      Me.txtPay1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
      Me.txtPay1.Text = "txtPay1"
      Me.txtPay1.Top = 0.1895833!
      Me.txtPay1.Width = 0.7583333!
      '
      'txtPay10
      '
      Me.txtPay10.Height = 0.1535433!
      Me.txtPay10.Left = 0!
      Me.txtPay10.MultiLine = False
      Me.txtPay10.Name = "txtPay10"
      Me.txtPay10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
      Me.txtPay10.Text = "txtPay10"
      Me.txtPay10.Top = 1.287401!
      Me.txtPay10.Width = 0.7583333!
      '
      'txtPay11
      '
      Me.txtPay11.Height = 0.1535433!
      Me.txtPay11.Left = 0!
      Me.txtPay11.MultiLine = False
      Me.txtPay11.Name = "txtPay11"
      Me.txtPay11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
      Me.txtPay11.Text = "txtPay11"
      Me.txtPay11.Top = 1.409449!
      Me.txtPay11.Width = 0.7583333!
      '
      'txtPay12
      '
      Me.txtPay12.Height = 0.1535433!
      Me.txtPay12.Left = 0!
      Me.txtPay12.MultiLine = False
      Me.txtPay12.Name = "txtPay12"
      Me.txtPay12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
      Me.txtPay12.Text = "txtPay12"
      Me.txtPay12.Top = 1.531496!
      Me.txtPay12.Width = 0.7583333!
      '
      'txtPay2
      '
      Me.txtPay2.Height = 0.1535433!
      Me.txtPay2.Left = 0!
      Me.txtPay2.MultiLine = False
      Me.txtPay2.Name = "txtPay2"
      Me.txtPay2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
      Me.txtPay2.Text = "txtPay2"
      Me.txtPay2.Top = 0.3110236!
      Me.txtPay2.Width = 0.7583333!
      '
      'txtPay3
      '
      Me.txtPay3.Height = 0.1535433!
      Me.txtPay3.Left = 0!
      Me.txtPay3.MultiLine = False
   End Sub

#End Region

End Class
