' Fills and formats the detail section of an ActiveReports section report, one detail record at a
' time. At ReportStart, SetDataFields binds each text box to a column through utlReport.SetField.
' Detail_Format then reads the bound slip code to choose the stamp image and rewrites each amount
' box through FormatAmountBox. Detail_BeforePrint builds a semicolon-separated hyperlink for five
' amount boxes from the employee ID and the value written through Year, so Year should be set
' before the report runs.
Partial Class rptQuebecRL1Pg2
    ''' <summary>
    ''' Stays 0 unless Year is set, and is read only when building the hyperlinks.
    ''' </summary>
    Dim mintYear As Integer

    Public WriteOnly Property Year() As Integer
        Set(ByVal Value As Integer)
            mintYear = Value
        End Set
    End Property

    ''' <summary>
    ''' ReportStart runs before any detail record is formatted, so every binding is in place before
    ''' Detail_Format and Detail_BeforePrint read the controls.
    ''' </summary>
    Private Sub Report_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        ' txtCode already holds the bound SlipCode value here, because SetDataFields bound it at
        ' ReportStart.
        Dim strCode As String = txtCode.Text

        ' A code other than R, A or D matches no case and leaves imgStamp's image and visibility
        ' unchanged.
        Select Case strCode
            Case "R"
                imgStamp.Visible = False
            Case "A"
                imgStamp.Image = My.Resources.imgModified
                imgStamp.Visible = True
            Case "D"
                imgStamp.Image = My.Resources.imgCancelled
                imgStamp.Visible = True
        End Select

        FormatAmountBox(txtBoxA1)
        FormatAmountBox(txtBoxB1)
        FormatAmountBox(txtBoxC1)
        FormatAmountBox(txtBoxD1)
        FormatAmountBox(txtBoxE1)
        FormatAmountBox(txtBoxF1)
        FormatAmountBox(txtBoxG1, True)
        FormatAmountBox(txtBoxH1)
        FormatAmountBox(txtBoxI1, True)
        FormatAmountBox(txtBoxJ1)
        FormatAmountBox(txtBoxK1)
        FormatAmountBox(txtBoxL1)
        FormatAmountBox(txtBoxM1)
        FormatAmountBox(txtBoxN1)
        FormatAmountBox(txtBoxO1)
        FormatAmountBox(txtBoxP1)
        FormatAmountBox(txtBoxQ1)
        FormatAmountBox(txtBoxR1)
        FormatAmountBox(txtBoxS1)
        FormatAmountBox(txtBoxT1)
        FormatAmountBox(txtBoxU1)
        FormatAmountBox(txtBoxV1)
        FormatAmountBox(txtBoxW1)
    End Sub
    ''' <summary>
    ''' Runs after Detail_Format for the same record, so txtEmployeeID holds that record's bound
    ''' value.
    ''' </summary>
    Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
        ' With txtEmployeeID "105" and Year never set, this gives "19;105;0;4". Only A, B, C, E
        ' and H get links, and only the last number differs.
        txtBoxA1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 4
        txtBoxB1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 13
        txtBoxC1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 5
        txtBoxE1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 18
        txtBoxH1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 7
    End Sub
    Private Sub FormatAmountBox(ByVal ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox, Optional ByVal blnKeepZero As Boolean = False)
        ' Format takes positive;negative;zero sections, so negatives appear in parentheses, and in
        ' the default pattern the zero section "#" gives an empty string. Because that pattern has
        ' no 0 before the point, 0.5 becomes ".50" rather than "0.50". The decimal separator is
        ' then replaced by three spaces, so 1234.5 becomes "1,234   50" when the separator is a
        ' point.
        ctl.Text = Format(ctl.Value, If(blnKeepZero, "##,###,##0.00;(##,###,##0.00)", "##,###,###.00;(##,###,###.00);#")).Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, "   ")
    End Sub
    Private Sub SetDataFields()
        ' Detail_BeforePrint reads this bound value into every hyperlink.
        utlReport.SetField(txtEmployeeID, clsLinqRL1.menmCols.EmployeeID, "")
        utlReport.SetField(txtEmployeeAddress3, clsLinqRL1.menmCols.EmployeeAddress3Display, "")
        utlReport.SetField(txtEmployeeAddress2, clsLinqRL1.menmCols.EmployeeAddress2Display, "")
        utlReport.SetField(txtEmployeeAddress1, clsLinqRL1.menmCols.EmployeeAddress1Display, "")
        utlReport.SetField(txtEmployeeName, clsLinqRL1.menmCols.EmployeeFullName, "")
        utlReport.SetField(txtEmployerAddress2, clsLinqRL1.menmCols.EmployerAddress2Display, "")
        utlReport.SetField(txtEmployerAddress1, clsLinqRL1.menmCols.EmployerAddress1Display, "")
        utlReport.SetField(txtEmployerAddress3, clsLinqRL1.menmCols.EmployerAddress3Display, "")
        utlReport.SetField(txtEmployerName, clsLinqRL1.menmCols.EmployerName, "")
        utlReport.SetField(txtSeqNo1, clsLinqRL1.menmCols.RL1NumberBox, "")
        utlReport.SetField(txtSin1, clsLinqRL1.menmCols.EmployeeSIN, "")
        utlReport.SetField(txtBoxA1, clsLinqRL1.menmCols.BoxA, "")
        utlReport.SetField(txtBoxB1, clsLinqRL1.menmCols.BoxBA, "")
        utlReport.SetField(txtBoxC1, clsLinqRL1.menmCols.BoxC, "")
        utlReport.SetField(txtBoxD1, clsLinqRL1.menmCols.BoxD, "")
        utlReport.SetField(txtBoxE1, clsLinqRL1.menmCols.BoxE, "")
        utlReport.SetField(txtBoxF1, clsLinqRL1.menmCols.BoxF, "")
        utlReport.SetField(txtBoxG1, clsLinqRL1.menmCols.BoxG, "")
        utlReport.SetField(txtBoxH1, clsLinqRL1.menmCols.BoxH, "")
        utlReport.SetField(txtBoxI1, clsLinqRL1.menmCols.BoxI, "")
        utlReport.SetField(txtBoxJ1, clsLinqRL1.menmCols.BoxJ, "")
        utlReport.SetField(txtBoxK1, clsLinqRL1.menmCols.BoxK, "")
        utlReport.SetField(txtBoxL1, clsLinqRL1.menmCols.BoxL, "")
        utlReport.SetField(txtBoxM1, clsLinqRL1.menmCols.BoxM, "")
        utlReport.SetField(txtBoxN1, clsLinqRL1.menmCols.BoxN, "")
        utlReport.SetField(txtBoxS1, clsLinqRL1.menmCols.BoxS, "")
        utlReport.SetField(txtBoxT1, clsLinqRL1.menmCols.BoxT, "")
        utlReport.SetField(txtBoxO1, clsLinqRL1.menmCols.BoxO, "")
        utlReport.SetField(txtBoxP1, clsLinqRL1.menmCols.BoxP, "")
        utlReport.SetField(txtBoxQ1, clsLinqRL1.menmCols.BoxQ, "")
        utlReport.SetField(txtBoxV1, clsLinqRL1.menmCols.BoxV, "")
        utlReport.SetField(txtBoxW1, clsLinqRL1.menmCols.BoxW, "")
        utlReport.SetField(txtBoxR1, clsLinqRL1.menmCols.BoxR, "")
        ' txtCode1 takes BoxOCode. It is a different control from txtCode, which takes SlipCode on
        ' the last line and drives the stamp choice.
        utlReport.SetField(txtCode1, clsLinqRL1.menmCols.BoxOCode, "")
        utlReport.SetField(lblAuth1, clsLinqRL1.menmCols.Authorization, "")
        utlReport.SetField(txtOldRL1No1, clsLinqRL1.menmCols.RL1NumberOldBox, "")
        utlReport.SetField(txtRL1Number, clsLinqRL1.menmCols.RL1NumberXMLBox, "")
        utlReport.SetField(txtCode, clsLinqRL1.menmCols.SlipCode, "")

    End Sub
End Class
