' Fills page one of an RL-1 slip as an ActiveReports section report, passing its controls to
' shared handlers in mgrGXRL1. ReportStart hands over the layout's controls once. Each FetchData
' call then takes the current slip and fills four other-box label and amount pairs. Detail.Format
' then formats the row from that same slip.
Imports GrapeCity.ActiveReports

Partial Friend Class rptRL1Slip_Pg1_2023
    Inherits GrapeCity.ActiveReports.SectionReport
    Implements IRL1SlipReport

    ''' <summary>
    ''' Returns the report itself, so code holding only the interface can run it.
    ''' </summary>
    Public ReadOnly Property Report As GrapeCity.ActiveReports.SectionReport Implements IRL1SlipReport.Report
        Get
            Return Me
        End Get
    End Property

    ''' <summary>
    ''' Set in FetchData and read in Detail_Format, so each row must be fetched before it is
    ''' formatted.
    ''' </summary>
    Private mobjRL1 As clsLinqRL1

    Private Sub Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        mgrGXRL1.ReportStartHandler(lblAuthorization, txtRL1Number, txtRL1NumberOld, txtRL1NumberXML, txtRL1Type, (txtEmployeeFirstName, txtEmployeeLastName), Nothing, (txtEmployeeAddress1, txtEmployeeAddress2, txtEmployeeTown, txtEmployeeProvince, txtEmployeePostalCode), Nothing, txtEmployerName, (txtEmployerAddress1, txtEmployerAddress2, txtEmployerTown, txtEmployerProvince, txtEmployerPostalCode), Nothing, (txtSin1, txtSin2, txtSin3), txtBoxOCode, txtBoxA1, txtBoxB1, Nothing, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1, txtBoxW1)
    End Sub

    Private Sub rptRL1Slip_Pg1_2023_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData
        ' At end of data nothing is fetched, and mobjRL1 keeps the previous slip.
        If Not eArgs.EOF Then
            mobjRL1 = Reports.RL1.CurrentSlip(Me)
            mgrGXRL1.FetchDataHandler(mobjRL1, (txtBoxOth1, txtBoxOthAmt1), (txtBoxOth2, txtBoxOthAmt2), (txtBoxOth3, txtBoxOthAmt3), (txtBoxOth4, txtBoxOthAmt4))
        End If
    End Sub

    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        mgrGXRL1.DetailFormatHandler(mobjRL1, imgStamp, lblAuthorization, txtBoxA1, txtBoxB1, Nothing, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1, txtBoxW1, txtBoxOthAmt1, txtBoxOthAmt2, txtBoxOthAmt3, txtBoxOthAmt4, txtEmployeePostalCode, txtEmployerPostalCode, txtSin1, txtSin2, txtSin3, picBarCode)
    End Sub
End Class
