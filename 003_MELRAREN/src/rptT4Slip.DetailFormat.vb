' Formats the detail section of the T4 slip each time it is laid out, all in one event handler.
' Each amount box, along with its "_2" copy, is passed to SetTextFormatted in one of two ways:
' with a companion "D" box, or with a Boolean flag and a four-space string. When the shared flag
' mblnIsFirstPage is True, the handler then builds hyperlink strings from the shared mobjT4 object
' for the boxes that have a "D" companion. The formatting calls run before the hyperlink block,
' and both depend on state set outside this method.
Imports Newtonsoft.Json
Imports AECommon.UtilMath
Imports AECommon.UtilFile
Imports AECommon.UtilNumeric
Imports AECommon.UtilReports
Imports MELRAREN.Reports.T4.modT4Extensions

Partial Class rptT4Slip
	Inherits GrapeCity.ActiveReports.SectionReport

#Region "Global variables"
#End Region

#Region "Private Methods"

	Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
		' Boxes with a "D" companion are paired with it here. The same boxes later receive
		' hyperlinks, so a box added to this list usually needs an entry in the hyperlink block as
		' well.
		Call txtBox14.SetTextFormatted(txtBox14D)
		Call txtBox14.SetTextFormatted(txtBox14D)
		Call txtBox14_2.SetTextFormatted(txtBox14_2D)

		Call txtBox16.SetTextFormatted(txtBox16D)
		Call txtBox16_2.SetTextFormatted(txtBox16_2D)
		Call txtBox16a.SetTextFormatted(txtBox16aD)
		Call txtBox16a_2.SetTextFormatted(txtBox16a_2D)
		Call txtBox17.SetTextFormatted(txtBox17D)
		Call txtBox17_2.SetTextFormatted(txtBox17_2D)
		Call txtBox17a.SetTextFormatted(txtBox17aD)
		Call txtBox17a_2.SetTextFormatted(txtBox17a_2D)

		Call txtBox18.SetTextFormatted(txtBox18D)
		Call txtBox18_2.SetTextFormatted(txtBox18_2D)

		' These boxes have no "D" companion. They are called with False and a four-space string,
		' so their formatting never depends on the page flag.
		Call txtBox20.SetTextFormatted(False, "    ")
		Call txtBox20_2.SetTextFormatted(False, "    ")

		Call txtBox22.SetTextFormatted(txtBox22D)
		Call txtBox22_2.SetTextFormatted(txtBox22_2D)

		Call txtBox44.SetTextFormatted(False, "    ")
		Call txtBox44_2.SetTextFormatted(False, "    ")
		Call txtBox46.SetTextFormatted(False, "    ")
		Call txtBox46_2.SetTextFormatted(False, "    ")

		Call txtBox52.SetTextFormatted(False, "    ")
		Call txtBox52_2.SetTextFormatted(False, "    ")

		Call txtBox55.SetTextFormatted(txtBox55D)
		Call txtBox55_2.SetTextFormatted(txtBox55_2D)

		Call txtBox56.SetTextFormatted(False, "    ")
		Call txtBox56_2.SetTextFormatted(False, "    ")

		' Boxes 24 and 26 pass mblnIsFirstPage instead of False, so their formatting can differ
		' between the first page and later pages. They receive no hyperlink.
		Call txtBox24.SetTextFormatted(mblnIsFirstPage, "    ")
		Call txtBox24_2.SetTextFormatted(mblnIsFirstPage, "    ")
		Call txtBox26.SetTextFormatted(mblnIsFirstPage, "    ")
		Call txtBox26_2.SetTextFormatted(mblnIsFirstPage, "    ")

		' The six "other amount" slots and their "_2" copies follow the same False and four-space
		' pattern as boxes 20, 44 and 52.
		Call txtBoxOthAmt1.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt1_2.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt2.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt2_2.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt3.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt3_2.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt4.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt4_2.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt5.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt5_2.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt6.SetTextFormatted(False, "    ")
		Call txtBoxOthAmt6_2.SetTextFormatted(False, "    ")

		' On pages after the first, this method leaves every HyperLink property untouched. mobjT4
		' is read only inside this block, so it must be set before the first page is formatted.
		If mblnIsFirstPage Then
			' Each link joins four fields with semicolons, using & string conversion: 17, the
			' employee ID, the employer year and a per-box number. For employee ID 501 and
			' employer year 9, this line yields "17;501;9;4". A box and its "_2" copy always share
			' the same last field.
			txtBox14.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 4
			txtBox14_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 4
			txtBox16.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 9
			txtBox16_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 9
			txtBox16a.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 10
			txtBox16a_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 10
			txtBox17.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 13
			txtBox17_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 13
			txtBox17a.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 14
			txtBox17a_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 14
			txtBox18.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 5
			txtBox18_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 5
			txtBox22.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 17
			txtBox22_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 17
			txtBox55.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 7
			txtBox55_2.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 7
			' The "D" companions get exactly the same link strings as their main boxes. For
			' example, txtBox14D carries the same string as txtBox14, so either part of a pair
			' holds an identical link.
			txtBox14D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 4
			txtBox14_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 4
			txtBox16D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 9
			txtBox16_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 9
			txtBox16aD.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 10
			txtBox16a_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 10
			txtBox17D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 13
			txtBox17_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 13
			txtBox17aD.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 14
			txtBox17a_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 14
			txtBox18D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 5
			txtBox18_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 5
			txtBox22D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 17
			txtBox22_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 17
			txtBox55D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 7
			txtBox55_2D.HyperLink = 17 & ";" & mobjT4.EmployeeID & ";" & mobjT4.EmployerYear & ";" & 7
		End If
	End Sub
#End Region

End Class
