Partial Class rptT4Slip
    Inherits GrapeCity.ActiveReports.SectionReport

	'NOTE: The following procedure is required by the ActiveReports Designer
	'It can be modified using the ActiveReports Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()>
	Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptT4Slip))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.picT4flat = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtEmployerName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox54 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox14 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox10 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox12 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox24 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox26 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox20 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox52 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox55 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox44 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox46 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox56 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox28CPP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox28EI = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox28PPIP = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt5 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt6 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployerName_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtYear_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox54_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox12_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox28CPP_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox28EI_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox28PPIP_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox10_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeName_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress1_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress2_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress3_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth1_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth4_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt4_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt1_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth2_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth5_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt5_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt2_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth3_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth6_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt3_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt6_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox14_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox22_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox24_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox26_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox18_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox44_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox20_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox46_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox52_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox55_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox56_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtApproval = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtApproval_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOption = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtOption_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox50 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox50_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox22 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox22D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox14_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox18D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox22_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox55_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox55D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox14D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox18_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17a = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17aD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16aD = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16a_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17a_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox17a_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox16a_2D = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox45 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox45_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox29 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBox29_2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        CType(Me.picT4flat, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox54, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox52, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox55, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox44, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox46, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox56, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox28CPP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox28EI, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox28PPIP, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerName_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtYear_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox54_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox12_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox28CPP_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox28EI_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox28PPIP_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox10_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeName_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth4_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt4_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt1_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth5_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt5_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt2_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth6_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt3_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt6_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox14_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox22_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox24_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox26_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox18_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox44_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox20_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox46_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox52_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox55_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox56_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApproval, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtApproval_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOption_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox50, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox50_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox22D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox14_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox18D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox22_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox55_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox55D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox14D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox18_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17a, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17aD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16aD, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16a_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17a_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox17a_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox16a_2D, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox45, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox45_2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBox29_2, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picT4flat, Me.txtEmployerName, Me.txtEmployeeAddress3, Me.txtEmployeeAddress2, Me.txtEmployeeAddress1, Me.txtYear, Me.txtBox54, Me.txtBox14, Me.txtBox10, Me.txtBox12, Me.txtBox16, Me.txtBox24, Me.txtBox17, Me.txtBox26, Me.txtBox18, Me.txtBox20, Me.txtBox52, Me.txtBox55, Me.txtBox44, Me.txtBox46, Me.txtBox56, Me.txtEmployeeName, Me.txtBox28CPP, Me.txtBox28EI, Me.txtBox28PPIP, Me.txtBoxOth1, Me.txtBoxOthAmt1, Me.txtBoxOth4, Me.txtBoxOthAmt4, Me.txtBoxOth2, Me.txtBoxOthAmt2, Me.txtBoxOth5, Me.txtBoxOthAmt5, Me.txtBoxOthAmt3, Me.txtBoxOth3, Me.txtBoxOth6, Me.txtBoxOthAmt6, Me.txtEmployerName_2, Me.txtYear_2, Me.txtBox54_2, Me.txtBox12_2, Me.txtBox28CPP_2, Me.txtBox28EI_2, Me.txtBox28PPIP_2, Me.txtBox10_2, Me.txtEmployeeName_2, Me.txtEmployeeAddress1_2, Me.txtEmployeeAddress2_2, Me.txtEmployeeAddress3_2, Me.txtBoxOth1_2, Me.txtBoxOth4_2, Me.txtBoxOthAmt4_2, Me.txtBoxOthAmt1_2, Me.txtBoxOth2_2, Me.txtBoxOth5_2, Me.txtBoxOthAmt5_2, Me.txtBoxOthAmt2_2, Me.txtBoxOth3_2, Me.txtBoxOth6_2, Me.txtBoxOthAmt3_2, Me.txtBoxOthAmt6_2, Me.txtBox14_2, Me.txtBox22_2, Me.txtBox16_2, Me.txtBox24_2, Me.txtBox17_2, Me.txtBox26_2, Me.txtBox18_2, Me.txtBox44_2, Me.txtBox20_2, Me.txtBox46_2, Me.txtBox52_2, Me.txtBox55_2, Me.txtBox56_2, Me.txtApproval, Me.txtApproval_2, Me.txtOption, Me.txtOption_2, Me.txtBox50, Me.txtBox50_2, Me.txtBox22, Me.txtBox22D, Me.txtBox14_2D, Me.txtBox18D, Me.txtBox22_2D, Me.txtBox17_2D, Me.txtBox17D, Me.txtBox55_2D, Me.txtBox55D, Me.txtBox14D, Me.txtBox16_2D, Me.txtBox18_2D, Me.txtBox16D, Me.txtBox16a, Me.txtBox17a, Me.txtBox17aD, Me.txtBox16aD, Me.txtBox16a_2, Me.txtBox17a_2, Me.txtBox17a_2D, Me.txtBox16a_2D, Me.txtBox45, Me.txtBox45_2, Me.txtBox29, Me.txtBox29_2})
        Me.Detail.Height = 10.5!
        Me.Detail.KeepTogether = True
        Me.Detail.Name = "Detail"
        '
        'picT4flat
        '
        Me.picT4flat.DataField = ""
        Me.picT4flat.Height = 10.5!
        Me.picT4flat.ImageData = CType(resources.GetObject("picT4flat.ImageData"), System.IO.Stream)
        Me.picT4flat.Left = 0!
        Me.picT4flat.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picT4flat.Name = "picT4flat"
        Me.picT4flat.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.picT4flat.Top = 0!
        Me.picT4flat.Width = 7.75!
        '
        'txtEmployerName
        '
        Me.txtEmployerName.CanGrow = False
        Me.txtEmployerName.Height = 0.559!
        Me.txtEmployerName.Left = 0.595!
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.OutputFormat = resources.GetString("txtEmployerName.OutputFormat")
        Me.txtEmployerName.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployerName.Text = "Employer Name"
        Me.txtEmployerName.Top = 0.47!
        Me.txtEmployerName.Width = 2.59!
        '
        'txtEmployeeAddress3
        '
        Me.txtEmployeeAddress3.CanGrow = False
        Me.txtEmployeeAddress3.Height = 0.15!
        Me.txtEmployeeAddress3.Left = 0.7590001!
        Me.txtEmployeeAddress3.Name = "txtEmployeeAddress3"
        Me.txtEmployeeAddress3.OutputFormat = resources.GetString("txtEmployeeAddress3.OutputFormat")
        Me.txtEmployeeAddress3.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployeeAddress3.Text = "Employee Address3"
        Me.txtEmployeeAddress3.Top = 3.409!
        Me.txtEmployeeAddress3.Width = 3.146!
        '
        'txtEmployeeAddress2
        '
        Me.txtEmployeeAddress2.CanGrow = False
        Me.txtEmployeeAddress2.Height = 0.1499999!
        Me.txtEmployeeAddress2.Left = 0.7590001!
        Me.txtEmployeeAddress2.Name = "txtEmployeeAddress2"
        Me.txtEmployeeAddress2.OutputFormat = resources.GetString("txtEmployeeAddress2.OutputFormat")
        Me.txtEmployeeAddress2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployeeAddress2.Text = "Employee Address2"
        Me.txtEmployeeAddress2.Top = 3.209!
        Me.txtEmployeeAddress2.Width = 3.146!
        '
        'txtEmployeeAddress1
        '
        Me.txtEmployeeAddress1.CanGrow = False
        Me.txtEmployeeAddress1.Height = 0.1500001!
        Me.txtEmployeeAddress1.Left = 0.7590001!
        Me.txtEmployeeAddress1.Name = "txtEmployeeAddress1"
        Me.txtEmployeeAddress1.OutputFormat = resources.GetString("txtEmployeeAddress1.OutputFormat")
        Me.txtEmployeeAddress1.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployeeAddress1.Text = "Employee Address1"
        Me.txtEmployeeAddress1.Top = 3.009!
        Me.txtEmployeeAddress1.Width = 3.146!
        '
        'txtYear
        '
        Me.txtYear.CanGrow = False
        Me.txtYear.Height = 0.2!
        Me.txtYear.Left = 3.771!
        Me.txtYear.Name = "txtYear"
        Me.txtYear.OutputFormat = resources.GetString("txtYear.OutputFormat")
        Me.txtYear.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; ddo-char-set: 0"
        Me.txtYear.Text = "Year"
        Me.txtYear.Top = 0.499!
        Me.txtYear.Width = 0.6000001!
        '
        'txtBox54
        '
        Me.txtBox54.CanGrow = False
        Me.txtBox54.Height = 0.1999999!
        Me.txtBox54.Left = 0.7640001!
        Me.txtBox54.Name = "txtBox54"
        Me.txtBox54.OutputFormat = resources.GetString("txtBox54.OutputFormat")
        Me.txtBox54.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox54.Text = "BusinessNo"
        Me.txtBox54.Top = 1.417!
        Me.txtBox54.Width = 2.441!
        '
        'txtBox14
        '
        Me.txtBox14.CanGrow = False
        Me.txtBox14.Height = 0.22!
        Me.txtBox14.Left = 4.437!
        Me.txtBox14.Name = "txtBox14"
        Me.txtBox14.OutputFormat = resources.GetString("txtBox14.OutputFormat")
        Me.txtBox14.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox14.Text = "Box14"
        Me.txtBox14.Top = 0.97!
        Me.txtBox14.Width = 0.8449998!
        '
        'txtBox10
        '
        Me.txtBox10.CanGrow = False
        Me.txtBox10.Height = 0.219!
        Me.txtBox10.Left = 3.665!
        Me.txtBox10.Name = "txtBox10"
        Me.txtBox10.OutputFormat = resources.GetString("txtBox10.OutputFormat")
        Me.txtBox10.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox10.Text = "SK"
        Me.txtBox10.Top = 1.617!
        Me.txtBox10.Width = 0.3650002!
        '
        'txtBox12
        '
        Me.txtBox12.CanGrow = False
        Me.txtBox12.Height = 0.15!
        Me.txtBox12.Left = 0.812!
        Me.txtBox12.Name = "txtBox12"
        Me.txtBox12.OutputFormat = resources.GetString("txtBox12.OutputFormat")
        Me.txtBox12.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox12.Text = "SIN"
        Me.txtBox12.Top = 1.979!
        Me.txtBox12.Width = 1.4!
        '
        'txtBox16
        '
        Me.txtBox16.CanGrow = False
        Me.txtBox16.Height = 0.219!
        Me.txtBox16.Left = 4.437!
        Me.txtBox16.Name = "txtBox16"
        Me.txtBox16.OutputFormat = resources.GetString("txtBox16.OutputFormat")
        Me.txtBox16.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16.Text = "Box16"
        Me.txtBox16.Top = 1.429!
        Me.txtBox16.Width = 0.8449998!
        '
        'txtBox24
        '
        Me.txtBox24.CanGrow = False
        Me.txtBox24.Height = 0.219!
        Me.txtBox24.Left = 4.437!
        Me.txtBox24.Name = "txtBox24"
        Me.txtBox24.OutputFormat = resources.GetString("txtBox24.OutputFormat")
        Me.txtBox24.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox24.Text = "Box24"
        Me.txtBox24.Top = 2.353!
        Me.txtBox24.Width = 1.146!
        '
        'txtBox17
        '
        Me.txtBox17.CanGrow = False
        Me.txtBox17.Height = 0.219!
        Me.txtBox17.Left = 6.118001!
        Me.txtBox17.Name = "txtBox17"
        Me.txtBox17.OutputFormat = resources.GetString("txtBox17.OutputFormat")
        Me.txtBox17.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17.Text = "Box17"
        Me.txtBox17.Top = 1.429!
        Me.txtBox17.Width = 0.8585!
        '
        'txtBox26
        '
        Me.txtBox26.CanGrow = False
        Me.txtBox26.Height = 0.219!
        Me.txtBox26.Left = 6.118001!
        Me.txtBox26.Name = "txtBox26"
        Me.txtBox26.OutputFormat = resources.GetString("txtBox26.OutputFormat")
        Me.txtBox26.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox26.Text = "Box26"
        Me.txtBox26.Top = 2.353!
        Me.txtBox26.Width = 1.146!
        '
        'txtBox18
        '
        Me.txtBox18.CanGrow = False
        Me.txtBox18.Height = 0.219!
        Me.txtBox18.Left = 4.437!
        Me.txtBox18.Name = "txtBox18"
        Me.txtBox18.OutputFormat = resources.GetString("txtBox18.OutputFormat")
        Me.txtBox18.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox18.Text = "Box18"
        Me.txtBox18.Top = 2.769!
        Me.txtBox18.Width = 0.8555002!
        '
        'txtBox20
        '
        Me.txtBox20.CanGrow = False
        Me.txtBox20.Height = 0.219!
        Me.txtBox20.Left = 4.437!
        Me.txtBox20.Name = "txtBox20"
        Me.txtBox20.OutputFormat = resources.GetString("txtBox20.OutputFormat")
        Me.txtBox20.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox20.Text = "Box20"
        Me.txtBox20.Top = 3.209!
        Me.txtBox20.Width = 1.146!
        '
        'txtBox52
        '
        Me.txtBox52.CanGrow = False
        Me.txtBox52.Height = 0.219!
        Me.txtBox52.Left = 4.437!
        Me.txtBox52.Name = "txtBox52"
        Me.txtBox52.OutputFormat = resources.GetString("txtBox52.OutputFormat")
        Me.txtBox52.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox52.Text = "Box52"
        Me.txtBox52.Top = 3.639!
        Me.txtBox52.Width = 1.146!
        '
        'txtBox55
        '
        Me.txtBox55.CanGrow = False
        Me.txtBox55.Height = 0.22!
        Me.txtBox55.Left = 4.437!
        Me.txtBox55.Name = "txtBox55"
        Me.txtBox55.OutputFormat = resources.GetString("txtBox55.OutputFormat")
        Me.txtBox55.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox55.Text = "Box55"
        Me.txtBox55.Top = 4.069!
        Me.txtBox55.Width = 0.8664994!
        '
        'txtBox44
        '
        Me.txtBox44.CanGrow = False
        Me.txtBox44.Height = 0.219!
        Me.txtBox44.Left = 6.118001!
        Me.txtBox44.Name = "txtBox44"
        Me.txtBox44.OutputFormat = resources.GetString("txtBox44.OutputFormat")
        Me.txtBox44.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox44.Text = "Box44"
        Me.txtBox44.Top = 2.768!
        Me.txtBox44.Width = 1.146!
        '
        'txtBox46
        '
        Me.txtBox46.CanGrow = False
        Me.txtBox46.Height = 0.219!
        Me.txtBox46.Left = 6.118001!
        Me.txtBox46.Name = "txtBox46"
        Me.txtBox46.OutputFormat = resources.GetString("txtBox46.OutputFormat")
        Me.txtBox46.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox46.Text = "Box46"
        Me.txtBox46.Top = 3.209!
        Me.txtBox46.Width = 1.146!
        '
        'txtBox56
        '
        Me.txtBox56.CanGrow = False
        Me.txtBox56.Height = 0.219!
        Me.txtBox56.Left = 6.118001!
        Me.txtBox56.Name = "txtBox56"
        Me.txtBox56.OutputFormat = resources.GetString("txtBox56.OutputFormat")
        Me.txtBox56.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox56.Text = "Box56"
        Me.txtBox56.Top = 4.068!
        Me.txtBox56.Width = 1.146!
        '
        'txtEmployeeName
        '
        Me.txtEmployeeName.CanGrow = False
        Me.txtEmployeeName.Height = 0.2!
        Me.txtEmployeeName.Left = 0.7590001!
        Me.txtEmployeeName.Name = "txtEmployeeName"
        Me.txtEmployeeName.OutputFormat = resources.GetString("txtEmployeeName.OutputFormat")
        Me.txtEmployeeName.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeName.Text = "Employee Name"
        Me.txtEmployeeName.Top = 2.719!
        Me.txtEmployeeName.Width = 3.146!
        '
        'txtBox28CPP
        '
        Me.txtBox28CPP.DataField = ""
        Me.txtBox28CPP.DistinctField = ""
        Me.txtBox28CPP.Height = 0.25!
        Me.txtBox28CPP.Left = 2.617!
        Me.txtBox28CPP.Name = "txtBox28CPP"
        Me.txtBox28CPP.OutputFormat = resources.GetString("txtBox28CPP.OutputFormat")
        Me.txtBox28CPP.Style = "color: Black; text-align: center; vertical-align: middle"
        Me.txtBox28CPP.SummaryGroup = ""
        Me.txtBox28CPP.Text = Nothing
        Me.txtBox28CPP.Top = 1.892!
        Me.txtBox28CPP.Width = 0.18!
        '
        'txtBox28EI
        '
        Me.txtBox28EI.DataField = ""
        Me.txtBox28EI.DistinctField = ""
        Me.txtBox28EI.Height = 0.25!
        Me.txtBox28EI.Left = 2.887!
        Me.txtBox28EI.Name = "txtBox28EI"
        Me.txtBox28EI.OutputFormat = resources.GetString("txtBox28EI.OutputFormat")
        Me.txtBox28EI.Style = "color: Black; text-align: center; vertical-align: middle"
        Me.txtBox28EI.SummaryGroup = ""
        Me.txtBox28EI.Text = Nothing
        Me.txtBox28EI.Top = 1.892!
        Me.txtBox28EI.Width = 0.18!
        '
        'txtBox28PPIP
        '
        Me.txtBox28PPIP.DataField = ""
        Me.txtBox28PPIP.DistinctField = ""
        Me.txtBox28PPIP.Height = 0.25!
        Me.txtBox28PPIP.Left = 3.167!
        Me.txtBox28PPIP.Name = "txtBox28PPIP"
        Me.txtBox28PPIP.OutputFormat = resources.GetString("txtBox28PPIP.OutputFormat")
        Me.txtBox28PPIP.Style = "color: Black; text-align: center; vertical-align: middle"
        Me.txtBox28PPIP.SummaryGroup = ""
        Me.txtBox28PPIP.Text = Nothing
        Me.txtBox28PPIP.Top = 1.892!
        Me.txtBox28PPIP.Width = 0.18!
        '
        'txtBoxOth1
        '
        Me.txtBoxOth1.Height = 0.2!
        Me.txtBoxOth1.Left = 1.454!
        Me.txtBoxOth1.Name = "txtBoxOth1"
        Me.txtBoxOth1.OutputFormat = resources.GetString("txtBoxOth1.OutputFormat")
        Me.txtBoxOth1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth1.Text = Nothing
        Me.txtBoxOth1.Top = 4.495!
        Me.txtBoxOth1.Width = 0.2!
        '
        'txtBoxOthAmt1
        '
        Me.txtBoxOthAmt1.Height = 0.2!
        Me.txtBoxOthAmt1.Left = 1.885!
        Me.txtBoxOthAmt1.Name = "txtBoxOthAmt1"
        Me.txtBoxOthAmt1.OutputFormat = resources.GetString("txtBoxOthAmt1.OutputFormat")
        Me.txtBoxOthAmt1.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt1.Text = Nothing
        Me.txtBoxOthAmt1.Top = 4.495!
        Me.txtBoxOthAmt1.Width = 1.256001!
        '
        'txtBoxOth4
        '
        Me.txtBoxOth4.Height = 0.2!
        Me.txtBoxOth4.Left = 1.454!
        Me.txtBoxOth4.Name = "txtBoxOth4"
        Me.txtBoxOth4.OutputFormat = resources.GetString("txtBoxOth4.OutputFormat")
        Me.txtBoxOth4.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth4.Text = Nothing
        Me.txtBoxOth4.Top = 4.865!
        Me.txtBoxOth4.Width = 0.2!
        '
        'txtBoxOthAmt4
        '
        Me.txtBoxOthAmt4.Height = 0.2!
        Me.txtBoxOthAmt4.Left = 1.885!
        Me.txtBoxOthAmt4.Name = "txtBoxOthAmt4"
        Me.txtBoxOthAmt4.OutputFormat = resources.GetString("txtBoxOthAmt4.OutputFormat")
        Me.txtBoxOthAmt4.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt4.Text = Nothing
        Me.txtBoxOthAmt4.Top = 4.855!
        Me.txtBoxOthAmt4.Width = 1.256001!
        '
        'txtBoxOth2
        '
        Me.txtBoxOth2.Height = 0.2!
        Me.txtBoxOth2.Left = 3.535!
        Me.txtBoxOth2.Name = "txtBoxOth2"
        Me.txtBoxOth2.OutputFormat = resources.GetString("txtBoxOth2.OutputFormat")
        Me.txtBoxOth2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth2.Text = Nothing
        Me.txtBoxOth2.Top = 4.495!
        Me.txtBoxOth2.Width = 0.2!
        '
        'txtBoxOthAmt2
        '
        Me.txtBoxOthAmt2.Height = 0.2!
        Me.txtBoxOthAmt2.Left = 3.945!
        Me.txtBoxOthAmt2.Name = "txtBoxOthAmt2"
        Me.txtBoxOthAmt2.OutputFormat = resources.GetString("txtBoxOthAmt2.OutputFormat")
        Me.txtBoxOthAmt2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt2.Text = Nothing
        Me.txtBoxOthAmt2.Top = 4.495!
        Me.txtBoxOthAmt2.Width = 1.256001!
        '
        'txtBoxOth5
        '
        Me.txtBoxOth5.Height = 0.2!
        Me.txtBoxOth5.Left = 3.535!
        Me.txtBoxOth5.Name = "txtBoxOth5"
        Me.txtBoxOth5.OutputFormat = resources.GetString("txtBoxOth5.OutputFormat")
        Me.txtBoxOth5.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth5.Text = Nothing
        Me.txtBoxOth5.Top = 4.855!
        Me.txtBoxOth5.Width = 0.2!
        '
        'txtBoxOthAmt5
        '
        Me.txtBoxOthAmt5.Height = 0.2!
        Me.txtBoxOthAmt5.Left = 3.945!
        Me.txtBoxOthAmt5.Name = "txtBoxOthAmt5"
        Me.txtBoxOthAmt5.OutputFormat = resources.GetString("txtBoxOthAmt5.OutputFormat")
        Me.txtBoxOthAmt5.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt5.Text = Nothing
        Me.txtBoxOthAmt5.Top = 4.855!
        Me.txtBoxOthAmt5.Width = 1.256001!
        '
        'txtBoxOthAmt3
        '
        Me.txtBoxOthAmt3.Height = 0.2!
        Me.txtBoxOthAmt3.Left = 6.008!
        Me.txtBoxOthAmt3.Name = "txtBoxOthAmt3"
        Me.txtBoxOthAmt3.OutputFormat = resources.GetString("txtBoxOthAmt3.OutputFormat")
        Me.txtBoxOthAmt3.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt3.Text = Nothing
        Me.txtBoxOthAmt3.Top = 4.495!
        Me.txtBoxOthAmt3.Width = 1.256001!
        '
        'txtBoxOth3
        '
        Me.txtBoxOth3.Height = 0.2!
        Me.txtBoxOth3.Left = 5.589!
        Me.txtBoxOth3.Name = "txtBoxOth3"
        Me.txtBoxOth3.OutputFormat = resources.GetString("txtBoxOth3.OutputFormat")
        Me.txtBoxOth3.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth3.Text = Nothing
        Me.txtBoxOth3.Top = 4.495!
        Me.txtBoxOth3.Width = 0.2!
        '
        'txtBoxOth6
        '
        Me.txtBoxOth6.Height = 0.2!
        Me.txtBoxOth6.Left = 5.589!
        Me.txtBoxOth6.Name = "txtBoxOth6"
        Me.txtBoxOth6.OutputFormat = resources.GetString("txtBoxOth6.OutputFormat")
        Me.txtBoxOth6.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth6.Text = Nothing
        Me.txtBoxOth6.Top = 4.865!
        Me.txtBoxOth6.Width = 0.2!
        '
        'txtBoxOthAmt6
        '
        Me.txtBoxOthAmt6.Height = 0.2!
        Me.txtBoxOthAmt6.Left = 6.008!
        Me.txtBoxOthAmt6.Name = "txtBoxOthAmt6"
        Me.txtBoxOthAmt6.OutputFormat = resources.GetString("txtBoxOthAmt6.OutputFormat")
        Me.txtBoxOthAmt6.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt6.Text = Nothing
        Me.txtBoxOthAmt6.Top = 4.855!
        Me.txtBoxOthAmt6.Width = 1.256001!
        '
        'txtEmployerName_2
        '
        Me.txtEmployerName_2.CanGrow = False
        Me.txtEmployerName_2.Height = 0.5320001!
        Me.txtEmployerName_2.Left = 0.595!
        Me.txtEmployerName_2.Name = "txtEmployerName_2"
        Me.txtEmployerName_2.OutputFormat = resources.GetString("txtEmployerName_2.OutputFormat")
        Me.txtEmployerName_2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployerName_2.Text = "Employer Name"
        Me.txtEmployerName_2.Top = 5.641!
        Me.txtEmployerName_2.Width = 2.59!
        '
        'txtYear_2
        '
        Me.txtYear_2.CanGrow = False
        Me.txtYear_2.Height = 0.2000002!
        Me.txtYear_2.Left = 3.775!
        Me.txtYear_2.Name = "txtYear_2"
        Me.txtYear_2.OutputFormat = resources.GetString("txtYear_2.OutputFormat")
        Me.txtYear_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; ddo-char-set: 0"
        Me.txtYear_2.Text = "Year"
        Me.txtYear_2.Top = 5.636!
        Me.txtYear_2.Width = 0.6000001!
        '
        'txtBox54_2
        '
        Me.txtBox54_2.CanGrow = False
        Me.txtBox54_2.Height = 0.2!
        Me.txtBox54_2.Left = 0.7640001!
        Me.txtBox54_2.Name = "txtBox54_2"
        Me.txtBox54_2.OutputFormat = resources.GetString("txtBox54_2.OutputFormat")
        Me.txtBox54_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox54_2.Text = "BusinessNo"
        Me.txtBox54_2.Top = 6.551!
        Me.txtBox54_2.Width = 2.441!
        '
        'txtBox12_2
        '
        Me.txtBox12_2.CanGrow = False
        Me.txtBox12_2.Height = 0.15!
        Me.txtBox12_2.Left = 0.812!
        Me.txtBox12_2.Name = "txtBox12_2"
        Me.txtBox12_2.OutputFormat = resources.GetString("txtBox12_2.OutputFormat")
        Me.txtBox12_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox12_2.Text = "SIN"
        Me.txtBox12_2.Top = 7.109!
        Me.txtBox12_2.Width = 1.4!
        '
        'txtBox28CPP_2
        '
        Me.txtBox28CPP_2.DataField = ""
        Me.txtBox28CPP_2.DistinctField = ""
        Me.txtBox28CPP_2.Height = 0.25!
        Me.txtBox28CPP_2.Left = 2.617!
        Me.txtBox28CPP_2.Name = "txtBox28CPP_2"
        Me.txtBox28CPP_2.OutputFormat = resources.GetString("txtBox28CPP_2.OutputFormat")
        Me.txtBox28CPP_2.Style = "color: Black; text-align: center; vertical-align: middle"
        Me.txtBox28CPP_2.SummaryGroup = ""
        Me.txtBox28CPP_2.Text = Nothing
        Me.txtBox28CPP_2.Top = 7.029!
        Me.txtBox28CPP_2.Width = 0.18!
        '
        'txtBox28EI_2
        '
        Me.txtBox28EI_2.DataField = ""
        Me.txtBox28EI_2.DistinctField = ""
        Me.txtBox28EI_2.Height = 0.25!
        Me.txtBox28EI_2.Left = 2.898!
        Me.txtBox28EI_2.Name = "txtBox28EI_2"
        Me.txtBox28EI_2.OutputFormat = resources.GetString("txtBox28EI_2.OutputFormat")
        Me.txtBox28EI_2.Style = "color: Black; text-align: center; vertical-align: middle"
        Me.txtBox28EI_2.SummaryGroup = ""
        Me.txtBox28EI_2.Text = Nothing
        Me.txtBox28EI_2.Top = 7.029!
        Me.txtBox28EI_2.Width = 0.18!
        '
        'txtBox28PPIP_2
        '
        Me.txtBox28PPIP_2.DataField = ""
        Me.txtBox28PPIP_2.DistinctField = ""
        Me.txtBox28PPIP_2.Height = 0.25!
        Me.txtBox28PPIP_2.Left = 3.168!
        Me.txtBox28PPIP_2.Name = "txtBox28PPIP_2"
        Me.txtBox28PPIP_2.OutputFormat = resources.GetString("txtBox28PPIP_2.OutputFormat")
        Me.txtBox28PPIP_2.Style = "color: Black; text-align: center; vertical-align: middle"
        Me.txtBox28PPIP_2.SummaryGroup = ""
        Me.txtBox28PPIP_2.Text = Nothing
        Me.txtBox28PPIP_2.Top = 7.029!
        Me.txtBox28PPIP_2.Width = 0.18!
        '
        'txtBox10_2
        '
        Me.txtBox10_2.CanGrow = False
        Me.txtBox10_2.DataField = ""
        Me.txtBox10_2.DistinctField = ""
        Me.txtBox10_2.Height = 0.219!
        Me.txtBox10_2.Left = 3.665!
        Me.txtBox10_2.Name = "txtBox10_2"
        Me.txtBox10_2.OutputFormat = resources.GetString("txtBox10_2.OutputFormat")
        Me.txtBox10_2.Style = "color: Black; font-family: Arial; font-size: 9.75pt; text-align: center; vertical" &
    "-align: middle; ddo-char-set: 0"
        Me.txtBox10_2.SummaryGroup = ""
        Me.txtBox10_2.Text = "SK"
        Me.txtBox10_2.Top = 6.74!
        Me.txtBox10_2.Width = 0.3650002!
        '
        'txtEmployeeName_2
        '
        Me.txtEmployeeName_2.CanGrow = False
        Me.txtEmployeeName_2.Height = 0.2!
        Me.txtEmployeeName_2.Left = 0.7590001!
        Me.txtEmployeeName_2.Name = "txtEmployeeName_2"
        Me.txtEmployeeName_2.OutputFormat = resources.GetString("txtEmployeeName_2.OutputFormat")
        Me.txtEmployeeName_2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeName_2.Text = "Employee Name"
        Me.txtEmployeeName_2.Top = 7.868001!
        Me.txtEmployeeName_2.Width = 3.146!
        '
        'txtEmployeeAddress1_2
        '
        Me.txtEmployeeAddress1_2.CanGrow = False
        Me.txtEmployeeAddress1_2.Height = 0.15!
        Me.txtEmployeeAddress1_2.Left = 0.7590001!
        Me.txtEmployeeAddress1_2.Name = "txtEmployeeAddress1_2"
        Me.txtEmployeeAddress1_2.OutputFormat = resources.GetString("txtEmployeeAddress1_2.OutputFormat")
        Me.txtEmployeeAddress1_2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeAddress1_2.Text = "Employee Address1"
        Me.txtEmployeeAddress1_2.Top = 8.168!
        Me.txtEmployeeAddress1_2.Width = 3.146!
        '
        'txtEmployeeAddress2_2
        '
        Me.txtEmployeeAddress2_2.CanGrow = False
        Me.txtEmployeeAddress2_2.Height = 0.15!
        Me.txtEmployeeAddress2_2.Left = 0.7590001!
        Me.txtEmployeeAddress2_2.Name = "txtEmployeeAddress2_2"
        Me.txtEmployeeAddress2_2.OutputFormat = resources.GetString("txtEmployeeAddress2_2.OutputFormat")
        Me.txtEmployeeAddress2_2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeAddress2_2.Text = "Employee Address2"
        Me.txtEmployeeAddress2_2.Top = 8.368001!
        Me.txtEmployeeAddress2_2.Width = 3.146!
        '
        'txtEmployeeAddress3_2
        '
        Me.txtEmployeeAddress3_2.CanGrow = False
        Me.txtEmployeeAddress3_2.Height = 0.15!
        Me.txtEmployeeAddress3_2.Left = 0.7590001!
        Me.txtEmployeeAddress3_2.Name = "txtEmployeeAddress3_2"
        Me.txtEmployeeAddress3_2.OutputFormat = resources.GetString("txtEmployeeAddress3_2.OutputFormat")
        Me.txtEmployeeAddress3_2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeAddress3_2.Text = "Employee Address3"
        Me.txtEmployeeAddress3_2.Top = 8.568!
        Me.txtEmployeeAddress3_2.Width = 3.146!
        '
        'txtBoxOth1_2
        '
        Me.txtBoxOth1_2.Height = 0.2!
        Me.txtBoxOth1_2.Left = 1.454!
        Me.txtBoxOth1_2.Name = "txtBoxOth1_2"
        Me.txtBoxOth1_2.OutputFormat = resources.GetString("txtBoxOth1_2.OutputFormat")
        Me.txtBoxOth1_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth1_2.Text = Nothing
        Me.txtBoxOth1_2.Top = 9.638!
        Me.txtBoxOth1_2.Width = 0.2!
        '
        'txtBoxOth4_2
        '
        Me.txtBoxOth4_2.Height = 0.2!
        Me.txtBoxOth4_2.Left = 1.454!
        Me.txtBoxOth4_2.Name = "txtBoxOth4_2"
        Me.txtBoxOth4_2.OutputFormat = resources.GetString("txtBoxOth4_2.OutputFormat")
        Me.txtBoxOth4_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth4_2.Text = Nothing
        Me.txtBoxOth4_2.Top = 9.989!
        Me.txtBoxOth4_2.Width = 0.2!
        '
        'txtBoxOthAmt4_2
        '
        Me.txtBoxOthAmt4_2.Height = 0.2!
        Me.txtBoxOthAmt4_2.Left = 1.885!
        Me.txtBoxOthAmt4_2.Name = "txtBoxOthAmt4_2"
        Me.txtBoxOthAmt4_2.OutputFormat = resources.GetString("txtBoxOthAmt4_2.OutputFormat")
        Me.txtBoxOthAmt4_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt4_2.Text = Nothing
        Me.txtBoxOthAmt4_2.Top = 9.989!
        Me.txtBoxOthAmt4_2.Width = 1.256001!
        '
        'txtBoxOthAmt1_2
        '
        Me.txtBoxOthAmt1_2.Height = 0.2!
        Me.txtBoxOthAmt1_2.Left = 1.885!
        Me.txtBoxOthAmt1_2.Name = "txtBoxOthAmt1_2"
        Me.txtBoxOthAmt1_2.OutputFormat = resources.GetString("txtBoxOthAmt1_2.OutputFormat")
        Me.txtBoxOthAmt1_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt1_2.Text = Nothing
        Me.txtBoxOthAmt1_2.Top = 9.638!
        Me.txtBoxOthAmt1_2.Width = 1.256001!
        '
        'txtBoxOth2_2
        '
        Me.txtBoxOth2_2.Height = 0.2!
        Me.txtBoxOth2_2.Left = 3.535!
        Me.txtBoxOth2_2.Name = "txtBoxOth2_2"
        Me.txtBoxOth2_2.OutputFormat = resources.GetString("txtBoxOth2_2.OutputFormat")
        Me.txtBoxOth2_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth2_2.Text = Nothing
        Me.txtBoxOth2_2.Top = 9.638!
        Me.txtBoxOth2_2.Width = 0.2!
        '
        'txtBoxOth5_2
        '
        Me.txtBoxOth5_2.Height = 0.2!
        Me.txtBoxOth5_2.Left = 3.535!
        Me.txtBoxOth5_2.Name = "txtBoxOth5_2"
        Me.txtBoxOth5_2.OutputFormat = resources.GetString("txtBoxOth5_2.OutputFormat")
        Me.txtBoxOth5_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth5_2.Text = Nothing
        Me.txtBoxOth5_2.Top = 9.989!
        Me.txtBoxOth5_2.Width = 0.2!
        '
        'txtBoxOthAmt5_2
        '
        Me.txtBoxOthAmt5_2.Height = 0.2!
        Me.txtBoxOthAmt5_2.Left = 3.945!
        Me.txtBoxOthAmt5_2.Name = "txtBoxOthAmt5_2"
        Me.txtBoxOthAmt5_2.OutputFormat = resources.GetString("txtBoxOthAmt5_2.OutputFormat")
        Me.txtBoxOthAmt5_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt5_2.Text = Nothing
        Me.txtBoxOthAmt5_2.Top = 9.989!
        Me.txtBoxOthAmt5_2.Width = 1.256001!
        '
        'txtBoxOthAmt2_2
        '
        Me.txtBoxOthAmt2_2.Height = 0.2!
        Me.txtBoxOthAmt2_2.Left = 3.945!
        Me.txtBoxOthAmt2_2.Name = "txtBoxOthAmt2_2"
        Me.txtBoxOthAmt2_2.OutputFormat = resources.GetString("txtBoxOthAmt2_2.OutputFormat")
        Me.txtBoxOthAmt2_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt2_2.Text = Nothing
        Me.txtBoxOthAmt2_2.Top = 9.638!
        Me.txtBoxOthAmt2_2.Width = 1.256001!
        '
        'txtBoxOth3_2
        '
        Me.txtBoxOth3_2.Height = 0.2!
        Me.txtBoxOth3_2.Left = 5.601!
        Me.txtBoxOth3_2.Name = "txtBoxOth3_2"
        Me.txtBoxOth3_2.OutputFormat = resources.GetString("txtBoxOth3_2.OutputFormat")
        Me.txtBoxOth3_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth3_2.Text = Nothing
        Me.txtBoxOth3_2.Top = 9.638!
        Me.txtBoxOth3_2.Width = 0.2!
        '
        'txtBoxOth6_2
        '
        Me.txtBoxOth6_2.Height = 0.2!
        Me.txtBoxOth6_2.Left = 5.601!
        Me.txtBoxOth6_2.Name = "txtBoxOth6_2"
        Me.txtBoxOth6_2.OutputFormat = resources.GetString("txtBoxOth6_2.OutputFormat")
        Me.txtBoxOth6_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOth6_2.Text = Nothing
        Me.txtBoxOth6_2.Top = 9.989!
        Me.txtBoxOth6_2.Width = 0.2!
        '
        'txtBoxOthAmt3_2
        '
        Me.txtBoxOthAmt3_2.Height = 0.2!
        Me.txtBoxOthAmt3_2.Left = 6.008!
        Me.txtBoxOthAmt3_2.Name = "txtBoxOthAmt3_2"
        Me.txtBoxOthAmt3_2.OutputFormat = resources.GetString("txtBoxOthAmt3_2.OutputFormat")
        Me.txtBoxOthAmt3_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt3_2.Text = Nothing
        Me.txtBoxOthAmt3_2.Top = 9.638!
        Me.txtBoxOthAmt3_2.Width = 1.256001!
        '
        'txtBoxOthAmt6_2
        '
        Me.txtBoxOthAmt6_2.Height = 0.2!
        Me.txtBoxOthAmt6_2.Left = 6.008002!
        Me.txtBoxOthAmt6_2.Name = "txtBoxOthAmt6_2"
        Me.txtBoxOthAmt6_2.OutputFormat = resources.GetString("txtBoxOthAmt6_2.OutputFormat")
        Me.txtBoxOthAmt6_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBoxOthAmt6_2.Text = Nothing
        Me.txtBoxOthAmt6_2.Top = 9.989!
        Me.txtBoxOthAmt6_2.Width = 1.256001!
        '
        'txtBox14_2
        '
        Me.txtBox14_2.CanGrow = False
        Me.txtBox14_2.Height = 0.22!
        Me.txtBox14_2.Left = 4.439!
        Me.txtBox14_2.Name = "txtBox14_2"
        Me.txtBox14_2.OutputFormat = resources.GetString("txtBox14_2.OutputFormat")
        Me.txtBox14_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox14_2.Text = "Box14"
        Me.txtBox14_2.Top = 6.122!
        Me.txtBox14_2.Width = 0.8450003!
        '
        'txtBox22_2
        '
        Me.txtBox22_2.CanGrow = False
        Me.txtBox22_2.Height = 0.219!
        Me.txtBox22_2.Left = 6.118001!
        Me.txtBox22_2.Name = "txtBox22_2"
        Me.txtBox22_2.OutputFormat = resources.GetString("txtBox22_2.OutputFormat")
        Me.txtBox22_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox22_2.Text = "Box22"
        Me.txtBox22_2.Top = 6.112!
        Me.txtBox22_2.Width = 0.8584995!
        '
        'txtBox16_2
        '
        Me.txtBox16_2.CanGrow = False
        Me.txtBox16_2.Height = 0.219!
        Me.txtBox16_2.Left = 4.437!
        Me.txtBox16_2.Name = "txtBox16_2"
        Me.txtBox16_2.OutputFormat = resources.GetString("txtBox16_2.OutputFormat")
        Me.txtBox16_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16_2.Text = "Box16"
        Me.txtBox16_2.Top = 6.559!
        Me.txtBox16_2.Width = 0.8464999!
        '
        'txtBox24_2
        '
        Me.txtBox24_2.CanGrow = False
        Me.txtBox24_2.Height = 0.219!
        Me.txtBox24_2.Left = 4.439!
        Me.txtBox24_2.Name = "txtBox24_2"
        Me.txtBox24_2.OutputFormat = resources.GetString("txtBox24_2.OutputFormat")
        Me.txtBox24_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox24_2.Text = "Box24"
        Me.txtBox24_2.Top = 7.494!
        Me.txtBox24_2.Width = 1.146!
        '
        'txtBox17_2
        '
        Me.txtBox17_2.CanGrow = False
        Me.txtBox17_2.Height = 0.219!
        Me.txtBox17_2.Left = 6.118001!
        Me.txtBox17_2.Name = "txtBox17_2"
        Me.txtBox17_2.OutputFormat = resources.GetString("txtBox17_2.OutputFormat")
        Me.txtBox17_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17_2.Text = "Box17"
        Me.txtBox17_2.Top = 6.569!
        Me.txtBox17_2.Width = 0.8430004!
        '
        'txtBox26_2
        '
        Me.txtBox26_2.CanGrow = False
        Me.txtBox26_2.Height = 0.219!
        Me.txtBox26_2.Left = 6.118001!
        Me.txtBox26_2.Name = "txtBox26_2"
        Me.txtBox26_2.OutputFormat = resources.GetString("txtBox26_2.OutputFormat")
        Me.txtBox26_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox26_2.Text = "Box26"
        Me.txtBox26_2.Top = 7.493001!
        Me.txtBox26_2.Width = 1.146!
        '
        'txtBox18_2
        '
        Me.txtBox18_2.CanGrow = False
        Me.txtBox18_2.Height = 0.219!
        Me.txtBox18_2.Left = 4.437!
        Me.txtBox18_2.Name = "txtBox18_2"
        Me.txtBox18_2.OutputFormat = resources.GetString("txtBox18_2.OutputFormat")
        Me.txtBox18_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox18_2.Text = "Box18"
        Me.txtBox18_2.Top = 7.920001!
        Me.txtBox18_2.Width = 0.8559999!
        '
        'txtBox44_2
        '
        Me.txtBox44_2.CanGrow = False
        Me.txtBox44_2.Height = 0.219!
        Me.txtBox44_2.Left = 6.118001!
        Me.txtBox44_2.Name = "txtBox44_2"
        Me.txtBox44_2.OutputFormat = resources.GetString("txtBox44_2.OutputFormat")
        Me.txtBox44_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox44_2.Text = "Box44"
        Me.txtBox44_2.Top = 7.919!
        Me.txtBox44_2.Width = 1.146!
        '
        'txtBox20_2
        '
        Me.txtBox20_2.CanGrow = False
        Me.txtBox20_2.Height = 0.219!
        Me.txtBox20_2.Left = 4.437!
        Me.txtBox20_2.Name = "txtBox20_2"
        Me.txtBox20_2.OutputFormat = resources.GetString("txtBox20_2.OutputFormat")
        Me.txtBox20_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox20_2.Text = "Box20"
        Me.txtBox20_2.Top = 8.348001!
        Me.txtBox20_2.Width = 1.146!
        '
        'txtBox46_2
        '
        Me.txtBox46_2.CanGrow = False
        Me.txtBox46_2.Height = 0.219!
        Me.txtBox46_2.Left = 6.118001!
        Me.txtBox46_2.Name = "txtBox46_2"
        Me.txtBox46_2.OutputFormat = resources.GetString("txtBox46_2.OutputFormat")
        Me.txtBox46_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox46_2.Text = "Box46"
        Me.txtBox46_2.Top = 8.348001!
        Me.txtBox46_2.Width = 1.146!
        '
        'txtBox52_2
        '
        Me.txtBox52_2.CanGrow = False
        Me.txtBox52_2.Height = 0.219!
        Me.txtBox52_2.Left = 4.439!
        Me.txtBox52_2.Name = "txtBox52_2"
        Me.txtBox52_2.OutputFormat = resources.GetString("txtBox52_2.OutputFormat")
        Me.txtBox52_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox52_2.Text = "Box52"
        Me.txtBox52_2.Top = 8.768999!
        Me.txtBox52_2.Width = 1.146!
        '
        'txtBox55_2
        '
        Me.txtBox55_2.CanGrow = False
        Me.txtBox55_2.Height = 0.219!
        Me.txtBox55_2.Left = 4.437!
        Me.txtBox55_2.Name = "txtBox55_2"
        Me.txtBox55_2.OutputFormat = resources.GetString("txtBox55_2.OutputFormat")
        Me.txtBox55_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox55_2.Text = "Box55"
        Me.txtBox55_2.Top = 9.206999!
        Me.txtBox55_2.Width = 0.8759995!
        '
        'txtBox56_2
        '
        Me.txtBox56_2.CanGrow = False
        Me.txtBox56_2.Height = 0.219!
        Me.txtBox56_2.Left = 6.118001!
        Me.txtBox56_2.Name = "txtBox56_2"
        Me.txtBox56_2.OutputFormat = resources.GetString("txtBox56_2.OutputFormat")
        Me.txtBox56_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox56_2.Text = "Box56"
        Me.txtBox56_2.Top = 9.206!
        Me.txtBox56_2.Width = 1.146!
        '
        'txtApproval
        '
        Me.txtApproval.Height = 0.125!
        Me.txtApproval.Left = 6.405!
        Me.txtApproval.Name = "txtApproval"
        Me.txtApproval.OutputFormat = resources.GetString("txtApproval.OutputFormat")
        Me.txtApproval.Style = "font-size: 7.25pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.txtApproval.Text = "RC-14-981"
        Me.txtApproval.Top = 5.101!
        Me.txtApproval.Width = 1.0625!
        '
        'txtApproval_2
        '
        Me.txtApproval_2.Height = 0.125!
        Me.txtApproval_2.Left = 6.415!
        Me.txtApproval_2.Name = "txtApproval_2"
        Me.txtApproval_2.OutputFormat = resources.GetString("txtApproval_2.OutputFormat")
        Me.txtApproval_2.Style = "font-size: 7.25pt; font-weight: normal; text-align: right; ddo-char-set: 1"
        Me.txtApproval_2.Text = "RC-14-981"
        Me.txtApproval_2.Top = 10.249!
        Me.txtApproval_2.Width = 1.0625!
        '
        'txtOption
        '
        Me.txtOption.CanGrow = False
        Me.txtOption.Height = 0.21!
        Me.txtOption.Left = 4.928!
        Me.txtOption.Name = "txtOption"
        Me.txtOption.OutputFormat = resources.GetString("txtOption.OutputFormat")
        Me.txtOption.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" &
    "l-align: middle; ddo-char-set: 1"
        Me.txtOption.Text = "OPTION"
        Me.txtOption.Top = 0.055!
        Me.txtOption.Width = 1.34!
        '
        'txtOption_2
        '
        Me.txtOption_2.CanGrow = False
        Me.txtOption_2.Height = 0.21!
        Me.txtOption_2.Left = 4.928!
        Me.txtOption_2.Name = "txtOption_2"
        Me.txtOption_2.OutputFormat = resources.GetString("txtOption_2.OutputFormat")
        Me.txtOption_2.Style = "font-family: Arial; font-size: 8pt; font-weight: bold; text-align: center; vertica" &
    "l-align: middle; ddo-char-set: 1"
        Me.txtOption_2.Text = "OPTION"
        Me.txtOption_2.Top = 5.231!
        Me.txtOption_2.Width = 1.34!
        '
        'txtBox50
        '
        Me.txtBox50.CanGrow = False
        Me.txtBox50.Height = 0.22!
        Me.txtBox50.Left = 6.118001!
        Me.txtBox50.Name = "txtBox50"
        Me.txtBox50.OutputFormat = resources.GetString("txtBox50.OutputFormat")
        Me.txtBox50.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox50.Text = "Box50"
        Me.txtBox50.Top = 3.638!
        Me.txtBox50.Width = 1.265999!
        '
        'txtBox50_2
        '
        Me.txtBox50_2.CanGrow = False
        Me.txtBox50_2.Height = 0.2000002!
        Me.txtBox50_2.Left = 6.118001!
        Me.txtBox50_2.Name = "txtBox50_2"
        Me.txtBox50_2.OutputFormat = resources.GetString("txtBox50_2.OutputFormat")
        Me.txtBox50_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox50_2.Text = "Box50"
        Me.txtBox50_2.Top = 8.778001!
        Me.txtBox50_2.Width = 1.265999!
        '
        'txtBox22
        '
        Me.txtBox22.CanGrow = False
        Me.txtBox22.Height = 0.219!
        Me.txtBox22.Left = 6.118001!
        Me.txtBox22.Name = "txtBox22"
        Me.txtBox22.OutputFormat = resources.GetString("txtBox22.OutputFormat")
        Me.txtBox22.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox22.Text = "Box22"
        Me.txtBox22.Top = 0.98!
        Me.txtBox22.Width = 0.8514986!
        '
        'txtBox22D
        '
        Me.txtBox22D.CanGrow = False
        Me.txtBox22D.Height = 0.219!
        Me.txtBox22D.Left = 7.089999!
        Me.txtBox22D.Name = "txtBox22D"
        Me.txtBox22D.OutputFormat = resources.GetString("txtBox22D.OutputFormat")
        Me.txtBox22D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox22D.Text = "22"
        Me.txtBox22D.Top = 0.98!
        Me.txtBox22D.Width = 0.3439999!
        '
        'txtBox14_2D
        '
        Me.txtBox14_2D.CanGrow = False
        Me.txtBox14_2D.Height = 0.22!
        Me.txtBox14_2D.Left = 5.412!
        Me.txtBox14_2D.Name = "txtBox14_2D"
        Me.txtBox14_2D.OutputFormat = resources.GetString("txtBox14_2D.OutputFormat")
        Me.txtBox14_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox14_2D.Text = "14"
        Me.txtBox14_2D.Top = 6.122!
        Me.txtBox14_2D.Width = 0.3295002!
        '
        'txtBox18D
        '
        Me.txtBox18D.CanGrow = False
        Me.txtBox18D.Height = 0.219!
        Me.txtBox18D.Left = 5.403!
        Me.txtBox18D.Name = "txtBox18D"
        Me.txtBox18D.OutputFormat = resources.GetString("txtBox18D.OutputFormat")
        Me.txtBox18D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox18D.Text = "18"
        Me.txtBox18D.Top = 2.769!
        Me.txtBox18D.Width = 0.3370007!
        '
        'txtBox22_2D
        '
        Me.txtBox22_2D.CanGrow = False
        Me.txtBox22_2D.Height = 0.219!
        Me.txtBox22_2D.Left = 7.093!
        Me.txtBox22_2D.Name = "txtBox22_2D"
        Me.txtBox22_2D.OutputFormat = resources.GetString("txtBox22_2D.OutputFormat")
        Me.txtBox22_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox22_2D.Text = "22"
        Me.txtBox22_2D.Top = 6.112!
        Me.txtBox22_2D.Width = 0.3449998!
        '
        'txtBox17_2D
        '
        Me.txtBox17_2D.CanGrow = False
        Me.txtBox17_2D.Height = 0.219!
        Me.txtBox17_2D.Left = 7.090001!
        Me.txtBox17_2D.Name = "txtBox17_2D"
        Me.txtBox17_2D.OutputFormat = resources.GetString("txtBox17_2D.OutputFormat")
        Me.txtBox17_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17_2D.Text = "17"
        Me.txtBox17_2D.Top = 6.569!
        Me.txtBox17_2D.Width = 0.3365007!
        '
        'txtBox17D
        '
        Me.txtBox17D.CanGrow = False
        Me.txtBox17D.Height = 0.219!
        Me.txtBox17D.Left = 7.09!
        Me.txtBox17D.Name = "txtBox17D"
        Me.txtBox17D.OutputFormat = resources.GetString("txtBox17D.OutputFormat")
        Me.txtBox17D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17D.Text = "17"
        Me.txtBox17D.Top = 1.429!
        Me.txtBox17D.Width = 0.3370007!
        '
        'txtBox55_2D
        '
        Me.txtBox55_2D.CanGrow = False
        Me.txtBox55_2D.Height = 0.219!
        Me.txtBox55_2D.Left = 5.434!
        Me.txtBox55_2D.Name = "txtBox55_2D"
        Me.txtBox55_2D.OutputFormat = resources.GetString("txtBox55_2D.OutputFormat")
        Me.txtBox55_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox55_2D.Text = "55"
        Me.txtBox55_2D.Top = 9.206999!
        Me.txtBox55_2D.Width = 0.3365007!
        '
        'txtBox55D
        '
        Me.txtBox55D.CanGrow = False
        Me.txtBox55D.Height = 0.22!
        Me.txtBox55D.Left = 5.411!
        Me.txtBox55D.Name = "txtBox55D"
        Me.txtBox55D.OutputFormat = resources.GetString("txtBox55D.OutputFormat")
        Me.txtBox55D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox55D.Text = "55"
        Me.txtBox55D.Top = 4.069!
        Me.txtBox55D.Width = 0.3370007!
        '
        'txtBox14D
        '
        Me.txtBox14D.CanGrow = False
        Me.txtBox14D.Height = 0.22!
        Me.txtBox14D.Left = 5.403!
        Me.txtBox14D.Name = "txtBox14D"
        Me.txtBox14D.OutputFormat = resources.GetString("txtBox14D.OutputFormat")
        Me.txtBox14D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox14D.Text = "14"
        Me.txtBox14D.Top = 0.969!
        Me.txtBox14D.Width = 0.3445005!
        '
        'txtBox16_2D
        '
        Me.txtBox16_2D.CanGrow = False
        Me.txtBox16_2D.Height = 0.219!
        Me.txtBox16_2D.Left = 5.404!
        Me.txtBox16_2D.Name = "txtBox16_2D"
        Me.txtBox16_2D.OutputFormat = resources.GetString("txtBox16_2D.OutputFormat")
        Me.txtBox16_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16_2D.Text = "16"
        Me.txtBox16_2D.Top = 6.559!
        Me.txtBox16_2D.Width = 0.3370007!
        '
        'txtBox18_2D
        '
        Me.txtBox18_2D.CanGrow = False
        Me.txtBox18_2D.Height = 0.219!
        Me.txtBox18_2D.Left = 5.403!
        Me.txtBox18_2D.Name = "txtBox18_2D"
        Me.txtBox18_2D.OutputFormat = resources.GetString("txtBox18_2D.OutputFormat")
        Me.txtBox18_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox18_2D.Text = "18"
        Me.txtBox18_2D.Top = 7.919!
        Me.txtBox18_2D.Width = 0.3365007!
        '
        'txtBox16D
        '
        Me.txtBox16D.CanGrow = False
        Me.txtBox16D.Height = 0.219!
        Me.txtBox16D.Left = 5.404999!
        Me.txtBox16D.Name = "txtBox16D"
        Me.txtBox16D.OutputFormat = resources.GetString("txtBox16D.OutputFormat")
        Me.txtBox16D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16D.Text = "16"
        Me.txtBox16D.Top = 1.431!
        Me.txtBox16D.Width = 0.347!
        '
        'txtBox16a
        '
        Me.txtBox16a.CanGrow = False
        Me.txtBox16a.Height = 0.219!
        Me.txtBox16a.Left = 4.433001!
        Me.txtBox16a.Name = "txtBox16a"
        Me.txtBox16a.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16a.Text = "Box16"
        Me.txtBox16a.Top = 1.931!
        Me.txtBox16a.Width = 0.845!
        '
        'txtBox17a
        '
        Me.txtBox17a.CanGrow = False
        Me.txtBox17a.Height = 0.219!
        Me.txtBox17a.Left = 6.114002!
        Me.txtBox17a.Name = "txtBox17a"
        Me.txtBox17a.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17a.Text = "Box17"
        Me.txtBox17a.Top = 1.931!
        Me.txtBox17a.Width = 0.8585!
        '
        'txtBox17aD
        '
        Me.txtBox17aD.CanGrow = False
        Me.txtBox17aD.Height = 0.219!
        Me.txtBox17aD.Left = 7.086!
        Me.txtBox17aD.Name = "txtBox17aD"
        Me.txtBox17aD.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17aD.Text = "17"
        Me.txtBox17aD.Top = 1.931!
        Me.txtBox17aD.Width = 0.3370007!
        '
        'txtBox16aD
        '
        Me.txtBox16aD.CanGrow = False
        Me.txtBox16aD.Height = 0.219!
        Me.txtBox16aD.Left = 5.400999!
        Me.txtBox16aD.Name = "txtBox16aD"
        Me.txtBox16aD.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16aD.Text = "16"
        Me.txtBox16aD.Top = 1.923!
        Me.txtBox16aD.Width = 0.347!
        '
        'txtBox16a_2
        '
        Me.txtBox16a_2.CanGrow = False
        Me.txtBox16a_2.Height = 0.219!
        Me.txtBox16a_2.Left = 4.433!
        Me.txtBox16a_2.Name = "txtBox16a_2"
        Me.txtBox16a_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16a_2.Text = "Box16"
        Me.txtBox16a_2.Top = 7.06!
        Me.txtBox16a_2.Width = 0.8465!
        '
        'txtBox17a_2
        '
        Me.txtBox17a_2.CanGrow = False
        Me.txtBox17a_2.Height = 0.219!
        Me.txtBox17a_2.Left = 6.114001!
        Me.txtBox17a_2.Name = "txtBox17a_2"
        Me.txtBox17a_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: right; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17a_2.Text = "Box17"
        Me.txtBox17a_2.Top = 7.06!
        Me.txtBox17a_2.Width = 0.8430007!
        '
        'txtBox17a_2D
        '
        Me.txtBox17a_2D.CanGrow = False
        Me.txtBox17a_2D.Height = 0.219!
        Me.txtBox17a_2D.Left = 7.085999!
        Me.txtBox17a_2D.Name = "txtBox17a_2D"
        Me.txtBox17a_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox17a_2D.Text = "17"
        Me.txtBox17a_2D.Top = 7.06!
        Me.txtBox17a_2D.Width = 0.3365007!
        '
        'txtBox16a_2D
        '
        Me.txtBox16a_2D.CanGrow = False
        Me.txtBox16a_2D.Height = 0.219!
        Me.txtBox16a_2D.Left = 5.4!
        Me.txtBox16a_2D.Name = "txtBox16a_2D"
        Me.txtBox16a_2D.Style = "font-family: Arial; font-size: 9.75pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox16a_2D.Text = "16"
        Me.txtBox16a_2D.Top = 7.06!
        Me.txtBox16a_2D.Width = 0.3370007!
        '
        'txtBox45
        '
        Me.txtBox45.CanGrow = False
        Me.txtBox45.DataField = ""
        Me.txtBox45.DistinctField = ""
        Me.txtBox45.Height = 0.219!
        Me.txtBox45.Left = 3.665!
        Me.txtBox45.Name = "txtBox45"
        Me.txtBox45.OutputFormat = resources.GetString("txtBox45.OutputFormat")
        Me.txtBox45.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox45.SummaryGroup = ""
        Me.txtBox45.Text = "1"
        Me.txtBox45.Top = 1.14!
        Me.txtBox45.Width = 0.3650002!
        '
        'txtBox45_2
        '
        Me.txtBox45_2.CanGrow = False
        Me.txtBox45_2.DataField = ""
        Me.txtBox45_2.DistinctField = ""
        Me.txtBox45_2.Height = 0.219!
        Me.txtBox45_2.Left = 3.665!
        Me.txtBox45_2.Name = "txtBox45_2"
        Me.txtBox45_2.OutputFormat = resources.GetString("txtBox45_2.OutputFormat")
        Me.txtBox45_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox45_2.SummaryGroup = ""
        Me.txtBox45_2.Text = "1"
        Me.txtBox45_2.Top = 6.271!
        Me.txtBox45_2.Width = 0.3650002!
        '
        'txtBox29
        '
        Me.txtBox29.CanGrow = False
        Me.txtBox29.DataField = ""
        Me.txtBox29.DistinctField = ""
        Me.txtBox29.Height = 0.219!
        Me.txtBox29.Left = 3.665!
        Me.txtBox29.Name = "txtBox29"
        Me.txtBox29.OutputFormat = resources.GetString("txtBox29.OutputFormat")
        Me.txtBox29.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox29.SummaryGroup = ""
        Me.txtBox29.Text = "15"
        Me.txtBox29.Top = 2.11!
        Me.txtBox29.Width = 0.3650002!
        '
        'txtBox29_2
        '
        Me.txtBox29_2.CanGrow = False
        Me.txtBox29_2.DataField = ""
        Me.txtBox29_2.DistinctField = ""
        Me.txtBox29_2.Height = 0.219!
        Me.txtBox29_2.Left = 3.665!
        Me.txtBox29_2.Name = "txtBox29_2"
        Me.txtBox29_2.OutputFormat = resources.GetString("txtBox29_2.OutputFormat")
        Me.txtBox29_2.Style = "font-family: Arial; font-size: 9.75pt; text-align: center; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtBox29_2.SummaryGroup = ""
        Me.txtBox29_2.Text = "15"
        Me.txtBox29_2.Top = 7.259!
        Me.txtBox29_2.Width = 0.3650002!
        '
        'rptT4Slip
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
        Me.PrintWidth = 7.835!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-s" &
            "ize: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size: " &
            "14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-size" &
            ": 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("", "Heading4", "Normal"))
        CType(Me.picT4flat, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox54, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox52, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox55, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox44, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox46, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox56, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox28CPP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox28EI, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox28PPIP, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerName_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtYear_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox54_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox12_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox28CPP_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox28EI_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox28PPIP_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox10_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeName_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth4_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt4_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt1_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth5_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt5_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt2_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth6_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt3_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt6_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox14_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox22_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox24_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox26_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox18_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox44_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox20_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox46_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox52_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox55_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox56_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApproval, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtApproval_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOption, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOption_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox50, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox50_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox22D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox14_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox18D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox22_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox55_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox55D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox14D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox18_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17a, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17aD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16aD, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16a_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17a_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox17a_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox16a_2D, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox45, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox45_2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBox29_2, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

End Class
