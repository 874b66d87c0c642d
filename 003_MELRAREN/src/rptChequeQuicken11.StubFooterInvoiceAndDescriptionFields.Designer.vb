Partial Friend Class rptChequeQuicken11
	Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart8()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeQuicken11))
        Me.txtTotalFooter5.Top = 0.6771653!
        Me.txtTotalFooter5.Width = 0.5731683!
        Me.txtTotalFooter6.CanGrow = False
        Me.txtTotalFooter6.Height = 0.1535433!
        Me.txtTotalFooter6.Left = 3.048264!
        Me.txtTotalFooter6.MultiLine = False
        Me.txtTotalFooter6.Name = "txtTotalFooter6"
        Me.txtTotalFooter6.OutputFormat = resources.GetString("txtTotalFooter6.OutputFormat")
        Me.txtTotalFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter6.Text = "txtTotalFooter6"
        Me.txtTotalFooter6.Top = 0.7992125!
        Me.txtTotalFooter6.Width = 0.5731683!
        Me.txtTotalFooter7.CanGrow = False
        Me.txtTotalFooter7.Height = 0.1535433!
        Me.txtTotalFooter7.Left = 3.048264!
        Me.txtTotalFooter7.MultiLine = False
        Me.txtTotalFooter7.Name = "txtTotalFooter7"
        Me.txtTotalFooter7.OutputFormat = resources.GetString("txtTotalFooter7.OutputFormat")
        Me.txtTotalFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter7.Text = "txtTotalFooter7"
        Me.txtTotalFooter7.Top = 0.9212598!
        Me.txtTotalFooter7.Width = 0.5731683!
        Me.txtTotalFooter8.CanGrow = False
        Me.txtTotalFooter8.Height = 0.1535433!
        Me.txtTotalFooter8.Left = 3.048264!
        Me.txtTotalFooter8.MultiLine = False
        Me.txtTotalFooter8.Name = "txtTotalFooter8"
        Me.txtTotalFooter8.OutputFormat = resources.GetString("txtTotalFooter8.OutputFormat")
        Me.txtTotalFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter8.Text = "txtTotalFooter8"
        Me.txtTotalFooter8.Top = 1.043307!
        Me.txtTotalFooter8.Width = 0.5731683!
        Me.txtTotalFooter9.CanGrow = False
        Me.txtTotalFooter9.Height = 0.1535433!
        Me.txtTotalFooter9.Left = 3.048264!
        Me.txtTotalFooter9.MultiLine = False
        Me.txtTotalFooter9.Name = "txtTotalFooter9"
        Me.txtTotalFooter9.OutputFormat = resources.GetString("txtTotalFooter9.OutputFormat")
        Me.txtTotalFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter9.Text = "txtTotalFooter9"
        Me.txtTotalFooter9.Top = 1.165354!
        Me.txtTotalFooter9.Width = 0.5731683!
        Me.txtTotalFooter10.CanGrow = False
        Me.txtTotalFooter10.Height = 0.1535433!
        Me.txtTotalFooter10.Left = 3.048264!
        Me.txtTotalFooter10.MultiLine = False
        Me.txtTotalFooter10.Name = "txtTotalFooter10"
        Me.txtTotalFooter10.OutputFormat = resources.GetString("txtTotalFooter10.OutputFormat")
        Me.txtTotalFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter10.Text = "txtTotalFooter10"
        Me.txtTotalFooter10.Top = 1.287401!
        Me.txtTotalFooter10.Width = 0.5731683!
        Me.txtDescriptionFooter13.Height = 0.1535433!
        Me.txtDescriptionFooter13.Left = 0!
        Me.txtDescriptionFooter13.MultiLine = False
        Me.txtDescriptionFooter13.Name = "txtDescriptionFooter13"
        Me.txtDescriptionFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter13.Text = "txtDescriptionFooter13"
        Me.txtDescriptionFooter13.Top = 1.653543!
        Me.txtDescriptionFooter13.Width = 0.944882!
        Me.txtDescriptionFooter14.Height = 0.1535433!
        Me.txtDescriptionFooter14.Left = 0!
        Me.txtDescriptionFooter14.MultiLine = False
        Me.txtDescriptionFooter14.Name = "txtDescriptionFooter14"
        Me.txtDescriptionFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter14.Text = "txtDescriptionFooter14"
        Me.txtDescriptionFooter14.Top = 1.775591!
        Me.txtDescriptionFooter14.Width = 0.944882!
        Me.txtDescriptionFooter15.Height = 0.1535433!
        Me.txtDescriptionFooter15.Left = 0!
        Me.txtDescriptionFooter15.MultiLine = False
        Me.txtDescriptionFooter15.Name = "txtDescriptionFooter15"
        Me.txtDescriptionFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter15.Text = "txtDescriptionFooter15"
        Me.txtDescriptionFooter15.Top = 1.897637!
        Me.txtDescriptionFooter15.Width = 0.944882!
        Me.txtDescriptionFooter16.Height = 0.1535433!
        Me.txtDescriptionFooter16.Left = 0!
        Me.txtDescriptionFooter16.MultiLine = False
        Me.txtDescriptionFooter16.Name = "txtDescriptionFooter16"
        Me.txtDescriptionFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter16.Text = "txtDescriptionFooter16"
        Me.txtDescriptionFooter16.Top = 2.019685!
        Me.txtDescriptionFooter16.Width = 0.944882!
        Me.txtDescriptionFooter17.Height = 0.1535433!
        Me.txtDescriptionFooter17.Left = 0!
        Me.txtDescriptionFooter17.MultiLine = False
        Me.txtDescriptionFooter17.Name = "txtDescriptionFooter17"
        Me.txtDescriptionFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter17.Text = "txtDescriptionFooter17"
        Me.txtDescriptionFooter17.Top = 2.141733!
        Me.txtDescriptionFooter17.Width = 0.944882!
        Me.txtDescriptionFooter18.Height = 0.1535433!
        Me.txtDescriptionFooter18.Left = 0!
        Me.txtDescriptionFooter18.MultiLine = False
        Me.txtDescriptionFooter18.Name = "txtDescriptionFooter18"
        Me.txtDescriptionFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter18.Text = "txtDescriptionFooter18"
        Me.txtDescriptionFooter18.Top = 2.26378!
        Me.txtDescriptionFooter18.Width = 0.944882!
        Me.txtAmountFooter13.CanGrow = False
        Me.txtAmountFooter13.Height = 0.1535433!
        Me.txtAmountFooter13.Left = 1.429872!
        Me.txtAmountFooter13.MultiLine = False
        Me.txtAmountFooter13.Name = "txtAmountFooter13"
        Me.txtAmountFooter13.OutputFormat = resources.GetString("txtAmountFooter13.OutputFormat")
        Me.txtAmountFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter13.Text = "txtAmountFooter13"
        Me.txtAmountFooter13.Top = 1.653543!
        Me.txtAmountFooter13.Width = 0.556102!
        Me.txtAmountFooter14.CanGrow = False
        Me.txtAmountFooter14.Height = 0.1535433!
        Me.txtAmountFooter14.Left = 1.424306!
        Me.txtAmountFooter14.MultiLine = False
        Me.txtAmountFooter14.Name = "txtAmountFooter14"
        Me.txtAmountFooter14.OutputFormat = resources.GetString("txtAmountFooter14.OutputFormat")
        Me.txtAmountFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter14.Text = "txtAmountFooter14"
        Me.txtAmountFooter14.Top = 1.775591!
        Me.txtAmountFooter14.Width = 0.5616688!
        Me.txtAmountFooter15.CanGrow = False
        Me.txtAmountFooter15.Height = 0.1535433!
        Me.txtAmountFooter15.Left = 1.424306!
        Me.txtAmountFooter15.MultiLine = False
        Me.txtAmountFooter15.Name = "txtAmountFooter15"
        Me.txtAmountFooter15.OutputFormat = resources.GetString("txtAmountFooter15.OutputFormat")
        Me.txtAmountFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter15.Text = "txtAmountFooter15"
        Me.txtAmountFooter15.Top = 1.897637!
        Me.txtAmountFooter15.Width = 0.5616688!
        Me.txtAmountFooter16.CanGrow = False
        Me.txtAmountFooter16.Height = 0.1535433!
        Me.txtAmountFooter16.Left = 1.424306!
        Me.txtAmountFooter16.MultiLine = False
        Me.txtAmountFooter16.Name = "txtAmountFooter16"
        Me.txtAmountFooter16.OutputFormat = resources.GetString("txtAmountFooter16.OutputFormat")
        Me.txtAmountFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter16.Text = "txtAmountFooter16"
        Me.txtAmountFooter16.Top = 2.019685!
        Me.txtAmountFooter16.Width = 0.5616688!
        Me.txtAmountFooter17.CanGrow = False
        Me.txtAmountFooter17.Height = 0.1535433!
        Me.txtAmountFooter17.Left = 1.424306!
        Me.txtAmountFooter17.MultiLine = False
        Me.txtAmountFooter17.Name = "txtAmountFooter17"
        Me.txtAmountFooter17.OutputFormat = resources.GetString("txtAmountFooter17.OutputFormat")
        Me.txtAmountFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter17.Text = "txtAmountFooter17"
        Me.txtAmountFooter17.Top = 2.141733!
        Me.txtAmountFooter17.Width = 0.5616688!
        Me.txtAmountFooter18.CanGrow = False
        Me.txtAmountFooter18.Height = 0.1535433!
        Me.txtAmountFooter18.Left = 1.424306!
        Me.txtAmountFooter18.MultiLine = False
        Me.txtAmountFooter18.Name = "txtAmountFooter18"
        Me.txtAmountFooter18.OutputFormat = resources.GetString("txtAmountFooter18.OutputFormat")
        Me.txtAmountFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtAmountFooter18.Text = "txtAmountFooter18"
        Me.txtAmountFooter18.Top = 2.26378!
        Me.txtAmountFooter18.Width = 0.5616688!
        Me.txtGSTFooter13.CanGrow = False
        Me.txtGSTFooter13.Height = 0.1535433!
        Me.txtGSTFooter13.Left = 2.010069!
        Me.txtGSTFooter13.MultiLine = False
        Me.txtGSTFooter13.Name = "txtGSTFooter13"
        Me.txtGSTFooter13.OutputFormat = resources.GetString("txtGSTFooter13.OutputFormat")
        Me.txtGSTFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter13.Text = "txtGSTFooter13"
        Me.txtGSTFooter13.Top = 1.653543!
        Me.txtGSTFooter13.Width = 0.4964514!
        Me.txtGSTFooter14.CanGrow = False
        Me.txtGSTFooter14.Height = 0.1535433!
        Me.txtGSTFooter14.Left = 2.009474!
        Me.txtGSTFooter14.MultiLine = False
        Me.txtGSTFooter14.Name = "txtGSTFooter14"
        Me.txtGSTFooter14.OutputFormat = resources.GetString("txtGSTFooter14.OutputFormat")
        Me.txtGSTFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter14.Text = "txtGSTFooter14"
        Me.txtGSTFooter14.Top = 1.775591!
        Me.txtGSTFooter14.Width = 0.4970472!
        Me.txtGSTFooter15.CanGrow = False
        Me.txtGSTFooter15.Height = 0.1535433!
        Me.txtGSTFooter15.Left = 2.010069!
        Me.txtGSTFooter15.MultiLine = False
        Me.txtGSTFooter15.Name = "txtGSTFooter15"
        Me.txtGSTFooter15.OutputFormat = resources.GetString("txtGSTFooter15.OutputFormat")
        Me.txtGSTFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter15.Text = "txtGSTFooter15"
        Me.txtGSTFooter15.Top = 1.897637!
        Me.txtGSTFooter15.Width = 0.4964514!
        Me.txtGSTFooter16.CanGrow = False
        Me.txtGSTFooter16.Height = 0.1535433!
        Me.txtGSTFooter16.Left = 2.010069!
        Me.txtGSTFooter16.MultiLine = False
        Me.txtGSTFooter16.Name = "txtGSTFooter16"
        Me.txtGSTFooter16.OutputFormat = resources.GetString("txtGSTFooter16.OutputFormat")
        Me.txtGSTFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter16.Text = "txtGSTFooter16"
        Me.txtGSTFooter16.Top = 2.019685!
        Me.txtGSTFooter16.Width = 0.4964514!
        Me.txtGSTFooter17.CanGrow = False
        Me.txtGSTFooter17.Height = 0.1535433!
        Me.txtGSTFooter17.Left = 2.010069!
        Me.txtGSTFooter17.MultiLine = False
        Me.txtGSTFooter17.Name = "txtGSTFooter17"
        Me.txtGSTFooter17.OutputFormat = resources.GetString("txtGSTFooter17.OutputFormat")
        Me.txtGSTFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter17.Text = "txtGSTFooter17"
        Me.txtGSTFooter17.Top = 2.141733!
        Me.txtGSTFooter17.Width = 0.4964514!
        Me.txtGSTFooter18.CanGrow = False
        Me.txtGSTFooter18.Height = 0.1535433!
        Me.txtGSTFooter18.Left = 2.010069!
        Me.txtGSTFooter18.MultiLine = False
        Me.txtGSTFooter18.Name = "txtGSTFooter18"
        Me.txtGSTFooter18.OutputFormat = resources.GetString("txtGSTFooter18.OutputFormat")
        Me.txtGSTFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtGSTFooter18.Text = "txtGSTFooter18"
        Me.txtGSTFooter18.Top = 2.26378!
        Me.txtGSTFooter18.Width = 0.4964514!
        Me.txtTotalFooter13.CanGrow = False
        Me.txtTotalFooter13.Height = 0.1535433!
        Me.txtTotalFooter13.Left = 3.048264!
        Me.txtTotalFooter13.MultiLine = False
        Me.txtTotalFooter13.Name = "txtTotalFooter13"
        Me.txtTotalFooter13.OutputFormat = resources.GetString("txtTotalFooter13.OutputFormat")
        Me.txtTotalFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter13.Text = "txtTotalFooter13"
        Me.txtTotalFooter13.Top = 1.653543!
        Me.txtTotalFooter13.Width = 0.5731683!
        Me.txtTotalFooter14.CanGrow = False
        Me.txtTotalFooter14.Height = 0.1535433!
        Me.txtTotalFooter14.Left = 3.048264!
        Me.txtTotalFooter14.MultiLine = False
        Me.txtTotalFooter14.Name = "txtTotalFooter14"
        Me.txtTotalFooter14.OutputFormat = resources.GetString("txtTotalFooter14.OutputFormat")
        Me.txtTotalFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter14.Text = "txtTotalFooter14"
        Me.txtTotalFooter14.Top = 1.775591!
        Me.txtTotalFooter14.Width = 0.5731683!
        Me.txtTotalFooter15.CanGrow = False
        Me.txtTotalFooter15.Height = 0.1535433!
        Me.txtTotalFooter15.Left = 3.048264!
        Me.txtTotalFooter15.MultiLine = False
        Me.txtTotalFooter15.Name = "txtTotalFooter15"
        Me.txtTotalFooter15.OutputFormat = resources.GetString("txtTotalFooter15.OutputFormat")
        Me.txtTotalFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter15.Text = "txtTotalFooter15"
        Me.txtTotalFooter15.Top = 1.897637!
        Me.txtTotalFooter15.Width = 0.5731683!
        Me.txtTotalFooter16.CanGrow = False
        Me.txtTotalFooter16.Height = 0.1535433!
        Me.txtTotalFooter16.Left = 3.048264!
        Me.txtTotalFooter16.MultiLine = False
        Me.txtTotalFooter16.Name = "txtTotalFooter16"
        Me.txtTotalFooter16.OutputFormat = resources.GetString("txtTotalFooter16.OutputFormat")
        Me.txtTotalFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter16.Text = "txtTotalFooter16"
        Me.txtTotalFooter16.Top = 2.019685!
        Me.txtTotalFooter16.Width = 0.5731683!
        Me.txtTotalFooter17.CanGrow = False
        Me.txtTotalFooter17.Height = 0.1535433!
        Me.txtTotalFooter17.Left = 3.048264!
        Me.txtTotalFooter17.MultiLine = False
        Me.txtTotalFooter17.Name = "txtTotalFooter17"
        Me.txtTotalFooter17.OutputFormat = resources.GetString("txtTotalFooter17.OutputFormat")
        Me.txtTotalFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter17.Text = "txtTotalFooter17"
        Me.txtTotalFooter17.Top = 2.141733!
        Me.txtTotalFooter17.Width = 0.5731683!
        Me.txtTotalFooter18.CanGrow = False
        Me.txtTotalFooter18.Height = 0.1535433!
        Me.txtTotalFooter18.Left = 3.048264!
        Me.txtTotalFooter18.MultiLine = False
        Me.txtTotalFooter18.Name = "txtTotalFooter18"
        Me.txtTotalFooter18.OutputFormat = resources.GetString("txtTotalFooter18.OutputFormat")
        Me.txtTotalFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtTotalFooter18.Text = "txtTotalFooter18"
        Me.txtTotalFooter18.Top = 2.26378!
        Me.txtTotalFooter18.Width = 0.5731683!
        Me.txtInvoiceFooter1.Height = 0.1535433!
        Me.txtInvoiceFooter1.Left = 0.9805555!
        Me.txtInvoiceFooter1.MultiLine = False
        Me.txtInvoiceFooter1.Name = "txtInvoiceFooter1"
        Me.txtInvoiceFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter1.Text = "txtInvoiceFooter1"
        Me.txtInvoiceFooter1.Top = 0.1889764!
        Me.txtInvoiceFooter1.Width = 0.4217574!
        Me.txtInvoiceFooter2.Height = 0.1535433!
        Me.txtInvoiceFooter2.Left = 0.9805555!
        Me.txtInvoiceFooter2.MultiLine = False
        Me.txtInvoiceFooter2.Name = "txtInvoiceFooter2"
        Me.txtInvoiceFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter2.Text = "txtInvoiceFooter2"
        Me.txtInvoiceFooter2.Top = 0.3110237!
        Me.txtInvoiceFooter2.Width = 0.4217574!
        Me.txtInvoiceFooter3.Height = 0.1535433!
        Me.txtInvoiceFooter3.Left = 0.9805555!
        Me.txtInvoiceFooter3.MultiLine = False
        Me.txtInvoiceFooter3.Name = "txtInvoiceFooter3"
        Me.txtInvoiceFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter3.Text = "txtInvoiceFooter3"
        Me.txtInvoiceFooter3.Top = 0.4330709!
        Me.txtInvoiceFooter3.Width = 0.4217574!
        Me.txtInvoiceFooter4.Height = 0.1535433!
        Me.txtInvoiceFooter4.Left = 0.9805555!
        Me.txtInvoiceFooter4.MultiLine = False
        Me.txtInvoiceFooter4.Name = "txtInvoiceFooter4"
        Me.txtInvoiceFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter4.Text = "txtInvoiceFooter4"
        Me.txtInvoiceFooter4.Top = 0.555118!
        Me.txtInvoiceFooter4.Width = 0.4217574!
        Me.txtInvoiceFooter5.Height = 0.1535433!
        Me.txtInvoiceFooter5.Left = 0.9805555!
        Me.txtInvoiceFooter5.MultiLine = False
        Me.txtInvoiceFooter5.Name = "txtInvoiceFooter5"
        Me.txtInvoiceFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter5.Text = "txtInvoiceFooter5"
        Me.txtInvoiceFooter5.Top = 0.6771653!
        Me.txtInvoiceFooter5.Width = 0.4217574!
        Me.txtInvoiceFooter6.Height = 0.1535433!
        Me.txtInvoiceFooter6.Left = 0.9805555!
        Me.txtInvoiceFooter6.MultiLine = False
        Me.txtInvoiceFooter6.Name = "txtInvoiceFooter6"
        Me.txtInvoiceFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter6.Text = "txtInvoiceFooter6"
        Me.txtInvoiceFooter6.Top = 0.7992125!
        Me.txtInvoiceFooter6.Width = 0.4217574!
        Me.txtInvoiceFooter7.Height = 0.1535433!
        Me.txtInvoiceFooter7.Left = 0.9805555!
        Me.txtInvoiceFooter7.MultiLine = False
        Me.txtInvoiceFooter7.Name = "txtInvoiceFooter7"
        Me.txtInvoiceFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter7.Text = "txtInvoiceFooter7"
        Me.txtInvoiceFooter7.Top = 0.9212598!
        Me.txtInvoiceFooter7.Width = 0.4217574!
        Me.txtInvoiceFooter8.Height = 0.1535433!
        Me.txtInvoiceFooter8.Left = 0.9805555!
        Me.txtInvoiceFooter8.MultiLine = False
        Me.txtInvoiceFooter8.Name = "txtInvoiceFooter8"
        Me.txtInvoiceFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter8.Text = "txtInvoiceFooter8"
        Me.txtInvoiceFooter8.Top = 1.043307!
        Me.txtInvoiceFooter8.Width = 0.4217574!
        Me.txtInvoiceFooter9.Height = 0.1535433!
        Me.txtInvoiceFooter9.Left = 0.9805555!
        Me.txtInvoiceFooter9.MultiLine = False
        Me.txtInvoiceFooter9.Name = "txtInvoiceFooter9"
        Me.txtInvoiceFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter9.Text = "txtInvoiceFooter9"
        Me.txtInvoiceFooter9.Top = 1.165354!
        Me.txtInvoiceFooter9.Width = 0.4217574!
        Me.txtInvoiceFooter10.Height = 0.1535433!
        Me.txtInvoiceFooter10.Left = 0.9805555!
        Me.txtInvoiceFooter10.MultiLine = False
        Me.txtInvoiceFooter10.Name = "txtInvoiceFooter10"
        Me.txtInvoiceFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter10.Text = "txtInvoiceFooter10"
        Me.txtInvoiceFooter10.Top = 1.287401!
        Me.txtInvoiceFooter10.Width = 0.4217574!
        Me.txtInvoiceFooter11.Height = 0.1535433!
        Me.txtInvoiceFooter11.Left = 0.9805555!
        Me.txtInvoiceFooter11.MultiLine = False
        Me.txtInvoiceFooter11.Name = "txtInvoiceFooter11"
        Me.txtInvoiceFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter11.Text = "txtInvoiceFooter11"
        Me.txtInvoiceFooter11.Top = 1.409449!
        Me.txtInvoiceFooter11.Width = 0.4217574!
        Me.txtInvoiceFooter12.Height = 0.1535433!
        Me.txtInvoiceFooter12.Left = 0.9643208!
        Me.txtInvoiceFooter12.MultiLine = False
        Me.txtInvoiceFooter12.Name = "txtInvoiceFooter12"
        Me.txtInvoiceFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter12.Text = "txtInvoiceFooter12"
        Me.txtInvoiceFooter12.Top = 1.531496!
        Me.txtInvoiceFooter12.Width = 0.4379922!
        Me.txtInvoiceFooter13.Height = 0.1535433!
        Me.txtInvoiceFooter13.Left = 0.9805555!
        Me.txtInvoiceFooter13.MultiLine = False
        Me.txtInvoiceFooter13.Name = "txtInvoiceFooter13"
        Me.txtInvoiceFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter13.Text = "txtInvoiceFooter13"
        Me.txtInvoiceFooter13.Top = 1.653543!
        Me.txtInvoiceFooter13.Width = 0.4217574!
        Me.txtInvoiceFooter14.Height = 0.1535433!
        Me.txtInvoiceFooter14.Left = 0.9805555!
        Me.txtInvoiceFooter14.MultiLine = False
        Me.txtInvoiceFooter14.Name = "txtInvoiceFooter14"
        Me.txtInvoiceFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter14.Text = "txtInvoiceFooter14"
        Me.txtInvoiceFooter14.Top = 1.775591!
        Me.txtInvoiceFooter14.Width = 0.4217574!
        Me.txtInvoiceFooter15.Height = 0.1535433!
        Me.txtInvoiceFooter15.Left = 0.9805555!
        Me.txtInvoiceFooter15.MultiLine = False
        Me.txtInvoiceFooter15.Name = "txtInvoiceFooter15"
        Me.txtInvoiceFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter15.Text = "txtInvoiceFooter15"
        Me.txtInvoiceFooter15.Top = 1.897637!
        Me.txtInvoiceFooter15.Width = 0.4217574!
        Me.txtInvoiceFooter16.Height = 0.1535433!
        Me.txtInvoiceFooter16.Left = 0.9805555!
        Me.txtInvoiceFooter16.MultiLine = False
        Me.txtInvoiceFooter16.Name = "txtInvoiceFooter16"
        Me.txtInvoiceFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter16.Text = "txtInvoiceFooter16"
        Me.txtInvoiceFooter16.Top = 2.019685!
        Me.txtInvoiceFooter16.Width = 0.4217574!
        Me.txtInvoiceFooter17.Height = 0.1535433!
        Me.txtInvoiceFooter17.Left = 0.9805555!
        Me.txtInvoiceFooter17.MultiLine = False
        Me.txtInvoiceFooter17.Name = "txtInvoiceFooter17"
        Me.txtInvoiceFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter17.Text = "txtInvoiceFooter17"
        Me.txtInvoiceFooter17.Top = 2.141733!
        Me.txtInvoiceFooter17.Width = 0.4217574!
        Me.txtInvoiceFooter18.Height = 0.1535433!
        Me.txtInvoiceFooter18.Left = 0.9805555!
        Me.txtInvoiceFooter18.MultiLine = False
        Me.txtInvoiceFooter18.Name = "txtInvoiceFooter18"
        Me.txtInvoiceFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-spac" &
    "e: nowrap; ddo-char-set: 0"
        Me.txtInvoiceFooter18.Text = "txtInvoiceFooter18"
        Me.txtInvoiceFooter18.Top = 2.26378!
        Me.txtInvoiceFooter18.Width = 0.4217574!
        Me.lblInvoiceFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInvoiceFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceFooter1.Height = 0.1535433!
        Me.lblInvoiceFooter1.HyperLink = Nothing
        Me.lblInvoiceFooter1.Left = 0.964!
        Me.lblInvoiceFooter1.Name = "lblInvoiceFooter1"
        Me.lblInvoiceFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; vertical-al" &
    "ign: bottom; ddo-char-set: 1"
        Me.lblInvoiceFooter1.Text = "Reference"
        Me.lblInvoiceFooter1.Top = 0!
        Me.lblInvoiceFooter1.Width = 0.6420001!
        Me.txtDescriptionFooter19.Height = 0.1535433!
        Me.txtDescriptionFooter19.Left = 3.823611!
        Me.txtDescriptionFooter19.MultiLine = False
        Me.txtDescriptionFooter19.Name = "txtDescriptionFooter19"
        Me.txtDescriptionFooter19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter19.Text = "txtDescriptionFooter19"
        Me.txtDescriptionFooter19.Top = 0.1889764!
        Me.txtDescriptionFooter19.Width = 0.9482889!
        Me.txtDescriptionFooter20.Height = 0.1535433!
        Me.txtDescriptionFooter20.Left = 3.823611!
        Me.txtDescriptionFooter20.MultiLine = False
        Me.txtDescriptionFooter20.Name = "txtDescriptionFooter20"
        Me.txtDescriptionFooter20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter20.Text = "txtDescriptionFooter20"
        Me.txtDescriptionFooter20.Top = 0.3110237!
        Me.txtDescriptionFooter20.Width = 0.9482889!
        Me.txtDescriptionFooter21.Height = 0.1535433!
        Me.txtDescriptionFooter21.Left = 3.823611!
        Me.txtDescriptionFooter21.MultiLine = False
        Me.txtDescriptionFooter21.Name = "txtDescriptionFooter21"
        Me.txtDescriptionFooter21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter21.Text = "txtDescriptionFooter21"
        Me.txtDescriptionFooter21.Top = 0.4330709!
        Me.txtDescriptionFooter21.Width = 0.9482889!
        Me.txtDescriptionFooter22.Height = 0.1535433!
        Me.txtDescriptionFooter22.Left = 3.823611!
        Me.txtDescriptionFooter22.MultiLine = False
        Me.txtDescriptionFooter22.Name = "txtDescriptionFooter22"
        Me.txtDescriptionFooter22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter22.Text = "txtDescriptionFooter22"
        Me.txtDescriptionFooter22.Top = 0.555118!
        Me.txtDescriptionFooter22.Width = 0.9482889!
        Me.txtDescriptionFooter23.Height = 0.1535433!
        Me.txtDescriptionFooter23.Left = 3.823611!
        Me.txtDescriptionFooter23.MultiLine = False
        Me.txtDescriptionFooter23.Name = "txtDescriptionFooter23"
        Me.txtDescriptionFooter23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter23.Text = "txtDescriptionFooter23"
        Me.txtDescriptionFooter23.Top = 0.6771653!
        Me.txtDescriptionFooter23.Width = 0.9482889!
        Me.txtDescriptionFooter24.Height = 0.1535433!
        Me.txtDescriptionFooter24.Left = 3.823611!
        Me.txtDescriptionFooter24.MultiLine = False
        Me.txtDescriptionFooter24.Name = "txtDescriptionFooter24"
        Me.txtDescriptionFooter24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter24.Text = "txtDescriptionFooter24"
        Me.txtDescriptionFooter24.Top = 0.7992125!
        Me.txtDescriptionFooter24.Width = 0.9482889!
        Me.txtDescriptionFooter25.Height = 0.1535433!
        Me.txtDescriptionFooter25.Left = 3.823611!
        Me.txtDescriptionFooter25.MultiLine = False
        Me.txtDescriptionFooter25.Name = "txtDescriptionFooter25"
        Me.txtDescriptionFooter25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter25.Text = "txtDescriptionFooter25"
        Me.txtDescriptionFooter25.Top = 0.9212598!
        Me.txtDescriptionFooter25.Width = 0.9482889!
        Me.txtDescriptionFooter26.Height = 0.1535433!
        Me.txtDescriptionFooter26.Left = 3.823611!
        Me.txtDescriptionFooter26.MultiLine = False
        Me.txtDescriptionFooter26.Name = "txtDescriptionFooter26"
        Me.txtDescriptionFooter26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter26.Text = "txtDescriptionFooter26"
        Me.txtDescriptionFooter26.Top = 1.043307!
        Me.txtDescriptionFooter26.Width = 0.9482889!
        Me.txtDescriptionFooter27.Height = 0.1535433!
        Me.txtDescriptionFooter27.Left = 3.823611!
        Me.txtDescriptionFooter27.MultiLine = False
        Me.txtDescriptionFooter27.Name = "txtDescriptionFooter27"
        Me.txtDescriptionFooter27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter27.Text = "txtDescriptionFooter27"
        Me.txtDescriptionFooter27.Top = 1.165354!
        Me.txtDescriptionFooter27.Width = 0.9482889!
        Me.txtDescriptionFooter28.Height = 0.1535433!
        Me.txtDescriptionFooter28.Left = 3.823611!
        Me.txtDescriptionFooter28.MultiLine = False
        Me.txtDescriptionFooter28.Name = "txtDescriptionFooter28"
        Me.txtDescriptionFooter28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter28.Text = "txtDescriptionFooter28"
        Me.txtDescriptionFooter28.Top = 1.287401!
        Me.txtDescriptionFooter28.Width = 0.9482889!
        Me.txtDescriptionFooter29.Height = 0.1535433!
        Me.txtDescriptionFooter29.Left = 3.823611!
        Me.txtDescriptionFooter29.MultiLine = False
        Me.txtDescriptionFooter29.Name = "txtDescriptionFooter29"
        Me.txtDescriptionFooter29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter29.Text = "txtDescriptionFooter29"
        Me.txtDescriptionFooter29.Top = 1.409449!
        Me.txtDescriptionFooter29.Width = 0.9482889!
        Me.txtDescriptionFooter30.Height = 0.1535433!
        Me.txtDescriptionFooter30.Left = 3.823611!
        Me.txtDescriptionFooter30.MultiLine = False
        Me.txtDescriptionFooter30.Name = "txtDescriptionFooter30"
        Me.txtDescriptionFooter30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter30.Text = "txtDescriptionFooter30"
        Me.txtDescriptionFooter30.Top = 1.531496!
        Me.txtDescriptionFooter30.Width = 0.9482889!
        Me.txtDescriptionFooter31.Height = 0.1535433!
        Me.txtDescriptionFooter31.Left = 3.823611!
        Me.txtDescriptionFooter31.MultiLine = False
        Me.txtDescriptionFooter31.Name = "txtDescriptionFooter31"
        Me.txtDescriptionFooter31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter31.Text = "txtDescriptionFooter31"
        Me.txtDescriptionFooter31.Top = 1.653543!
        Me.txtDescriptionFooter31.Width = 0.9482889!
        Me.txtDescriptionFooter32.Height = 0.1535433!
        Me.txtDescriptionFooter32.Left = 3.823611!
        Me.txtDescriptionFooter32.MultiLine = False
        Me.txtDescriptionFooter32.Name = "txtDescriptionFooter32"
        Me.txtDescriptionFooter32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter32.Text = "txtDescriptionFooter32"
        Me.txtDescriptionFooter32.Top = 1.775591!
        Me.txtDescriptionFooter32.Width = 0.9482889!
        Me.txtDescriptionFooter33.Height = 0.1535433!
        Me.txtDescriptionFooter33.Left = 3.823611!
        Me.txtDescriptionFooter33.MultiLine = False
        Me.txtDescriptionFooter33.Name = "txtDescriptionFooter33"
        Me.txtDescriptionFooter33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter33.Text = "txtDescriptionFooter33"
        Me.txtDescriptionFooter33.Top = 1.897637!
        Me.txtDescriptionFooter33.Width = 0.9482889!
        Me.txtDescriptionFooter34.Height = 0.1535433!
        Me.txtDescriptionFooter34.Left = 3.823611!
        Me.txtDescriptionFooter34.MultiLine = False
        Me.txtDescriptionFooter34.Name = "txtDescriptionFooter34"
        Me.txtDescriptionFooter34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter34.Text = "txtDescriptionFooter34"
        Me.txtDescriptionFooter34.Top = 2.019685!
        Me.txtDescriptionFooter34.Width = 0.9482889!
        Me.txtDescriptionFooter35.Height = 0.1535433!
        Me.txtDescriptionFooter35.Left = 3.823611!
        Me.txtDescriptionFooter35.MultiLine = False
        Me.txtDescriptionFooter35.Name = "txtDescriptionFooter35"
        Me.txtDescriptionFooter35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter35.Text = "txtDescriptionFooter35"
        Me.txtDescriptionFooter35.Top = 2.141733!
        Me.txtDescriptionFooter35.Width = 0.9482889!
        Me.txtDescriptionFooter36.Height = 0.1535433!
        Me.txtDescriptionFooter36.Left = 3.823611!
        Me.txtDescriptionFooter36.MultiLine = False
        Me.txtDescriptionFooter36.Name = "txtDescriptionFooter36"
        Me.txtDescriptionFooter36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char" &
    "-set: 0"
        Me.txtDescriptionFooter36.Text = "txtDescriptionFooter36"
        Me.txtDescriptionFooter36.Top = 2.26378!
        Me.txtDescriptionFooter36.Width = 0.9482889!
        Me.lblDescriptionFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDescriptionFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblDescriptionFooter2.Height = 0.1535433!
        Me.lblDescriptionFooter2.HyperLink = Nothing
        Me.lblDescriptionFooter2.Left = 3.823611!
        Me.lblDescriptionFooter2.Name = "lblDescriptionFooter2"
        Me.lblDescriptionFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; vertical-al" &
    "ign: bottom; ddo-char-set: 1"
        Me.lblDescriptionFooter2.Text = "Memo"
        Me.lblDescriptionFooter2.Top = 0!
        Me.lblDescriptionFooter2.Width = 0.9653893!
        Me.lblInvoiceFooter2.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInvoiceFooter2.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblInvoiceFooter2.Height = 0.1535433!
        Me.lblInvoiceFooter2.HyperLink = Nothing
        Me.lblInvoiceFooter2.Left = 4.772!
        Me.lblInvoiceFooter2.Name = "lblInvoiceFooter2"
        Me.lblInvoiceFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; vertical-al" &
    "ign: bottom; ddo-char-set: 1"
        Me.lblInvoiceFooter2.Text = "Reference"
        Me.lblInvoiceFooter2.Top = 0!
        Me.lblInvoiceFooter2.Width = 0.5814586!
        Me.txtInvoiceFooter19.Height = 0.1535433!

    End Sub

End Class
