' Lays out page one of a 2024 RL-1 slip as an ActiveReports section report, handing its own
' controls to routines in mgrGXRL1 at three points. ReportStart passes the labels and boxes once,
' FetchData records the current slip and its four other-box pairs for each record, and
' Detail.Format then renders that recorded slip.
Imports GrapeCity.ActiveReports
Imports GrapeCity.ActiveReports.Export.Pdf
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports.SectionReportModel
Imports MELRAREN.Reports.RL1

Partial Class rptRL1Slip_Pg1_2024
    Inherits SectionReport
    Implements IRL1SlipReport
#Region "  Class Scope Declarations  "
    ''' <summary>
    ''' Set in FetchData and read in Detail_Format, so the detail section formats whichever slip was
    ''' fetched last.
    ''' </summary>
    Private mobjRL1 As clsLinqRL1
#End Region

    Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub
    ''' <summary>
    ''' Returns the report itself so that callers working through IRL1SlipReport can run or export
    ''' it.
    ''' </summary>
    Public ReadOnly Property Report As SectionReport Implements IRL1SlipReport.Report
        Get
            Return Me
        End Get
    End Property
    Private Sub Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        ' Nothing is passed for three slots this layout leaves unfilled, and the tuples group the
        ' name, address and SIN parts.
        mgrGXRL1.ReportStartHandler(
            lblAuthorization,
            txtRL1Number,
            txtRL1NumberOld,
            txtRL1NumberXML,
            txtRL1Type,
            (txtEmployeeFirstName, txtEmployeeLastName),
            Nothing,
            (txtEmployeeAddress1, Me.txtEmployeeAddress2, Me.txtEmployeeTown, Me.txtEmployeeProvince, Me.txtEmployeePostalCode),
            Nothing,
            txtEmployerName,
            (txtEmployerAddress1, txtEmployerAddress2, txtEmployerTown, txtEmployerProvince, txtEmployerPostalCode),
            Nothing,
            (txtSin1, txtSin2, txtSin3),
            txtBoxOCode,
            txtBoxA1, txtBoxB1, txtBoxBB1, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1,
            txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1, txtBoxW1)


    End Sub

    Private Sub rptRL1Slip_Pg1_2024_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' When EOF is true, no slip is fetched and mobjRL1 keeps its earlier value.
        If eArgs.EOF = False Then
            mobjRL1 = Me.CurrentSlip
            mgrGXRL1.FetchDataHandler(mobjRL1,
              (txtBoxOth1, txtBoxOthAmt1),
              (txtBoxOth2, txtBoxOthAmt2),
              (txtBoxOth3, txtBoxOthAmt3),
              (txtBoxOth4, txtBoxOthAmt4)
            )
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' The box controls given at ReportStart are passed again, along with the four other-amount
        ' boxes, both postal codes, the SIN parts, the stamp image and the barcode picture.
        mgrGXRL1.DetailFormatHandler(mobjRL1, imgStamp, Me.lblAuthorization,
        Me.txtBoxA1, Me.txtBoxB1, Me.txtBoxBB1, Me.txtBoxC1, Me.txtBoxD1, Me.txtBoxE1, Me.txtBoxF1, Me.txtBoxG1, Me.txtBoxH1, Me.txtBoxI1, Me.txtBoxJ1, Me.txtBoxK1, Me.txtBoxL1, Me.txtBoxM1, Me.txtBoxN1,
        Me.txtBoxO1, Me.txtBoxP1, Me.txtBoxQ1, Me.txtBoxR1, Me.txtBoxS1, Me.txtBoxT1, Me.txtBoxV1, Me.txtBoxW1,
        Me.txtBoxOthAmt1, Me.txtBoxOthAmt2, Me.txtBoxOthAmt3, Me.txtBoxOthAmt4, Me.txtEmployeePostalCode, Me.txtEmployerPostalCode, Me.txtSin1, Me.txtSin2, Me.txtSin3, Me.picBarCode)
    End Sub


End Class
