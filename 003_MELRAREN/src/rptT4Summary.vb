' Renders one detail section of year-level amount boxes for a set of employees. At ReportStart,
' SetDataFields attaches a field name to each text box; in ActiveReports, Detail.Format then fires
' before Detail.BeforePrint. Format rewrites each amount through the FormatAmountBox overloads,
' either splitting whole and cents across a pair of boxes or spacing them apart in one box.
' BeforePrint gives each paired amount box a hyperlink string built from the year and the employee
' ID list. Year and EmployeeIDs must be assigned before the report runs, because BeforePrint reads
' both.
Imports MELRAREN.Reports

Friend Class rptT4Summary
	Private mintYear As Integer

	Public WriteOnly Property Year As Integer
		Set
			mintYear = Value
		End Set
	End Property

	Private mlstEmployeeIDs As List(Of String)
	Public WriteOnly Property EmployeeIDs As List(Of String)
		Set
			mlstEmployeeIDs = Value
		End Set
	End Property

    ''' <summary>
    ''' Boxes given a second control show dollars and cents in separate boxes; only 18 and 19 print
    ''' a zero instead of going blank.
    ''' </summary>
    Private Sub Detail_Format(sender As Object, e As EventArgs) Handles Detail.Format
        FormatAmountBox(txtBox14, txtBox14D)
        FormatAmountBox(txtBox16, txtBox16D)
        FormatAmountBox(txtBox16a, txtBox16aD)
        FormatAmountBox(txtBox18, txtBox18D, True)
        FormatAmountBox(txtBox19, txtBox19D, True)
        FormatAmountBox(txtBox20)
        FormatAmountBox(txtBox22, txtBox22D)
        FormatAmountBox(txtBox27, txtBox27D)
        FormatAmountBox(txtBox27a, txtBox27aD)
        FormatAmountBox(txtBox52)
        FormatAmountBox(txtBox80)
        FormatAmountBox(txtBox82)
        FormatAmountBox(txtBoxDiff)
        FormatAmountBox(txtBox84)
        FormatAmountBox(txtBox86)
    End Sub

	Private Sub Detail_BeforePrint(sender As Object, e As EventArgs) Handles Detail.BeforePrint
		' Joins the IDs into one comma list, then cuts the trailing comma, so IDs "A" and "B" give
		' "A,B".
		Dim strIDs As String = String.Empty
		For Each strID As String In mlstEmployeeIDs
			strIDs &= strID & ","
		Next
		strIDs = strIDs.Substring(0, strIDs.Length - 1)
		' Each link is four semicolon-separated parts: 18, the ID list, the year, and a per-box
		' number. Both boxes of a pair carry the same string, so either box links to the same
		' target.
		txtBox14.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 4
		txtBox16.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 9
        txtBox16a.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 10
		txtBox27.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 11
        txtBox27a.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 12
        txtBox18.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 5
		txtBox19.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 6
        txtBox22.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 17

        txtBox14D.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 4
		txtBox16D.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 9
        txtBox16aD.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 10
        txtBox27D.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 11
        txtBox27aD.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 12
        txtBox18D.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 5
		txtBox19D.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 6
        txtBox22D.HyperLink = 18 & ";" & strIDs & ";" & mintYear & ";" & 17
    End Sub

	Private Sub FormatAmountBox(ByVal ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox, ByVal ctlD As GrapeCity.ActiveReports.SectionReportModel.TextBox, Optional blnShowZero As Boolean = False)
		' The bound value is read back as a Decimal, so formatting happens after the data for the
		' row is in the box.
		Dim decValue As Decimal = ctl.Value
		If decValue = 0 And (Not blnShowZero) Then
			ctl.Text = ""
			ctlD.Text = ""
		Else
			Dim decWholeNumberPortion As Decimal = Math.Truncate(decValue)
            Dim decCents = (decValue - decWholeNumberPortion) * 100

            ' Format(0, "##,###,###") yields an empty string, so a shown zero is written as "0" by
            ' hand; the cents box then reads "00". For 1234.56, the whole part 1234 gives "1,234"
            ' and the cents part 0.56 * 100 gives "56".
            ctl.Text = If(decValue = 0, "0", Format(decWholeNumberPortion, "##,###,###"))
            ctlD.Text = Format(decCents, "00")
        End If
	End Sub

    Private Sub FormatAmountBox(ByVal ctl As GrapeCity.ActiveReports.SectionReportModel.TextBox, Optional ByVal blnShowZero As Boolean = False)
        Dim decValue As Decimal = ctl.Value
        If decValue = 0 And (Not blnShowZero) Then
            ctl.Text = ""
        Else
            ' The decimal separator is replaced with four spaces, so whole and cents sit apart in
            ' one box, and negative values appear in parentheses. With IsEnglish true, 1234.5
            ' becomes "1,234.50" and then "1,234    50".
            Dim sep As String = If(glbCulture.IsEnglish, ".", ",")
            ctl.Text = Format(ctl.Value, "##,###,###.00;(##,###,###.00)").Replace(sep, "    ")
        End If
    End Sub

    Private Sub rptT4Summary_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        SetDataFields()
    End Sub

    ''' <summary>
    ''' Every box handled in Detail_Format or Detail_BeforePrint gets its field here, along with the
    ''' name, address, account, contact and SIN boxes.
    ''' </summary>
    Private Sub SetDataFields()
        txtYear.SetField("Year", "")
        txtName.SetField("Name", "")
        txtAddress1.SetField("Address1", "")
        txtAddress2.SetField("Address2", "")
        txtAddress3.SetField("Address3", "")
        txtBox88.SetField("Box88", "")
        txtBox14.SetField("Box14", "")
        txtPayrollAccountNumber.SetField("PayrollAccountNumber", "")
        txtBox20.SetField("Box20", "")
        txtBox52.SetField("Box52", "")
        txtBox16.SetField("Box16", "")
        txtBox16a.SetField("Box16a", "")
        txtBox27.SetField("Box27", "")
        txtBox27a.SetField("Box27a", "")
        txtBox18.SetField("Box18", "")
        txtBox19.SetField("Box19", "")
        txtBox22.SetField("Box22", "")
        txtBox80.SetField("Box80", "")
        txtBox82.SetField("Box82", "")
        txtBoxDiff.SetField("BoxDiff", "")
        txtBox84.SetField("Box84", "")
        txtBox86.SetField("Box86", "")
        txtProprietor1SIN.SetField("Proprietor1SIN", "")
        txtContactName.SetField("ContactName", "")
        txtContactTelephoneNumberFull.SetField("ContactTelephoneNumberFull", "")
        txtContactExtensionNumber.SetField("ContactExtensionNumber", "")
        txtProprietor2SIN.SetField("Proprietor2SIN", "")
    End Sub
End Class
