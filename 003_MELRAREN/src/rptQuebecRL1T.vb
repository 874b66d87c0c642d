' Prints one slip per detail row from bound data. At report start, SetDataFields binds each text
' box to a clsLinqRL1.menmCols column through utlReport.SetField. For each detail, Detail_Format
' picks a stamp image from the slip code, rewrites amount boxes as spaced text, widens postal code
' spaces and draws a Data Matrix image from txtCodeText. Detail_BeforePrint then builds hyperlink
' strings from the employee ID and mintYear, so Year must be set before printing or the links
' carry 0.
Imports GrapeCity.ActiveReports.Document.Section
Imports BarcodeLib.Barcode

Partial Class rptQuebecRL1T
	''' <summary>
	''' Set only through Year and read only by Detail_BeforePrint.
	''' </summary>
	Private mintYear As Integer

	Public WriteOnly Property Year As Integer
		Set(value As Integer)
			mintYear = value
		End Set
	End Property

	Private Sub Report_ReportStart(sender As Object, e As System.EventArgs) Handles Me.ReportStart
		SetDataFields()
	End Sub

	Private Sub Detail_Format(sender As Object, e As System.EventArgs) Handles Detail.Format
		' txtCode holds the SlipCode column. Any code other than R, A or D leaves imgStamp as it
		' was after the previous detail.
		Select Case txtCode.Text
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
        FormatAmountBox(txtBoxBB1)
        FormatAmountBox(txtBoxC1)
        FormatAmountBox(txtBoxD1)
        FormatAmountBox(txtBoxE1)
        FormatAmountBox(txtBoxF1)
        FormatAmountBoxKeepZero(txtBoxG1)
        FormatAmountBox(txtBoxH1)
        FormatAmountBoxKeepZero(txtBoxI1)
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
        FormatAmountBox(txtBoxV1)
        FormatAmountBox(txtBoxW1)
        ' One space becomes four, for example "H2X 1Y4" becomes "H2X    1Y4".
        txtEmployeePostalCode.Text = txtEmployeePostalCode.Text.Replace(" ", "    ")
        txtEmployerPostalCode.Text = txtEmployerPostalCode.Text.Replace(" ", "    ")

        ' A new barcode is drawn for each detail, so each slip's image encodes only its own
        ' QRCodeText value.
        Dim objDataMatrix As DataMatrix = New DataMatrix

        objDataMatrix.BackgroundColor = Color.White
        objDataMatrix.Data = txtCodeText.Text
        objDataMatrix.Encoding = BarcodeLib.Barcode.DataMatrixEncoding.AutoSelect
        objDataMatrix.Format = BarcodeLib.Barcode.DataMatrixFormat.SquareAuto
        objDataMatrix.ImageFormat = System.Drawing.Imaging.ImageFormat.MemoryBmp

        picBarCode.Image = objDataMatrix.drawBarcode()
    End Sub

	Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
		' For employee ID "E12" with Year left unset, this gives "19;E12;0;4". Only the last
		' number differs between these five boxes.
		txtBoxA1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 4
		txtBoxB1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 13
        txtBoxC1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 5
        txtBoxE1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 18
        txtBoxH1.HyperLink = 19 & ";" & txtEmployeeID.Text & ";" & mintYear & ";" & 7
    End Sub

    Private Sub FormatAmountBox(ByVal ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox)
		' The zero test runs before any formatting, so a zero value shows as an empty box rather
		' than ".00".
		If CDec(ctl.Value) = Decimal.Zero Then
			ctl.Text = ""
		Else
			If glbCulture.IsEnglish Then
				' The decimal point becomes three spaces, so 1234.5 shows as "1,234   50" and
				' -12.5 as "(12   50)". Because the pattern has no forced integer digit, 0.5 shows
				' as "   50".
				ctl.Text = Format(ctl.Value, "##,###,###.00;(##,###,###.00)").Replace(".", "   ")
			Else
				' Here the thousands commas become three spaces and the point stays, so 1234.5
				' shows as "1   234.50".
				ctl.Text = Format(ctl.Value, "##,###,###.00;(##,###,###.00)").Replace(",", "   ")
			End If
		End If
	End Sub

    Private Sub FormatAmountBoxKeepZero(ByVal ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox)
        If glbCulture.IsEnglish Then
            ' The "0" before the point forces a leading digit, so zero shows as "0    00" in
            ' English and 0.5 as "0    50". The separator becomes four spaces here, not three.
            ctl.Text = Format(ctl.Value, "##,###,##0.00;(##,###,##0.00)").Replace(".", "    ")
        Else
            ctl.Text = Format(ctl.Value, "##,###,##0.00;(##,###,##0.00)").Replace(",", "    ")
        End If
    End Sub

    Private Sub SetDataFields()
		' ReportStart runs this once, before any Detail event reads these boxes.
		utlReport.SetField(txtEmployeeID, clsLinqRL1.menmCols.EmployeeID, "")
		utlReport.SetField(txtEmployeeFirstName, clsLinqRL1.menmCols.EmployeeFirstName, "")
		utlReport.SetField(txtEmployeeLastName, clsLinqRL1.menmCols.EmployeeLastName, "")
		utlReport.SetField(txtEmployeeAddress1, clsLinqRL1.menmCols.EmployeeAddress1, "")
		utlReport.SetField(txtEmployeeAddress2, clsLinqRL1.menmCols.EmployeeAddress2, "")
		utlReport.SetField(txtEmployeeTown, clsLinqRL1.menmCols.EmployeeCity, "")
		utlReport.SetField(txtEmployeeProvince, clsLinqRL1.menmCols.EmployeeProvince, "")
		utlReport.SetField(txtEmployeePostalCode, clsLinqRL1.menmCols.EmployeePostalCode, "")

		utlReport.SetField(txtEmployerName, clsLinqRL1.menmCols.EmployerName, "")
		utlReport.SetField(txtEmployerAddress1, clsLinqRL1.menmCols.EmployerAddress1, "")
		utlReport.SetField(txtEmployerAddress2, clsLinqRL1.menmCols.EmployerAddress2, "")
		utlReport.SetField(txtEmployerTown, clsLinqRL1.menmCols.EmployerCity, "")
		utlReport.SetField(txtEmployerProvince, clsLinqRL1.menmCols.EmployerProvince, "")
		utlReport.SetField(txtEmployerPostalCode, clsLinqRL1.menmCols.EmployerPostalCode, "")

		utlReport.SetField(txtSeqNo1, clsLinqRL1.menmCols.RL1NumberBox, "")
		utlReport.SetField(txtSin1, clsLinqRL1.menmCols.EmployeeSIN, "")

		utlReport.SetField(txtBoxA1, clsLinqRL1.menmCols.BoxA, "")
		' Box B is fed from the BoxBA column and the separate BB box from BoxBB.
		utlReport.SetField(txtBoxB1, clsLinqRL1.menmCols.BoxBA, "")
		utlReport.SetField(txtBoxBB1, clsLinqRL1.menmCols.BoxBB, "")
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
		utlReport.SetField(txtBoxS1, clsLinqRL1.menmCols.BoxS, "")
		utlReport.SetField(txtBoxN1, clsLinqRL1.menmCols.BoxN, "")
		utlReport.SetField(txtBoxT1, clsLinqRL1.menmCols.BoxT, "")
		utlReport.SetField(txtBoxO1, clsLinqRL1.menmCols.BoxO, "")
		utlReport.SetField(txtBoxP1, clsLinqRL1.menmCols.BoxP, "")
		utlReport.SetField(txtBoxQ1, clsLinqRL1.menmCols.BoxQ, "")
		utlReport.SetField(txtBoxV1, clsLinqRL1.menmCols.BoxV, "")
		utlReport.SetField(txtBoxW1, clsLinqRL1.menmCols.BoxW, "")
		utlReport.SetField(txtBoxR1, clsLinqRL1.menmCols.BoxR, "")
		' txtCode1 takes BoxOCode, which is a separate column from the SlipCode bound to txtCode
		' below.
		utlReport.SetField(txtCode1, clsLinqRL1.menmCols.BoxOCode, "")
        utlReport.SetField(lblAuth1, clsLinqRL1.menmCols.Authorization, "")

        utlReport.SetField(txtOldRL1No1, clsLinqRL1.menmCols.RL1NumberOldBox, "")
        utlReport.SetField(TextBox18, clsLinqRL1.menmCols.RL1NumberXMLBox, "")

        utlReport.SetField(txtCode, clsLinqRL1.menmCols.SlipCode, "")
        ' Detail_Format reads this value as the Data Matrix content.
        utlReport.SetField(txtCodeText, clsLinqRL1.menmCols.QRCodeText, "")
    End Sub
End Class
