Partial Friend Class rptChequeSettler11
    Inherits GrapeCity.ActiveReports.SectionReport

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
        '
        'lblGSTFooter1
        '
        Me.lblGSTFooter1.Height = 0.1535433!
        Me.lblGSTFooter1.HyperLink = Nothing
        Me.lblGSTFooter1.Left = 1.952879!
        Me.lblGSTFooter1.Name = "lblGSTFooter1"
        Me.lblGSTFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 0"
        Me.lblGSTFooter1.Text = "GST"
        Me.lblGSTFooter1.Top = 0.0!
        Me.lblGSTFooter1.Width = 0.551181!
        '
        'lblTotalFooter1
        '
        Me.lblTotalFooter1.Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTotalFooter1.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        Me.lblTotalFooter1.Height = 0.1535433!
        Me.lblTotalFooter1.HyperLink = Nothing
        Me.lblTotalFooter1.Left = 2.992126!
        Me.lblTotalFooter1.Name = "lblTotalFooter1"
        Me.lblTotalFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align:" &
    " right; ddo-char-set: 0"
        Me.lblTotalFooter1.Text = "Total"
        Me.lblTotalFooter1.Top = 0.0!
        Me.lblTotalFooter1.Width = 0.6299212!
        '
        'txtDescriptionFooter1
        '
        Me.txtDescriptionFooter1.Height = 0.1535433!
        Me.txtDescriptionFooter1.Left = 0.0!
        Me.txtDescriptionFooter1.MultiLine = False
        Me.txtDescriptionFooter1.Name = "txtDescriptionFooter1"
        Me.txtDescriptionFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter1.Text = "txtDescriptionFooter1"
        Me.txtDescriptionFooter1.Top = 0.1889764!
        Me.txtDescriptionFooter1.Width = 0.944882!
        '
        'txtDescriptionFooter2
        '
        Me.txtDescriptionFooter2.Height = 0.1535433!
        Me.txtDescriptionFooter2.Left = 0.0!
        Me.txtDescriptionFooter2.MultiLine = False
        Me.txtDescriptionFooter2.Name = "txtDescriptionFooter2"
        Me.txtDescriptionFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter2.Text = "txtDescriptionFooter2"
        Me.txtDescriptionFooter2.Top = 0.3110237!
        Me.txtDescriptionFooter2.Width = 0.944882!
        '
        'txtDescriptionFooter3
        '
        Me.txtDescriptionFooter3.Height = 0.1535433!
        Me.txtDescriptionFooter3.Left = 0.0!
        Me.txtDescriptionFooter3.MultiLine = False
        Me.txtDescriptionFooter3.Name = "txtDescriptionFooter3"
        Me.txtDescriptionFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter3.Text = "txtDescriptionFooter3"
        Me.txtDescriptionFooter3.Top = 0.4330709!
        Me.txtDescriptionFooter3.Width = 0.944882!
        '
        'txtDescriptionFooter4
        '
        Me.txtDescriptionFooter4.Height = 0.1535433!
        Me.txtDescriptionFooter4.Left = 0.0!
        Me.txtDescriptionFooter4.MultiLine = False
        Me.txtDescriptionFooter4.Name = "txtDescriptionFooter4"
        Me.txtDescriptionFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter4.Text = "txtDescriptionFooter4"
        Me.txtDescriptionFooter4.Top = 0.555118!
        Me.txtDescriptionFooter4.Width = 0.944882!
        '
        'txtDescriptionFooter5
        '
        Me.txtDescriptionFooter5.Height = 0.1535433!
        Me.txtDescriptionFooter5.Left = 0.0!
        Me.txtDescriptionFooter5.MultiLine = False
        Me.txtDescriptionFooter5.Name = "txtDescriptionFooter5"
        Me.txtDescriptionFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter5.Text = "txtDescriptionFooter5"
        Me.txtDescriptionFooter5.Top = 0.6771653!
        Me.txtDescriptionFooter5.Width = 0.944882!
        '
        'txtDescriptionFooter6
        '
        Me.txtDescriptionFooter6.Height = 0.1535433!
        Me.txtDescriptionFooter6.Left = 0.0!
        Me.txtDescriptionFooter6.MultiLine = False
        Me.txtDescriptionFooter6.Name = "txtDescriptionFooter6"
        Me.txtDescriptionFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter6.Text = "txtDescriptionFooter6"
        Me.txtDescriptionFooter6.Top = 0.7992125!
        Me.txtDescriptionFooter6.Width = 0.944882!
        '
        'txtDescriptionFooter7
        '
        Me.txtDescriptionFooter7.Height = 0.1535433!
        Me.txtDescriptionFooter7.Left = 0.0!
        Me.txtDescriptionFooter7.MultiLine = False
        Me.txtDescriptionFooter7.Name = "txtDescriptionFooter7"
        Me.txtDescriptionFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter7.Text = "txtDescriptionFooter7"
        Me.txtDescriptionFooter7.Top = 0.9212598!
        Me.txtDescriptionFooter7.Width = 0.944882!
        '
        'txtDescriptionFooter8
        '
        Me.txtDescriptionFooter8.Height = 0.1535433!
        Me.txtDescriptionFooter8.Left = 0.0!
        Me.txtDescriptionFooter8.MultiLine = False
        Me.txtDescriptionFooter8.Name = "txtDescriptionFooter8"
        Me.txtDescriptionFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter8.Text = "txtDescriptionFooter8"
        Me.txtDescriptionFooter8.Top = 1.043307!
        Me.txtDescriptionFooter8.Width = 0.944882!
        '
        'txtDescriptionFooter9
        '
        Me.txtDescriptionFooter9.Height = 0.1535433!
        Me.txtDescriptionFooter9.Left = 0.0!
        Me.txtDescriptionFooter9.MultiLine = False
        Me.txtDescriptionFooter9.Name = "txtDescriptionFooter9"
        Me.txtDescriptionFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter9.Text = "txtDescriptionFooter9"
        Me.txtDescriptionFooter9.Top = 1.165354!
        Me.txtDescriptionFooter9.Width = 0.944882!
        '
        'txtDescriptionFooter10
        '
        Me.txtDescriptionFooter10.Height = 0.1535433!
        Me.txtDescriptionFooter10.Left = 0.0!
        Me.txtDescriptionFooter10.MultiLine = False
        Me.txtDescriptionFooter10.Name = "txtDescriptionFooter10"
        Me.txtDescriptionFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter10.Text = "txtDescriptionFooter10"
        Me.txtDescriptionFooter10.Top = 1.287401!
        Me.txtDescriptionFooter10.Width = 0.944882!
        '
        'txtDescriptionFooter11
        '
        Me.txtDescriptionFooter11.Height = 0.1535433!
        Me.txtDescriptionFooter11.Left = 0.0!
        Me.txtDescriptionFooter11.MultiLine = False
        Me.txtDescriptionFooter11.Name = "txtDescriptionFooter11"
        Me.txtDescriptionFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter11.Text = "txtDescriptionFooter11"
        Me.txtDescriptionFooter11.Top = 1.409449!
        Me.txtDescriptionFooter11.Width = 0.944882!
        '
        'txtDescriptionFooter12
        '
        Me.txtDescriptionFooter12.Height = 0.1535433!
        Me.txtDescriptionFooter12.Left = 0.0!
        Me.txtDescriptionFooter12.MultiLine = False
        Me.txtDescriptionFooter12.Name = "txtDescriptionFooter12"
        Me.txtDescriptionFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter12.Text = "txtDescriptionFooter12"
        Me.txtDescriptionFooter12.Top = 1.531496!
        Me.txtDescriptionFooter12.Width = 0.944882!
        '
        'txtAmountFooter1
        '
        Me.txtAmountFooter1.CanGrow = False
        Me.txtAmountFooter1.Height = 0.1535433!
        Me.txtAmountFooter1.Left = 1.424306!
        Me.txtAmountFooter1.MultiLine = False
        Me.txtAmountFooter1.Name = "txtAmountFooter1"
        Me.txtAmountFooter1.OutputFormat = resources.GetString("txtAmountFooter1.OutputF" &
    "ormat")
        Me.txtAmountFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter1.Text = "txtAmountFooter1"
        Me.txtAmountFooter1.Top = 0.1889764!
        Me.txtAmountFooter1.Width = 0.5616688!
        '
        'txtAmountFooter2
        '
        Me.txtAmountFooter2.CanGrow = False
        Me.txtAmountFooter2.Height = 0.1535433!
        Me.txtAmountFooter2.Left = 1.424306!
        Me.txtAmountFooter2.MultiLine = False
        Me.txtAmountFooter2.Name = "txtAmountFooter2"
        Me.txtAmountFooter2.OutputFormat = resources.GetString("txtAmountFooter2.OutputF" &
    "ormat")
        Me.txtAmountFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter2.Text = "txtAmountFooter2"
        Me.txtAmountFooter2.Top = 0.3110237!
        Me.txtAmountFooter2.Width = 0.5616688!
        '
        'txtAmountFooter3
        '
        Me.txtAmountFooter3.CanGrow = False
        Me.txtAmountFooter3.Height = 0.1535433!
        Me.txtAmountFooter3.Left = 1.424306!
        Me.txtAmountFooter3.MultiLine = False
        Me.txtAmountFooter3.Name = "txtAmountFooter3"
        Me.txtAmountFooter3.OutputFormat = resources.GetString("txtAmountFooter3.OutputF" &
    "ormat")
        Me.txtAmountFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter3.Text = "txtAmountFooter3"
        Me.txtAmountFooter3.Top = 0.4330709!
        Me.txtAmountFooter3.Width = 0.5616688!
        '
        'txtAmountFooter4
        '
        Me.txtAmountFooter4.CanGrow = False
        Me.txtAmountFooter4.Height = 0.1535433!
        Me.txtAmountFooter4.Left = 1.424306!
        Me.txtAmountFooter4.MultiLine = False
        Me.txtAmountFooter4.Name = "txtAmountFooter4"
        Me.txtAmountFooter4.OutputFormat = resources.GetString("txtAmountFooter4.OutputF" &
    "ormat")
        Me.txtAmountFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter4.Text = "txtAmountFooter4"
        Me.txtAmountFooter4.Top = 0.555118!
        Me.txtAmountFooter4.Width = 0.5616688!
        '
        'txtAmountFooter5
        '
        Me.txtAmountFooter5.CanGrow = False
        Me.txtAmountFooter5.Height = 0.1535433!
        Me.txtAmountFooter5.Left = 1.424306!
        Me.txtAmountFooter5.MultiLine = False
        Me.txtAmountFooter5.Name = "txtAmountFooter5"
        Me.txtAmountFooter5.OutputFormat = resources.GetString("txtAmountFooter5.OutputF" &
    "ormat")
        Me.txtAmountFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter5.Text = "txtAmountFooter5"
        Me.txtAmountFooter5.Top = 0.6771653!
        Me.txtAmountFooter5.Width = 0.5616688!
        '
        'txtAmountFooter6
        '
        Me.txtAmountFooter6.CanGrow = False
        Me.txtAmountFooter6.Height = 0.1535433!
        Me.txtAmountFooter6.Left = 1.424306!
        Me.txtAmountFooter6.MultiLine = False
        Me.txtAmountFooter6.Name = "txtAmountFooter6"
        Me.txtAmountFooter6.OutputFormat = resources.GetString("txtAmountFooter6.OutputF" &
    "ormat")
        Me.txtAmountFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter6.Text = "txtAmountFooter6"
        Me.txtAmountFooter6.Top = 0.7992125!
        Me.txtAmountFooter6.Width = 0.5616688!
        '
        'txtAmountFooter7
        '
        Me.txtAmountFooter7.CanGrow = False
        Me.txtAmountFooter7.Height = 0.1535433!
        Me.txtAmountFooter7.Left = 1.424306!
        Me.txtAmountFooter7.MultiLine = False
        Me.txtAmountFooter7.Name = "txtAmountFooter7"
        Me.txtAmountFooter7.OutputFormat = resources.GetString("txtAmountFooter7.OutputF" &
    "ormat")
        Me.txtAmountFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter7.Text = "txtAmountFooter7"
        Me.txtAmountFooter7.Top = 0.9212598!
        Me.txtAmountFooter7.Width = 0.5616688!
        '
        'txtAmountFooter8
        '
        Me.txtAmountFooter8.CanGrow = False
        Me.txtAmountFooter8.Height = 0.1535433!
        Me.txtAmountFooter8.Left = 1.424306!
        Me.txtAmountFooter8.MultiLine = False
        Me.txtAmountFooter8.Name = "txtAmountFooter8"
        Me.txtAmountFooter8.OutputFormat = resources.GetString("txtAmountFooter8.OutputF" &
    "ormat")
        Me.txtAmountFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter8.Text = "txtAmountFooter8"
        Me.txtAmountFooter8.Top = 1.043307!
        Me.txtAmountFooter8.Width = 0.5616688!
        '
        'txtAmountFooter9
        '
        Me.txtAmountFooter9.CanGrow = False
        Me.txtAmountFooter9.Height = 0.1535433!
        Me.txtAmountFooter9.Left = 1.424306!
        Me.txtAmountFooter9.MultiLine = False
        Me.txtAmountFooter9.Name = "txtAmountFooter9"
        Me.txtAmountFooter9.OutputFormat = resources.GetString("txtAmountFooter9.OutputF" &
    "ormat")
        Me.txtAmountFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter9.Text = "txtAmountFooter9"
        Me.txtAmountFooter9.Top = 1.165354!
        Me.txtAmountFooter9.Width = 0.5616688!
        '
        'txtAmountFooter10
        '
        Me.txtAmountFooter10.CanGrow = False
        Me.txtAmountFooter10.Height = 0.1535433!
        Me.txtAmountFooter10.Left = 1.424306!
        Me.txtAmountFooter10.MultiLine = False
        Me.txtAmountFooter10.Name = "txtAmountFooter10"
        Me.txtAmountFooter10.OutputFormat = resources.GetString("txtAmountFooter10.Outpu" &
    "tFormat")
        Me.txtAmountFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter10.Text = "txtAmountFooter10"
        Me.txtAmountFooter10.Top = 1.287401!
        Me.txtAmountFooter10.Width = 0.5616688!
        '
        'txtAmountFooter11
        '
        Me.txtAmountFooter11.CanGrow = False
        Me.txtAmountFooter11.Height = 0.1535433!
        Me.txtAmountFooter11.Left = 1.424306!
        Me.txtAmountFooter11.MultiLine = False
        Me.txtAmountFooter11.Name = "txtAmountFooter11"
        Me.txtAmountFooter11.OutputFormat = resources.GetString("txtAmountFooter11.Outpu" &
    "tFormat")
        Me.txtAmountFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter11.Text = "txtAmountFooter11"
        Me.txtAmountFooter11.Top = 1.409449!
        Me.txtAmountFooter11.Width = 0.5616688!
        '
        'txtAmountFooter12
        '
        Me.txtAmountFooter12.CanGrow = False
        Me.txtAmountFooter12.Height = 0.1535433!
        Me.txtAmountFooter12.Left = 1.424306!
        Me.txtAmountFooter12.MultiLine = False
        Me.txtAmountFooter12.Name = "txtAmountFooter12"
        Me.txtAmountFooter12.OutputFormat = resources.GetString("txtAmountFooter12.Outpu" &
    "tFormat")
        Me.txtAmountFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter12.Text = "txtAmountFooter12"
        Me.txtAmountFooter12.Top = 1.531496!
        Me.txtAmountFooter12.Width = 0.5616688!
        '
        'txtGSTFooter1
        '
        Me.txtGSTFooter1.CanGrow = False
        Me.txtGSTFooter1.Height = 0.1535433!
        Me.txtGSTFooter1.Left = 2.010069!
        Me.txtGSTFooter1.MultiLine = False
        Me.txtGSTFooter1.Name = "txtGSTFooter1"
        Me.txtGSTFooter1.OutputFormat = resources.GetString("txtGSTFooter1.OutputFormat")
        Me.txtGSTFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter1.Text = "txtGSTFooter1"
        Me.txtGSTFooter1.Top = 0.1889764!
        Me.txtGSTFooter1.Width = 0.4964514!
        '
        'txtGSTFooter10
        '
        Me.txtGSTFooter10.CanGrow = False
        Me.txtGSTFooter10.Height = 0.1535433!
        Me.txtGSTFooter10.Left = 2.010069!
        Me.txtGSTFooter10.MultiLine = False
        Me.txtGSTFooter10.Name = "txtGSTFooter10"
        Me.txtGSTFooter10.OutputFormat = resources.GetString("txtGSTFooter10.OutputForma" &
    "t")
        Me.txtGSTFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter10.Text = "txtGSTFooter10"
        Me.txtGSTFooter10.Top = 1.287401!
        Me.txtGSTFooter10.Width = 0.4964514!
        '
        'txtGSTFooter11
        '
        Me.txtGSTFooter11.CanGrow = False
        Me.txtGSTFooter11.Height = 0.1535433!
        Me.txtGSTFooter11.Left = 2.010069!
        Me.txtGSTFooter11.MultiLine = False
        Me.txtGSTFooter11.Name = "txtGSTFooter11"
        Me.txtGSTFooter11.OutputFormat = resources.GetString("txtGSTFooter11.OutputForma" &
    "t")
        Me.txtGSTFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter11.Text = "txtGSTFooter11"
        Me.txtGSTFooter11.Top = 1.409449!
        Me.txtGSTFooter11.Width = 0.4964514!
        '
        'txtGSTFooter12
        '
        Me.txtGSTFooter12.CanGrow = False
        Me.txtGSTFooter12.Height = 0.1535433!
        Me.txtGSTFooter12.Left = 2.010069!
        Me.txtGSTFooter12.MultiLine = False
        Me.txtGSTFooter12.Name = "txtGSTFooter12"
        Me.txtGSTFooter12.OutputFormat = resources.GetString("txtGSTFooter12.OutputForma" &
    "t")
        Me.txtGSTFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter12.Text = "txtGSTFooter12"
        Me.txtGSTFooter12.Top = 1.531496!
        Me.txtGSTFooter12.Width = 0.4964514!
        '
        'txtGSTFooter2
        '
        Me.txtGSTFooter2.CanGrow = False
        Me.txtGSTFooter2.Height = 0.1535433!
        Me.txtGSTFooter2.Left = 2.010069!
        Me.txtGSTFooter2.MultiLine = False
        Me.txtGSTFooter2.Name = "txtGSTFooter2"
        Me.txtGSTFooter2.OutputFormat = resources.GetString("txtGSTFooter2.OutputFormat")
        Me.txtGSTFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter2.Text = "txtGSTFooter2"
        Me.txtGSTFooter2.Top = 0.3110237!
        Me.txtGSTFooter2.Width = 0.4964514!
        '
        'txtGSTFooter3
        '
        Me.txtGSTFooter3.CanGrow = False
        Me.txtGSTFooter3.Height = 0.1535433!
        Me.txtGSTFooter3.Left = 2.010069!
        Me.txtGSTFooter3.MultiLine = False
        Me.txtGSTFooter3.Name = "txtGSTFooter3"
        Me.txtGSTFooter3.OutputFormat = resources.GetString("txtGSTFooter3.OutputFormat")
        Me.txtGSTFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter3.Text = "txtGSTFooter3"
        Me.txtGSTFooter3.Top = 0.4330709!
        Me.txtGSTFooter3.Width = 0.4964514!
        '
        'txtGSTFooter4
        '
        Me.txtGSTFooter4.CanGrow = False
        Me.txtGSTFooter4.Height = 0.1535433!
        Me.txtGSTFooter4.Left = 2.010069!
        Me.txtGSTFooter4.MultiLine = False
        Me.txtGSTFooter4.Name = "txtGSTFooter4"
        Me.txtGSTFooter4.OutputFormat = resources.GetString("txtGSTFooter4.OutputFormat")
        Me.txtGSTFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter4.Text = "txtGSTFooter4"
        Me.txtGSTFooter4.Top = 0.555118!
        Me.txtGSTFooter4.Width = 0.4964514!
        '
        'txtGSTFooter5
        '
        Me.txtGSTFooter5.CanGrow = False
        Me.txtGSTFooter5.Height = 0.1535433!
        Me.txtGSTFooter5.Left = 2.010069!
        Me.txtGSTFooter5.MultiLine = False
        Me.txtGSTFooter5.Name = "txtGSTFooter5"
        Me.txtGSTFooter5.OutputFormat = resources.GetString("txtGSTFooter5.OutputFormat")
        Me.txtGSTFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter5.Text = "txtGSTFooter5"
        Me.txtGSTFooter5.Top = 0.6771653!
        Me.txtGSTFooter5.Width = 0.4964514!
        '
        'txtGSTFooter6
        '
        Me.txtGSTFooter6.CanGrow = False
        Me.txtGSTFooter6.Height = 0.1535433!
        Me.txtGSTFooter6.Left = 2.010069!
        Me.txtGSTFooter6.MultiLine = False
        Me.txtGSTFooter6.Name = "txtGSTFooter6"
        Me.txtGSTFooter6.OutputFormat = resources.GetString("txtGSTFooter6.OutputFormat")
        Me.txtGSTFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter6.Text = "txtGSTFooter6"
        Me.txtGSTFooter6.Top = 0.7992125!
        Me.txtGSTFooter6.Width = 0.4964514!
        '
        'txtGSTFooter7
        '
        Me.txtGSTFooter7.CanGrow = False
        Me.txtGSTFooter7.Height = 0.1535433!
        Me.txtGSTFooter7.Left = 2.010069!
        Me.txtGSTFooter7.MultiLine = False
        Me.txtGSTFooter7.Name = "txtGSTFooter7"
        Me.txtGSTFooter7.OutputFormat = resources.GetString("txtGSTFooter7.OutputFormat")
        Me.txtGSTFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter7.Text = "txtGSTFooter7"
        Me.txtGSTFooter7.Top = 0.9212598!
        Me.txtGSTFooter7.Width = 0.4964514!
        '
        'txtGSTFooter8
        '
        Me.txtGSTFooter8.CanGrow = False
        Me.txtGSTFooter8.Height = 0.1535433!
        Me.txtGSTFooter8.Left = 2.010069!
        Me.txtGSTFooter8.MultiLine = False
        Me.txtGSTFooter8.Name = "txtGSTFooter8"
        Me.txtGSTFooter8.OutputFormat = resources.GetString("txtGSTFooter8.OutputFormat")
        Me.txtGSTFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter8.Text = "txtGSTFooter8"
        Me.txtGSTFooter8.Top = 1.043307!
        Me.txtGSTFooter8.Width = 0.4964514!
        '
        'txtGSTFooter9
        '
        Me.txtGSTFooter9.CanGrow = False
        Me.txtGSTFooter9.Height = 0.1535433!
        Me.txtGSTFooter9.Left = 2.010069!
        Me.txtGSTFooter9.MultiLine = False
        Me.txtGSTFooter9.Name = "txtGSTFooter9"
        Me.txtGSTFooter9.OutputFormat = resources.GetString("txtGSTFooter9.OutputFormat")
        Me.txtGSTFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter9.Text = "txtGSTFooter9"
        Me.txtGSTFooter9.Top = 1.165354!
        Me.txtGSTFooter9.Width = 0.4964514!
        '
        'txtTotalFooter1
        '
        Me.txtTotalFooter1.CanGrow = False
        Me.txtTotalFooter1.Height = 0.1535433!
        Me.txtTotalFooter1.Left = 3.048264!
        Me.txtTotalFooter1.MultiLine = False
        Me.txtTotalFooter1.Name = "txtTotalFooter1"
        Me.txtTotalFooter1.OutputFormat = resources.GetString("txtTotalFooter1.OutputFor" &
    "mat")
        Me.txtTotalFooter1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter1.Text = "txtTotalFooter1"
        Me.txtTotalFooter1.Top = 0.1889764!
        Me.txtTotalFooter1.Width = 0.5731683!
        '
        'txtTotalFooter11
        '
        Me.txtTotalFooter11.CanGrow = False
        Me.txtTotalFooter11.Height = 0.1535433!
        Me.txtTotalFooter11.Left = 3.048264!
        Me.txtTotalFooter11.MultiLine = False
        Me.txtTotalFooter11.Name = "txtTotalFooter11"
        Me.txtTotalFooter11.OutputFormat = resources.GetString("txtTotalFooter11.OutputF" &
    "ormat")
        Me.txtTotalFooter11.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter11.Text = "txtTotalFooter11"
        Me.txtTotalFooter11.Top = 1.409449!
        Me.txtTotalFooter11.Width = 0.5731683!
        '
        'txtTotalFooter12
        '
        Me.txtTotalFooter12.CanGrow = False
        Me.txtTotalFooter12.Height = 0.1535433!
        Me.txtTotalFooter12.Left = 3.048264!
        Me.txtTotalFooter12.MultiLine = False
        Me.txtTotalFooter12.Name = "txtTotalFooter12"
        Me.txtTotalFooter12.OutputFormat = resources.GetString("txtTotalFooter12.OutputF" &
    "ormat")
        Me.txtTotalFooter12.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter12.Text = "txtTotalFooter12"
        Me.txtTotalFooter12.Top = 1.531496!
        Me.txtTotalFooter12.Width = 0.5731683!
        '
        'txtTotalFooter2
        '
        Me.txtTotalFooter2.CanGrow = False
        Me.txtTotalFooter2.Height = 0.1535433!
        Me.txtTotalFooter2.Left = 3.048264!
        Me.txtTotalFooter2.MultiLine = False
        Me.txtTotalFooter2.Name = "txtTotalFooter2"
        Me.txtTotalFooter2.OutputFormat = resources.GetString("txtTotalFooter2.OutputFor" &
    "mat")
        Me.txtTotalFooter2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter2.Text = "txtTotalFooter2"
        Me.txtTotalFooter2.Top = 0.3110237!
        Me.txtTotalFooter2.Width = 0.5731683!
        '
        'txtTotalFooter3
        '
        Me.txtTotalFooter3.CanGrow = False
        Me.txtTotalFooter3.Height = 0.1535433!
        Me.txtTotalFooter3.Left = 3.048264!
        Me.txtTotalFooter3.MultiLine = False
        Me.txtTotalFooter3.Name = "txtTotalFooter3"
        Me.txtTotalFooter3.OutputFormat = resources.GetString("txtTotalFooter3.OutputFor" &
    "mat")
        Me.txtTotalFooter3.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter3.Text = "txtTotalFooter3"
        Me.txtTotalFooter3.Top = 0.4330709!
        Me.txtTotalFooter3.Width = 0.5731683!
        '
        'txtTotalFooter4
        '
        Me.txtTotalFooter4.CanGrow = False
        Me.txtTotalFooter4.Height = 0.1535433!
        Me.txtTotalFooter4.Left = 3.048264!
        Me.txtTotalFooter4.MultiLine = False
        Me.txtTotalFooter4.Name = "txtTotalFooter4"
        Me.txtTotalFooter4.OutputFormat = resources.GetString("txtTotalFooter4.OutputFor" &
    "mat")
        Me.txtTotalFooter4.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter4.Text = "txtTotalFooter4"
        Me.txtTotalFooter4.Top = 0.555118!
        Me.txtTotalFooter4.Width = 0.5731683!
        '
        'txtTotalFooter5
        '
        Me.txtTotalFooter5.CanGrow = False
        Me.txtTotalFooter5.Height = 0.1535433!
        Me.txtTotalFooter5.Left = 3.048264!
        Me.txtTotalFooter5.MultiLine = False
        Me.txtTotalFooter5.Name = "txtTotalFooter5"
        Me.txtTotalFooter5.OutputFormat = resources.GetString("txtTotalFooter5.OutputFor" &
    "mat")
        Me.txtTotalFooter5.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter5.Text = "txtTotalFooter5"
        Me.txtTotalFooter5.Top = 0.6771653!
        Me.txtTotalFooter5.Width = 0.5731683!
        '
        'txtTotalFooter6
        '
        Me.txtTotalFooter6.CanGrow = False
        Me.txtTotalFooter6.Height = 0.1535433!
        Me.txtTotalFooter6.Left = 3.048264!
        Me.txtTotalFooter6.MultiLine = False
        Me.txtTotalFooter6.Name = "txtTotalFooter6"
        Me.txtTotalFooter6.OutputFormat = resources.GetString("txtTotalFooter6.OutputFor" &
    "mat")
        Me.txtTotalFooter6.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter6.Text = "txtTotalFooter6"
        Me.txtTotalFooter6.Top = 0.7992125!
        Me.txtTotalFooter6.Width = 0.5731683!
        '
        'txtTotalFooter7
        '
        Me.txtTotalFooter7.CanGrow = False
        Me.txtTotalFooter7.Height = 0.1535433!
        Me.txtTotalFooter7.Left = 3.048264!
        Me.txtTotalFooter7.MultiLine = False
        Me.txtTotalFooter7.Name = "txtTotalFooter7"
        Me.txtTotalFooter7.OutputFormat = resources.GetString("txtTotalFooter7.OutputFor" &
    "mat")
        Me.txtTotalFooter7.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter7.Text = "txtTotalFooter7"
        Me.txtTotalFooter7.Top = 0.9212598!
        Me.txtTotalFooter7.Width = 0.5731683!
        '
        'txtTotalFooter8
        '
        Me.txtTotalFooter8.CanGrow = False
        Me.txtTotalFooter8.Height = 0.1535433!
        Me.txtTotalFooter8.Left = 3.048264!
        Me.txtTotalFooter8.MultiLine = False
        Me.txtTotalFooter8.Name = "txtTotalFooter8"
        Me.txtTotalFooter8.OutputFormat = resources.GetString("txtTotalFooter8.OutputFor" &
    "mat")
        Me.txtTotalFooter8.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter8.Text = "txtTotalFooter8"
        Me.txtTotalFooter8.Top = 1.043307!
        Me.txtTotalFooter8.Width = 0.5731683!
        '
        'txtTotalFooter9
        '
        Me.txtTotalFooter9.CanGrow = False
        Me.txtTotalFooter9.Height = 0.1535433!
        Me.txtTotalFooter9.Left = 3.048264!
        Me.txtTotalFooter9.MultiLine = False
        Me.txtTotalFooter9.Name = "txtTotalFooter9"
        Me.txtTotalFooter9.OutputFormat = resources.GetString("txtTotalFooter9.OutputFor" &
    "mat")
        Me.txtTotalFooter9.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter9.Text = "txtTotalFooter9"
        Me.txtTotalFooter9.Top = 1.165354!
        Me.txtTotalFooter9.Width = 0.5731683!
        '
        'txtTotalFooter10
        '
        Me.txtTotalFooter10.CanGrow = False
        Me.txtTotalFooter10.Height = 0.1535433!
        Me.txtTotalFooter10.Left = 3.048264!
        Me.txtTotalFooter10.MultiLine = False
        Me.txtTotalFooter10.Name = "txtTotalFooter10"
        Me.txtTotalFooter10.OutputFormat = resources.GetString("txtTotalFooter10.OutputF" &
    "ormat")
        Me.txtTotalFooter10.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtTotalFooter10.Text = "txtTotalFooter10"
        Me.txtTotalFooter10.Top = 1.287401!
        Me.txtTotalFooter10.Width = 0.5731683!
        '
        'txtDescriptionFooter13
        '
        Me.txtDescriptionFooter13.Height = 0.1535433!
        Me.txtDescriptionFooter13.Left = 0.0!
        Me.txtDescriptionFooter13.MultiLine = False
        Me.txtDescriptionFooter13.Name = "txtDescriptionFooter13"
        Me.txtDescriptionFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter13.Text = "txtDescriptionFooter13"
        Me.txtDescriptionFooter13.Top = 1.653543!
        Me.txtDescriptionFooter13.Width = 0.944882!
        '
        'txtDescriptionFooter14
        '
        Me.txtDescriptionFooter14.Height = 0.1535433!
        Me.txtDescriptionFooter14.Left = 0.0!
        Me.txtDescriptionFooter14.MultiLine = False
        Me.txtDescriptionFooter14.Name = "txtDescriptionFooter14"
        Me.txtDescriptionFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter14.Text = "txtDescriptionFooter14"
        Me.txtDescriptionFooter14.Top = 1.775591!
        Me.txtDescriptionFooter14.Width = 0.944882!
        '
        'txtDescriptionFooter15
        '
        Me.txtDescriptionFooter15.Height = 0.1535433!
        Me.txtDescriptionFooter15.Left = 0.0!
        Me.txtDescriptionFooter15.MultiLine = False
        Me.txtDescriptionFooter15.Name = "txtDescriptionFooter15"
        Me.txtDescriptionFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter15.Text = "txtDescriptionFooter15"
        Me.txtDescriptionFooter15.Top = 1.897637!
        Me.txtDescriptionFooter15.Width = 0.944882!
        '
        'txtDescriptionFooter16
        '
        Me.txtDescriptionFooter16.Height = 0.1535433!
        Me.txtDescriptionFooter16.Left = 0.0!
        Me.txtDescriptionFooter16.MultiLine = False
        Me.txtDescriptionFooter16.Name = "txtDescriptionFooter16"
        Me.txtDescriptionFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter16.Text = "txtDescriptionFooter16"
        Me.txtDescriptionFooter16.Top = 2.019685!
        Me.txtDescriptionFooter16.Width = 0.944882!
        '
        'txtDescriptionFooter17
        '
        Me.txtDescriptionFooter17.Height = 0.1535433!
        Me.txtDescriptionFooter17.Left = 0.0!
        Me.txtDescriptionFooter17.MultiLine = False
        Me.txtDescriptionFooter17.Name = "txtDescriptionFooter17"
        Me.txtDescriptionFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter17.Text = "txtDescriptionFooter17"
        Me.txtDescriptionFooter17.Top = 2.141733!
        Me.txtDescriptionFooter17.Width = 0.944882!
        '
        'txtDescriptionFooter18
        '
        Me.txtDescriptionFooter18.Height = 0.1535433!
        Me.txtDescriptionFooter18.Left = 0.0!
        Me.txtDescriptionFooter18.MultiLine = False
        Me.txtDescriptionFooter18.Name = "txtDescriptionFooter18"
        Me.txtDescriptionFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-" &
    "set: 0"
        Me.txtDescriptionFooter18.Text = "txtDescriptionFooter18"
        Me.txtDescriptionFooter18.Top = 2.26378!
        Me.txtDescriptionFooter18.Width = 0.944882!
        '
        'txtAmountFooter13
        '
        Me.txtAmountFooter13.CanGrow = False
        Me.txtAmountFooter13.Height = 0.1535433!
        Me.txtAmountFooter13.Left = 1.429872!
        Me.txtAmountFooter13.MultiLine = False
        Me.txtAmountFooter13.Name = "txtAmountFooter13"
        Me.txtAmountFooter13.OutputFormat = resources.GetString("txtAmountFooter13.Outpu" &
    "tFormat")
        Me.txtAmountFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter13.Text = "txtAmountFooter13"
        Me.txtAmountFooter13.Top = 1.653543!
        Me.txtAmountFooter13.Width = 0.556102!
        '
        'txtAmountFooter14
        '
        Me.txtAmountFooter14.CanGrow = False
        Me.txtAmountFooter14.Height = 0.1535433!
        Me.txtAmountFooter14.Left = 1.424306!
        Me.txtAmountFooter14.MultiLine = False
        Me.txtAmountFooter14.Name = "txtAmountFooter14"
        Me.txtAmountFooter14.OutputFormat = resources.GetString("txtAmountFooter14.Outpu" &
    "tFormat")
        Me.txtAmountFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter14.Text = "txtAmountFooter14"
        Me.txtAmountFooter14.Top = 1.775591!
        Me.txtAmountFooter14.Width = 0.5616688!
        '
        'txtAmountFooter15
        '
        Me.txtAmountFooter15.CanGrow = False
        Me.txtAmountFooter15.Height = 0.1535433!
        Me.txtAmountFooter15.Left = 1.424306!
        Me.txtAmountFooter15.MultiLine = False
        Me.txtAmountFooter15.Name = "txtAmountFooter15"
        Me.txtAmountFooter15.OutputFormat = resources.GetString("txtAmountFooter15.Outpu" &
    "tFormat")
        Me.txtAmountFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter15.Text = "txtAmountFooter15"
        Me.txtAmountFooter15.Top = 1.897637!
        Me.txtAmountFooter15.Width = 0.5616688!
        '
        'txtAmountFooter16
        '
        Me.txtAmountFooter16.CanGrow = False
        Me.txtAmountFooter16.Height = 0.1535433!
        Me.txtAmountFooter16.Left = 1.424306!
        Me.txtAmountFooter16.MultiLine = False
        Me.txtAmountFooter16.Name = "txtAmountFooter16"
        Me.txtAmountFooter16.OutputFormat = resources.GetString("txtAmountFooter16.Outpu" &
    "tFormat")
        Me.txtAmountFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter16.Text = "txtAmountFooter16"
        Me.txtAmountFooter16.Top = 2.019685!
        Me.txtAmountFooter16.Width = 0.5616688!
        '
        'txtAmountFooter17
        '
        Me.txtAmountFooter17.CanGrow = False
        Me.txtAmountFooter17.Height = 0.1535433!
        Me.txtAmountFooter17.Left = 1.424306!
        Me.txtAmountFooter17.MultiLine = False
        Me.txtAmountFooter17.Name = "txtAmountFooter17"
        Me.txtAmountFooter17.OutputFormat = resources.GetString("txtAmountFooter17.Outpu" &
    "tFormat")
        Me.txtAmountFooter17.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter17.Text = "txtAmountFooter17"
        Me.txtAmountFooter17.Top = 2.141733!
        Me.txtAmountFooter17.Width = 0.5616688!
        '
        'txtAmountFooter18
        '
        Me.txtAmountFooter18.CanGrow = False
        Me.txtAmountFooter18.Height = 0.1535433!
        Me.txtAmountFooter18.Left = 1.424306!
        Me.txtAmountFooter18.MultiLine = False
        Me.txtAmountFooter18.Name = "txtAmountFooter18"
        Me.txtAmountFooter18.OutputFormat = resources.GetString("txtAmountFooter18.Outpu" &
    "tFormat")
        Me.txtAmountFooter18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtAmountFooter18.Text = "txtAmountFooter18"
        Me.txtAmountFooter18.Top = 2.26378!
        Me.txtAmountFooter18.Width = 0.5616688!
        '
        'txtGSTFooter13
        '
        Me.txtGSTFooter13.CanGrow = False
        Me.txtGSTFooter13.Height = 0.1535433!
        Me.txtGSTFooter13.Left = 2.010069!
        Me.txtGSTFooter13.MultiLine = False
        Me.txtGSTFooter13.Name = "txtGSTFooter13"
        Me.txtGSTFooter13.OutputFormat = resources.GetString("txtGSTFooter13.OutputForma" &
    "t")
        Me.txtGSTFooter13.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter13.Text = "txtGSTFooter13"
        Me.txtGSTFooter13.Top = 1.653543!
        Me.txtGSTFooter13.Width = 0.4964514!
        '
        'txtGSTFooter14
        '
        Me.txtGSTFooter14.CanGrow = False
        Me.txtGSTFooter14.Height = 0.1535433!
        Me.txtGSTFooter14.Left = 2.009474!
        Me.txtGSTFooter14.MultiLine = False
        Me.txtGSTFooter14.Name = "txtGSTFooter14"
        Me.txtGSTFooter14.OutputFormat = resources.GetString("txtGSTFooter14.OutputForma" &
    "t")
        Me.txtGSTFooter14.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter14.Text = "txtGSTFooter14"
        Me.txtGSTFooter14.Top = 1.775591!
        Me.txtGSTFooter14.Width = 0.4970472!
        '
        'txtGSTFooter15
        '
        Me.txtGSTFooter15.CanGrow = False
        Me.txtGSTFooter15.Height = 0.1535433!
        Me.txtGSTFooter15.Left = 2.010069!
        Me.txtGSTFooter15.MultiLine = False
        Me.txtGSTFooter15.Name = "txtGSTFooter15"
        Me.txtGSTFooter15.OutputFormat = resources.GetString("txtGSTFooter15.OutputForma" &
    "t")
        Me.txtGSTFooter15.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter15.Text = "txtGSTFooter15"
        Me.txtGSTFooter15.Top = 1.897637!
        Me.txtGSTFooter15.Width = 0.4964514!
        '
        'txtGSTFooter16
        '
        Me.txtGSTFooter16.CanGrow = False
        Me.txtGSTFooter16.Height = 0.1535433!
        Me.txtGSTFooter16.Left = 2.010069!
        Me.txtGSTFooter16.MultiLine = False
        Me.txtGSTFooter16.Name = "txtGSTFooter16"
        Me.txtGSTFooter16.OutputFormat = resources.GetString("txtGSTFooter16.OutputForma" &
    "t")
        Me.txtGSTFooter16.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space" &
    ": nowrap; ddo-char-set: 0"
        Me.txtGSTFooter16.Text = "txtGSTFooter16"
        Me.txtGSTFooter16.Top = 2.019685!
        Me.txtGSTFooter16.Width = 0.4964514!
        '
        'txtGSTFooter17
        '
        Me.txtGSTFooter17.CanGrow = False
        Me.txtGSTFooter17.Height = 0.1535433!
        Me.txtGSTFooter17.Left = 2.010069!
        Me.txtGSTFooter17.MultiLine = False
        Me.txtGSTFooter17.Name = "txtGSTFooter17"
        Me.txtGSTFooter17.OutputFormat = resources.GetString("txtGSTFooter17.OutputForma" &
    "t")
    End Sub
End Class
