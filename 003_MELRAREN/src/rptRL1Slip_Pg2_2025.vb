' Fills a page-two RL-1 slip layout by handing its controls to the shared mgrGXRL1 handlers at
' three points in the section report's run: report start, each fetched record and detail
' formatting. FetchData stores the current slip in mobjRL1, and Detail_Format reads it, so
' formatting depends on a fetch having run first.
Imports MELRAREN.Reports.RL1.modRL1Extensions
Imports GrapeCity.ActiveReports.SectionReportModel

Friend Class rptRL1Slip_Pg2_2025
    Implements IRL1SlipReport

    ''' <summary>
    ''' Slip for the record being printed; it is set in FetchData and read in Detail_Format.
    ''' </summary>
    Private mobjRL1 As clsLinqRL1

	Public Sub New()
		InitializeComponent()
	End Sub

	Private Sub Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
		' Nothing marks a field this layout does not have, and the tuples group multi-part address
		' and SIN boxes.
		mgrGXRL1 _
		.ReportStartHandler(lblAuth1, txtSeqNo1, txtOldRL1No1, txtRL1NumberXML, txtRL1Type,
						Nothing, txtEmployeeName, Nothing, (txtEmployeeAddress1, txtEmployeeAddress2, txtEmployeeAddress3),
						txtEmployerName, Nothing, (txtEmployerAddress1, txtEmployerAddress2, txtEmployerAddress3),
						(txtSin1, txtSin2, txtSin3),
						txtBoxOCode,
						txtBoxA1, txtBoxB1, txtBoxBB1, txtBoxC1, txtBoxD1,
						txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1,
						txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1,
						txtBoxO1, txtBoxP1, txtBoxQ1,
						txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1,
						txtBoxW1)
	End Sub

	Private Sub rptRL1Slip_Pg2_2024_FetchData(sender As Object, eArgs As GrapeCity.ActiveReports.SectionReport.FetchEventArgs) Handles Me.FetchData
		' At end of data no slip is read, so mobjRL1 keeps the last slip.
		If Not eArgs.EOF Then
			Me.mobjRL1 = Me.CurrentSlip()
			' Each tuple pairs a code box with its amount box for up to four other entries.
			mgrGXRL1 _
            .FetchDataHandler(mobjRL1, {(txtBoxOth1, txtBoxOthAmt1),
                                       (txtBoxOth2, txtBoxOthAmt2),
                                       (txtBoxOth3, txtBoxOthAmt3),
                                       (txtBoxOth4, txtBoxOthAmt4)})
		End If
	End Sub

	''' <summary>
	''' This relies on mobjRL1 having been set by the preceding FetchData.
	''' </summary>
	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		mgrGXRL1 _
		.DetailFormatHandler(mobjRL1,
							imgStamp, lblAuth1,
							txtBoxA1, txtBoxB1, txtBoxBB1, txtBoxC1, txtBoxD1,
							txtBoxE1, txtBoxF1, txtBoxG1, txtBoxH1, txtBoxI1,
							txtBoxJ1, txtBoxK1, txtBoxL1, txtBoxM1, txtBoxN1,
							txtBoxO1, txtBoxP1, txtBoxQ1,
							txtBoxR1, txtBoxS1, txtBoxT1, txtBoxV1,
							txtBoxW1,
							txtBoxOthAmt1, txtBoxOthAmt2, txtBoxOthAmt3, txtBoxOthAmt4,
							 Nothing, Nothing,
							txtSin1, txtSin2, txtSin3, Nothing)
	End Sub

    Public ReadOnly Property Report As GrapeCity.ActiveReports.SectionReport Implements IRL1SlipReport.Report
        Get
            ' The report returns itself, so callers can reach it through IRL1SlipReport.
            Return Me
        End Get
    End Property

End Class
