Partial Friend Class rptChequeSettler11

    Inherits GrapeCity.ActiveReports.SectionReport

    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptChequeSettler11))
        CType(Me.txtInvoice17, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.141733!
        CType(Me.txtInvoice17, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4217574!
        CType(Me.txtInvoice18, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice18, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.9805555!
        Me.txtInvoice18.MultiLine = False
        CType(Me.txtInvoice18, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice18"
        Me.txtInvoice18.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: nowra" &
    "p; ddo-char-set: 0"
        Me.txtInvoice18.Text = "txtInvoice18"
        CType(Me.txtInvoice18, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.26378!
        CType(Me.txtInvoice18, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4217574!
        CType(Me.lblInvoice1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.lblInvoice1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        CType(Me.lblInvoice1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        Me.lblInvoice1.HyperLink = Nothing
        CType(Me.lblInvoice1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 0.9810001!
        CType(Me.lblInvoice1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblInvoice1"
        Me.lblInvoice1.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-set:" &
    " 0"
        Me.lblInvoice1.Text = "Reference"
        CType(Me.lblInvoice1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0!
        CType(Me.lblInvoice1, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.515!
        CType(Me.txtDescription19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription19.MultiLine = False
        CType(Me.txtDescription19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription19"
        Me.txtDescription19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription19.Text = "txtDescription19"
        CType(Me.txtDescription19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.1889764!
        CType(Me.txtDescription19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription20.MultiLine = False
        CType(Me.txtDescription20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription20"
        Me.txtDescription20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription20.Text = "txtDescription20"
        CType(Me.txtDescription20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.3110236!
        CType(Me.txtDescription20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription21.MultiLine = False
        CType(Me.txtDescription21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription21"
        Me.txtDescription21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription21.Text = "txtDescription21"
        CType(Me.txtDescription21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.4330709!
        CType(Me.txtDescription21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription22.MultiLine = False
        CType(Me.txtDescription22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription22"
        Me.txtDescription22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription22.Text = "txtDescription22"
        CType(Me.txtDescription22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.5551181!
        CType(Me.txtDescription22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription23.MultiLine = False
        CType(Me.txtDescription23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription23"
        Me.txtDescription23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription23.Text = "txtDescription23"
        CType(Me.txtDescription23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.6771654!
        CType(Me.txtDescription23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription24.MultiLine = False
        CType(Me.txtDescription24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription24"
        Me.txtDescription24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription24.Text = "txtDescription24"
        CType(Me.txtDescription24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.7992125!
        CType(Me.txtDescription24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription25.MultiLine = False
        CType(Me.txtDescription25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription25"
        Me.txtDescription25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription25.Text = "txtDescription25"
        CType(Me.txtDescription25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.9212598!
        CType(Me.txtDescription25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription26.MultiLine = False
        CType(Me.txtDescription26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription26"
        Me.txtDescription26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription26.Text = "txtDescription26"
        CType(Me.txtDescription26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.043307!
        CType(Me.txtDescription26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription27.MultiLine = False
        CType(Me.txtDescription27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription27"
        Me.txtDescription27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription27.Text = "txtDescription27"
        CType(Me.txtDescription27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.165354!
        CType(Me.txtDescription27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription28.MultiLine = False
        CType(Me.txtDescription28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription28"
        Me.txtDescription28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription28.Text = "txtDescription28"
        CType(Me.txtDescription28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.287401!
        CType(Me.txtDescription28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription29.MultiLine = False
        CType(Me.txtDescription29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription29"
        Me.txtDescription29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription29.Text = "txtDescription29"
        CType(Me.txtDescription29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.409449!
        CType(Me.txtDescription29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription30.MultiLine = False
        CType(Me.txtDescription30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription30"
        Me.txtDescription30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription30.Text = "txtDescription30"
        CType(Me.txtDescription30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.531496!
        CType(Me.txtDescription30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription31.MultiLine = False
        CType(Me.txtDescription31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription31"
        Me.txtDescription31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription31.Text = "txtDescription31"
        CType(Me.txtDescription31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.653543!
        CType(Me.txtDescription31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription32.MultiLine = False
        CType(Me.txtDescription32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription32"
        Me.txtDescription32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription32.Text = "txtDescription32"
        CType(Me.txtDescription32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.775591!
        CType(Me.txtDescription32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription33.MultiLine = False
        CType(Me.txtDescription33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription33"
        Me.txtDescription33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription33.Text = "txtDescription33"
        CType(Me.txtDescription33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.897637!
        CType(Me.txtDescription33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription34.MultiLine = False
        CType(Me.txtDescription34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription34"
        Me.txtDescription34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription34.Text = "txtDescription34"
        CType(Me.txtDescription34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.019685!
        CType(Me.txtDescription34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription35.MultiLine = False
        CType(Me.txtDescription35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription35"
        Me.txtDescription35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription35.Text = "txtDescription35"
        CType(Me.txtDescription35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.141733!
        CType(Me.txtDescription35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.txtDescription36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtDescription36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        Me.txtDescription36.MultiLine = False
        CType(Me.txtDescription36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtDescription36"
        Me.txtDescription36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; white-space: nowrap; ddo-char-s" &
    "et: 0"
        Me.txtDescription36.Text = "txtDescription36"
        CType(Me.txtDescription36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.26378!
        CType(Me.txtDescription36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9482889!
        CType(Me.lblDescription2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.lblDescription2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        CType(Me.lblDescription2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        Me.lblDescription2.HyperLink = Nothing
        CType(Me.lblDescription2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 3.823611!
        CType(Me.lblDescription2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblDescription2"
        Me.lblDescription2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-set" &
    ": 0"
        Me.lblDescription2.Text = "Memo"
        CType(Me.lblDescription2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0!
        CType(Me.lblDescription2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.9795389!
        CType(Me.lblInvoice2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.lblInvoice2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        CType(Me.lblInvoice2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        Me.lblInvoice2.HyperLink = Nothing
        CType(Me.lblInvoice2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.789!
        CType(Me.lblInvoice2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblInvoice2"
        Me.lblInvoice2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; ddo-char-set:" &
    " 0"
        Me.lblInvoice2.Text = "Reference"
        CType(Me.lblInvoice2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0!
        CType(Me.lblInvoice2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5055556!
        CType(Me.txtInvoice19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice19.MultiLine = False
        CType(Me.txtInvoice19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice19"
        Me.txtInvoice19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice19.Text = "txtInvoice19"
        CType(Me.txtInvoice19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.1889764!
        CType(Me.txtInvoice19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice20.MultiLine = False
        CType(Me.txtInvoice20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice20"
        Me.txtInvoice20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice20.Text = "txtInvoice20"
        CType(Me.txtInvoice20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.3110236!
        CType(Me.txtInvoice20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice21.MultiLine = False
        CType(Me.txtInvoice21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice21"
        Me.txtInvoice21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice21.Text = "txtInvoice21"
        CType(Me.txtInvoice21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.4330709!
        CType(Me.txtInvoice21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice22.MultiLine = False
        CType(Me.txtInvoice22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice22"
        Me.txtInvoice22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice22.Text = "txtInvoice22"
        CType(Me.txtInvoice22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.5551181!
        CType(Me.txtInvoice22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice23.MultiLine = False
        CType(Me.txtInvoice23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice23"
        Me.txtInvoice23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice23.Text = "txtInvoice23"
        CType(Me.txtInvoice23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.6771654!
        CType(Me.txtInvoice23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice24.MultiLine = False
        CType(Me.txtInvoice24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice24"
        Me.txtInvoice24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice24.Text = "txtInvoice24"
        CType(Me.txtInvoice24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.7992125!
        CType(Me.txtInvoice24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice25.MultiLine = False
        CType(Me.txtInvoice25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice25"
        Me.txtInvoice25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice25.Text = "txtInvoice25"
        CType(Me.txtInvoice25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.9212598!
        CType(Me.txtInvoice25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice26.MultiLine = False
        CType(Me.txtInvoice26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice26"
        Me.txtInvoice26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice26.Text = "txtInvoice26"
        CType(Me.txtInvoice26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.043307!
        CType(Me.txtInvoice26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice27.MultiLine = False
        CType(Me.txtInvoice27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice27"
        Me.txtInvoice27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice27.Text = "txtInvoice27"
        CType(Me.txtInvoice27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.165354!
        CType(Me.txtInvoice27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice28.MultiLine = False
        CType(Me.txtInvoice28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice28"
        Me.txtInvoice28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice28.Text = "txtInvoice28"
        CType(Me.txtInvoice28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.287401!
        CType(Me.txtInvoice28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice29.MultiLine = False
        CType(Me.txtInvoice29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice29"
        Me.txtInvoice29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice29.Text = "txtInvoice29"
        CType(Me.txtInvoice29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.409449!
        CType(Me.txtInvoice29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice30.MultiLine = False
        CType(Me.txtInvoice30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice30"
        Me.txtInvoice30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice30.Text = "txtInvoice30"
        CType(Me.txtInvoice30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.531496!
        CType(Me.txtInvoice30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice31.MultiLine = False
        CType(Me.txtInvoice31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice31"
        Me.txtInvoice31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice31.Text = "txtInvoice31"
        CType(Me.txtInvoice31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.653543!
        CType(Me.txtInvoice31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice32.MultiLine = False
        CType(Me.txtInvoice32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice32"
        Me.txtInvoice32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice32.Text = "txtInvoice32"
        CType(Me.txtInvoice32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.775591!
        CType(Me.txtInvoice32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice33.MultiLine = False
        CType(Me.txtInvoice33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice33"
        Me.txtInvoice33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice33.Text = "txtInvoice33"
        CType(Me.txtInvoice33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.897637!
        CType(Me.txtInvoice33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice34.MultiLine = False
        CType(Me.txtInvoice34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice34"
        Me.txtInvoice34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice34.Text = "txtInvoice34"
        CType(Me.txtInvoice34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.019685!
        CType(Me.txtInvoice34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice35.MultiLine = False
        CType(Me.txtInvoice35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice35"
        Me.txtInvoice35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice35.Text = "txtInvoice35"
        CType(Me.txtInvoice35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.141733!
        CType(Me.txtInvoice35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.txtInvoice36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtInvoice36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 4.788542!
        Me.txtInvoice36.MultiLine = False
        CType(Me.txtInvoice36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtInvoice36"
        Me.txtInvoice36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtInvoice36.Text = "txtInvoice36"
        CType(Me.txtInvoice36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.26378!
        CType(Me.txtInvoice36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4251643!
        CType(Me.lblAmount2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.lblAmount2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        CType(Me.lblAmount2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        Me.lblAmount2.HyperLink = Nothing
        CType(Me.lblAmount2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.1656!
        CType(Me.lblAmount2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblAmount2"
        Me.lblAmount2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align: r" &
    "ight; ddo-char-set: 0"
        Me.lblAmount2.Text = "Amount"
        CType(Me.lblAmount2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0!
        CType(Me.lblAmount2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.6361361!
        Me.txtAmount19.CanGrow = False
        CType(Me.txtAmount19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount19.MultiLine = False
        CType(Me.txtAmount19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount19"
        Me.txtAmount19.OutputFormat = resources.GetString("txtAmount19.OutputFormat")
        Me.txtAmount19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount19.Text = "txtAmount19"
        CType(Me.txtAmount19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.1889764!
        CType(Me.txtAmount19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount20.CanGrow = False
        CType(Me.txtAmount20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount20.MultiLine = False
        CType(Me.txtAmount20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount20"
        Me.txtAmount20.OutputFormat = resources.GetString("txtAmount20.OutputFormat")
        Me.txtAmount20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount20.Text = "txtAmount20"
        CType(Me.txtAmount20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.3110236!
        CType(Me.txtAmount20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount21.CanGrow = False
        CType(Me.txtAmount21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount21.MultiLine = False
        CType(Me.txtAmount21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount21"
        Me.txtAmount21.OutputFormat = resources.GetString("txtAmount21.OutputFormat")
        Me.txtAmount21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount21.Text = "txtAmount21"
        CType(Me.txtAmount21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.4330709!
        CType(Me.txtAmount21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount22.CanGrow = False
        CType(Me.txtAmount22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount22.MultiLine = False
        CType(Me.txtAmount22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount22"
        Me.txtAmount22.OutputFormat = resources.GetString("txtAmount22.OutputFormat")
        Me.txtAmount22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount22.Text = "txtAmount22"
        CType(Me.txtAmount22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.5551181!
        CType(Me.txtAmount22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount23.CanGrow = False
        CType(Me.txtAmount23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount23.MultiLine = False
        CType(Me.txtAmount23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount23"
        Me.txtAmount23.OutputFormat = resources.GetString("txtAmount23.OutputFormat")
        Me.txtAmount23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount23.Text = "txtAmount23"
        CType(Me.txtAmount23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.6771654!
        CType(Me.txtAmount23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount24.CanGrow = False
        CType(Me.txtAmount24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount24.MultiLine = False
        CType(Me.txtAmount24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount24"
        Me.txtAmount24.OutputFormat = resources.GetString("txtAmount24.OutputFormat")
        Me.txtAmount24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount24.Text = "txtAmount24"
        CType(Me.txtAmount24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.7992125!
        CType(Me.txtAmount24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount25.CanGrow = False
        CType(Me.txtAmount25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount25.MultiLine = False
        CType(Me.txtAmount25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount25"
        Me.txtAmount25.OutputFormat = resources.GetString("txtAmount25.OutputFormat")
        Me.txtAmount25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount25.Text = "txtAmount25"
        CType(Me.txtAmount25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.9212598!
        CType(Me.txtAmount25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount26.CanGrow = False
        CType(Me.txtAmount26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount26.MultiLine = False
        CType(Me.txtAmount26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount26"
        Me.txtAmount26.OutputFormat = resources.GetString("txtAmount26.OutputFormat")
        Me.txtAmount26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount26.Text = "txtAmount26"
        CType(Me.txtAmount26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.043307!
        CType(Me.txtAmount26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount27.CanGrow = False
        CType(Me.txtAmount27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount27.MultiLine = False
        CType(Me.txtAmount27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount27"
        Me.txtAmount27.OutputFormat = resources.GetString("txtAmount27.OutputFormat")
        Me.txtAmount27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount27.Text = "txtAmount27"
        CType(Me.txtAmount27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.165354!
        CType(Me.txtAmount27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount28.CanGrow = False
        CType(Me.txtAmount28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount28.MultiLine = False
        CType(Me.txtAmount28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount28"
        Me.txtAmount28.OutputFormat = resources.GetString("txtAmount28.OutputFormat")
        Me.txtAmount28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount28.Text = "txtAmount28"
        CType(Me.txtAmount28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.287401!
        CType(Me.txtAmount28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount29.CanGrow = False
        CType(Me.txtAmount29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount29.MultiLine = False
        CType(Me.txtAmount29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount29"
        Me.txtAmount29.OutputFormat = resources.GetString("txtAmount29.OutputFormat")
        Me.txtAmount29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount29.Text = "txtAmount29"
        CType(Me.txtAmount29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.409449!
        CType(Me.txtAmount29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount30.CanGrow = False
        CType(Me.txtAmount30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount30.MultiLine = False
        CType(Me.txtAmount30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount30"
        Me.txtAmount30.OutputFormat = resources.GetString("txtAmount30.OutputFormat")
        Me.txtAmount30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount30.Text = "txtAmount30"
        CType(Me.txtAmount30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.531496!
        CType(Me.txtAmount30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount31.CanGrow = False
        CType(Me.txtAmount31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount31.MultiLine = False
        CType(Me.txtAmount31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount31"
        Me.txtAmount31.OutputFormat = resources.GetString("txtAmount31.OutputFormat")
        Me.txtAmount31.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount31.Text = "txtAmount31"
        CType(Me.txtAmount31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.653543!
        CType(Me.txtAmount31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount32.CanGrow = False
        CType(Me.txtAmount32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount32.MultiLine = False
        CType(Me.txtAmount32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount32"
        Me.txtAmount32.OutputFormat = resources.GetString("txtAmount32.OutputFormat")
        Me.txtAmount32.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount32.Text = "txtAmount32"
        CType(Me.txtAmount32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.775591!
        CType(Me.txtAmount32, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount33.CanGrow = False
        CType(Me.txtAmount33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount33.MultiLine = False
        CType(Me.txtAmount33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount33"
        Me.txtAmount33.OutputFormat = resources.GetString("txtAmount33.OutputFormat")
        Me.txtAmount33.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount33.Text = "txtAmount33"
        CType(Me.txtAmount33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.897637!
        CType(Me.txtAmount33, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount34.CanGrow = False
        CType(Me.txtAmount34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount34.MultiLine = False
        CType(Me.txtAmount34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount34"
        Me.txtAmount34.OutputFormat = resources.GetString("txtAmount34.OutputFormat")
        Me.txtAmount34.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount34.Text = "txtAmount34"
        CType(Me.txtAmount34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.019685!
        CType(Me.txtAmount34, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount35.CanGrow = False
        CType(Me.txtAmount35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount35.MultiLine = False
        CType(Me.txtAmount35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount35"
        Me.txtAmount35.OutputFormat = resources.GetString("txtAmount35.OutputFormat")
        Me.txtAmount35.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount35.Text = "txtAmount35"
        CType(Me.txtAmount35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.141733!
        CType(Me.txtAmount35, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        Me.txtAmount36.CanGrow = False
        CType(Me.txtAmount36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtAmount36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.247917!
        Me.txtAmount36.MultiLine = False
        CType(Me.txtAmount36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtAmount36"
        Me.txtAmount36.OutputFormat = resources.GetString("txtAmount36.OutputFormat")
        Me.txtAmount36.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtAmount36.Text = "txtAmount36"
        CType(Me.txtAmount36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 2.26378!
        CType(Me.txtAmount36, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5650755!
        CType(Me.lblGST2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        CType(Me.lblGST2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
        CType(Me.lblGST2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        Me.lblGST2.HyperLink = Nothing
        CType(Me.lblGST2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.763657!
        CType(Me.lblGST2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "lblGST2"
        Me.lblGST2.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; font-weight: bold; text-align: ri" &
    "ght; ddo-char-set: 0"
        Me.lblGST2.Text = "GST"
        CType(Me.lblGST2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0!
        CType(Me.lblGST2, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.5844545!
        Me.txtGST19.CanGrow = False
        CType(Me.txtGST19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST19.MultiLine = False
        CType(Me.txtGST19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST19"
        Me.txtGST19.OutputFormat = resources.GetString("txtGST19.OutputFormat")
        Me.txtGST19.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST19.Text = "txtGST19"
        CType(Me.txtGST19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.1889764!
        CType(Me.txtGST19, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST20.CanGrow = False
        CType(Me.txtGST20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST20.MultiLine = False
        CType(Me.txtGST20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST20"
        Me.txtGST20.OutputFormat = resources.GetString("txtGST20.OutputFormat")
        Me.txtGST20.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST20.Text = "txtGST20"
        CType(Me.txtGST20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.3110236!
        CType(Me.txtGST20, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST21.CanGrow = False
        CType(Me.txtGST21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST21.MultiLine = False
        CType(Me.txtGST21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST21"
        Me.txtGST21.OutputFormat = resources.GetString("txtGST21.OutputFormat")
        Me.txtGST21.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST21.Text = "txtGST21"
        CType(Me.txtGST21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.4330709!
        CType(Me.txtGST21, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST22.CanGrow = False
        CType(Me.txtGST22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST22.MultiLine = False
        CType(Me.txtGST22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST22"
        Me.txtGST22.OutputFormat = resources.GetString("txtGST22.OutputFormat")
        Me.txtGST22.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST22.Text = "txtGST22"
        CType(Me.txtGST22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.5551181!
        CType(Me.txtGST22, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST23.CanGrow = False
        CType(Me.txtGST23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST23.MultiLine = False
        CType(Me.txtGST23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST23"
        Me.txtGST23.OutputFormat = resources.GetString("txtGST23.OutputFormat")
        Me.txtGST23.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST23.Text = "txtGST23"
        CType(Me.txtGST23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.6771654!
        CType(Me.txtGST23, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST24.CanGrow = False
        CType(Me.txtGST24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST24.MultiLine = False
        CType(Me.txtGST24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST24"
        Me.txtGST24.OutputFormat = resources.GetString("txtGST24.OutputFormat")
        Me.txtGST24.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST24.Text = "txtGST24"
        CType(Me.txtGST24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.7992125!
        CType(Me.txtGST24, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST25.CanGrow = False
        CType(Me.txtGST25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST25.MultiLine = False
        CType(Me.txtGST25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST25"
        Me.txtGST25.OutputFormat = resources.GetString("txtGST25.OutputFormat")
        Me.txtGST25.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST25.Text = "txtGST25"
        CType(Me.txtGST25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 0.9212598!
        CType(Me.txtGST25, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST26.CanGrow = False
        CType(Me.txtGST26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST26.MultiLine = False
        CType(Me.txtGST26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST26"
        Me.txtGST26.OutputFormat = resources.GetString("txtGST26.OutputFormat")
        Me.txtGST26.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST26.Text = "txtGST26"
        CType(Me.txtGST26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.043307!
        CType(Me.txtGST26, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST27.CanGrow = False
        CType(Me.txtGST27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST27.MultiLine = False
        CType(Me.txtGST27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST27"
        Me.txtGST27.OutputFormat = resources.GetString("txtGST27.OutputFormat")
        Me.txtGST27.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST27.Text = "txtGST27"
        CType(Me.txtGST27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.165354!
        CType(Me.txtGST27, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST28.CanGrow = False
        CType(Me.txtGST28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST28.MultiLine = False
        CType(Me.txtGST28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST28"
        Me.txtGST28.OutputFormat = resources.GetString("txtGST28.OutputFormat")
        Me.txtGST28.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST28.Text = "txtGST28"
        CType(Me.txtGST28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.287401!
        CType(Me.txtGST28, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST29.CanGrow = False
        CType(Me.txtGST29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST29.MultiLine = False
        CType(Me.txtGST29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST29"
        Me.txtGST29.OutputFormat = resources.GetString("txtGST29.OutputFormat")
        Me.txtGST29.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST29.Text = "txtGST29"
        CType(Me.txtGST29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.409449!
        CType(Me.txtGST29, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST30.CanGrow = False
        CType(Me.txtGST30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST30.MultiLine = False
        CType(Me.txtGST30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST30"
        Me.txtGST30.OutputFormat = resources.GetString("txtGST30.OutputFormat")
        Me.txtGST30.Style = "font-family: Microsoft Sans Serif; font-size: 6pt; text-align: right; white-space: " &
    "nowrap; ddo-char-set: 0"
        Me.txtGST30.Text = "txtGST30"
        CType(Me.txtGST30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Top = 1.531496!
        CType(Me.txtGST30, GrapeCity.ActiveReports.SectionReportModel.ARControl).Width = 0.4998579!
        Me.txtGST31.CanGrow = False
        CType(Me.txtGST31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Height = 0.1535433!
        CType(Me.txtGST31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Left = 5.833681!
        Me.txtGST31.MultiLine = False
        CType(Me.txtGST31, GrapeCity.ActiveReports.SectionReportModel.ARControl).Name = "txtGST31"
        Me.txtGST31.OutputFormat = resources.GetString("txtGST31.OutputFormat")

    End Sub

End Class
