<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class rptT4Summary
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptT4Summary))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.picT4Summary = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtAddress3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox88 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtPayrollAccountNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox52 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox27 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox19 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox80 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox82 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxDiff = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox84 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox86 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtProprietor1SIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtContactName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtContactTelephoneNumberFull = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtContactExtensionNumber = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtProprietor2SIN = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox14D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox22D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox27D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox18D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox19D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16aD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox27a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox27aD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.picT4Summary, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAddress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox88, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtPayrollAccountNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox80, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox82, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxDiff, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox84, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox86, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProprietor1SIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactTelephoneNumberFull, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtContactExtensionNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtProprietor2SIN, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox14D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox22D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox27D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox18D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox19D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16aD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox27a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox27aD, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picT4Summary, Me.txtYear, Me.txtName, Me.txtAddress1, Me.txtAddress2, Me.txtAddress3, Me.txtBox88, Me.txtBox14, Me.txtPayrollAccountNumber, Me.txtBox20, Me.txtBox52, Me.txtBox16, Me.txtBox27, Me.txtBox18, Me.txtBox19, Me.txtBox22, Me.txtBox80, Me.txtBox82, Me.txtBoxDiff, Me.txtBox84, Me.txtBox86, Me.txtProprietor1SIN, Me.txtContactName, Me.txtContactTelephoneNumberFull, Me.txtContactExtensionNumber, Me.txtProprietor2SIN, Me.txtBox14D, Me.txtBox22D, Me.txtBox16D, Me.txtBox27D, Me.txtBox18D, Me.txtBox19D, Me.txtBox16a, Me.txtBox16aD, Me.txtBox27a, Me.txtBox27aD})
        Me.Detail.Height = 10.5!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'picT4Summary
        '
        Me.picT4Summary.DataField = ""
        Me.picT4Summary.Height = 10.5!
        Me.picT4Summary.ImageData = CType(resources.GetObject("picT4Summary.ImageData"), System.IO.Stream)
        Me.picT4Summary.Left = 0!
        Me.picT4Summary.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picT4Summary.Name = "picT4Summary"
        Me.picT4Summary.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.picT4Summary.Top = 0!
        Me.picT4Summary.Width = 7.75!
        '
        'txtYear
        '
        Me.txtYear.CanGrow = False
        Me.txtYear.Height = 0.23!
        Me.txtYear.Left = 2.181!
        Me.txtYear.Name = "txtYear"
        Me.txtYear.Style = "background-color: White; font-family: Arial; font-size: 15.75pt; font-weight: bo" &
    "ld; text-align: center; vertical-align: middle; ddo-char-set: 0"
        Me.txtYear.Text = "Year"
        Me.txtYear.Top = 0.578!
        Me.txtYear.Width = 0.6690001!
        '
        'txtName
        '
        Me.txtName.CanGrow = False
        Me.txtName.Height = 0.4!
        Me.txtName.Left = 3.55!
        Me.txtName.Name = "txtName"
        Me.txtName.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: bottom;" &
    " ddo-char-set: 0"
        Me.txtName.Text = "BusinessName"
        Me.txtName.Top = 1.42!
        Me.txtName.Width = 3.6!
        '
        'txtAddress1
        '
        Me.txtAddress1.CanGrow = False
        Me.txtAddress1.Height = 0.2!
        Me.txtAddress1.Left = 3.55!
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtAddress1.Text = "BusinessAddress1"
        Me.txtAddress1.Top = 1.807!
        Me.txtAddress1.Width = 3.6!
        '
        'txtAddress2
        '
        Me.txtAddress2.CanGrow = False
        Me.txtAddress2.Height = 0.2!
        Me.txtAddress2.Left = 3.55!
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtAddress2.Text = "BusinessAddress2"
        Me.txtAddress2.Top = 2.013944!
        Me.txtAddress2.Width = 3.6!
        '
        'txtAddress3
        '
        Me.txtAddress3.CanGrow = False
        Me.txtAddress3.Height = 0.2!
        Me.txtAddress3.Left = 3.55!
        Me.txtAddress3.Name = "txtAddress3"
        Me.txtAddress3.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtAddress3.Text = "BusinessAddress3"
        Me.txtAddress3.Top = 2.220888!
        Me.txtAddress3.Width = 3.6!
        '
        'txtBox88
        '
        Me.txtBox88.CanGrow = False
        Me.txtBox88.Height = 0.1999999!
        Me.txtBox88.Left = 0.8890001!
        Me.txtBox88.Name = "txtBox88"
        Me.txtBox88.OutputFormat = resources.GetString("txtBox88.OutputFormat")
        Me.txtBox88.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox88.Text = "Box 88"
        Me.txtBox88.Top = 2.8!
        Me.txtBox88.Width = 1.5!
        '
        'txtBox14
        '
        Me.txtBox14.CanGrow = False
        Me.txtBox14.Height = 0.2!
        Me.txtBox14.Left = 0.899!
        Me.txtBox14.Name = "txtBox14"
        Me.txtBox14.OutputFormat = resources.GetString("txtBox14.OutputFormat")
        Me.txtBox14.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox14.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox14.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox14.Text = "Box14"
        Me.txtBox14.Top = 3.281!
        Me.txtBox14.Width = 1.538!
        '
        'txtPayrollAccountNumber
        '
        Me.txtPayrollAccountNumber.CanGrow = False
        Me.txtPayrollAccountNumber.Height = 0.2!
        Me.txtPayrollAccountNumber.Left = 3.65!
        Me.txtPayrollAccountNumber.Name = "txtPayrollAccountNumber"
        Me.txtPayrollAccountNumber.Style = "font-family: Arial; font-size: 9pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtPayrollAccountNumber.Text = "PayrollAccountNumber"
        Me.txtPayrollAccountNumber.Top = 1.139!
        Me.txtPayrollAccountNumber.Width = 2.6!
        '
        'txtBox20
        '
        Me.txtBox20.CanGrow = False
        Me.txtBox20.Height = 0.2000003!
        Me.txtBox20.Left = 0.899!
        Me.txtBox20.Name = "txtBox20"
        Me.txtBox20.OutputFormat = resources.GetString("txtBox20.OutputFormat")
        Me.txtBox20.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox20.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox20.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox20.Text = "Box20"
        Me.txtBox20.Top = 3.761!
        Me.txtBox20.Width = 1.802!
        '
        'txtBox52
        '
        Me.txtBox52.CanGrow = False
        Me.txtBox52.Height = 0.1999998!
        Me.txtBox52.Left = 0.899!
        Me.txtBox52.Name = "txtBox52"
        Me.txtBox52.OutputFormat = resources.GetString("txtBox52.OutputFormat")
        Me.txtBox52.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox52.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox52.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox52.Text = "Box52"
        Me.txtBox52.Top = 4.241!
        Me.txtBox52.Width = 1.802!
        '
        'txtBox16
        '
        Me.txtBox16.CanGrow = False
        Me.txtBox16.Height = 0.1999999!
        Me.txtBox16.Left = 3.45!
        Me.txtBox16.Name = "txtBox16"
        Me.txtBox16.OutputFormat = resources.GetString("txtBox16.OutputFormat")
        Me.txtBox16.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox16.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox16.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox16.Text = "Box16"
        Me.txtBox16.Top = 2.8!
        Me.txtBox16.Width = 1.536!
        '
        'txtBox27
        '
        Me.txtBox27.CanGrow = False
        Me.txtBox27.Height = 0.2000001!
        Me.txtBox27.Left = 3.45!
        Me.txtBox27.Name = "txtBox27"
        Me.txtBox27.OutputFormat = resources.GetString("txtBox27.OutputFormat")
        Me.txtBox27.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox27.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox27.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox27.Text = "Box27"
        Me.txtBox27.Top = 3.701!
        Me.txtBox27.Width = 1.536!
        '
        'txtBox18
        '
        Me.txtBox18.CanGrow = False
        Me.txtBox18.Height = 0.2000002!
        Me.txtBox18.Left = 3.450166!
        Me.txtBox18.Name = "txtBox18"
        Me.txtBox18.OutputFormat = resources.GetString("txtBox18.OutputFormat")
        Me.txtBox18.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox18.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox18.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox18.Text = "Box18"
        Me.txtBox18.Top = 4.540001!
        Me.txtBox18.Width = 1.536!
        '
        'txtBox19
        '
        Me.txtBox19.CanGrow = False
        Me.txtBox19.Height = 0.2!
        Me.txtBox19.Left = 3.45!
        Me.txtBox19.Name = "txtBox19"
        Me.txtBox19.OutputFormat = resources.GetString("txtBox19.OutputFormat")
        Me.txtBox19.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox19.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox19.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox19.Text = "Box19"
        Me.txtBox19.Top = 4.931!
        Me.txtBox19.Width = 1.536!
        '
        'txtBox22
        '
        Me.txtBox22.CanGrow = False
        Me.txtBox22.Height = 0.2000001!
        Me.txtBox22.Left = 3.45!
        Me.txtBox22.Name = "txtBox22"
        Me.txtBox22.OutputFormat = resources.GetString("txtBox22.OutputFormat")
        Me.txtBox22.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox22.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox22.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox22.Text = "Box22"
        Me.txtBox22.Top = 5.3!
        Me.txtBox22.Width = 1.536!
        '
        'txtBox80
        '
        Me.txtBox80.CanGrow = False
        Me.txtBox80.Height = 0.2!
        Me.txtBox80.Left = 3.45!
        Me.txtBox80.Name = "txtBox80"
        Me.txtBox80.OutputFormat = resources.GetString("txtBox80.OutputFormat")
        Me.txtBox80.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox80.Text = "Box80"
        Me.txtBox80.Top = 5.761!
        Me.txtBox80.Width = 1.8!
        '
        'txtBox82
        '
        Me.txtBox82.CanGrow = False
        Me.txtBox82.Height = 0.2!
        Me.txtBox82.Left = 3.45!
        Me.txtBox82.Name = "txtBox82"
        Me.txtBox82.OutputFormat = resources.GetString("txtBox82.OutputFormat")
        Me.txtBox82.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox82.Text = "Box82"
        Me.txtBox82.Top = 6.14!
        Me.txtBox82.Width = 1.8!
        '
        'txtBoxDiff
        '
        Me.txtBoxDiff.CanGrow = False
        Me.txtBoxDiff.Height = 0.1999999!
        Me.txtBoxDiff.Left = 3.45!
        Me.txtBoxDiff.Name = "txtBoxDiff"
        Me.txtBoxDiff.OutputFormat = resources.GetString("txtBoxDiff.OutputFormat")
        Me.txtBoxDiff.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBoxDiff.Text = "BoxDiff"
        Me.txtBoxDiff.Top = 6.99!
        Me.txtBoxDiff.Width = 1.8!
        '
        'txtBox84
        '
        Me.txtBox84.CanGrow = False
        Me.txtBox84.Height = 0.1875!
        Me.txtBox84.Left = 0.72!
        Me.txtBox84.Name = "txtBox84"
        Me.txtBox84.OutputFormat = resources.GetString("txtBox84.OutputFormat")
        Me.txtBox84.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox84.Text = "Box84"
        Me.txtBox84.Top = 7.76!
        Me.txtBox84.Width = 1.625!
        '
        'txtBox86
        '
        Me.txtBox86.CanGrow = False
        Me.txtBox86.Height = 0.1875!
        Me.txtBox86.Left = 2.759!
        Me.txtBox86.Name = "txtBox86"
        Me.txtBox86.OutputFormat = resources.GetString("txtBox86.OutputFormat")
        Me.txtBox86.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox86.Text = "Box86"
        Me.txtBox86.Top = 7.76!
        Me.txtBox86.Width = 1.5825!
        '
        'txtProprietor1SIN
        '
        Me.txtProprietor1SIN.CanGrow = False
        Me.txtProprietor1SIN.Height = 0.222!
        Me.txtProprietor1SIN.Left = 3.55!
        Me.txtProprietor1SIN.Name = "txtProprietor1SIN"
        Me.txtProprietor1SIN.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center" &
    "; vertical-align: middle; ddo-char-set: 1"
        Me.txtProprietor1SIN.Text = "SIN 1"
        Me.txtProprietor1SIN.Top = 8.199!
        Me.txtProprietor1SIN.Width = 1.45!
        '
        'txtContactName
        '
        Me.txtContactName.CanGrow = False
        Me.txtContactName.Height = 0.192!
        Me.txtContactName.Left = 0.9000005!
        Me.txtContactName.Name = "txtContactName"
        Me.txtContactName.Style = "font-family: Arial; font-size: 9pt; text-align: left; vertical-align: middle; dd" &
    "o-char-set: 1"
        Me.txtContactName.Text = "Contact"
        Me.txtContactName.Top = 8.700001!
        Me.txtContactName.Width = 2.85!
        '
        'txtContactTelephoneNumberFull
        '
        Me.txtContactTelephoneNumberFull.CanGrow = False
        Me.txtContactTelephoneNumberFull.Height = 0.192!
        Me.txtContactTelephoneNumberFull.Left = 4.302!
        Me.txtContactTelephoneNumberFull.Name = "txtContactTelephoneNumberFull"
        Me.txtContactTelephoneNumberFull.Style = "font-family: Arial; font-size: 9pt; text-align: left; vertical-align: middle; dd" &
    "o-char-set: 1"
        Me.txtContactTelephoneNumberFull.Text = "Phone"
        Me.txtContactTelephoneNumberFull.Top = 8.700001!
        Me.txtContactTelephoneNumberFull.Width = 1.848001!
        '
        'txtContactExtensionNumber
        '
        Me.txtContactExtensionNumber.CanGrow = False
        Me.txtContactExtensionNumber.Height = 0.192!
        Me.txtContactExtensionNumber.Left = 6.35!
        Me.txtContactExtensionNumber.Name = "txtContactExtensionNumber"
        Me.txtContactExtensionNumber.Style = "font-family: Arial; font-size: 9pt; text-align: left; vertical-align: middle; dd" &
    "o-char-set: 1"
        Me.txtContactExtensionNumber.Text = "Ext"
        Me.txtContactExtensionNumber.Top = 8.700001!
        Me.txtContactExtensionNumber.Width = 0.6499999!
        '
        'txtProprietor2SIN
        '
        Me.txtProprietor2SIN.CanGrow = False
        Me.txtProprietor2SIN.Height = 0.222!
        Me.txtProprietor2SIN.Left = 5.55!
        Me.txtProprietor2SIN.Name = "txtProprietor2SIN"
        Me.txtProprietor2SIN.Style = "background-color: White; font-family: Arial; font-size: 9pt; text-align: center" &
    "; vertical-align: middle; ddo-char-set: 1"
        Me.txtProprietor2SIN.Text = "SIN 2"
        Me.txtProprietor2SIN.Top = 8.199!
        Me.txtProprietor2SIN.Width = 1.45!
        '
        'txtBox14D
        '
        Me.txtBox14D.CanGrow = False
        Me.txtBox14D.Height = 0.2000003!
        Me.txtBox14D.Left = 2.535!
        Me.txtBox14D.Name = "txtBox14D"
        Me.txtBox14D.OutputFormat = resources.GetString("txtBox14D.OutputFormat")
        Me.txtBox14D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox14D.Text = "Box14"
        Me.txtBox14D.Top = 3.281!
        Me.txtBox14D.Width = 0.2674999!
        '
        'txtBox22D
        '
        Me.txtBox22D.CanGrow = False
        Me.txtBox22D.Height = 0.2000004!
        Me.txtBox22D.Left = 5.081834!
        Me.txtBox22D.Name = "txtBox22D"
        Me.txtBox22D.OutputFormat = resources.GetString("txtBox22D.OutputFormat")
        Me.txtBox22D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox22D.Text = "Box22"
        Me.txtBox22D.Top = 5.299999!
        Me.txtBox22D.Width = 0.2669993!
        '
        'txtBox16D
        '
        Me.txtBox16D.CanGrow = False
        Me.txtBox16D.Height = 0.1999999!
        Me.txtBox16D.Left = 5.082!
        Me.txtBox16D.Name = "txtBox16D"
        Me.txtBox16D.OutputFormat = resources.GetString("txtBox16D.OutputFormat")
        Me.txtBox16D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16D.Text = "16"
        Me.txtBox16D.Top = 2.8!
        Me.txtBox16D.Width = 0.2699994!
        '
        'txtBox27D
        '
        Me.txtBox27D.CanGrow = False
        Me.txtBox27D.Height = 0.1999999!
        Me.txtBox27D.Left = 5.082!
        Me.txtBox27D.Name = "txtBox27D"
        Me.txtBox27D.OutputFormat = resources.GetString("txtBox27D.OutputFormat")
        Me.txtBox27D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox27D.Text = "27"
        Me.txtBox27D.Top = 3.700749!
        Me.txtBox27D.Width = 0.2600001!
        '
        'txtBox18D
        '
        Me.txtBox18D.CanGrow = False
        Me.txtBox18D.Height = 0.199!
        Me.txtBox18D.Left = 5.082!
        Me.txtBox18D.Name = "txtBox18D"
        Me.txtBox18D.OutputFormat = resources.GetString("txtBox18D.OutputFormat")
        Me.txtBox18D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox18D.Text = "Box18"
        Me.txtBox18D.Top = 4.541!
        Me.txtBox18D.Width = 0.2700005!
        '
        'txtBox19D
        '
        Me.txtBox19D.CanGrow = False
        Me.txtBox19D.Height = 0.2!
        Me.txtBox19D.Left = 5.081834!
        Me.txtBox19D.Name = "txtBox19D"
        Me.txtBox19D.OutputFormat = resources.GetString("txtBox19D.OutputFormat")
        Me.txtBox19D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox19D.Text = "Box55"
        Me.txtBox19D.Top = 4.931!
        Me.txtBox19D.Width = 0.2600001!
        '
        'txtBox16a
        '
        Me.txtBox16a.CanGrow = False
        Me.txtBox16a.Height = 0.1999999!
        Me.txtBox16a.Left = 3.45!
        Me.txtBox16a.Name = "txtBox16a"
        Me.txtBox16a.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox16a.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox16a.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox16a.Text = "Box16a"
        Me.txtBox16a.Top = 3.251!
        Me.txtBox16a.Width = 1.536!
        '
        'txtBox16aD
        '
        Me.txtBox16aD.CanGrow = False
        Me.txtBox16aD.Height = 0.1999999!
        Me.txtBox16aD.Left = 5.082!
        Me.txtBox16aD.Name = "txtBox16aD"
        Me.txtBox16aD.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16aD.Text = "16"
        Me.txtBox16aD.Top = 3.251!
        Me.txtBox16aD.Width = 0.2699994!
        '
        'txtBox27a
        '
        Me.txtBox27a.CanGrow = False
        Me.txtBox27a.Height = 0.2000002!
        Me.txtBox27a.Left = 3.45!
        Me.txtBox27a.Name = "txtBox27a"
        Me.txtBox27a.Style = "font-family: Arial; font-size: 9.25pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 1"
        Me.txtBox27a.SummaryRunning = GrapeCity.ActiveReports.SectionReportModel.SummaryRunning.All
        Me.txtBox27a.SummaryType = GrapeCity.ActiveReports.SectionReportModel.SummaryType.GrandTotal
        Me.txtBox27a.Text = "Box27a"
        Me.txtBox27a.Top = 4.161!
        Me.txtBox27a.Width = 1.536!
        '
        'txtBox27aD
        '
        Me.txtBox27aD.CanGrow = False
        Me.txtBox27aD.Height = 0.1999999!
        Me.txtBox27aD.Left = 5.082!
        Me.txtBox27aD.Name = "txtBox27aD"
        Me.txtBox27aD.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox27aD.Text = "27"
        Me.txtBox27aD.Top = 4.160749!
        Me.txtBox27aD.Width = 0.2600001!
        '
        'rptT4Summary
        '
        Me.PageSettings.DefaultPaperSize = False
        Me.MasterReport = False
        Me.PageSettings.Margins.Bottom = 0!
        Me.PageSettings.Margins.Left = 0.25!
        Me.PageSettings.Margins.Right = 0!
        Me.PageSettings.Margins.Top = 0.25!
        Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
        Me.PageSettings.PaperHeight = 11.0!
        Me.PageSettings.PaperWidth = 8.5!
        Me.PrintWidth = 7.75!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bo" &
            "ld; font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
            "ont-size: 11pt; font-size-adjust: inherit; font-stretch: inherit", "Heading4", "Normal"))
        CType(Me.picT4Summary, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAddress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox88, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtPayrollAccountNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox80, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox82, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxDiff, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox84, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox86, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProprietor1SIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactTelephoneNumberFull, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtContactExtensionNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtProprietor2SIN, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox14D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox22D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox27D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox18D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox19D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16aD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox27a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox27aD, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private WithEvents picT4Summary As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtPayrollAccountNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtAddress3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox88 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox14 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtYear As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox20 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox52 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox16 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox27 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox19 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox22 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox80 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox82 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxDiff As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox84 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox86 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtProprietor1SIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtContactName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtContactTelephoneNumberFull As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtContactExtensionNumber As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtProprietor2SIN As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox14D As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox22D As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox16D As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox27D As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox18D As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox19D As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox16a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox16aD As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox27a As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBox27aD As GrapeCity.ActiveReports.SectionReportModel.TextBox
End Class
