Partial Friend Class rptChequeStubOnly
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart2()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeStubOnly))
        Me.txtHours10.OutputFormat = resources.GetString("txtHours10.OutputFormat")
        Me.txtHours10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours10.Text = "txtHours10"
        Me.txtHours10.Top = 1.287401!
        Me.txtHours10.Width = 0.5055556!
        '
        'txtHours11
        '
        Me.txtHours11.CanGrow = False
        Me.txtHours11.Height = 0.1535433!
        Me.txtHours11.Left = 0.8215278!
        Me.txtHours11.MultiLine = False
        Me.txtHours11.Name = "txtHours11"
        Me.txtHours11.OutputFormat = resources.GetString("txtHours11.OutputFormat")
        Me.txtHours11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours11.Text = "txtHours11"
        Me.txtHours11.Top = 1.409449!
        Me.txtHours11.Width = 0.5055556!
        '
        'txtHours12
        '
        Me.txtHours12.CanGrow = False
        Me.txtHours12.Height = 0.1535433!
        Me.txtHours12.Left = 0.8215278!
        Me.txtHours12.MultiLine = False
        Me.txtHours12.Name = "txtHours12"
        Me.txtHours12.OutputFormat = resources.GetString("txtHours12.OutputFormat")
        Me.txtHours12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours12.Text = "txtHours12"
        Me.txtHours12.Top = 1.531496!
        Me.txtHours12.Width = 0.5055556!
        '
        'txtHours2
        '
        Me.txtHours2.CanGrow = False
        Me.txtHours2.Height = 0.1535433!
        Me.txtHours2.Left = 0.8215278!
        Me.txtHours2.MultiLine = False
        Me.txtHours2.Name = "txtHours2"
        Me.txtHours2.OutputFormat = resources.GetString("txtHours2.OutputFormat")
        Me.txtHours2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours2.Text = "txtHours2"
        Me.txtHours2.Top = 0.3110236!
        Me.txtHours2.Width = 0.5055556!
        '
        'txtHours3
        '
        Me.txtHours3.CanGrow = False
        Me.txtHours3.Height = 0.1535433!
        Me.txtHours3.Left = 0.8215278!
        Me.txtHours3.MultiLine = False
        Me.txtHours3.Name = "txtHours3"
        Me.txtHours3.OutputFormat = resources.GetString("txtHours3.OutputFormat")
        Me.txtHours3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours3.Text = "txtHours3"
        Me.txtHours3.Top = 0.4330709!
        Me.txtHours3.Width = 0.5055556!
        '
        'txtHours4
        '
        Me.txtHours4.CanGrow = False
        Me.txtHours4.Height = 0.1535433!
        Me.txtHours4.Left = 0.8215278!
        Me.txtHours4.MultiLine = False
        Me.txtHours4.Name = "txtHours4"
        Me.txtHours4.OutputFormat = resources.GetString("txtHours4.OutputFormat")
        Me.txtHours4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours4.Text = "txtHours4"
        Me.txtHours4.Top = 0.5551181!
        Me.txtHours4.Width = 0.5055556!
        '
        'txtHours5
        '
        Me.txtHours5.CanGrow = False
        Me.txtHours5.Height = 0.1535433!
        Me.txtHours5.Left = 0.8215278!
        Me.txtHours5.MultiLine = False
        Me.txtHours5.Name = "txtHours5"
        Me.txtHours5.OutputFormat = resources.GetString("txtHours5.OutputFormat")
        Me.txtHours5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours5.Text = "txtHours5"
        Me.txtHours5.Top = 0.6771654!
        Me.txtHours5.Width = 0.5055556!
        '
        'txtHours6
        '
        Me.txtHours6.CanGrow = False
        Me.txtHours6.Height = 0.1535433!
        Me.txtHours6.Left = 0.8215278!
        Me.txtHours6.MultiLine = False
        Me.txtHours6.Name = "txtHours6"
        Me.txtHours6.OutputFormat = resources.GetString("txtHours6.OutputFormat")
        Me.txtHours6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours6.Text = "txtHours6"
        Me.txtHours6.Top = 0.7992125!
        Me.txtHours6.Width = 0.5055556!
        '
        'txtHours7
        '
        Me.txtHours7.CanGrow = False
        Me.txtHours7.Height = 0.1535433!
        Me.txtHours7.Left = 0.8215278!
        Me.txtHours7.MultiLine = False
        Me.txtHours7.Name = "txtHours7"
        Me.txtHours7.OutputFormat = resources.GetString("txtHours7.OutputFormat")
        Me.txtHours7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours7.Text = "txtHours7"
        Me.txtHours7.Top = 0.9212598!
        Me.txtHours7.Width = 0.5055556!
        '
        'txtHours8
        '
        Me.txtHours8.CanGrow = False
        Me.txtHours8.Height = 0.1535433!
        Me.txtHours8.Left = 0.8215278!
        Me.txtHours8.MultiLine = False
        Me.txtHours8.Name = "txtHours8"
        Me.txtHours8.OutputFormat = resources.GetString("txtHours8.OutputFormat")
        Me.txtHours8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours8.Text = "txtHours8"
        Me.txtHours8.Top = 1.043307!
        Me.txtHours8.Width = 0.5055556!
        '
        'txtHours9
        '
        Me.txtHours9.CanGrow = False
        Me.txtHours9.Height = 0.1535433!
        Me.txtHours9.Left = 0.8215278!
        Me.txtHours9.MultiLine = False
        Me.txtHours9.Name = "txtHours9"
        Me.txtHours9.OutputFormat = resources.GetString("txtHours9.OutputFormat")
        Me.txtHours9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtHours9.Text = "txtHours9"
        Me.txtHours9.Top = 1.165354!
        Me.txtHours9.Width = 0.5055556!
        '
        'txtPayAmt1
        '
        Me.txtPayAmt1.CanGrow = False
        Me.txtPayAmt1.Height = 0.1535433!
        Me.txtPayAmt1.Left = 1.85225!
        Me.txtPayAmt1.MultiLine = False
        Me.txtPayAmt1.Name = "txtPayAmt1"
        Me.txtPayAmt1.OutputFormat = resources.GetString("txtPayAmt1.OutputFormat")
        Me.txtPayAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt1.Text = "txtPayAmt1"
        Me.txtPayAmt1.Top = 0.1895833!
        Me.txtPayAmt1.Width = 0.5687501!
        '
        'txtPayAmt10
        '
        Me.txtPayAmt10.CanGrow = False
        Me.txtPayAmt10.Height = 0.1535433!
        Me.txtPayAmt10.Left = 1.85225!
        Me.txtPayAmt10.MultiLine = False
        Me.txtPayAmt10.Name = "txtPayAmt10"
        Me.txtPayAmt10.OutputFormat = resources.GetString("txtPayAmt10.OutputFormat")
        Me.txtPayAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt10.Text = "txtPayAmt10"
        Me.txtPayAmt10.Top = 1.287401!
        Me.txtPayAmt10.Width = 0.5687501!
        '
        'txtPayAmt11
        '
        Me.txtPayAmt11.CanGrow = False
        Me.txtPayAmt11.Height = 0.1535433!
        Me.txtPayAmt11.Left = 1.85225!
        Me.txtPayAmt11.MultiLine = False
        Me.txtPayAmt11.Name = "txtPayAmt11"
        Me.txtPayAmt11.OutputFormat = resources.GetString("txtPayAmt11.OutputFormat")
        Me.txtPayAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt11.Text = "txtPayAmt11"
        Me.txtPayAmt11.Top = 1.409449!
        Me.txtPayAmt11.Width = 0.5687501!
        '
        'txtPayAmt12
        '
        Me.txtPayAmt12.CanGrow = False
        Me.txtPayAmt12.Height = 0.1535433!
        Me.txtPayAmt12.Left = 1.85225!
        Me.txtPayAmt12.MultiLine = False
        Me.txtPayAmt12.Name = "txtPayAmt12"
        Me.txtPayAmt12.OutputFormat = resources.GetString("txtPayAmt12.OutputFormat")
        Me.txtPayAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt12.Text = "txtPayAmt12"
        Me.txtPayAmt12.Top = 1.531496!
        Me.txtPayAmt12.Width = 0.5687501!
        '
        'txtPayAmt2
        '
        Me.txtPayAmt2.CanGrow = False
        Me.txtPayAmt2.Height = 0.1535433!
        Me.txtPayAmt2.Left = 1.85225!
        Me.txtPayAmt2.MultiLine = False
        Me.txtPayAmt2.Name = "txtPayAmt2"
        Me.txtPayAmt2.OutputFormat = resources.GetString("txtPayAmt2.OutputFormat")
        Me.txtPayAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt2.Text = "txtPayAmt2"
        Me.txtPayAmt2.Top = 0.3110236!
        Me.txtPayAmt2.Width = 0.5687501!
        '
        'txtPayAmt3
        '
        Me.txtPayAmt3.CanGrow = False
        Me.txtPayAmt3.Height = 0.1535433!
        Me.txtPayAmt3.Left = 1.85225!
        Me.txtPayAmt3.MultiLine = False
        Me.txtPayAmt3.Name = "txtPayAmt3"
        Me.txtPayAmt3.OutputFormat = resources.GetString("txtPayAmt3.OutputFormat")
        Me.txtPayAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt3.Text = "txtPayAmt3"
        Me.txtPayAmt3.Top = 0.4330709!
        Me.txtPayAmt3.Width = 0.5687501!
        '
        'txtPayAmt4
        '
        Me.txtPayAmt4.CanGrow = False
        Me.txtPayAmt4.Height = 0.1535433!
        Me.txtPayAmt4.Left = 1.85225!
        Me.txtPayAmt4.MultiLine = False
        Me.txtPayAmt4.Name = "txtPayAmt4"
        Me.txtPayAmt4.OutputFormat = resources.GetString("txtPayAmt4.OutputFormat")
        Me.txtPayAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt4.Text = "txtPayAmt4"
        Me.txtPayAmt4.Top = 0.5551181!
        Me.txtPayAmt4.Width = 0.5687501!
        '
        'txtPayAmt5
        '
        Me.txtPayAmt5.CanGrow = False
        Me.txtPayAmt5.Height = 0.1535433!
        Me.txtPayAmt5.Left = 1.85225!
        Me.txtPayAmt5.MultiLine = False
        Me.txtPayAmt5.Name = "txtPayAmt5"
        Me.txtPayAmt5.OutputFormat = resources.GetString("txtPayAmt5.OutputFormat")
        Me.txtPayAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt5.Text = "txtPayAmt5"
        Me.txtPayAmt5.Top = 0.6771654!
        Me.txtPayAmt5.Width = 0.5687501!
        '
        'txtPayAmt6
        '
        Me.txtPayAmt6.CanGrow = False
        Me.txtPayAmt6.Height = 0.1535433!
        Me.txtPayAmt6.Left = 1.85225!
        Me.txtPayAmt6.MultiLine = False
        Me.txtPayAmt6.Name = "txtPayAmt6"
        Me.txtPayAmt6.OutputFormat = resources.GetString("txtPayAmt6.OutputFormat")
        Me.txtPayAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt6.Text = "txtPayAmt6"
        Me.txtPayAmt6.Top = 0.7992125!
        Me.txtPayAmt6.Width = 0.5687501!
        '
        'txtPayAmt7
        '
        Me.txtPayAmt7.CanGrow = False
        Me.txtPayAmt7.Height = 0.1535433!
        Me.txtPayAmt7.Left = 1.85225!
        Me.txtPayAmt7.MultiLine = False
        Me.txtPayAmt7.Name = "txtPayAmt7"
        Me.txtPayAmt7.OutputFormat = resources.GetString("txtPayAmt7.OutputFormat")
        Me.txtPayAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt7.Text = "txtPayAmt7"
        Me.txtPayAmt7.Top = 0.9212598!
        Me.txtPayAmt7.Width = 0.5687501!
        '
        'txtPayAmt8
        '
        Me.txtPayAmt8.CanGrow = False
        Me.txtPayAmt8.Height = 0.1535433!
        Me.txtPayAmt8.Left = 1.85225!
        Me.txtPayAmt8.MultiLine = False
        Me.txtPayAmt8.Name = "txtPayAmt8"
        Me.txtPayAmt8.OutputFormat = resources.GetString("txtPayAmt8.OutputFormat")
        Me.txtPayAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt8.Text = "txtPayAmt8"
        Me.txtPayAmt8.Top = 1.043307!
        Me.txtPayAmt8.Width = 0.5687501!
        '
        'txtPayAmt9
        '
        Me.txtPayAmt9.CanGrow = False
        Me.txtPayAmt9.Height = 0.1535433!
        Me.txtPayAmt9.Left = 1.85225!
        Me.txtPayAmt9.MultiLine = False
        Me.txtPayAmt9.Name = "txtPayAmt9"
        Me.txtPayAmt9.OutputFormat = resources.GetString("txtPayAmt9.OutputFormat")
        Me.txtPayAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayAmt9.Text = "txtPayAmt9"
        Me.txtPayAmt9.Top = 1.165354!
        Me.txtPayAmt9.Width = 0.5687501!
        '
        'txtPayYtd1
        '
        Me.txtPayYtd1.CanGrow = False
        Me.txtPayYtd1.Height = 0.1535433!
        Me.txtPayYtd1.Left = 2.484194!
        Me.txtPayYtd1.MultiLine = False
        Me.txtPayYtd1.Name = "txtPayYtd1"
        Me.txtPayYtd1.OutputFormat = resources.GetString("txtPayYtd1.OutputFormat")
        Me.txtPayYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd1.Text = "txtPayYtd1"
        Me.txtPayYtd1.Top = 0.1895833!
        Me.txtPayYtd1.Width = 0.6319444!
        '
        'txtPayYtd2
        '
        Me.txtPayYtd2.CanGrow = False
        Me.txtPayYtd2.Height = 0.1535433!
        Me.txtPayYtd2.Left = 2.484194!
        Me.txtPayYtd2.MultiLine = False
        Me.txtPayYtd2.Name = "txtPayYtd2"
        Me.txtPayYtd2.OutputFormat = resources.GetString("txtPayYtd2.OutputFormat")
        Me.txtPayYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd2.Text = "txtPayYtd2"
        Me.txtPayYtd2.Top = 0.3110236!
        Me.txtPayYtd2.Width = 0.6319444!
        '
        'txtPayYtd3
        '
        Me.txtPayYtd3.CanGrow = False
        Me.txtPayYtd3.Height = 0.1535433!
        Me.txtPayYtd3.Left = 2.484194!
        Me.txtPayYtd3.MultiLine = False
        Me.txtPayYtd3.Name = "txtPayYtd3"
        Me.txtPayYtd3.OutputFormat = resources.GetString("txtPayYtd3.OutputFormat")
        Me.txtPayYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd3.Text = "txtPayYtd3"
        Me.txtPayYtd3.Top = 0.4330709!
        Me.txtPayYtd3.Width = 0.6319444!
        '
        'txtPayYtd4
        '
        Me.txtPayYtd4.CanGrow = False
        Me.txtPayYtd4.Height = 0.1535433!
        Me.txtPayYtd4.Left = 2.484194!
        Me.txtPayYtd4.MultiLine = False
        Me.txtPayYtd4.Name = "txtPayYtd4"
        Me.txtPayYtd4.OutputFormat = resources.GetString("txtPayYtd4.OutputFormat")
        Me.txtPayYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd4.Text = "txtPayYtd4"
        Me.txtPayYtd4.Top = 0.5551181!
        Me.txtPayYtd4.Width = 0.6319444!
        '
        'txtPayYtd5
        '
        Me.txtPayYtd5.CanGrow = False
        Me.txtPayYtd5.Height = 0.1535433!
        Me.txtPayYtd5.Left = 2.484194!
        Me.txtPayYtd5.MultiLine = False
        Me.txtPayYtd5.Name = "txtPayYtd5"
        Me.txtPayYtd5.OutputFormat = resources.GetString("txtPayYtd5.OutputFormat")
        Me.txtPayYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd5.Text = "txtPayYtd5"
        Me.txtPayYtd5.Top = 0.6771654!
        Me.txtPayYtd5.Width = 0.6319444!
        '
        'txtPayYtd6
        '
        Me.txtPayYtd6.CanGrow = False
        Me.txtPayYtd6.Height = 0.1535433!
        Me.txtPayYtd6.Left = 2.484194!
        Me.txtPayYtd6.MultiLine = False
        Me.txtPayYtd6.Name = "txtPayYtd6"
        Me.txtPayYtd6.OutputFormat = resources.GetString("txtPayYtd6.OutputFormat")
        Me.txtPayYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd6.Text = "txtPayYtd6"
        Me.txtPayYtd6.Top = 0.7992125!
        Me.txtPayYtd6.Width = 0.6319444!
        '
        'txtPayYtd7
        '
        Me.txtPayYtd7.CanGrow = False
        Me.txtPayYtd7.Height = 0.1535433!
        Me.txtPayYtd7.Left = 2.484194!
        Me.txtPayYtd7.MultiLine = False
        Me.txtPayYtd7.Name = "txtPayYtd7"
        Me.txtPayYtd7.OutputFormat = resources.GetString("txtPayYtd7.OutputFormat")
        Me.txtPayYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd7.Text = "txtPayYtd7"
        Me.txtPayYtd7.Top = 0.9212598!
        Me.txtPayYtd7.Width = 0.6319444!
        '
        'txtPayYtd8
        '
        Me.txtPayYtd8.CanGrow = False
        Me.txtPayYtd8.Height = 0.1535433!
        Me.txtPayYtd8.Left = 2.484194!
        Me.txtPayYtd8.MultiLine = False
        Me.txtPayYtd8.Name = "txtPayYtd8"
        Me.txtPayYtd8.OutputFormat = resources.GetString("txtPayYtd8.OutputFormat")
        Me.txtPayYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd8.Text = "txtPayYtd8"
        Me.txtPayYtd8.Top = 1.043307!
        Me.txtPayYtd8.Width = 0.6319444!
        '
        'txtPayYtd9
        '
        Me.txtPayYtd9.CanGrow = False
        Me.txtPayYtd9.Height = 0.1535433!
        Me.txtPayYtd9.Left = 2.484194!
        Me.txtPayYtd9.MultiLine = False
        Me.txtPayYtd9.Name = "txtPayYtd9"
        Me.txtPayYtd9.OutputFormat = resources.GetString("txtPayYtd9.OutputFormat")
        Me.txtPayYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd9.Text = "txtPayYtd9"
        Me.txtPayYtd9.Top = 1.165354!
        Me.txtPayYtd9.Width = 0.6319444!
        '
        'txtPayYtd10
        '
        Me.txtPayYtd10.CanGrow = False
        Me.txtPayYtd10.Height = 0.1535433!
        Me.txtPayYtd10.Left = 2.484194!
        Me.txtPayYtd10.MultiLine = False
        Me.txtPayYtd10.Name = "txtPayYtd10"
        Me.txtPayYtd10.OutputFormat = resources.GetString("txtPayYtd10.OutputFormat")
        Me.txtPayYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd10.Text = "txtPayYtd10"
        Me.txtPayYtd10.Top = 1.287401!
        Me.txtPayYtd10.Width = 0.6319444!
        '
        'txtPayYtd11
        '
        Me.txtPayYtd11.CanGrow = False
        Me.txtPayYtd11.Height = 0.1535433!
        Me.txtPayYtd11.Left = 2.484194!
        Me.txtPayYtd11.MultiLine = False
        Me.txtPayYtd11.Name = "txtPayYtd11"
        Me.txtPayYtd11.OutputFormat = resources.GetString("txtPayYtd11.OutputFormat")
        Me.txtPayYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd11.Text = "txtPayYtd11"
        Me.txtPayYtd11.Top = 1.409449!
        Me.txtPayYtd11.Width = 0.6319444!
        '
        'txtPayYtd12
        '
        Me.txtPayYtd12.CanGrow = False
        Me.txtPayYtd12.Height = 0.1535433!
        Me.txtPayYtd12.Left = 2.484194!
        Me.txtPayYtd12.MultiLine = False
        Me.txtPayYtd12.Name = "txtPayYtd12"
        Me.txtPayYtd12.OutputFormat = resources.GetString("txtPayYtd12.OutputFormat")
        Me.txtPayYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtPayYtd12.Text = "txtPayYtd12"
        Me.txtPayYtd12.Top = 1.531496!
        Me.txtPayYtd12.Width = 0.6319444!
        '
        'txtBen1
        '
        Me.txtBen1.Height = 0.1535433!
        Me.txtBen1.Left = 3.208723!
        Me.txtBen1.MultiLine = False
        Me.txtBen1.Name = "txtBen1"
        Me.txtBen1.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen1.Text = "txtBen1"
        Me.txtBen1.Top = 0.1895833!
        Me.txtBen1.Width = 0.7583333!
        '
        'txtBen2
        '
        Me.txtBen2.Height = 0.1535433!
        Me.txtBen2.Left = 3.208723!
        Me.txtBen2.MultiLine = False
        Me.txtBen2.Name = "txtBen2"
        Me.txtBen2.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen2.Text = "txtBen2"
        Me.txtBen2.Top = 0.3110236!
        Me.txtBen2.Width = 0.7583333!
        '
        'txtBen3
        '
        Me.txtBen3.Height = 0.1535433!
        Me.txtBen3.Left = 3.208723!
        Me.txtBen3.MultiLine = False
        Me.txtBen3.Name = "txtBen3"
        Me.txtBen3.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen3.Text = "txtBen3"
        Me.txtBen3.Top = 0.4330709!
        Me.txtBen3.Width = 0.7583333!
        '
        'txtBen4
        '
        Me.txtBen4.Height = 0.1535433!
        Me.txtBen4.Left = 3.208723!
        Me.txtBen4.MultiLine = False
        Me.txtBen4.Name = "txtBen4"
        Me.txtBen4.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen4.Text = "txtBen4"
        Me.txtBen4.Top = 0.5551181!
        Me.txtBen4.Width = 0.7583333!
        '
        'txtBen5
        '
        Me.txtBen5.Height = 0.1535433!
        Me.txtBen5.Left = 3.208723!
        Me.txtBen5.MultiLine = False
        Me.txtBen5.Name = "txtBen5"
        Me.txtBen5.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen5.Text = "txtBen5"
        Me.txtBen5.Top = 0.6771654!
        Me.txtBen5.Width = 0.7583333!
        '
        'txtBen6
        '
        Me.txtBen6.Height = 0.1535433!
        Me.txtBen6.Left = 3.208723!
        Me.txtBen6.MultiLine = False
        Me.txtBen6.Name = "txtBen6"
        Me.txtBen6.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen6.Text = "txtBen6"
        Me.txtBen6.Top = 0.7992125!
        Me.txtBen6.Width = 0.7583333!
        '
        'txtBen7
        '
        Me.txtBen7.Height = 0.1535433!
        Me.txtBen7.Left = 3.208723!
        Me.txtBen7.MultiLine = False
        Me.txtBen7.Name = "txtBen7"
        Me.txtBen7.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen7.Text = "txtBen7"
        Me.txtBen7.Top = 0.9212598!
        Me.txtBen7.Width = 0.7583333!
        '
        'txtBen8
        '
        Me.txtBen8.Height = 0.1535433!
        Me.txtBen8.Left = 3.208723!
        Me.txtBen8.MultiLine = False
        Me.txtBen8.Name = "txtBen8"
        Me.txtBen8.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen8.Text = "txtBen8"
        Me.txtBen8.Top = 1.043307!
        Me.txtBen8.Width = 0.7583333!
        '
        'txtBen9
        '
        Me.txtBen9.Height = 0.1535433!
        Me.txtBen9.Left = 3.208723!
        Me.txtBen9.MultiLine = False
        Me.txtBen9.Name = "txtBen9"
        Me.txtBen9.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen9.Text = "txtBen9"
        Me.txtBen9.Top = 1.165354!
        Me.txtBen9.Width = 0.7583333!
        '
        'txtBen10
        '
        Me.txtBen10.Height = 0.1535433!
        Me.txtBen10.Left = 3.208723!
        Me.txtBen10.MultiLine = False
        Me.txtBen10.Name = "txtBen10"
        Me.txtBen10.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen10.Text = "txtBen10"
        Me.txtBen10.Top = 1.287401!
        Me.txtBen10.Width = 0.7583333!
        '
        'txtBen11
        '
        Me.txtBen11.Height = 0.1535433!
        Me.txtBen11.Left = 3.208723!
        Me.txtBen11.MultiLine = False
        Me.txtBen11.Name = "txtBen11"
        Me.txtBen11.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen11.Text = "txtBen11"
        Me.txtBen11.Top = 1.409449!
        Me.txtBen11.Width = 0.7583333!
        '
        'txtBen12
        '
        Me.txtBen12.Height = 0.1535433!
        Me.txtBen12.Left = 3.208723!
        Me.txtBen12.MultiLine = False
        Me.txtBen12.Name = "txtBen12"
        Me.txtBen12.Style = "font-family: Arial; font-size: 6.75pt; white-space: nowrap; ddo-char-set: 0"
        Me.txtBen12.Text = "txtBen12"
        Me.txtBen12.Top = 1.531496!
        Me.txtBen12.Width = 0.7583333!
        '
        'txtBenAmt1
        '
        Me.txtBenAmt1.CanGrow = False
        Me.txtBenAmt1.Height = 0.1535433!
        Me.txtBenAmt1.Left = 4.030251!
        Me.txtBenAmt1.MultiLine = False
        Me.txtBenAmt1.Name = "txtBenAmt1"
        Me.txtBenAmt1.OutputFormat = resources.GetString("txtBenAmt1.OutputFormat")
        Me.txtBenAmt1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt1.Text = "txtBenAmt1"
        Me.txtBenAmt1.Top = 0.1895833!
        Me.txtBenAmt1.Width = 0.5687501!
        '
        'txtBenAmt2
        '
        Me.txtBenAmt2.CanGrow = False
        Me.txtBenAmt2.Height = 0.1535433!
        Me.txtBenAmt2.Left = 4.030251!
        Me.txtBenAmt2.MultiLine = False
        Me.txtBenAmt2.Name = "txtBenAmt2"
        Me.txtBenAmt2.OutputFormat = resources.GetString("txtBenAmt2.OutputFormat")
        Me.txtBenAmt2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt2.Text = "txtBenAmt2"
        Me.txtBenAmt2.Top = 0.3110236!
        Me.txtBenAmt2.Width = 0.5687501!
        '
        'txtBenAmt3
        '
        Me.txtBenAmt3.CanGrow = False
        Me.txtBenAmt3.Height = 0.1535433!
        Me.txtBenAmt3.Left = 4.030251!
        Me.txtBenAmt3.MultiLine = False
        Me.txtBenAmt3.Name = "txtBenAmt3"
        Me.txtBenAmt3.OutputFormat = resources.GetString("txtBenAmt3.OutputFormat")
        Me.txtBenAmt3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt3.Text = "txtBenAmt3"
        Me.txtBenAmt3.Top = 0.4330709!
        Me.txtBenAmt3.Width = 0.5687501!
        '
        'txtBenAmt4
        '
        Me.txtBenAmt4.CanGrow = False
        Me.txtBenAmt4.Height = 0.1535433!
        Me.txtBenAmt4.Left = 4.030251!
        Me.txtBenAmt4.MultiLine = False
        Me.txtBenAmt4.Name = "txtBenAmt4"
        Me.txtBenAmt4.OutputFormat = resources.GetString("txtBenAmt4.OutputFormat")
        Me.txtBenAmt4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt4.Text = "txtBenAmt4"
        Me.txtBenAmt4.Top = 0.5551181!
        Me.txtBenAmt4.Width = 0.5687501!
        '
        'txtBenAmt5
        '
        Me.txtBenAmt5.CanGrow = False
        Me.txtBenAmt5.Height = 0.1535433!
        Me.txtBenAmt5.Left = 4.044357!
        Me.txtBenAmt5.MultiLine = False
        Me.txtBenAmt5.Name = "txtBenAmt5"
        Me.txtBenAmt5.OutputFormat = resources.GetString("txtBenAmt5.OutputFormat")
        Me.txtBenAmt5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt5.Text = "txtBenAmt5"
        Me.txtBenAmt5.Top = 0.6771654!
        Me.txtBenAmt5.Width = 0.5687501!
        '
        'txtBenAmt6
        '
        Me.txtBenAmt6.CanGrow = False
        Me.txtBenAmt6.Height = 0.1535433!
        Me.txtBenAmt6.Left = 4.030251!
        Me.txtBenAmt6.MultiLine = False
        Me.txtBenAmt6.Name = "txtBenAmt6"
        Me.txtBenAmt6.OutputFormat = resources.GetString("txtBenAmt6.OutputFormat")
        Me.txtBenAmt6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt6.Text = "txtBenAmt6"
        Me.txtBenAmt6.Top = 0.7992125!
        Me.txtBenAmt6.Width = 0.5687501!
        '
        'txtBenAmt7
        '
        Me.txtBenAmt7.CanGrow = False
        Me.txtBenAmt7.Height = 0.1535433!
        Me.txtBenAmt7.Left = 4.030251!
        Me.txtBenAmt7.MultiLine = False
        Me.txtBenAmt7.Name = "txtBenAmt7"
        Me.txtBenAmt7.OutputFormat = resources.GetString("txtBenAmt7.OutputFormat")
        Me.txtBenAmt7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt7.Text = "txtBenAmt7"
        Me.txtBenAmt7.Top = 0.9212598!
        Me.txtBenAmt7.Width = 0.5687501!
        '
        'txtBenAmt8
        '
        Me.txtBenAmt8.CanGrow = False
        Me.txtBenAmt8.Height = 0.1535433!
        Me.txtBenAmt8.Left = 4.030251!
        Me.txtBenAmt8.MultiLine = False
        Me.txtBenAmt8.Name = "txtBenAmt8"
        Me.txtBenAmt8.OutputFormat = resources.GetString("txtBenAmt8.OutputFormat")
        Me.txtBenAmt8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt8.Text = "txtBenAmt8"
        Me.txtBenAmt8.Top = 1.043307!
        Me.txtBenAmt8.Width = 0.5687501!
        '
        'txtBenAmt9
        '
        Me.txtBenAmt9.CanGrow = False
        Me.txtBenAmt9.Height = 0.1535433!
        Me.txtBenAmt9.Left = 4.030251!
        Me.txtBenAmt9.MultiLine = False
        Me.txtBenAmt9.Name = "txtBenAmt9"
        Me.txtBenAmt9.OutputFormat = resources.GetString("txtBenAmt9.OutputFormat")
        Me.txtBenAmt9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt9.Text = "txtBenAmt9"
        Me.txtBenAmt9.Top = 1.165354!
        Me.txtBenAmt9.Width = 0.5687501!
        '
        'txtBenAmt10
        '
        Me.txtBenAmt10.CanGrow = False
        Me.txtBenAmt10.Height = 0.1535433!
        Me.txtBenAmt10.Left = 4.030251!
        Me.txtBenAmt10.MultiLine = False
        Me.txtBenAmt10.Name = "txtBenAmt10"
        Me.txtBenAmt10.OutputFormat = resources.GetString("txtBenAmt10.OutputFormat")
        Me.txtBenAmt10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt10.Text = "txtBenAmt10"
        Me.txtBenAmt10.Top = 1.287401!
        Me.txtBenAmt10.Width = 0.5687501!
        '
        'txtBenAmt11
        '
        Me.txtBenAmt11.CanGrow = False
        Me.txtBenAmt11.Height = 0.1535433!
        Me.txtBenAmt11.Left = 4.030251!
        Me.txtBenAmt11.MultiLine = False
        Me.txtBenAmt11.Name = "txtBenAmt11"
        Me.txtBenAmt11.OutputFormat = resources.GetString("txtBenAmt11.OutputFormat")
        Me.txtBenAmt11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt11.Text = "txtBenAmt11"
        Me.txtBenAmt11.Top = 1.409449!
        Me.txtBenAmt11.Width = 0.5687501!
        '
        'txtBenAmt12
        '
        Me.txtBenAmt12.CanGrow = False
        Me.txtBenAmt12.Height = 0.1535433!
        Me.txtBenAmt12.Left = 4.030251!
        Me.txtBenAmt12.MultiLine = False
        Me.txtBenAmt12.Name = "txtBenAmt12"
        Me.txtBenAmt12.OutputFormat = resources.GetString("txtBenAmt12.OutputFormat")
        Me.txtBenAmt12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenAmt12.Text = "txtBenAmt12"
        Me.txtBenAmt12.Top = 1.531496!
        Me.txtBenAmt12.Width = 0.5687501!
        '
        'txtBenYtd1
        '
        Me.txtBenYtd1.CanGrow = False
        Me.txtBenYtd1.Height = 0.1535433!
        Me.txtBenYtd1.Left = 4.662195!
        Me.txtBenYtd1.MultiLine = False
        Me.txtBenYtd1.Name = "txtBenYtd1"
        Me.txtBenYtd1.OutputFormat = resources.GetString("txtBenYtd1.OutputFormat")
        Me.txtBenYtd1.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd1.Text = "txtBenYtd1"
        Me.txtBenYtd1.Top = 0.1895833!
        Me.txtBenYtd1.Width = 0.6319444!
        '
        'txtBenYtd2
        '
        Me.txtBenYtd2.CanGrow = False
        Me.txtBenYtd2.Height = 0.1535433!
        Me.txtBenYtd2.Left = 4.662195!
        Me.txtBenYtd2.MultiLine = False
        Me.txtBenYtd2.Name = "txtBenYtd2"
        Me.txtBenYtd2.OutputFormat = resources.GetString("txtBenYtd2.OutputFormat")
        Me.txtBenYtd2.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd2.Text = "txtBenYtd2"
        Me.txtBenYtd2.Top = 0.3110236!
        Me.txtBenYtd2.Width = 0.6319444!
        '
        'txtBenYtd3
        '
        Me.txtBenYtd3.CanGrow = False
        Me.txtBenYtd3.Height = 0.1535433!
        Me.txtBenYtd3.Left = 4.662195!
        Me.txtBenYtd3.MultiLine = False
        Me.txtBenYtd3.Name = "txtBenYtd3"
        Me.txtBenYtd3.OutputFormat = resources.GetString("txtBenYtd3.OutputFormat")
        Me.txtBenYtd3.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd3.Text = "txtBenYtd3"
        Me.txtBenYtd3.Top = 0.4330709!
        Me.txtBenYtd3.Width = 0.6319444!
        '
        'txtBenYtd4
        '
        Me.txtBenYtd4.CanGrow = False
        Me.txtBenYtd4.Height = 0.1535433!
        Me.txtBenYtd4.Left = 4.662195!
        Me.txtBenYtd4.MultiLine = False
        Me.txtBenYtd4.Name = "txtBenYtd4"
        Me.txtBenYtd4.OutputFormat = resources.GetString("txtBenYtd4.OutputFormat")
        Me.txtBenYtd4.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd4.Text = "txtBenYtd4"
        Me.txtBenYtd4.Top = 0.5551181!
        Me.txtBenYtd4.Width = 0.6319444!
        '
        'txtBenYtd5
        '
        Me.txtBenYtd5.CanGrow = False
        Me.txtBenYtd5.Height = 0.1535433!
        Me.txtBenYtd5.Left = 4.662195!
        Me.txtBenYtd5.MultiLine = False
        Me.txtBenYtd5.Name = "txtBenYtd5"
        Me.txtBenYtd5.OutputFormat = resources.GetString("txtBenYtd5.OutputFormat")
        Me.txtBenYtd5.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd5.Text = "txtBenYtd5"
        Me.txtBenYtd5.Top = 0.6771654!
        Me.txtBenYtd5.Width = 0.6319444!
        '
        'txtBenYtd6
        '
        Me.txtBenYtd6.CanGrow = False
        Me.txtBenYtd6.Height = 0.1535433!
        Me.txtBenYtd6.Left = 4.662195!
        Me.txtBenYtd6.MultiLine = False
        Me.txtBenYtd6.Name = "txtBenYtd6"
        Me.txtBenYtd6.OutputFormat = resources.GetString("txtBenYtd6.OutputFormat")
        Me.txtBenYtd6.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd6.Text = "txtBenYtd6"
        Me.txtBenYtd6.Top = 0.7992125!
        Me.txtBenYtd6.Width = 0.6319444!
        '
        'txtBenYtd7
        '
        Me.txtBenYtd7.CanGrow = False
        Me.txtBenYtd7.Height = 0.1535433!
        Me.txtBenYtd7.Left = 4.662195!
        Me.txtBenYtd7.MultiLine = False
        Me.txtBenYtd7.Name = "txtBenYtd7"
        Me.txtBenYtd7.OutputFormat = resources.GetString("txtBenYtd7.OutputFormat")
        Me.txtBenYtd7.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd7.Text = "txtBenYtd7"
        Me.txtBenYtd7.Top = 0.9212598!
        Me.txtBenYtd7.Width = 0.6319444!
        '
        'txtBenYtd8
        '
        Me.txtBenYtd8.CanGrow = False
        Me.txtBenYtd8.Height = 0.1535433!
        Me.txtBenYtd8.Left = 4.662195!
        Me.txtBenYtd8.MultiLine = False
        Me.txtBenYtd8.Name = "txtBenYtd8"
        Me.txtBenYtd8.OutputFormat = resources.GetString("txtBenYtd8.OutputFormat")
        Me.txtBenYtd8.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd8.Text = "txtBenYtd8"
        Me.txtBenYtd8.Top = 1.043307!
        Me.txtBenYtd8.Width = 0.6319444!
        '
        'txtBenYtd9
        '
        Me.txtBenYtd9.CanGrow = False
        Me.txtBenYtd9.Height = 0.1535433!
        Me.txtBenYtd9.Left = 4.662195!
        Me.txtBenYtd9.MultiLine = False
        Me.txtBenYtd9.Name = "txtBenYtd9"
        Me.txtBenYtd9.OutputFormat = resources.GetString("txtBenYtd9.OutputFormat")
        Me.txtBenYtd9.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd9.Text = "txtBenYtd9"
        Me.txtBenYtd9.Top = 1.165354!
        Me.txtBenYtd9.Width = 0.6319444!
        '
        'txtBenYtd10
        '
        Me.txtBenYtd10.CanGrow = False
        Me.txtBenYtd10.Height = 0.1535433!
        Me.txtBenYtd10.Left = 4.662195!
        Me.txtBenYtd10.MultiLine = False
        Me.txtBenYtd10.Name = "txtBenYtd10"
        Me.txtBenYtd10.OutputFormat = resources.GetString("txtBenYtd10.OutputFormat")
        Me.txtBenYtd10.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd10.Text = "txtBenYtd10"
        Me.txtBenYtd10.Top = 1.287401!
        Me.txtBenYtd10.Width = 0.6319444!
        '
        'txtBenYtd11
        '
        Me.txtBenYtd11.CanGrow = False
        Me.txtBenYtd11.Height = 0.1535433!
        Me.txtBenYtd11.Left = 4.662195!
        Me.txtBenYtd11.MultiLine = False
        Me.txtBenYtd11.Name = "txtBenYtd11"
        Me.txtBenYtd11.OutputFormat = resources.GetString("txtBenYtd11.OutputFormat")
        Me.txtBenYtd11.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
        Me.txtBenYtd11.Text = "txtBenYtd11"
        Me.txtBenYtd11.Top = 1.409449!
        Me.txtBenYtd11.Width = 0.6319444!
        '
        'txtBenYtd12
        '
        Me.txtBenYtd12.CanGrow = False
        Me.txtBenYtd12.Height = 0.1535433!
        Me.txtBenYtd12.Left = 4.662195!
        Me.txtBenYtd12.MultiLine = False
        Me.txtBenYtd12.Name = "txtBenYtd12"
        Me.txtBenYtd12.OutputFormat = resources.GetString("txtBenYtd12.OutputFormat")
        Me.txtBenYtd12.Style = "font-family: Arial; font-size: 6.75pt; text-align: right; white-space: nowrap; ddo" & _
            "-char-set: 0"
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
    End Sub

End Class
