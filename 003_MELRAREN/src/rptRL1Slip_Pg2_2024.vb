Imports MELRAREN.Reports.RL1

''' <summary>
''' Prints one slip per data record over a full-page background image. The margins are zero, so
''' every Left and Top below is in inches from the paper's top-left corner.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Friend Class rptRL1Slip_Pg2_2024
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IRL1SlipReport

    ''' <summary>
    ''' Only section added to the report. With an 11-inch height, KeepTogether, zero margins and an
    ''' 8.5 by 11 page, each record's Detail takes one whole page.
    ''' </summary>
    Private WithEvents Detail As GrapeCity.ActiveReports.SectionReportModel.Detail
    ''' <summary>
    ''' Fills the whole page from 0,0 at 8.5 by 11 inches. It is first in the Detail control list,
    ''' ahead of the boxes laid over its area.
    ''' </summary>
    Private WithEvents picBack As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Shares Left 6.932 and Width 1.219 with txtRL1NumberXML, which sits just above it at Top
    ''' 0.454. Only ReportStartHandler receives it.
    ''' </summary>
    Private WithEvents txtSeqNo1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The three SIN boxes touch end to end at Top 8.484: 4.944 + 0.497 = 5.441 and 5.441 + 0.507 =
    ''' 5.948, so each starts where the last ends. They go as one tuple to ReportStartHandler and
    ''' one by one to DetailFormatHandler.
    ''' </summary>
    Private WithEvents txtSin1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSin2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtSin3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' The lettered amount boxes are right-aligned in four rows at Top 1.089, 1.428, 1.757 and
    ''' 2.098. Designer text such as "0   00" is only their starting Text. Each is passed to both
    ''' ReportStartHandler and DetailFormatHandler in the same relative order.
    ''' </summary>
    Private WithEvents txtBoxA1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxB1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxC1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxD1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxE1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxF1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxG1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxH1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxI1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxJ1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxK1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxL1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents BoxN21 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxM1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxS1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxN1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxT1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxO1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxP1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxV1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxQ1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxW1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxR1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Narrow, left-aligned box at 7.009 in the fourth row, just right of txtBoxW1, which ends at
    ''' 5.759 + 1.0625 = 6.8215. Only ReportStartHandler receives it.
    ''' </summary>
    Private WithEvents txtBoxOCode As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRef1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' A Label rather than a TextBox, at the bottom right at Top 9.974. Both ReportStartHandler and
    ''' DetailFormatHandler receive it; in the latter it comes right after imgStamp.
    ''' </summary>
    Private WithEvents lblAuth1 As GrapeCity.ActiveReports.SectionReportModel.Label
    ''' <summary>
    ''' Shares the 0.638 line with txtSeqNo1, to its left. It is passed to ReportStartHandler
    ''' between txtSeqNo1 and txtRL1NumberXML.
    ''' </summary>
    Private WithEvents txtOldRL1No1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Name and address boxes have CanGrow off and a fixed height near 0.15, so long text stays in
    ''' that height instead of pushing later lines down. Employer lines step about 0.15 from Top
    ''' 9.005 to 9.445.
    ''' </summary>
    Private WithEvents txtEmployerAddress3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployerName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtEmployeeAddress1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Employee lines start at Top 9.249 with a left padding of 2 that the employer boxes lack. In
    ''' ReportStartHandler the name is followed by five Nothing slots, then the three address boxes
    ''' as one tuple.
    ''' </summary>
    Private WithEvents txtEmployeeName As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Bold, 12pt and centered, with design text A. It goes to ReportStartHandler just before the
    ''' first Nothing pair.
    ''' </summary>
    Private WithEvents txtRL1Type As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Stretch mode scales the embedded image to exactly 1.677 by 0.379 inches. Only
    ''' DetailFormatHandler receives it, as its first control.
    ''' </summary>
    Private WithEvents imgStamp As GrapeCity.ActiveReports.SectionReportModel.Picture
    ''' <summary>
    ''' Sits between txtBoxB1 and txtBoxC1 on the first row, and both handlers take it right after
    ''' txtBoxB1.
    ''' </summary>
    Private WithEvents txtBoxBB1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtRL1NumberXML As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Each code box, 0.423 wide and left-aligned, sits just left of its amount box on the row near
    ''' Top 2.329. FetchDataHandler takes them as code and amount tuples numbered 1 to 4.
    ''' DetailFormatHandler later gets the four amount boxes again in that order.
    ''' </summary>
    Private WithEvents txtBoxOth1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt1 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt2 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt3 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOth4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    Private WithEvents txtBoxOthAmt4 As GrapeCity.ActiveReports.SectionReportModel.TextBox
    ''' <summary>
    ''' Holds the slip loaded in FetchData so Detail_Format can read it. It is Nothing until the
    ''' first record is fetched.
    ''' </summary>
    Private mobjRL1 As clsLinqRL1

    'NOTE: The following procedure is required by the ActiveReports Designer
    'It can be modified using the ActiveReports Designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(rptRL1Slip_Pg2_2024))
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
        Me.txtSin2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtSin3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        Me.txtBoxP1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxV1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxQ1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxW1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxR1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOCode = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRef1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.lblAuth1 = New GrapeCity.ActiveReports.SectionReportModel.Label()
        Me.txtOldRL1No1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRL1NumberXML = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtRL1Type = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.imgStamp = New GrapeCity.ActiveReports.SectionReportModel.Picture()
        Me.txtBoxBB1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt1 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt2 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt3 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOth4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
        Me.txtBoxOthAmt4 = New GrapeCity.ActiveReports.SectionReportModel.TextBox()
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
        CType(Me.txtSin2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSin3, System.ComponentModel.ISupportInitialize).BeginInit()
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
        CType(Me.txtBoxP1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxQ1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxW1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxR1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOCode, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRef1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.lblAuth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOldRL1No1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRL1NumberXML, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRL1Type, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.imgStamp, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxBB1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOth4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBoxOthAmt4, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New GrapeCity.ActiveReports.SectionReportModel.ARControl() {Me.picBack, Me.txtEmployeeAddress3, Me.txtEmployeeAddress2, Me.txtEmployeeAddress1, Me.txtEmployeeName, Me.txtEmployerAddress3, Me.txtEmployerAddress2, Me.txtEmployerAddress1, Me.txtEmployerName, Me.txtSeqNo1, Me.txtSin1, Me.txtSin2, Me.txtSin3, Me.txtBoxA1, Me.txtBoxB1, Me.txtBoxC1, Me.txtBoxD1, Me.txtBoxE1, Me.txtBoxF1, Me.txtBoxG1, Me.txtBoxH1, Me.txtBoxI1, Me.txtBoxJ1, Me.txtBoxK1, Me.txtBoxL1, Me.BoxN21, Me.txtBoxM1, Me.txtBoxS1, Me.txtBoxN1, Me.txtBoxT1, Me.txtBoxO1, Me.txtBoxP1, Me.txtBoxV1, Me.txtBoxQ1, Me.txtBoxW1, Me.txtBoxR1, Me.txtBoxOCode, Me.txtRef1, Me.lblAuth1, Me.txtOldRL1No1, Me.txtRL1NumberXML, Me.txtRL1Type, Me.imgStamp, Me.txtBoxBB1, Me.txtBoxOth1, Me.txtBoxOthAmt1, Me.txtBoxOth2, Me.txtBoxOthAmt2, Me.txtBoxOth3, Me.txtBoxOthAmt3, Me.txtBoxOth4, Me.txtBoxOthAmt4})
        Me.Detail.Height = 11.0!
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
        Me.txtEmployerAddress3.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle" &
    "; ddo-char-set: 1"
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
        Me.txtEmployerAddress2.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle" &
    "; ddo-char-set: 1"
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
        Me.txtEmployerAddress1.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle" &
    "; ddo-char-set: 1"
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
        Me.txtEmployerName.Style = "font-family: Arial; font-size: 8.25pt; text-justify: auto; vertical-align: middle" &
    "; ddo-char-set: 1"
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
        Me.txtSin1.Left = 4.944!
        Me.txtSin1.Name = "txtSin1"
        Me.txtSin1.Style = "text-align: center"
        Me.txtSin1.Text = "000"
        Me.txtSin1.Top = 8.484!
        Me.txtSin1.Width = 0.4970003!
        '
        'txtSin2
        '
        Me.txtSin2.Height = 0.1875!
        Me.txtSin2.Left = 5.441!
        Me.txtSin2.Name = "txtSin2"
        Me.txtSin2.Style = "text-align: center"
        Me.txtSin2.Text = "000"
        Me.txtSin2.Top = 8.484!
        Me.txtSin2.Width = 0.507!
        '
        'txtSin3
        '
        Me.txtSin3.Height = 0.1875!
        Me.txtSin3.Left = 5.948001!
        Me.txtSin3.Name = "txtSin3"
        Me.txtSin3.Style = "text-align: center"
        Me.txtSin3.Text = "000"
        Me.txtSin3.Top = 8.484!
        Me.txtSin3.Width = 0.507!
        '
        'txtBoxA1
        '
        Me.txtBoxA1.Height = 0.188!
        Me.txtBoxA1.Left = 0.461!
        Me.txtBoxA1.Name = "txtBoxA1"
        Me.txtBoxA1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxA1.Text = "0   00"
        Me.txtBoxA1.Top = 1.089!
        Me.txtBoxA1.Width = 1.063!
        '
        'txtBoxB1
        '
        Me.txtBoxB1.Height = 0.188!
        Me.txtBoxB1.Left = 1.853999!
        Me.txtBoxB1.Name = "txtBoxB1"
        Me.txtBoxB1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxB1.Text = "0    00"
        Me.txtBoxB1.Top = 1.089!
        Me.txtBoxB1.Width = 1.008!
        '
        'txtBoxC1
        '
        Me.txtBoxC1.Height = 0.188!
        Me.txtBoxC1.Left = 4.499!
        Me.txtBoxC1.Name = "txtBoxC1"
        Me.txtBoxC1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxC1.Text = "0    00"
        Me.txtBoxC1.Top = 1.089!
        Me.txtBoxC1.Width = 1.0!
        '
        'txtBoxD1
        '
        Me.txtBoxD1.Height = 0.188!
        Me.txtBoxD1.Left = 5.809001!
        Me.txtBoxD1.Name = "txtBoxD1"
        Me.txtBoxD1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxD1.Text = Nothing
        Me.txtBoxD1.Top = 1.089!
        Me.txtBoxD1.Width = 1.0!
        '
        'txtBoxE1
        '
        Me.txtBoxE1.Height = 0.188!
        Me.txtBoxE1.Left = 7.069!
        Me.txtBoxE1.Name = "txtBoxE1"
        Me.txtBoxE1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxE1.Text = "0    00"
        Me.txtBoxE1.Top = 1.089!
        Me.txtBoxE1.Width = 1.0625!
        '
        'txtBoxF1
        '
        Me.txtBoxF1.Height = 0.188!
        Me.txtBoxF1.Left = 0.5139999!
        Me.txtBoxF1.Name = "txtBoxF1"
        Me.txtBoxF1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxF1.Text = Nothing
        Me.txtBoxF1.Top = 1.428!
        Me.txtBoxF1.Width = 1.0!
        '
        'txtBoxG1
        '
        Me.txtBoxG1.Height = 0.188!
        Me.txtBoxG1.Left = 1.779!
        Me.txtBoxG1.Name = "txtBoxG1"
        Me.txtBoxG1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxG1.Text = "0   00"
        Me.txtBoxG1.Top = 1.428!
        Me.txtBoxG1.Width = 1.063!
        '
        'txtBoxH1
        '
        Me.txtBoxH1.Height = 0.188!
        Me.txtBoxH1.Left = 3.18!
        Me.txtBoxH1.Name = "txtBoxH1"
        Me.txtBoxH1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxH1.Text = "0    00"
        Me.txtBoxH1.Top = 1.428!
        Me.txtBoxH1.Width = 1.0!
        '
        'txtBoxI1
        '
        Me.txtBoxI1.Height = 0.188!
        Me.txtBoxI1.Left = 4.499!
        Me.txtBoxI1.Name = "txtBoxI1"
        Me.txtBoxI1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxI1.Text = "0    00"
        Me.txtBoxI1.Top = 1.428!
        Me.txtBoxI1.Width = 1.0!
        '
        'txtBoxJ1
        '
        Me.txtBoxJ1.Height = 0.188!
        Me.txtBoxJ1.Left = 5.817001!
        Me.txtBoxJ1.Name = "txtBoxJ1"
        Me.txtBoxJ1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxJ1.Text = "0    00"
        Me.txtBoxJ1.Top = 1.428!
        Me.txtBoxJ1.Width = 1.0!
        '
        'txtBoxK1
        '
        Me.txtBoxK1.Height = 0.188!
        Me.txtBoxK1.Left = 7.077!
        Me.txtBoxK1.Name = "txtBoxK1"
        Me.txtBoxK1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxK1.Text = "0    00"
        Me.txtBoxK1.Top = 1.428!
        Me.txtBoxK1.Width = 1.0625!
        '
        'txtBoxL1
        '
        Me.txtBoxL1.Height = 0.188!
        Me.txtBoxL1.Left = 0.524!
        Me.txtBoxL1.Name = "txtBoxL1"
        Me.txtBoxL1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxL1.Text = "0    00"
        Me.txtBoxL1.Top = 1.757!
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
        Me.BoxN21.Style = "background-color: LightGrey; font-size: 8pt; text-align: right; vertical-align: mi" &
    "ddle; ddo-char-set: 1"
        Me.BoxN21.Text = "BoxN21"
        Me.BoxN21.Top = 8.5!
        Me.BoxN21.Width = 0.18!
        '
        'txtBoxM1
        '
        Me.txtBoxM1.Height = 0.188!
        Me.txtBoxM1.Left = 1.789!
        Me.txtBoxM1.Name = "txtBoxM1"
        Me.txtBoxM1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxM1.Text = "0   00"
        Me.txtBoxM1.Top = 1.757!
        Me.txtBoxM1.Width = 1.063!
        '
        'txtBoxS1
        '
        Me.txtBoxS1.Height = 0.188!
        Me.txtBoxS1.Left = 1.799!
        Me.txtBoxS1.Name = "txtBoxS1"
        Me.txtBoxS1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxS1.Text = "0   00"
        Me.txtBoxS1.Top = 2.098!
        Me.txtBoxS1.Width = 1.063!
        '
        'txtBoxN1
        '
        Me.txtBoxN1.Height = 0.188!
        Me.txtBoxN1.Left = 3.18!
        Me.txtBoxN1.Name = "txtBoxN1"
        Me.txtBoxN1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxN1.Text = Nothing
        Me.txtBoxN1.Top = 1.757!
        Me.txtBoxN1.Width = 1.0!
        '
        'txtBoxT1
        '
        Me.txtBoxT1.Height = 0.188!
        Me.txtBoxT1.Left = 3.171!
        Me.txtBoxT1.Name = "txtBoxT1"
        Me.txtBoxT1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxT1.Text = "0    00"
        Me.txtBoxT1.Top = 2.098!
        Me.txtBoxT1.Width = 1.0!
        '
        'txtBoxO1
        '
        Me.txtBoxO1.Height = 0.188!
        Me.txtBoxO1.Left = 4.499!
        Me.txtBoxO1.Name = "txtBoxO1"
        Me.txtBoxO1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxO1.Text = "0    00"
        Me.txtBoxO1.Top = 1.757!
        Me.txtBoxO1.Width = 1.0!
        '
        'txtBoxP1
        '
        Me.txtBoxP1.Height = 0.188!
        Me.txtBoxP1.Left = 5.817!
        Me.txtBoxP1.Name = "txtBoxP1"
        Me.txtBoxP1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxP1.Text = "0    00"
        Me.txtBoxP1.Top = 1.757!
        Me.txtBoxP1.Width = 1.0!
        '
        'txtBoxV1
        '
        Me.txtBoxV1.Height = 0.188!
        Me.txtBoxV1.Left = 4.499!
        Me.txtBoxV1.Name = "txtBoxV1"
        Me.txtBoxV1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxV1.Text = Nothing
        Me.txtBoxV1.Top = 2.098!
        Me.txtBoxV1.Width = 1.0!
        '
        'txtBoxQ1
        '
        Me.txtBoxQ1.Height = 0.188!
        Me.txtBoxQ1.Left = 7.069!
        Me.txtBoxQ1.Name = "txtBoxQ1"
        Me.txtBoxQ1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxQ1.Text = Nothing
        Me.txtBoxQ1.Top = 1.747!
        Me.txtBoxQ1.Width = 1.0625!
        '
        'txtBoxW1
        '
        Me.txtBoxW1.Height = 0.188!
        Me.txtBoxW1.Left = 5.759!
        Me.txtBoxW1.Name = "txtBoxW1"
        Me.txtBoxW1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxW1.Text = Nothing
        Me.txtBoxW1.Top = 2.098!
        Me.txtBoxW1.Width = 1.0625!
        '
        'txtBoxR1
        '
        Me.txtBoxR1.Height = 0.188!
        Me.txtBoxR1.Left = 0.514!
        Me.txtBoxR1.Name = "txtBoxR1"
        Me.txtBoxR1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxR1.Text = "0    00"
        Me.txtBoxR1.Top = 2.098!
        Me.txtBoxR1.Width = 1.0!
        '
        'txtBoxOCode
        '
        Me.txtBoxOCode.DataField = ""
        Me.txtBoxOCode.DistinctField = ""
        Me.txtBoxOCode.Height = 0.1875!
        Me.txtBoxOCode.Left = 7.009!
        Me.txtBoxOCode.Name = "txtBoxOCode"
        Me.txtBoxOCode.Style = "color: Black; font-size: 8.25pt; text-align: left; ddo-char-set: 1"
        Me.txtBoxOCode.SummaryGroup = ""
        Me.txtBoxOCode.Text = Nothing
        Me.txtBoxOCode.Top = 2.078!
        Me.txtBoxOCode.Width = 0.3125!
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
        'txtRL1NumberXML
        '
        Me.txtRL1NumberXML.DataField = ""
        Me.txtRL1NumberXML.DistinctField = ""
        Me.txtRL1NumberXML.Height = 0.15!
        Me.txtRL1NumberXML.Left = 6.932!
        Me.txtRL1NumberXML.Name = "txtRL1NumberXML"
        Me.txtRL1NumberXML.Style = "color: Black; font-size: 8.25pt; text-align: center"
        Me.txtRL1NumberXML.SummaryGroup = ""
        Me.txtRL1NumberXML.Tag = ""
        Me.txtRL1NumberXML.Text = Nothing
        Me.txtRL1NumberXML.Top = 0.454!
        Me.txtRL1NumberXML.Width = 1.219!
        '
        'txtRL1Type
        '
        Me.txtRL1Type.DataField = ""
        Me.txtRL1Type.DistinctField = ""
        Me.txtRL1Type.Height = 0.1875!
        Me.txtRL1Type.Left = 5.145!
        Me.txtRL1Type.Name = "txtRL1Type"
        Me.txtRL1Type.Style = "color: Black; font-size: 12pt; font-weight: bold; text-align: center; ddo-char-set" &
    ": 1"
        Me.txtRL1Type.SummaryGroup = ""
        Me.txtRL1Type.Tag = ""
        Me.txtRL1Type.Text = "A"
        Me.txtRL1Type.Top = 0.6!
        Me.txtRL1Type.Width = 0.4679999!
        '
        'imgStamp
        '
        Me.imgStamp.Height = 0.3789999!
        Me.imgStamp.HyperLink = Nothing
        Me.imgStamp.ImageData = CType(resources.GetObject("imgStamp.ImageData"), System.IO.Stream)
        Me.imgStamp.Left = 0.692!
        Me.imgStamp.Name = "imgStamp"
        Me.imgStamp.SizeMode = GrapeCity.ActiveReports.SectionReportModel.SizeModes.Stretch
        Me.imgStamp.Top = 8.566!
        Me.imgStamp.Width = 1.677!
        '
        'txtBoxBB1
        '
        Me.txtBoxBB1.DataField = ""
        Me.txtBoxBB1.DistinctField = ""
        Me.txtBoxBB1.Height = 0.188!
        Me.txtBoxBB1.Left = 3.163!
        Me.txtBoxBB1.Name = "txtBoxBB1"
        Me.txtBoxBB1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxBB1.SummaryGroup = ""
        Me.txtBoxBB1.Text = "0    00"
        Me.txtBoxBB1.Top = 1.089!
        Me.txtBoxBB1.Width = 1.008!
        '
        'txtBoxOth1
        '
        Me.txtBoxOth1.DataField = ""
        Me.txtBoxOth1.DistinctField = ""
        Me.txtBoxOth1.Height = 0.1875!
        Me.txtBoxOth1.Left = 0.946!
        Me.txtBoxOth1.Name = "txtBoxOth1"
        Me.txtBoxOth1.Style = "color: Black; font-size: 8.25pt; text-align: left; ddo-char-set: 1"
        Me.txtBoxOth1.SummaryGroup = ""
        Me.txtBoxOth1.Text = Nothing
        Me.txtBoxOth1.Top = 2.329!
        Me.txtBoxOth1.Width = 0.423!
        '
        'txtBoxOthAmt1
        '
        Me.txtBoxOthAmt1.DataField = ""
        Me.txtBoxOthAmt1.DistinctField = ""
        Me.txtBoxOthAmt1.Height = 0.188!
        Me.txtBoxOthAmt1.Left = 1.524!
        Me.txtBoxOthAmt1.Name = "txtBoxOthAmt1"
        Me.txtBoxOthAmt1.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxOthAmt1.SummaryGroup = ""
        Me.txtBoxOthAmt1.Text = "0   00"
        Me.txtBoxOthAmt1.Top = 2.329!
        Me.txtBoxOthAmt1.Width = 1.063!
        '
        'txtBoxOth2
        '
        Me.txtBoxOth2.DataField = ""
        Me.txtBoxOth2.DistinctField = ""
        Me.txtBoxOth2.Height = 0.1875!
        Me.txtBoxOth2.Left = 2.786!
        Me.txtBoxOth2.Name = "txtBoxOth2"
        Me.txtBoxOth2.Style = "color: Black; font-size: 8.25pt; text-align: left; ddo-char-set: 1"
        Me.txtBoxOth2.SummaryGroup = ""
        Me.txtBoxOth2.Text = Nothing
        Me.txtBoxOth2.Top = 2.329!
        Me.txtBoxOth2.Width = 0.423!
        '
        'txtBoxOthAmt2
        '
        Me.txtBoxOthAmt2.DataField = ""
        Me.txtBoxOthAmt2.DistinctField = ""
        Me.txtBoxOthAmt2.Height = 0.188!
        Me.txtBoxOthAmt2.Left = 3.378!
        Me.txtBoxOthAmt2.Name = "txtBoxOthAmt2"
        Me.txtBoxOthAmt2.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxOthAmt2.SummaryGroup = ""
        Me.txtBoxOthAmt2.Text = "0   00"
        Me.txtBoxOthAmt2.Top = 2.329!
        Me.txtBoxOthAmt2.Width = 1.063!
        '
        'txtBoxOth3
        '
        Me.txtBoxOth3.DataField = ""
        Me.txtBoxOth3.DistinctField = ""
        Me.txtBoxOth3.Height = 0.1875!
        Me.txtBoxOth3.Left = 4.616!
        Me.txtBoxOth3.Name = "txtBoxOth3"
        Me.txtBoxOth3.Style = "color: Black; font-size: 8.25pt; text-align: left; ddo-char-set: 1"
        Me.txtBoxOth3.SummaryGroup = ""
        Me.txtBoxOth3.Text = Nothing
        Me.txtBoxOth3.Top = 2.328!
        Me.txtBoxOth3.Width = 0.423!
        '
        'txtBoxOthAmt3
        '
        Me.txtBoxOthAmt3.DataField = ""
        Me.txtBoxOthAmt3.DistinctField = ""
        Me.txtBoxOthAmt3.Height = 0.188!
        Me.txtBoxOthAmt3.Left = 5.201!
        Me.txtBoxOthAmt3.Name = "txtBoxOthAmt3"
        Me.txtBoxOthAmt3.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxOthAmt3.SummaryGroup = ""
        Me.txtBoxOthAmt3.Text = "0   00"
        Me.txtBoxOthAmt3.Top = 2.328!
        Me.txtBoxOthAmt3.Width = 1.063!
        '
        'txtBoxOth4
        '
        Me.txtBoxOth4.DataField = ""
        Me.txtBoxOth4.DistinctField = ""
        Me.txtBoxOth4.Height = 0.1875!
        Me.txtBoxOth4.Left = 6.455!
        Me.txtBoxOth4.Name = "txtBoxOth4"
        Me.txtBoxOth4.Style = "color: Black; font-size: 8.25pt; text-align: left; ddo-char-set: 1"
        Me.txtBoxOth4.SummaryGroup = ""
        Me.txtBoxOth4.Text = Nothing
        Me.txtBoxOth4.Top = 2.329!
        Me.txtBoxOth4.Width = 0.423!
        '
        'txtBoxOthAmt4
        '
        Me.txtBoxOthAmt4.DataField = ""
        Me.txtBoxOthAmt4.DistinctField = ""
        Me.txtBoxOthAmt4.Height = 0.188!
        Me.txtBoxOthAmt4.Left = 7.033!
        Me.txtBoxOthAmt4.Name = "txtBoxOthAmt4"
        Me.txtBoxOthAmt4.Style = "font-size: 8.25pt; text-align: right"
        Me.txtBoxOthAmt4.SummaryGroup = ""
        Me.txtBoxOthAmt4.Text = "0   00"
        Me.txtBoxOthAmt4.Top = 2.329!
        Me.txtBoxOthAmt4.Width = 1.063!
        '
        'rptRL1Slip_Pg2_2024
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
        Me.PrintWidth = 8.5!
        Me.Sections.Add(Me.Detail)
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule(resources.GetString("$this.StyleSheet"), "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 16pt; font-size-adjust: inherit; font-stretch: inherit", "Heading1", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: Arial; font-style: italic; font-variant: inherit; font-weight: bold; font-size:" &
            " 14pt; font-size-adjust: inherit; font-stretch: inherit", "Heading2", "Normal"))
        Me.StyleSheet.Add(New DDCssLib.StyleSheetRule("font-family: inherit; font-style: inherit; font-variant: inherit; font-weight: bold; font-si" &
            "ze: 13pt; font-size-adjust: inherit; font-stretch: inherit", "Heading3", "Normal"))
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
        CType(Me.txtSin2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSin3, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.txtBoxP1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxQ1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxW1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxR1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOCode, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRef1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.lblAuth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOldRL1No1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRL1NumberXML, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRL1Type, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.imgStamp, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxBB1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOth4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBoxOthAmt4, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    ''' <summary>
    ''' InitializeComponent must run before any report event fires, or the handlers would get unset
    ''' controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Returns the report itself, so callers holding only IRL1SlipReport can run or export it.
    ''' </summary>
    Public ReadOnly Property Report As GrapeCity.ActiveReports.SectionReport Implements IRL1SlipReport.Report

        Get
            ' The same instance is returned, so anything done through the interface acts on this
            ' report.
            Return Me
        End Get

    End Property

    ''' <summary>
    ''' ActiveReports raises ReportStart once, before the first FetchData, so the handler gets every
    ''' control before any record exists.
    ''' </summary>
    Private Sub Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart

        ' Every argument is positional. The Nothing entries fill slots for controls this page does
        ' not have. Swapping two boxes would print one amount in the other's place without any
        ' error.
        Call mgrGXRL1.ReportStartHandler(lblAuth1, txtSeqNo1, txtOldRL1No1, txtRL1NumberXML, txtRL1Type, (Nothing, Nothing), txtEmployeeName, (Nothing, Nothing, Nothing, Nothing, Nothing), (txtEmployeeAddress1, txtEmployeeAddress2, txtEmployeeAddress3), txtEmployerName, (Nothing, Nothing, Nothing, Nothing, Nothing), (txtEmployerAddress1, txtEmployerAddress2, txtEmployerAddress3), (txtSin1, txtSin2, txtSin3), txtBoxOCode, txtBoxA1, txtBoxB1, txtBoxBB1, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1, txtBoxW1)

    End Sub


    ''' <summary>
    ''' Runs for each record before that record's Detail_Format. The four other-income pairs are
    ''' handed over here, once per record, not at report start.
    ''' </summary>
    Private Sub rptRL1Slip_Pg2_2024_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData

        ' At end of data no slip is loaded, and mobjRL1 keeps the last one.
        If eArgs.EOF Then Return

        ' This must be set before Detail_Format runs for the same record, because that handler
        ' reads mobjRL1 and not the event arguments.
        mobjRL1 = Me.CurrentSlip()

        ' The page has four code and amount pairs, so at most four other-income entries can print
        ' here.
        Call mgrGXRL1.FetchDataHandler(mobjRL1,
                                       (txtBoxOth1, txtBoxOthAmt1),
                                       (txtBoxOth2, txtBoxOthAmt2),
                                       (txtBoxOth3, txtBoxOthAmt3),
                                       (txtBoxOth4, txtBoxOthAmt4))

    End Sub

    ''' <summary>
    ''' Runs each time the Detail is formatted after a fetch. It passes the stored slip, then
    ''' imgStamp and lblAuth1, then the amount boxes, then the SIN boxes. Two Nothing slots follow
    ''' txtBoxOthAmt4 and one follows txtSin3.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format

        ' The box order must match the handler's parameter order, as in ReportStart. The Nothing
        ' slots stand for controls this page lacks.
        Call mgrGXRL1.DetailFormatHandler(mobjRL1, imgStamp, lblAuth1, txtBoxA1, txtBoxB1, txtBoxBB1, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1, txtBoxW1, txtBoxOthAmt1, txtBoxOthAmt2, txtBoxOthAmt3, txtBoxOthAmt4, Nothing, Nothing, txtSin1, txtSin2, txtSin3, Nothing)

    End Sub
End Class
