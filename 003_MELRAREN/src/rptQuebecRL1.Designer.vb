Imports System.ComponentModel
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Document.Section
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.IO

Friend Class rptQuebecRL1
    Inherits GrapeCity.ActiveReports.SectionReport

    Private mintYear As Integer
    Public WriteOnly Property Year() As Integer
        Set(ByVal value As Integer)
            mintYear = value
        End Set
    End Property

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
    Private WithEvents txtEmployerAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeTown As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeLastName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents imgStamp As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtCodeText As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents picBarCode As GrapeCity.ActiveReports.SectionReportModel.Picture
    Private WithEvents txtEmployeeFirstName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeProvince As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeePostalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerTown As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerProvince As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerPostalCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeID As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents TextBox18 As GrapeCity.ActiveReports.SectionReportModel.TextBox

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptQuebecRL1))
        Me.Detail = New GrapeCity.ActiveReports.SectionReportModel.Detail()
        Me.picBack = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtEmployeeTown = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeLastName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployerAddress2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployerAddress1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.TextBox18 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployerName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.imgStamp = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtCodeText = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeFirstName = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeProvince = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeePostalCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployerTown = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployerProvince = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployerPostalCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtEmployeeID = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.picBarCode = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeTown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeLastName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerAddress2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerAddress1, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStamp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtCodeText, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeFirstName, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeePostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerTown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerProvince, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployerPostalCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picBack, Me.txtEmployeeTown, Me.txtEmployeeAddress2, Me.txtEmployeeAddress1, Me.txtEmployeeLastName, Me.txtEmployerAddress2, Me.txtEmployerAddress1, Me.txtSeqNo1, Me.txtSin1, Me.txtBoxA1, Me.txtBoxB1, Me.txtBoxC1, Me.txtBoxD1, Me.txtBoxE1, Me.txtBoxF1, Me.txtBoxG1, Me.txtBoxH1, Me.txtBoxI1, Me.txtBoxJ1, Me.txtBoxK1, Me.txtBoxL1, Me.BoxN21, Me.txtBoxM1, Me.txtBoxS1, Me.txtBoxN1, Me.txtBoxT1, Me.txtBoxO1, Me.txtBoxU1, Me.txtBoxP1, Me.txtBoxV1, Me.txtBoxQ1, Me.txtBoxW1, Me.txtBoxR1, Me.txtCode1, Me.txtRef1, Me.lblAuth1, Me.txtOldRL1No1, Me.TextBox18, Me.txtEmployerName, Me.txtCode, Me.imgStamp, Me.txtCodeText, Me.txtEmployeeFirstName, Me.txtEmployeeProvince, Me.txtEmployeePostalCode, Me.txtEmployerTown, Me.txtEmployerProvince, Me.txtEmployerPostalCode, Me.txtEmployeeID, Me.picBarCode})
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
        Me.picBack.Left = 0.0!
        Me.picBack.LineColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.picBack.Name = "picBack"
        Me.picBack.PictureAlignment = GrapeCity.ActiveReports.SectionReportModel.PictureAlignment.TopLeft
        Me.picBack.Top = 0.0!
        Me.picBack.Width = 8.5!
        '
        'txtEmployeeTown
        '
        Me.txtEmployeeTown.CanGrow = False
        Me.txtEmployeeTown.Height = 0.1500001!
        Me.txtEmployeeTown.Left = 0.338!
        Me.txtEmployeeTown.Name = "txtEmployeeTown"
        Me.txtEmployeeTown.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeeTown.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployeeTown.Text = "Employee Town"
        Me.txtEmployeeTown.Top = 4.551!
        Me.txtEmployeeTown.Width = 3.587!
        '
        'txtEmployeeAddress2
        '
        Me.txtEmployeeAddress2.CanGrow = False
        Me.txtEmployeeAddress2.Height = 0.1499999!
        Me.txtEmployeeAddress2.Left = 0.338!
        Me.txtEmployeeAddress2.Name = "txtEmployeeAddress2"
        Me.txtEmployeeAddress2.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeeAddress2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployeeAddress2.Text = "Employee Address2"
        Me.txtEmployeeAddress2.Top = 4.218!
        Me.txtEmployeeAddress2.Width = 3.587!
        '
        'txtEmployeeAddress1
        '
        Me.txtEmployeeAddress1.CanGrow = False
        Me.txtEmployeeAddress1.Height = 0.1500001!
        Me.txtEmployeeAddress1.Left = 0.338!
        Me.txtEmployeeAddress1.Name = "txtEmployeeAddress1"
        Me.txtEmployeeAddress1.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeeAddress1.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployeeAddress1.Text = "Employee Address1"
        Me.txtEmployeeAddress1.Top = 3.888!
        Me.txtEmployeeAddress1.Width = 3.587!
        '
        'txtEmployeeLastName
        '
        Me.txtEmployeeLastName.CanGrow = False
        Me.txtEmployeeLastName.Height = 0.1500001!
        Me.txtEmployeeLastName.Left = 0.338!
        Me.txtEmployeeLastName.Name = "txtEmployeeLastName"
        Me.txtEmployeeLastName.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeeLastName.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeLastName.Text = "Employee Last Name"
        Me.txtEmployeeLastName.Top = 3.222!
        Me.txtEmployeeLastName.Width = 3.587!
        '
        'txtEmployerAddress2
        '
        Me.txtEmployerAddress2.CanGrow = False
        Me.txtEmployerAddress2.Height = 0.1500001!
        Me.txtEmployerAddress2.Left = 4.522!
        Me.txtEmployerAddress2.Name = "txtEmployerAddress2"
        Me.txtEmployerAddress2.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployerAddress2.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployerAddress2.Text = "EmployerAddress"
        Me.txtEmployerAddress2.Top = 4.551!
        Me.txtEmployerAddress2.Width = 3.321001!
        '
        'txtEmployerAddress1
        '
        Me.txtEmployerAddress1.CanGrow = False
        Me.txtEmployerAddress1.Height = 0.1500001!
        Me.txtEmployerAddress1.Left = 4.522!
        Me.txtEmployerAddress1.Name = "txtEmployerAddress1"
        Me.txtEmployerAddress1.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployerAddress1.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployerAddress1.Text = "EmployerAddress"
        Me.txtEmployerAddress1.Top = 4.218!
        Me.txtEmployerAddress1.Width = 3.321001!
        '
        'txtSeqNo1
        '
        Me.txtSeqNo1.Height = 0.15!
        Me.txtSeqNo1.Left = 6.803!
        Me.txtSeqNo1.Name = "txtSeqNo1"
        Me.txtSeqNo1.Style = "font-size: 8.25pt; text-align: center"
        Me.txtSeqNo1.Text = "000 000 000"
        Me.txtSeqNo1.Top = 0.632!
        Me.txtSeqNo1.Width = 1.4375!
        '
        'txtSin1
        '
        Me.txtSin1.Height = 0.1875!
        Me.txtSin1.Left = 4.686!
        Me.txtSin1.Name = "txtSin1"
        Me.txtSin1.Style = "text-align: center"
        Me.txtSin1.Text = "000         000         000"
        Me.txtSin1.Top = 3.175!
        Me.txtSin1.Width = 1.552!
        '
        'txtBoxA1
        '
        Me.txtBoxA1.Height = 0.188!
        Me.txtBoxA1.Left = 0.459!
        Me.txtBoxA1.Name = "txtBoxA1"
        Me.txtBoxA1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxA1.Text = "0   00"
        Me.txtBoxA1.Top = 1.075!
        Me.txtBoxA1.Width = 1.063!
        '
        'txtBoxB1
        '
        Me.txtBoxB1.Height = 0.188!
        Me.txtBoxB1.Left = 1.837!
        Me.txtBoxB1.Name = "txtBoxB1"
        Me.txtBoxB1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxB1.Text = "0    00"
        Me.txtBoxB1.Top = 1.075!
        Me.txtBoxB1.Width = 1.008!
        '
        'txtBoxC1
        '
        Me.txtBoxC1.Height = 0.188!
        Me.txtBoxC1.Left = 3.175!
        Me.txtBoxC1.Name = "txtBoxC1"
        Me.txtBoxC1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxC1.Text = "0    00"
        Me.txtBoxC1.Top = 1.075!
        Me.txtBoxC1.Width = 1.0!
        '
        'txtBoxD1
        '
        Me.txtBoxD1.Height = 0.188!
        Me.txtBoxD1.Left = 4.491!
        Me.txtBoxD1.Name = "txtBoxD1"
        Me.txtBoxD1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxD1.Text = Nothing
        Me.txtBoxD1.Top = 1.075!
        Me.txtBoxD1.Width = 1.0!
        '
        'txtBoxE1
        '
        Me.txtBoxE1.Height = 0.188!
        Me.txtBoxE1.Left = 5.751!
        Me.txtBoxE1.Name = "txtBoxE1"
        Me.txtBoxE1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxE1.Text = "0    00"
        Me.txtBoxE1.Top = 1.075!
        Me.txtBoxE1.Width = 1.0625!
        '
        'txtBoxF1
        '
        Me.txtBoxF1.Height = 0.188!
        Me.txtBoxF1.Left = 7.117!
        Me.txtBoxF1.Name = "txtBoxF1"
        Me.txtBoxF1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxF1.Text = Nothing
        Me.txtBoxF1.Top = 1.075!
        Me.txtBoxF1.Width = 1.0!
        '
        'txtBoxG1
        '
        Me.txtBoxG1.Height = 0.188!
        Me.txtBoxG1.Left = 0.459!
        Me.txtBoxG1.Name = "txtBoxG1"
        Me.txtBoxG1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxG1.Text = "0   00"
        Me.txtBoxG1.Top = 1.405!
        Me.txtBoxG1.Width = 1.063!
        '
        'txtBoxH1
        '
        Me.txtBoxH1.Height = 0.188!
        Me.txtBoxH1.Left = 1.845!
        Me.txtBoxH1.Name = "txtBoxH1"
        Me.txtBoxH1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxH1.Text = "0    00"
        Me.txtBoxH1.Top = 1.405!
        Me.txtBoxH1.Width = 1.0!
        '
        'txtBoxI1
        '
        Me.txtBoxI1.Height = 0.188!
        Me.txtBoxI1.Left = 3.175!
        Me.txtBoxI1.Name = "txtBoxI1"
        Me.txtBoxI1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxI1.Text = "0    00"
        Me.txtBoxI1.Top = 1.405!
        Me.txtBoxI1.Width = 1.0!
        '
        'txtBoxJ1
        '
        Me.txtBoxJ1.Height = 0.188!
        Me.txtBoxJ1.Left = 4.491!
        Me.txtBoxJ1.Name = "txtBoxJ1"
        Me.txtBoxJ1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxJ1.Text = "0    00"
        Me.txtBoxJ1.Top = 1.405!
        Me.txtBoxJ1.Width = 1.0!
        '
        'txtBoxK1
        '
        Me.txtBoxK1.Height = 0.188!
        Me.txtBoxK1.Left = 5.751!
        Me.txtBoxK1.Name = "txtBoxK1"
        Me.txtBoxK1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxK1.Text = "0    00"
        Me.txtBoxK1.Top = 1.405!
        Me.txtBoxK1.Width = 1.0625!
        '
        'txtBoxL1
        '
        Me.txtBoxL1.Height = 0.188!
        Me.txtBoxL1.Left = 7.117!
        Me.txtBoxL1.Name = "txtBoxL1"
        Me.txtBoxL1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxL1.Text = "0    00"
        Me.txtBoxL1.Top = 1.405!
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
        Me.BoxN21.Style = "background-color: LightGrey; font-size: 8pt; text-align: right; vertical-align: " &
    "middle; ddo-char-set: 1"
        Me.BoxN21.Text = "BoxN21"
        Me.BoxN21.Top = 8.5!
        Me.BoxN21.Width = 0.18!
        '
        'txtBoxM1
        '
        Me.txtBoxM1.Height = 0.188!
        Me.txtBoxM1.Left = 0.459!
        Me.txtBoxM1.Name = "txtBoxM1"
        Me.txtBoxM1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxM1.Text = "0   00"
        Me.txtBoxM1.Top = 1.741!
        Me.txtBoxM1.Width = 1.063!
        '
        'txtBoxS1
        '
        Me.txtBoxS1.Height = 0.188!
        Me.txtBoxS1.Left = 0.459!
        Me.txtBoxS1.Name = "txtBoxS1"
        Me.txtBoxS1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxS1.Text = "0   00"
        Me.txtBoxS1.Top = 2.079!
        Me.txtBoxS1.Width = 1.063!
        '
        'txtBoxN1
        '
        Me.txtBoxN1.Height = 0.188!
        Me.txtBoxN1.Left = 1.845!
        Me.txtBoxN1.Name = "txtBoxN1"
        Me.txtBoxN1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxN1.Text = Nothing
        Me.txtBoxN1.Top = 1.741!
        Me.txtBoxN1.Width = 1.0!
        '
        'txtBoxT1
        '
        Me.txtBoxT1.Height = 0.188!
        Me.txtBoxT1.Left = 1.845!
        Me.txtBoxT1.Name = "txtBoxT1"
        Me.txtBoxT1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxT1.Text = "0    00"
        Me.txtBoxT1.Top = 2.079!
        Me.txtBoxT1.Width = 1.0!
        '
        'txtBoxO1
        '
        Me.txtBoxO1.Height = 0.188!
        Me.txtBoxO1.Left = 3.167!
        Me.txtBoxO1.Name = "txtBoxO1"
        Me.txtBoxO1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxO1.Text = "0    00"
        Me.txtBoxO1.Top = 1.741!
        Me.txtBoxO1.Width = 1.0!
        '
        'txtBoxU1
        '
        Me.txtBoxU1.Height = 0.188!
        Me.txtBoxU1.Left = 3.167!
        Me.txtBoxU1.Name = "txtBoxU1"
        Me.txtBoxU1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxU1.Text = Nothing
        Me.txtBoxU1.Top = 2.079!
        Me.txtBoxU1.Width = 1.0!
        '
        'txtBoxP1
        '
        Me.txtBoxP1.Height = 0.188!
        Me.txtBoxP1.Left = 4.491!
        Me.txtBoxP1.Name = "txtBoxP1"
        Me.txtBoxP1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxP1.Text = "0    00"
        Me.txtBoxP1.Top = 1.741!
        Me.txtBoxP1.Width = 1.0!
        '
        'txtBoxV1
        '
        Me.txtBoxV1.Height = 0.188!
        Me.txtBoxV1.Left = 4.491!
        Me.txtBoxV1.Name = "txtBoxV1"
        Me.txtBoxV1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxV1.Text = Nothing
        Me.txtBoxV1.Top = 2.079!
        Me.txtBoxV1.Width = 1.0!
        '
        'txtBoxQ1
        '
        Me.txtBoxQ1.Height = 0.188!
        Me.txtBoxQ1.Left = 5.751!
        Me.txtBoxQ1.Name = "txtBoxQ1"
        Me.txtBoxQ1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxQ1.Text = Nothing
        Me.txtBoxQ1.Top = 1.741!
        Me.txtBoxQ1.Width = 1.0625!
        '
        'txtBoxW1
        '
        Me.txtBoxW1.Height = 0.188!
        Me.txtBoxW1.Left = 5.751!
        Me.txtBoxW1.Name = "txtBoxW1"
        Me.txtBoxW1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxW1.Text = Nothing
        Me.txtBoxW1.Top = 2.079!
        Me.txtBoxW1.Width = 1.0625!
        '
        'txtBoxR1
        '
        Me.txtBoxR1.Height = 0.188!
        Me.txtBoxR1.Left = 7.117!
        Me.txtBoxR1.Name = "txtBoxR1"
        Me.txtBoxR1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxR1.Text = "0    00"
        Me.txtBoxR1.Top = 1.741!
        Me.txtBoxR1.Width = 1.0!
        '
        'txtCode1
        '
        Me.txtCode1.Height = 0.1875!
        Me.txtCode1.Left = 6.99!
        Me.txtCode1.Name = "txtCode1"
        Me.txtCode1.Style = "font-size: 8.25pt; text-align: left; ddo-char-set: 1"
        Me.txtCode1.Text = Nothing
        Me.txtCode1.Top = 2.079!
        Me.txtCode1.Width = 0.3125!
        '
        'txtRef1
        '
        Me.txtRef1.Height = 0.1875!
        Me.txtRef1.Left = 6.66!
        Me.txtRef1.Name = "txtRef1"
        Me.txtRef1.Style = "text-align: center"
        Me.txtRef1.Text = Nothing
        Me.txtRef1.Top = 3.179!
        Me.txtRef1.Width = 1.385!
        '
        'lblAuth1
        '
        Me.lblAuth1.Height = 0.15!
        Me.lblAuth1.HyperLink = Nothing
        Me.lblAuth1.Left = 7.282001!
        Me.lblAuth1.Name = "lblAuth1"
        Me.lblAuth1.Style = "font-size: 9pt; font-weight: bold; ddo-char-set: 0"
        Me.lblAuth1.Text = Nothing
        Me.lblAuth1.Top = 9.978001!
        Me.lblAuth1.Width = 0.9079995!
        '
        'txtOldRL1No1
        '
        Me.txtOldRL1No1.Height = 0.15!
        Me.txtOldRL1No1.Left = 5.776!
        Me.txtOldRL1No1.Name = "txtOldRL1No1"
        Me.txtOldRL1No1.Style = "font-size: 8.25pt; text-align: center"
        Me.txtOldRL1No1.Text = "000 000 000"
        Me.txtOldRL1No1.Top = 0.632!
        Me.txtOldRL1No1.Width = 0.95!
        '
        'TextBox18
        '
        Me.TextBox18.Height = 0.15!
        Me.TextBox18.Left = 6.803!
        Me.TextBox18.Name = "TextBox18"
        Me.TextBox18.Style = "font-size: 8.25pt; text-align: center"
        Me.TextBox18.Text = Nothing
        Me.TextBox18.Top = 0.463!
        Me.TextBox18.Width = 1.4375!
        '
        'txtEmployerName
        '
        Me.txtEmployerName.CanGrow = False
        Me.txtEmployerName.Height = 0.1500001!
        Me.txtEmployerName.Left = 4.522!
        Me.txtEmployerName.Name = "txtEmployerName"
        Me.txtEmployerName.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployerName.Style = "font-family: Arial; font-size: 8.25pt; text-align: left; vertical-align: middle;" &
    " ddo-char-set: 0"
        Me.txtEmployerName.Text = "Employer Name"
        Me.txtEmployerName.Top = 3.539!
        Me.txtEmployerName.Width = 3.321!
        '
        'txtCode
        '
        Me.txtCode.Height = 0.1875!
        Me.txtCode.Left = 5.135!
        Me.txtCode.Name = "txtCode"
        Me.txtCode.Style = "font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set: 1"
        Me.txtCode.Text = "A"
        Me.txtCode.Top = 0.594!
        Me.txtCode.Width = 0.4679999!
        '
        'imgStamp
        '
        Me.imgStamp.BackColor = System.Drawing.Color.White
        Me.imgStamp.Height = 0.41!
        Me.imgStamp.ImageData = CType(resources.GetObject("imgStamp.ImageData"), System.IO.Stream)
        Me.imgStamp.Left = 2.407!
        Me.imgStamp.Name = "imgStamp"
        Me.imgStamp.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.imgStamp.Top = 5.107!
        Me.imgStamp.Width = 1.75!
        '
        'txtCodeText
        '
        Me.txtCodeText.Height = 0.1875!
        Me.txtCodeText.Left = 7.302001!
        Me.txtCodeText.Name = "txtCodeText"
        Me.txtCodeText.Style = "font-size: 8.25pt; text-align: left; ddo-char-set: 1"
        Me.txtCodeText.Text = " "
        Me.txtCodeText.Top = 9.176001!
        Me.txtCodeText.Visible = False
        Me.txtCodeText.Width = 0.3125!
        '
        'txtEmployeeFirstName
        '
        Me.txtEmployeeFirstName.CanGrow = False
        Me.txtEmployeeFirstName.Height = 0.1500001!
        Me.txtEmployeeFirstName.Left = 0.338!
        Me.txtEmployeeFirstName.Name = "txtEmployeeFirstName"
        Me.txtEmployeeFirstName.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeeFirstName.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeFirstName.Text = "Employee First Name"
        Me.txtEmployeeFirstName.Top = 3.549!
        Me.txtEmployeeFirstName.Width = 3.587!
        '
        'txtEmployeeProvince
        '
        Me.txtEmployeeProvince.CanGrow = False
        Me.txtEmployeeProvince.Height = 0.1500001!
        Me.txtEmployeeProvince.Left = 0.338!
        Me.txtEmployeeProvince.Name = "txtEmployeeProvince"
        Me.txtEmployeeProvince.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeeProvince.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployeeProvince.Text = "Employee Province"
        Me.txtEmployeeProvince.Top = 4.899!
        Me.txtEmployeeProvince.Width = 0.357!
        '
        'txtEmployeePostalCode
        '
        Me.txtEmployeePostalCode.CanGrow = False
        Me.txtEmployeePostalCode.Height = 0.1500001!
        Me.txtEmployeePostalCode.Left = 1.034!
        Me.txtEmployeePostalCode.Name = "txtEmployeePostalCode"
        Me.txtEmployeePostalCode.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeePostalCode.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middl" &
    "e; ddo-char-set: 1"
        Me.txtEmployeePostalCode.Text = "Employee Postal Code"
        Me.txtEmployeePostalCode.Top = 4.899!
        Me.txtEmployeePostalCode.Width = 0.8950001!
        '
        'txtEmployerTown
        '
        Me.txtEmployerTown.CanGrow = False
        Me.txtEmployerTown.Height = 0.1500001!
        Me.txtEmployerTown.Left = 4.522!
        Me.txtEmployerTown.Name = "txtEmployerTown"
        Me.txtEmployerTown.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployerTown.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployerTown.Text = "Employer Town"
        Me.txtEmployerTown.Top = 4.899!
        Me.txtEmployerTown.Width = 3.587!
        '
        'txtEmployerProvince
        '
        Me.txtEmployerProvince.CanGrow = False
        Me.txtEmployerProvince.Height = 0.1500001!
        Me.txtEmployerProvince.Left = 4.512!
        Me.txtEmployerProvince.Name = "txtEmployerProvince"
        Me.txtEmployerProvince.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployerProvince.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 1"
        Me.txtEmployerProvince.Text = "Employee Province"
        Me.txtEmployerProvince.Top = 5.233!
        Me.txtEmployerProvince.Width = 0.357!
        '
        'txtEmployerPostalCode
        '
        Me.txtEmployerPostalCode.CanGrow = False
        Me.txtEmployerPostalCode.Height = 0.1500001!
        Me.txtEmployerPostalCode.Left = 5.177!
        Me.txtEmployerPostalCode.Name = "txtEmployerPostalCode"
        Me.txtEmployerPostalCode.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployerPostalCode.Style = "font-family: Arial; font-size: 8.25pt; text-align: center; vertical-align: middl" &
    "e; ddo-char-set: 1"
        Me.txtEmployerPostalCode.Text = "Employee Postal Code"
        Me.txtEmployerPostalCode.Top = 5.233!
        Me.txtEmployerPostalCode.Width = 0.895!
        '
        'txtEmployeeID
        '
        Me.txtEmployeeID.CanGrow = False
        Me.txtEmployeeID.Height = 0.1500001!
        Me.txtEmployeeID.Left = 0.0!
        Me.txtEmployeeID.Name = "txtEmployeeID"
        Me.txtEmployeeID.Padding = New GrapeCity.ActiveReports.PaddingEx(5, 0, 0, 0)
        Me.txtEmployeeID.Style = "font-family: Arial; font-size: 8.25pt; vertical-align: middle; ddo-char-set: 0"
        Me.txtEmployeeID.Text = "EmployeeID"
        Me.txtEmployeeID.Top = 0.0!
        Me.txtEmployeeID.Visible = False
        Me.txtEmployeeID.Width = 1.212!
        '
        'picBarCode
        '
        Me.picBarCode.BackColor = System.Drawing.Color.White
        Me.picBarCode.Height = 2.7!
        Me.picBarCode.ImageData = Nothing
        Me.picBarCode.Left = 4.975!
        Me.picBarCode.Name = "picBarCode"
        Me.picBarCode.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.picBarCode.Top = 6.73!
        Me.picBarCode.Width = 2.71!
        '
        'rptQuebecRL1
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
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font" &
            "-size: 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; " &
            "font-size: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
        CType(Me.picBack, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeTown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeAddress1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeLastName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerAddress2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerAddress1, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.TextBox18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStamp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtCodeText, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeFirstName, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeePostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerTown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerProvince, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployerPostalCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtEmployeeID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picBarCode, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Private Sub Report_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub
    Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
        Select Case txtCode.Text
            Case "R"
                imgStamp.Visible = False
            Case "A"
                imgStamp.Visible = True
                imgStamp.Image = My.Resources.imgModified
            Case "D"
                imgStamp.Visible = True
                imgStamp.Image = My.Resources.imgCancelled

        End Select

        FormatAmountBox(Me.txtBoxA1)
        FormatAmountBox(Me.txtBoxB1)
        FormatAmountBox(Me.txtBoxC1)
        FormatAmountBox(Me.txtBoxD1)
        FormatAmountBox(Me.txtBoxE1)
        FormatAmountBox(Me.txtBoxF1)
        FormatAmountBoxKeepZero(Me.txtBoxG1)
        FormatAmountBox(Me.txtBoxH1)
        FormatAmountBoxKeepZero(Me.txtBoxI1)
        FormatAmountBox(Me.txtBoxJ1)
        FormatAmountBox(Me.txtBoxK1)
        FormatAmountBox(Me.txtBoxL1)
        FormatAmountBox(Me.txtBoxM1)
        FormatAmountBox(Me.txtBoxN1)
        FormatAmountBox(Me.txtBoxO1)
        FormatAmountBox(Me.txtBoxP1)
        FormatAmountBox(Me.txtBoxQ1)
        FormatAmountBox(Me.txtBoxR1)
        FormatAmountBox(Me.txtBoxS1)
        FormatAmountBox(Me.txtBoxT1)
        FormatAmountBox(Me.txtBoxU1)
        FormatAmountBox(Me.txtBoxV1)
        FormatAmountBox(Me.txtBoxW1)

        txtEmployeePostalCode.Text = txtEmployeePostalCode.Text.Replace(" ", "    ")
        txtEmployerPostalCode.Text = txtEmployerPostalCode.Text.Replace(" ", "    ")

        Dim datamatrix As New BarcodeLib.Barcode.DataMatrix()
        datamatrix.BackgroundColor = System.Drawing.Color.White
        datamatrix.Data = txtCodeText.Text
        datamatrix.Encoding = BarcodeLib.Barcode.DataMatrixEncoding.ASCII
        datamatrix.Format = CType(19, BarcodeLib.Barcode.DataMatrixFormat)
        datamatrix.ImageFormat = System.Drawing.Imaging.ImageFormat.MemoryBmp

        picBarCode.Image = datamatrix.drawBarcode()
    End Sub

    Private Sub Detail_BeforePrint(sender As Object, e As System.EventArgs) Handles Detail.BeforePrint

        txtBoxA1.HyperLink = "19" & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & "4"
        txtBoxB1.HyperLink = "19" & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & "13"
        txtBoxC1.HyperLink = "19" & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & "5"
        txtBoxE1.HyperLink = "19" & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & "18"
        txtBoxH1.HyperLink = "19" & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & "7"

    End Sub
    Private Sub FormatAmountBox(ByVal ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox)

        If CType(ctl.Value, Decimal) = 0 Then
            ctl.Text = ""
        Else
            If glbCulture.IsEnglish Then
                ctl.Text = Format(ctl.Value, "##,###,###.00;(##,###,###.00)").Replace(".", "   ")
            Else
                ctl.Text = Format(ctl.Value, "##,###,###.00;(##,###,###.00)").Replace(",", "   ")
            End If
        End If

    End Sub
    Private Sub FormatAmountBoxKeepZero(ByVal ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        If glbCulture.IsEnglish Then
            ctl.Text = Format(ctl.Value, "##,###,##0.00;(##,###,##0.00)").Replace(".", "    ")
        Else
            ctl.Text = Format(ctl.Value, "##,###,##0.00;(##,###,##0.00)").Replace(",", "    ")
        End If

    End Sub
    Private Sub SetDataFields()

        utlReport.SetField(Me.txtEmployeeID, clsLinqRL1.menmCols.EmployeeID, "")
        utlReport.SetField(Me.txtEmployeeFirstName, clsLinqRL1.menmCols.EmployeeFirstName, "")
        utlReport.SetField(Me.txtEmployeeLastName, clsLinqRL1.menmCols.EmployeeLastName, "")
        utlReport.SetField(Me.txtEmployeeAddress1, clsLinqRL1.menmCols.EmployeeAddress1, "")
        utlReport.SetField(Me.txtEmployeeAddress2, clsLinqRL1.menmCols.EmployeeAddress2, "")
        utlReport.SetField(Me.txtEmployeeTown, clsLinqRL1.menmCols.EmployeeCity, "")
        utlReport.SetField(Me.txtEmployeeProvince, clsLinqRL1.menmCols.EmployeeProvince, "")
        utlReport.SetField(Me.txtEmployeePostalCode, clsLinqRL1.menmCols.EmployeePostalCode, "")

        utlReport.SetField(Me.txtEmployerName, clsLinqRL1.menmCols.EmployerName, "")
        utlReport.SetField(Me.txtEmployerAddress1, clsLinqRL1.menmCols.EmployerAddress1, "")
        utlReport.SetField(Me.txtEmployerAddress2, clsLinqRL1.menmCols.EmployerAddress2, "")
        utlReport.SetField(Me.txtEmployerTown, clsLinqRL1.menmCols.EmployerCity, "")
        utlReport.SetField(Me.txtEmployerProvince, clsLinqRL1.menmCols.EmployerProvince, "")
        utlReport.SetField(Me.txtEmployerPostalCode, clsLinqRL1.menmCols.EmployerPostalCode, "")

        utlReport.SetField(Me.txtSeqNo1, clsLinqRL1.menmCols.RL1NumberBox, "")
        utlReport.SetField(Me.txtSin1, clsLinqRL1.menmCols.EmployeeSIN, "")

        utlReport.SetField(Me.txtBoxA1, clsLinqRL1.menmCols.BoxA, "")
        utlReport.SetField(Me.txtBoxB1, clsLinqRL1.menmCols.BoxBA, "")
        utlReport.SetField(Me.txtBoxC1, clsLinqRL1.menmCols.BoxC, "")
        utlReport.SetField(Me.txtBoxD1, clsLinqRL1.menmCols.BoxD, "")
        utlReport.SetField(Me.txtBoxE1, clsLinqRL1.menmCols.BoxE, "")
        utlReport.SetField(Me.txtBoxF1, clsLinqRL1.menmCols.BoxF, "")
        utlReport.SetField(Me.txtBoxG1, clsLinqRL1.menmCols.BoxG, "")
        utlReport.SetField(Me.txtBoxH1, clsLinqRL1.menmCols.BoxH, "")
        utlReport.SetField(Me.txtBoxI1, clsLinqRL1.menmCols.BoxI, "")
        utlReport.SetField(Me.txtBoxJ1, clsLinqRL1.menmCols.BoxJ, "")
        utlReport.SetField(Me.txtBoxK1, clsLinqRL1.menmCols.BoxK, "")
        utlReport.SetField(Me.txtBoxL1, clsLinqRL1.menmCols.BoxL, "")
        utlReport.SetField(Me.txtBoxM1, clsLinqRL1.menmCols.BoxM, "")
        utlReport.SetField(Me.txtBoxS1, clsLinqRL1.menmCols.BoxS, "")
        utlReport.SetField(Me.txtBoxN1, clsLinqRL1.menmCols.BoxN, "")
        utlReport.SetField(Me.txtBoxT1, clsLinqRL1.menmCols.BoxT, "")
        utlReport.SetField(Me.txtBoxO1, clsLinqRL1.menmCols.BoxO, "")
        utlReport.SetField(Me.txtBoxP1, clsLinqRL1.menmCols.BoxP, "")
        utlReport.SetField(Me.txtBoxQ1, clsLinqRL1.menmCols.BoxQ, "")
        utlReport.SetField(Me.txtBoxV1, clsLinqRL1.menmCols.BoxV, "")
        utlReport.SetField(Me.txtBoxW1, clsLinqRL1.menmCols.BoxW, "")
        utlReport.SetField(Me.txtBoxR1, clsLinqRL1.menmCols.BoxR, "")
        utlReport.SetField(Me.txtCode1, clsLinqRL1.menmCols.BoxOCode, "")
        utlReport.SetField(Me.lblAuth1, clsLinqRL1.menmCols.Authorization, "")
        utlReport.SetField(Me.txtOldRL1No1, clsLinqRL1.menmCols.RL1NumberOldBox, "")
        utlReport.SetField(Me.TextBox18, clsLinqRL1.menmCols.RL1NumberXMLBox, "")

        utlReport.SetField(Me.txtCode, clsLinqRL1.menmCols.SlipCode, "")
        utlReport.SetField(Me.txtCodeText, clsLinqRL1.menmCols.QRCodeText, "")

    End Sub

End Class
