' Builds page 2 of the 2023 RL1 slip by handing its own controls to shared handlers in mgrGXRL1.
' ReportStart passes the labels and text boxes for setup, FetchData loads the current slip and
' fills the four other-code and amount pairs, and Detail_Format formats the stamp, boxes and SIN.
' The mobjRL1 field carries the slip from FetchData to Detail_Format, so formatting relies on
' FetchData having run first for that record.
Imports GrapeCity.ActiveReports.Document
Imports MELRAREN.Reports.RL1

Partial Class rptRL1Slip_Pg2_2023
    Implements IRL1SlipReport
    'This report uses the mgrGXRL1 class. It just contains the common methods and layouts
    'for both page 1 and page 2 of the standard GX RL1 slip
    Private mobjRL1 As clsLinqRL1

    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Lets callers that only know IRL1SlipReport run this page as a SectionReport.
    ''' </summary>
    Public ReadOnly Property Report As GrapeCity.ActiveReports.SectionReport Implements IRL1SlipReport.Report
        Get
            Return Me
        End Get
    End Property

    Private Sub Report_ReportStart(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.ReportStart
        ' Nothing fills slots for which this page has no control. Address and SIN parts are passed
        ' as tuples.
        mgrGXRL1.ReportStartHandler(lblAuth1, txtSeqNo1, txtOldRL1No1, txtRL1Number,
        txtCode, Nothing, txtEmployeeName, Nothing, (txtEmployeeAddress1, txtEmployeeAddress2, txtEmployeeAddress3),
        txtEmployerName, Nothing, (txtEmployerAddress1, txtEmployerAddress2, txtEmployerAddress3),
        (txtSin1, txtSin2, txtSin3), txtBoxOCode, txtBoxA1, txtBoxB1, Nothing, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1,
            txtBoxV1, txtBoxW1)
    End Sub

	Private Sub rptRL1Slip_Pg2_2023_FetchData(sender As Object, eArgs As FetchEventArgs) Handles Me.FetchData

		' At end of data no new slip is loaded, so mobjRL1 keeps the previous record's slip.
		If eArgs.EOF Then
			Exit Sub
		End If
		' Kept in a field so that Detail_Format formats the same slip that was just fetched.
		mobjRL1 = Me.CurrentSlip()
		mgrGXRL1.FetchDataHandler(mobjRL1, {(txtBoxOth1, txtBoxOthAmt1), (txtBoxOth2, txtBoxOthAmt2), (txtBoxOth3, txtBoxOthAmt3), (txtBoxOth4, txtBoxOthAmt4)})

	End Sub

	Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
		mgrGXRL1.DetailFormatHandler(mobjRL1, imgStamp, lblAuth1, txtBoxA1, txtBoxB1, Nothing, txtBoxC1, txtBoxD1, txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1, txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1, txtBoxO1, txtBoxP1, txtBoxQ1, txtBoxR1, txtBoxS1, txtBoxT1,
		txtBoxV1, txtBoxW1,
		txtBoxOthAmt1, txtBoxOthAmt2, txtBoxOthAmt3, txtBoxOthAmt4,
		Nothing, Nothing, txtSin1, txtSin2, txtSin3, Nothing)
	End Sub
End Class
