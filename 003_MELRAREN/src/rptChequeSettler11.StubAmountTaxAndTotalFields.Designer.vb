Partial Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'DO NOT MODIFY THIS PROCEDURE CODE WITH THE CODE EDITOR.
    Private Sub InitializeComponentPart4()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
        '
        'txtAmount4
        '
        Me.txtAmount4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtDescription13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" & _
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
        Me.txtDescription14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" & _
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
        Me.txtDescription15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" & _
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
        Me.txtDescription16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" & _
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
        Me.txtDescription17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" & _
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
        Me.txtDescription18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" & _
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
        Me.txtAmount13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtAmount18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
    ": nowrap; ddo-char-set: 0"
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
        Me.txtGST17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtGST18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtTotal18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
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
        Me.txtInvoice17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" & _
    ": nowrap; ddo-char-set: 0"
        Me.txtInvoice17.Text = "txtInvoice17"

    End Sub

End Class
