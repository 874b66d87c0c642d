Partial Class rptQuebecRL1Pg2
    Inherits GrapeCity.ActiveReports.SectionReport

    Public Sub New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    Private picBack As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private txtSeqNo1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtSin1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxA1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxB1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxC1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxD1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxE1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxF1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxG1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxH1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxI1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxJ1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxK1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxL1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private BoxN21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxM1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxS1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxN1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxT1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxO1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxU1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxP1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxV1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxQ1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxW1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtBoxR1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtCode1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private txtRef1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private lblAuth1 As GrapeCity.ActiveReports.SectionReportModel.Label
    Private WithEvents txtOldRL1No1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerAddress3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents imgStamp As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtEmployeeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRL1Number As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private Sub InitializeComponent()
		Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptQuebecRL1Pg2))
		Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
		Me.picBack = New GrapeCity.ActiveReports.SectionReportModel.Picture()
		Me.txtEmployeeAddress3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployeeAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployeeAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployeeName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployerAddress3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployerAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployerAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtEmployerName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSeqNo1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtSin1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxA1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxB1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxC1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxD1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxE1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxF1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxG1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxH1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxI1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxJ1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxK1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxL1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.BoxN21 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxM1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxS1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxN1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxT1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxO1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxU1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxP1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxV1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxQ1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxW1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtBoxR1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtCode1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtRef1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.lblAuth1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
		Me.txtOldRL1No1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtRL1Number = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.txtCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		Me.imgStamp = New GrapeCity.ActiveReports.SectionReportModel.Picture()
		Me.txtEmployeeID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
		CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployeeAddress3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployeeAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployeeAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployerAddress3, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployerAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployerAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSeqNo1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtSin1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxA1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxB1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxC1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxD1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxE1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxF1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxG1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxH1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxI1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxJ1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxK1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxL1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.BoxN21, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxM1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxS1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxN1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxT1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxO1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxU1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxP1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxV1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxQ1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxW1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtBoxR1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCode1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRef1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.lblAuth1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtOldRL1No1, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtRL1Number, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.imgStamp, System.ComponentModel.ISupportInitialize).BeginInit()
		CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).BeginInit()
		'
		'Detail
		'
		Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picBack, Me.txtEmployeeAddress3, Me.txtEmployeeAddress2, Me.txtEmployeeAddress1, Me.txtEmployeeName, Me.txtEmployerAddress3, Me.txtEmployerAddress2, Me.txtEmployerAddress1, Me.txtEmployerName, Me.txtSeqNo1, Me.txtSin1, Me.txtBoxA1, Me.txtBoxB1, Me.txtBoxC1, Me.txtBoxD1, Me.txtBoxE1, Me.txtBoxF1, Me.txtBoxG1, Me.txtBoxH1, Me.txtBoxI1, Me.txtBoxJ1, Me.txtBoxK1, Me.txtBoxL1, Me.BoxN21, Me.txtBoxM1, Me.txtBoxS1, Me.txtBoxN1, Me.txtBoxT1, Me.txtBoxO1, Me.txtBoxU1, Me.txtBoxP1, Me.txtBoxV1, Me.txtBoxQ1, Me.txtBoxW1, Me.txtBoxR1, Me.txtCode1, Me.txtRef1, Me.lblAuth1, Me.txtOldRL1No1, Me.txtRL1Number, Me.txtCode, Me.imgStamp, Me.txtEmployeeID})
		Me.Detail.Height = 10.75!
		Me.Detail.KeepTogether = True
		Me.Detail.Name = "Detail"
		'
		'picBack
		'
		Me.picBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.picBack.DataField = ""
		Me.picBack.Height = 11.0!
		Me.picBack.ImageData = CType(resources.GetObject("picBack.ImageData"), System.IO.Stream)
		Me.picBack.Left = 0!
		Me.picBack.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.picBack.Name = "picBack"
		Me.picBack.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
		Me.picBack.Top = 0!
		Me.picBack.Width = 8.5!
		'
		'txtEmployeeAddress3
		'
		Me.txtEmployeeAddress3.CanGrow = False
		Me.txtEmployeeAddress3.Height = 0.15!
		Me.txtEmployeeAddress3.Left = 0.692!
		Me.txtEmployeeAddress3.Name = "txtEmployeeAddress3"
		Me.txtEmployeeAddress3.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
		Me.txtEmployeeAddress3.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
		Me.txtEmployeeAddress3.Text = "Employee Address3"
		Me.txtEmployeeAddress3.Top = 9.689!
		Me.txtEmployeeAddress3.Width = 3.59!
		'
		'txtEmployeeAddress2
		'
		Me.txtEmployeeAddress2.CanGrow = False
		Me.txtEmployeeAddress2.Height = 0.15!
		Me.txtEmployeeAddress2.Left = 0.692!
		Me.txtEmployeeAddress2.Name = "txtEmployeeAddress2"
		Me.txtEmployeeAddress2.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
		Me.txtEmployeeAddress2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
		Me.txtEmployeeAddress2.Text = "Employee Address2"
		Me.txtEmployeeAddress2.Top = 9.549001!
		Me.txtEmployeeAddress2.Width = 3.59!
		'
		'txtEmployeeAddress1
		'
		Me.txtEmployeeAddress1.CanGrow = False
		Me.txtEmployeeAddress1.Height = 0.15!
		Me.txtEmployeeAddress1.Left = 0.692!
		Me.txtEmployeeAddress1.Name = "txtEmployeeAddress1"
		Me.txtEmployeeAddress1.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
		Me.txtEmployeeAddress1.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
		Me.txtEmployeeAddress1.Text = "Employee Address1"
		Me.txtEmployeeAddress1.Top = 9.399!
		Me.txtEmployeeAddress1.Width = 3.59!
		'
		'txtEmployeeName
		'
		Me.txtEmployeeName.CanGrow = False
		Me.txtEmployeeName.Height = 0.15!
		Me.txtEmployeeName.Left = 0.692!
		Me.txtEmployeeName.Name = "txtEmployeeName"
		Me.txtEmployeeName.Padding = New GrapeCity.ActiveReports.PaddingEx(2, 0, 0, 0)
		Me.txtEmployeeName.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
		Me.txtEmployeeName.Text = "Employee Name"
		Me.txtEmployeeName.Top = 9.249001!
		Me.txtEmployeeName.Width = 3.59!
		'
		'txtEmployerAddress3
		'
		Me.txtEmployerAddress3.CanGrow = False
		Me.txtEmployerAddress3.Height = 0.1500001!
		Me.txtEmployerAddress3.Left = 4.946999!
		Me.txtEmployerAddress3.Name = "txtEmployerAddress3"
		Me.txtEmployerAddress3.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle;" &
    " ddo-char-set: 1"
		Me.txtEmployerAddress3.Text = "EmployerAddress"
		Me.txtEmployerAddress3.Top = 9.445001!
		Me.txtEmployerAddress3.Width = 3.24!
		'
		'txtEmployerAddress2
		'
		Me.txtEmployerAddress2.CanGrow = False
		Me.txtEmployerAddress2.Height = 0.1500001!
		Me.txtEmployerAddress2.Left = 4.947!
		Me.txtEmployerAddress2.Name = "txtEmployerAddress2"
		Me.txtEmployerAddress2.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle;" &
    " ddo-char-set: 1"
		Me.txtEmployerAddress2.Text = "EmployerAddress"
		Me.txtEmployerAddress2.Top = 9.295!
		Me.txtEmployerAddress2.Width = 3.24!
		'
		'txtEmployerAddress1
		'
		Me.txtEmployerAddress1.CanGrow = False
		Me.txtEmployerAddress1.Height = 0.1500001!
		Me.txtEmployerAddress1.Left = 4.947!
		Me.txtEmployerAddress1.Name = "txtEmployerAddress1"
		Me.txtEmployerAddress1.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle;" &
    " ddo-char-set: 1"
		Me.txtEmployerAddress1.Text = "EmployerAddress"
		Me.txtEmployerAddress1.Top = 9.154999!
		Me.txtEmployerAddress1.Width = 3.24!
		'
		'txtEmployerName
		'
		Me.txtEmployerName.CanGrow = False
		Me.txtEmployerName.Height = 0.1499999!
		Me.txtEmployerName.Left = 4.947!
		Me.txtEmployerName.Name = "txtEmployerName"
		Me.txtEmployerName.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle;" &
    " ddo-char-set: 1"
		Me.txtEmployerName.Text = "Employer Name"
		Me.txtEmployerName.Top = 9.005!
		Me.txtEmployerName.Width = 3.24!
		'
		'txtSeqNo1
		'
		Me.txtSeqNo1.Height = 0.15!
		Me.txtSeqNo1.Left = 6.932!
		Me.txtSeqNo1.Name = "txtSeqNo1"
		Me.txtSeqNo1.Style = "font-size: 8.25pt; text-align: center"
		Me.txtSeqNo1.Text = "000 000 000"
		Me.txtSeqNo1.Top = 0.6379998!
		Me.txtSeqNo1.Width = 1.219!
		'
		'txtSin1
		'
		Me.txtSin1.Height = 0.1875!
		Me.txtSin1.Left = 4.994!
		Me.txtSin1.Name = "txtSin1"
		Me.txtSin1.Style = "text-align: center"
		Me.txtSin1.Text = "000     000      000"
		Me.txtSin1.Top = 8.484!
		Me.txtSin1.Width = 1.455!
		'
		'txtBoxA1
		'
		Me.txtBoxA1.Height = 0.188!
		Me.txtBoxA1.Left = 0.451!
		Me.txtBoxA1.Name = "txtBoxA1"
		Me.txtBoxA1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxA1.Text = "0   00"
		Me.txtBoxA1.Top = 1.079!
		Me.txtBoxA1.Width = 1.063!
		'
		'txtBoxB1
		'
		Me.txtBoxB1.Height = 0.188!
		Me.txtBoxB1.Left = 1.854!
		Me.txtBoxB1.Name = "txtBoxB1"
		Me.txtBoxB1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxB1.Text = "0    00"
		Me.txtBoxB1.Top = 1.079!
		Me.txtBoxB1.Width = 1.008!
		'
		'txtBoxC1
		'
		Me.txtBoxC1.Height = 0.188!
		Me.txtBoxC1.Left = 3.171!
		Me.txtBoxC1.Name = "txtBoxC1"
		Me.txtBoxC1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxC1.Text = "0    00"
		Me.txtBoxC1.Top = 1.079!
		Me.txtBoxC1.Width = 1.0!
		'
		'txtBoxD1
		'
		Me.txtBoxD1.Height = 0.188!
		Me.txtBoxD1.Left = 4.499001!
		Me.txtBoxD1.Name = "txtBoxD1"
		Me.txtBoxD1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxD1.Text = Nothing
		Me.txtBoxD1.Top = 1.079!
		Me.txtBoxD1.Width = 1.0!
		'
		'txtBoxE1
		'
		Me.txtBoxE1.Height = 0.188!
		Me.txtBoxE1.Left = 5.759!
		Me.txtBoxE1.Name = "txtBoxE1"
		Me.txtBoxE1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxE1.Text = "0    00"
		Me.txtBoxE1.Top = 1.079!
		Me.txtBoxE1.Width = 1.0625!
		'
		'txtBoxF1
		'
		Me.txtBoxF1.Height = 0.188!
		Me.txtBoxF1.Left = 7.131001!
		Me.txtBoxF1.Name = "txtBoxF1"
		Me.txtBoxF1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxF1.Text = Nothing
		Me.txtBoxF1.Top = 1.079!
		Me.txtBoxF1.Width = 1.0!
		'
		'txtBoxG1
		'
		Me.txtBoxG1.Height = 0.188!
		Me.txtBoxG1.Left = 0.451!
		Me.txtBoxG1.Name = "txtBoxG1"
		Me.txtBoxG1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxG1.Text = "0   00"
		Me.txtBoxG1.Top = 1.407!
		Me.txtBoxG1.Width = 1.063!
		'
		'txtBoxH1
		'
		Me.txtBoxH1.Height = 0.188!
		Me.txtBoxH1.Left = 1.862!
		Me.txtBoxH1.Name = "txtBoxH1"
		Me.txtBoxH1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxH1.Text = "0    00"
		Me.txtBoxH1.Top = 1.407!
		Me.txtBoxH1.Width = 1.0!
		'
		'txtBoxI1
		'
		Me.txtBoxI1.Height = 0.188!
		Me.txtBoxI1.Left = 3.171!
		Me.txtBoxI1.Name = "txtBoxI1"
		Me.txtBoxI1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxI1.Text = "0    00"
		Me.txtBoxI1.Top = 1.407!
		Me.txtBoxI1.Width = 1.0!
		'
		'txtBoxJ1
		'
		Me.txtBoxJ1.Height = 0.188!
		Me.txtBoxJ1.Left = 4.499001!
		Me.txtBoxJ1.Name = "txtBoxJ1"
		Me.txtBoxJ1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxJ1.Text = "0    00"
		Me.txtBoxJ1.Top = 1.407!
		Me.txtBoxJ1.Width = 1.0!
		'
		'txtBoxK1
		'
		Me.txtBoxK1.Height = 0.188!
		Me.txtBoxK1.Left = 5.759!
		Me.txtBoxK1.Name = "txtBoxK1"
		Me.txtBoxK1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxK1.Text = "0    00"
		Me.txtBoxK1.Top = 1.407!
		Me.txtBoxK1.Width = 1.0625!
		'
		'txtBoxL1
		'
		Me.txtBoxL1.Height = 0.188!
		Me.txtBoxL1.Left = 7.131001!
		Me.txtBoxL1.Name = "txtBoxL1"
		Me.txtBoxL1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxL1.Text = "0    00"
		Me.txtBoxL1.Top = 1.407!
		Me.txtBoxL1.Width = 1.0!
		'
		'BoxN21
		'
		Me.BoxN21.Border.BottomStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.BoxN21.Border.LeftStyle = GrapeCity.ActiveReports.BorderLineStyle.Solid
		Me.BoxN21.Height = 0.2!
		Me.BoxN21.Left = 9.3125!
		Me.BoxN21.Name = "BoxN21"
		Me.BoxN21.OutputFormat = resources.GetString("BoxN21.OutputFormat")
		Me.BoxN21.Style = "background-color: LightGrey; font-size: 8pt; text-align: right; vertical-align: mid" &
    "dle; ddo-char-set: 1"
		Me.BoxN21.Text = "BoxN21"
		Me.BoxN21.Top = 8.5!
		Me.BoxN21.Width = 0.18!
		'
		'txtBoxM1
		'
		Me.txtBoxM1.Height = 0.188!
		Me.txtBoxM1.Left = 0.451!
		Me.txtBoxM1.Name = "txtBoxM1"
		Me.txtBoxM1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxM1.Text = "0   00"
		Me.txtBoxM1.Top = 1.737!
		Me.txtBoxM1.Width = 1.063!
		'
		'txtBoxS1
		'
		Me.txtBoxS1.Height = 0.188!
		Me.txtBoxS1.Left = 0.451!
		Me.txtBoxS1.Name = "txtBoxS1"
		Me.txtBoxS1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxS1.Text = "0   00"
		Me.txtBoxS1.Top = 2.078001!
		Me.txtBoxS1.Width = 1.063!
		'
		'txtBoxN1
		'
		Me.txtBoxN1.Height = 0.188!
		Me.txtBoxN1.Left = 1.862!
		Me.txtBoxN1.Name = "txtBoxN1"
		Me.txtBoxN1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxN1.Text = Nothing
		Me.txtBoxN1.Top = 1.737!
		Me.txtBoxN1.Width = 1.0!
		'
		'txtBoxT1
		'
		Me.txtBoxT1.Height = 0.188!
		Me.txtBoxT1.Left = 1.862!
		Me.txtBoxT1.Name = "txtBoxT1"
		Me.txtBoxT1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxT1.Text = "0    00"
		Me.txtBoxT1.Top = 2.078001!
		Me.txtBoxT1.Width = 1.0!
		'
		'txtBoxO1
		'
		Me.txtBoxO1.Height = 0.188!
		Me.txtBoxO1.Left = 3.171!
		Me.txtBoxO1.Name = "txtBoxO1"
		Me.txtBoxO1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxO1.Text = "0    00"
		Me.txtBoxO1.Top = 1.737!
		Me.txtBoxO1.Width = 1.0!
		'
		'txtBoxU1
		'
		Me.txtBoxU1.Height = 0.188!
		Me.txtBoxU1.Left = 3.171!
		Me.txtBoxU1.Name = "txtBoxU1"
		Me.txtBoxU1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxU1.Text = Nothing
		Me.txtBoxU1.Top = 2.078001!
		Me.txtBoxU1.Width = 1.0!
		'
		'txtBoxP1
		'
		Me.txtBoxP1.Height = 0.188!
		Me.txtBoxP1.Left = 4.499001!
		Me.txtBoxP1.Name = "txtBoxP1"
		Me.txtBoxP1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxP1.Text = "0    00"
		Me.txtBoxP1.Top = 1.737!
		Me.txtBoxP1.Width = 1.0!
		'
		'txtBoxV1
		'
		Me.txtBoxV1.Height = 0.188!
		Me.txtBoxV1.Left = 4.499001!
		Me.txtBoxV1.Name = "txtBoxV1"
		Me.txtBoxV1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxV1.Text = Nothing
		Me.txtBoxV1.Top = 2.078001!
		Me.txtBoxV1.Width = 1.0!
		'
		'txtBoxQ1
		'
		Me.txtBoxQ1.Height = 0.188!
		Me.txtBoxQ1.Left = 5.759!
		Me.txtBoxQ1.Name = "txtBoxQ1"
		Me.txtBoxQ1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxQ1.Text = Nothing
		Me.txtBoxQ1.Top = 1.737!
		Me.txtBoxQ1.Width = 1.0625!
		'
		'txtBoxW1
		'
		Me.txtBoxW1.Height = 0.188!
		Me.txtBoxW1.Left = 5.759!
		Me.txtBoxW1.Name = "txtBoxW1"
		Me.txtBoxW1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxW1.Text = Nothing
		Me.txtBoxW1.Top = 2.078001!
		Me.txtBoxW1.Width = 1.0625!
		'
		'txtBoxR1
		'
		Me.txtBoxR1.Height = 0.188!
		Me.txtBoxR1.Left = 7.131001!
		Me.txtBoxR1.Name = "txtBoxR1"
		Me.txtBoxR1.Style = "font-size: 8.25pt; text-align: right"
		Me.txtBoxR1.Text = "0    00"
		Me.txtBoxR1.Top = 1.737!
		Me.txtBoxR1.Width = 1.0!
		'
		'txtCode1
		'
		Me.txtCode1.Height = 0.1875!
		Me.txtCode1.Left = 7.009!
		Me.txtCode1.Name = "txtCode1"
		Me.txtCode1.Style = "font-size: 8.25pt; text-align: left; ddo-char-set: 1"
		Me.txtCode1.Text = Nothing
		Me.txtCode1.Top = 2.078!
		Me.txtCode1.Width = 0.3125!
		'
		'txtRef1
		'
		Me.txtRef1.Height = 0.1875!
		Me.txtRef1.Left = 6.56!
		Me.txtRef1.Name = "txtRef1"
		Me.txtRef1.Style = "text-align: center"
		Me.txtRef1.Text = Nothing
		Me.txtRef1.Top = 8.484!
		Me.txtRef1.Width = 1.332!
		'
		'lblAuth1
		'
		Me.lblAuth1.Height = 0.15!
		Me.lblAuth1.HyperLink = Nothing
		Me.lblAuth1.Left = 7.281!
		Me.lblAuth1.Name = "lblAuth1"
		Me.lblAuth1.Style = "font-size: 9pt; font-weight: bold; text-align: left; ddo-char-set: 0"
		Me.lblAuth1.Text = Nothing
		Me.lblAuth1.Top = 9.974001!
		Me.lblAuth1.Width = 0.908!
		'
		'txtOldRL1No1
		'
		Me.txtOldRL1No1.Height = 0.15!
		Me.txtOldRL1No1.Left = 5.812!
		Me.txtOldRL1No1.Name = "txtOldRL1No1"
		Me.txtOldRL1No1.Style = "font-size: 8.25pt; text-align: center"
		Me.txtOldRL1No1.Text = "000 000 000"
		Me.txtOldRL1No1.Top = 0.638!
		Me.txtOldRL1No1.Width = 0.95!
		'
		'txtRL1Number
		'
		Me.txtRL1Number.Height = 0.15!
		Me.txtRL1Number.Left = 6.932!
		Me.txtRL1Number.Name = "txtRL1Number"
		Me.txtRL1Number.Style = "font-size: 8.25pt; text-align: center"
		Me.txtRL1Number.Text = Nothing
		Me.txtRL1Number.Top = 0.454!
		Me.txtRL1Number.Width = 1.219!
		'
		'txtCode
		'
		Me.txtCode.Height = 0.1875!
		Me.txtCode.Left = 5.145!
		Me.txtCode.Name = "txtCode"
		Me.txtCode.Style = "font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 1"
		Me.txtCode.Text = "A"
		Me.txtCode.Top = 0.6!
		Me.txtCode.Width = 0.4679999!
		'
		'imgStamp
		'
		Me.imgStamp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
		Me.imgStamp.Height = 0.3789999!
		Me.imgStamp.HyperLink = Nothing
		Me.imgStamp.ImageData = CType(resources.GetObject("imgStamp.ImageData"), System.IO.Stream)
		Me.imgStamp.Left = 3.385!
		Me.imgStamp.Name = "imgStamp"
		Me.imgStamp.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
		Me.imgStamp.Top = 9.839001!
		Me.imgStamp.Width = 1.677!
		'
		'txtEmployeeID
		'
		Me.txtEmployeeID.CanGrow = False
		Me.txtEmployeeID.Height = 0.1500001!
		Me.txtEmployeeID.Left = 0!
		Me.txtEmployeeID.Name = "txtEmployeeID"
		Me.txtEmployeeID.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
		Me.txtEmployeeID.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
		Me.txtEmployeeID.Text = "EmployeeID"
		Me.txtEmployeeID.Top = 0!
		Me.txtEmployeeID.Visible = False
		Me.txtEmployeeID.Width = 1.212!
		'
		'rptQuebecRL1Pg2
		'
		Me.PageSettings.DefaultPaperSize = False
		Me.MasterReport = False
		Me.PageSettings.Margins.Bottom = 0.0!
		Me.PageSettings.Margins.Left = 0.0!
		Me.PageSettings.Margins.Right = 0.0!
		Me.PageSettings.Margins.Top = 0.0!
		Me.PageSettings.Orientation = GrapeCity.ActiveReports.Document.Section.PageOrientation.Portrait
		Me.PageSettings.PaperHeight = 11.0!
		Me.PageSettings.PaperWidth = 8.5!
		Me.PrintWidth = 8.25!
		Me.Sections.Add(Me.Detail)
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
			"ont-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; fo" &
			"nt-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
		Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; f" &
			"ont-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
		CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployeeAddress3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployeeAddress2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployeeAddress1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployeeName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployerAddress3, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployerAddress2, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployerAddress1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSeqNo1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtSin1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxA1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxB1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxC1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxD1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxE1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxF1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxG1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxH1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxI1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxJ1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxK1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxL1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.BoxN21, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxM1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxS1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxN1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxT1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxO1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxU1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxP1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxV1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxQ1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxW1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtBoxR1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCode1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRef1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.lblAuth1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtOldRL1No1, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtRL1Number, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.imgStamp, System.ComponentModel.ISupportInitialize).EndInit()
		CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).EndInit()

	End Sub
End Class
