' Lays out page one of an RL1 slip by handing its controls to shared handlers on mgrGXRL1 at three
' points in the report's run. At report start it passes the authorization label, slip-number
' fields, employee and employer name and address fields, SIN parts and box fields. On each fetch
' it reads the current slip into mobjRL1 and passes it with four label/amount pairs. On detail
' format it passes that same slip with the stamp image, amounts, postal codes, SIN parts and
' barcode, so formatting depends on a fetch having run first.
Imports GrapeCity.ActiveReports.SectionReportModel

Partial Class rptRL1Slip_Pg1_2025
    Implements IRL1SlipReport

    ''' <summary>
    ''' Shared between FetchData and Detail_Format; Nothing until the first record is fetched.
    ''' </summary>
    Private mobjRL1 As clsLinqRL1

    Sub New()
        MyBase.New()
        Me.InitializeComponent()
    End Sub

    Public ReadOnly Property Report As GrapeCity.ActiveReports.SectionReport Implements IRL1SlipReport.Report
        Get
            ' Returns this instance, so callers holding only IRL1SlipReport can still reach the
            ' SectionReport.
            Report = Me
        End Get
    End Property

    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.ReportStart
        ' Tuples group name, address and SIN parts; the three Nothing arguments leave those slots
        ' unfilled for this layout.
        mgrGXRL1.ReportStartHandler(lblAuthorization,
                           txtRL1Number, txtRL1NumberOld, txtRL1NumberXML, txtRL1Type,
                           (txtEmployeeFirstName, txtEmployeeLastName),
                           Nothing,
                           (txtEmployeeAddress1, txtEmployeeAddress2, txtEmployeeTown, txtEmployeeProvince, txtEmployeePostalCode),
                           Nothing,
                           txtEmployerName, (txtEmployerAddress1, txtEmployerAddress2, txtEmployerTown, txtEmployerProvince, txtEmployerPostalCode),
                           Nothing,
                           (txtSin1, txtSin2, txtSin3),
                           txtBoxOCode, txtBoxA1, txtBoxB1, txtBoxBB1, txtBoxC1, txtBoxD1, txtBoxE1,
                           txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1, txtBoxW1)
    End Sub
    Private Sub rptRL1Slip_Pg1_2024_FetchData(ByVal sender As Object, ByVal eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles MyBase.FetchData
        ' At EOF the slip is not reread, so mobjRL1 keeps the last record's slip.
        If eArgs.EOF Then
            Exit Sub
        Else
            mobjRL1 = MELRAREN.Reports.RL1.modRL1Extensions.CurrentSlip(Me)
            mgrGXRL1.FetchDataHandler(mobjRL1,
              (txtBoxOth1, txtBoxOthAmt1),
              (txtBoxOth2, txtBoxOthAmt2),
              (txtBoxOth3, txtBoxOthAmt3),
              (txtBoxOth4, txtBoxOthAmt4))
        End If
    End Sub

    Private Sub Detail_Format(ByVal sender As Object, ByVal e As EventArgs) Handles Detail.Format
        ' Uses whatever slip the most recent FetchData stored.
        mgrGXRL1.DetailFormatHandler(mobjRL1,
                            imgStamp,
                            lblAuthorization,
                            txtBoxA1, txtBoxB1, txtBoxBB1, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1,
                            txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1,
                            txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1, txtBoxW1, txtBoxOthAmt1, txtBoxOthAmt2, txtBoxOthAmt3,
                            txtBoxOthAmt4, txtEmployeePostalCode, txtEmployerPostalCode, txtSin1, txtSin2, txtSin3, picBarCode)
    End Sub
End Class
