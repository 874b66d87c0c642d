Imports System
Imports GrapeCityActiveReportsSectionReport = GrapeCity.ActiveReports.SectionReport
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Runtime.CompilerServices
Imports System.Xml

Namespace Reports.RL1
Module modRL1Extensions

    ''' <summary>
    ''' Widths handed to the sub-reports to size each printed character and decimal-point gap.
    ''' </summary>
    Public Const csngDefaultCharWidthInInches As Single = 1 / 10 '0.1 in = 1/10 inch for each character
    Public Const csngDefaultDigitWidthInInches As Single = 1 / 10 '0.1 in = 1/10 inch for each digit
    Public Const csngDefaultDecimalWidthInInches As Single = 18 / 100 '0.18 in = 18/100 inches for each decimal point "." (Courier News, Arial, etc)

    '----------------------------------------------------------------------------------------------------
    '   Sub:            CurrentSlip
    '   Description:    Gets the current slip from the "self" field
    '----------------------------------------------------------------------------------------------------
    <Extension()> Public Function CurrentSlip(rpt As IRL1SlipReport) As clsLinqRL1
        ' The Self field must hold a clsLinqRL1 or DirectCast throws.
        Return DirectCast(rpt.Report.Fields("Self").Value, clsLinqRL1)
    End Function

    '----------------------------------------------------------------------------------------------------
    '   Sub:            QuebecAccountNumberFirst10
    '   Description:    Gets the first 10 digits of the account number (at source)
    '----------------------------------------------------------------------------------------------------
    <Extension()> Public Function QuebecAccountNumberFirst10(objPayroll As clsGXPayrollSettings) As String
        ' A number shorter than 10 characters gives an empty string, not a partial one.
        Return If(objPayroll.QuebecAccountNumber.Length >= 10, objPayroll.QuebecAccountNumber.Substring(0, 10), String.Empty)
    End Function

    '----------------------------------------------------------------------------------------------------
    '   Sub:            QuebecAccountNumberLast4
    '   Description:    Gets the last 4 digits of the account number (at source)
    '----------------------------------------------------------------------------------------------------
    <Extension()> Public Function QuebecAccountNumberLast4(objPayroll As clsGXPayrollSettings) As String
        ' Takes everything from index 12, skipping the two characters after the first 10; this is
        ' exactly 4 characters only when the number has 16.
        Return If(objPayroll.QuebecAccountNumber.Length >= 16, objPayroll.QuebecAccountNumber.Substring(12), String.Empty)
    End Function

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetMoneyFormatted
    '   Description:    Sets a label as money, from an amount found in a field, with the decimal point replaced by 3 spaces
    '----------------------------------------------------------------------------------------------------
    Public Sub SetMoneyFormatted(rpt As GrapeCityActiveReportsSectionReport, lbl As Label, strField As String)
        ' A null field converts to 0 under CDec; DBNull throws.
        Dim dec As Decimal = CDec(rpt.Fields(strField).Value)
        ' Spaces replace the separator so cents fall in their own boxes: 1234.5 prints "1,234
        ' 50", and zero prints "   00".
        lbl.Text = Format(dec, "##,###,###.00").Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, "   ")
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetSINFormatted
    '   Description:    Sets a textbox as SIN, showing only a portion of the full SIN
    '----------------------------------------------------------------------------------------------------
    <Extension>
    Public Sub SetSINFormatted(txt As TextBox, intSegment As Integer)
        Dim strValue As String = CStr(txt.Value)
        ' Segments are 1-based, three characters each: "123456789" with segment 2 gives "456". A
        ' value too short for the segment is shown whole.
        txt.Text = If(strValue.Length >= (intSegment * 3), strValue.Substring((intSegment - 1) * 3, 3), strValue)
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetSubMoney
    '   Description:    Sets the SubReport as money
    '----------------------------------------------------------------------------------------------------
    Public Sub SetSubMoney(rpt As GrapeCityActiveReportsSectionReport, srpt As SubReport, strField As String, Optional fnc As Func(Of Decimal, Decimal) = Nothing)
        Dim dec As Decimal = CDec(rpt.Fields(strField).Value)
        ' A zero amount leaves the sub-report unset and the box blank; fnc runs only after this
        ' check, so a result of zero still prints.
        If dec <> 0 Then
            If fnc IsNot Nothing Then dec = fnc(dec)
            srpt.Report = New rptRL1Summary_SubMoney(dec, csngDefaultCharWidthInInches, csngDefaultDecimalWidthInInches)
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetSubText
    '   Description:    Sets the SubReport as text
    '----------------------------------------------------------------------------------------------------
    Public Sub SetSubText(rpt As GrapeCityActiveReportsSectionReport, srpt As SubReport, strField As String, Optional sngCharWidthInInches As Single = csngDefaultCharWidthInInches)
        Dim str As String = CStr(rpt.Fields(strField).Value)
        ' Blank or whitespace-only text leaves the sub-report unset; otherwise the text is passed
        ' untrimmed.
        If str.Trim <> String.Empty Then srpt.Report = New rptRL1Summary_SubText(str, sngCharWidthInInches)
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetSubStatementOfDuties
    '   Description:    Sets the SubReport's data source and report instance
    '----------------------------------------------------------------------------------------------------
    <Extension>
    Public Sub SetSubStatementOfDuties(srpt As SubReport, objDataSource As IEnumerable(Of mgrGXRL1.clsGXStatementOfDuties), rpt As GrapeCity.ActiveReports.SectionReport)
        rpt.DataSource = objDataSource
        srpt.Report = rpt
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            RightAlignSubMoney
    '   Description:    Right-aligns the money-formatted sub-reports in a given section
    '----------------------------------------------------------------------------------------------------
    <Extension>
    Public Sub RightAlignSubMoney(section As Section)
        ' Only sub-reports already holding a money report are adjusted; ToList takes them all
        ' before any width changes.
        Dim aryControls = (From sr In section.Controls.OfType(Of SubReport)() Select Report = sr, SubReport = TryCast(sr.Report, rptRL1Summary_SubMoney) Where SubReport IsNot Nothing).ToList
        For Each objControl In aryControls
            ' The right edge stays fixed while the width changes: Left 1 and Width 2 with
            ' TotalWidth 1.5 give Left 1.5.
            Dim sngRight As Single = objControl.Report.Left + objControl.Report.Width
            objControl.Report.Width = objControl.SubReport.TotalWidth
            objControl.Report.Left = sngRight - objControl.Report.Width
        Next
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetDrillDown
    '   Description:    Sets drilldown on a field, by: loading and hyperlink
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Sub SetDrillDown(txt As TextBox, strHyperLink As String, intHighlightColumn As Integer)
        ' The text is cleared and the link carries the highlight column: link "X" with column 2
        ' gives "X;2".
        txt.Text = String.Empty
        txt.HyperLink = strHyperLink & ";" & intHighlightColumn
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetTextFormatted / T4 Duplicate
    '   Description:    Sets a textbox as money, with the decimal point replaced by 3 spaces
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Sub SetTextFormatted(ctl As TextBox, Optional blnKeepZero As Boolean = False, Optional strDecimalSeparator As String = "   ")
        If ctl IsNot Nothing Then
            ' Zero prints blank unless blnKeepZero; negatives go in parentheses. Passing Nothing
            ' as the separator keeps the culture separator.
            Dim str As String = Format(ctl.Value, If(blnKeepZero, "##,###,##0.00;(##,###,##0.00)", "##,###,###.00;(##,###,###.00);#"))
            If strDecimalSeparator IsNot Nothing Then str = str.Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, strDecimalSeparator)
            ctl.Text = str
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            WriteElementValue
    '   Description:    Writes the value, or the default if the nullable is empty, formatted (defaults to standard currency format)
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Sub WriteElementValue(objWriter As XmlWriter, name As mgrGXRL1.menmColsExport, value As Decimal?, Optional decDefault As Decimal = 0, Optional strFormat As String = "0.00")
        ' The element is named after the enum member and always written; a null value writes the
        ' default, "0.00" with the defaults.
        objWriter.WriteElementString(name.ToString, value.GetValueOrDefault(decDefault).ToString(strFormat))
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            Append99
    '   Description:    Appends the value, right-aligned with leading spaces, to the string builder
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Function Append99(sb As Text.StringBuilder, intSize As Integer, decValue As Decimal?) As Text.StringBuilder
        ' "Fixed" gives two decimals and no group separators; removing the separator writes cents,
        ' so the field widens by 2. With intSize 7, 1234.5 becomes "123450" padded to 9. A null
        ' value writes 9 spaces.
        Return sb.Append_9(intSize + 2, If(decValue.HasValue, Format(decValue, "Fixed").Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, String.Empty), String.Empty))
    End Function

    '----------------------------------------------------------------------------------------------------
    '   Sub:            Append_9
    '   Description:    Appends the value, right-aligned with leading spaces, to the string builder
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Function Append_9(sb As Text.StringBuilder, intSize As Integer, intValue As Integer) As Text.StringBuilder
        Return sb.Append_9(intSize, CStr(intValue))
    End Function

    '----------------------------------------------------------------------------------------------------
    '   Sub:            Append_9
    '   Description:    Appends the value, right-aligned with leading spaces, to the string builder
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Function Append_9(sb As Text.StringBuilder, intSize As Integer, strValue As String) As Text.StringBuilder
        ' PadLeft never truncates: a longer value overruns its field and shifts every field after
        ' it.
        Return sb.Append(strValue.PadLeft(intSize, " "c))
    End Function

    '----------------------------------------------------------------------------------------------------
    '   Sub:            Append_X
    '   Description:    Appends the value with right-trailing spaces to the string builder
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Function Append_X(sb As Text.StringBuilder, intSize As Integer, strValue As String) As Text.StringBuilder
        ' PadRight never truncates: a longer value overruns its field and shifts every field after
        ' it.
        Return sb.Append(strValue.PadRight(intSize, " "c))
    End Function

End Module
End Namespace
