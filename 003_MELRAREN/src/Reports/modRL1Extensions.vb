' Helpers for ActiveReports section reports. They read report field values, format money amounts,
' account-number pieces and SIN segments into labels and text boxes, and attach money or text
' subreports. RightAlignSubMoney resizes only controls whose Report is a rptRL1Summary_SubMoney,
' so it has effect only after SetSubMoney has placed those in the section. The AppendX and Append9
' helpers build fixed-width StringBuilder records, with text padded on the right and numbers on
' the left.
Imports GrapeCity.ActiveReports

Namespace Reports
Module modRL1Extensions
    Public Const csngDefaultCharWidth As Single = 0.1
    Public Const csngDefaultDigitWidth As Single = 0.1
    Public Const csngDefaultDecimalWidth As Single = 0.18

    ''' <summary>
    ''' Values shorter than 10 characters give an empty string.
    ''' </summary>
    Public Function QuebecAccountNumberFirst10(objPayroll As clsGXPayrollSettings) As String
        If objPayroll.QuebecAccountNumber.Length < 10 Then
            Return String.Empty
        Else
            Return objPayroll.QuebecAccountNumber.Substring(0, 10)
        End If
    End Function

    ''' <summary>
    ''' Requires 16 characters but takes everything from index 12, so characters 10 and 11 are never
    ''' returned; a 16-character value yields 4 characters.
    ''' </summary>
    Public Function QuebecAccountNumberLast4(objPayroll As clsGXPayrollSettings) As String
        If objPayroll.QuebecAccountNumber.Length < 16 Then
            Return String.Empty
        Else
            Return objPayroll.QuebecAccountNumber.Substring(12)
        End If
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Sub SetMoneyFormatted(rpt As SectionReport, lbl As SectionReportModel.Label, strField As String)
        Dim decData As Decimal = CDec(rpt.Fields(strField).Value)
        ' Replaces the culture's decimal separator with three spaces, e.g. 1234.5 in an en-US
        ' culture becomes "1,234   50".
        lbl.Text = Format(decData, "##,###,###.00").Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, "   ")
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub SetSINFormatted(txt As SectionReportModel.TextBox, intSegment As Integer)
        Dim strData As String = CStr(txt.Value)
        ' intSegment is 1-based, so segment 2 of "123456789" is "456"; a string too short for the
        ' segment is shown whole.
        If strData.Length >= (intSegment * 3) Then
            txt.Text = strData.Substring((intSegment - 1) * 3, 3)
        Else
            txt.Text = strData
        End If
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub SetSubMoney(rpt As SectionReport, srpt As SectionReportModel.SubReport, strField As String, Optional fnc As Func(Of Decimal, Decimal) = Nothing)
        Dim decData As Decimal = CDec(rpt.Fields(strField).Value)
        ' A zero amount leaves the subreport untouched; fnc, when given, transforms only nonzero
        ' amounts.
        If decData <> 0 Then
            If fnc IsNot Nothing Then
                decData = fnc(decData)
            End If
            srpt.Report = New rptRL1Summary_SubMoney(decData, csngDefaultCharWidth, csngDefaultDecimalWidth)
        End If
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub SetSubText(rpt As SectionReport, srpt As SectionReportModel.SubReport, strField As String)
        Dim strData As String = CStr(rpt.Fields(strField).Value)
        ' Blank or whitespace-only text leaves the subreport untouched.
        If strData.Trim = String.Empty Then Return

        srpt.Report = New rptRL1Summary_SubText(strData, csngDefaultCharWidth)
    End Sub

    <Runtime.CompilerServices.Extension>
    Public Sub SetSubStatementOfDuties(srpt As SectionReportModel.SubReport, objDataSource As IEnumerable(Of mgrGXRL1.clsGXStatementOfDuties), rpt As SectionReport)
        rpt.DataSource = objDataSource
        srpt.Report = rpt
    End Sub

    <Runtime.CompilerServices.Extension>
    Public Sub RightAlignSubMoney(section As SectionReportModel.Section)
        Dim subreports = (From ctl In section.Controls.OfType(Of SectionReportModel.SubReport)()
                          Select Report = ctl, SubReport = TryCast(ctl.Report, rptRL1Summary_SubMoney)
                          Where SubReport IsNot Nothing).ToList()

        For Each srpt In subreports
            ' Keeps the right edge fixed: Left 2 and Width 1.5 give a right edge of 3.5, so a
            ' TotalWidth of 1 moves Left to 2.5.
            Dim dblRight As Single = srpt.Report.Left + srpt.Report.Width
            srpt.Report.Width = srpt.SubReport.TotalWidth
            srpt.Report.Left = dblRight - srpt.Report.Width
        Next
    End Sub

    Public Sub SetDrillDown(txt As SectionReportModel.TextBox, strHyperLink As String, intHighlightColumn As Integer)
        txt.Text = String.Empty
        ' The link and column travel together as "link;column", with the visible text cleared.
        txt.HyperLink = strHyperLink & ";" & intHighlightColumn
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub AppendX(sb As System.Text.StringBuilder, intSize As Integer, strValue As String)
        ' PadRight only widens, so a value longer than intSize is appended whole.
        sb.Append(strValue.PadRight(intSize, " "c))
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub Append9(sb As System.Text.StringBuilder, intSize As Integer, intValue As Integer)
        sb.Append(CStr(intValue).PadLeft(intSize, " "c))
    End Sub

    <Runtime.CompilerServices.Extension()>
    Private Function FormatAmountForBarcode2D(decAmount As Decimal) As String
        ' The third section makes zero format as an empty string, and stripping commas and periods
        ' turns 12.34 into "1234".
        Dim strFormat As String = "######0.00;-#####0.00;#"
        Return Format(decAmount, strFormat).Replace(",", "").Replace(".", "")
    End Function

    <Runtime.CompilerServices.Extension()>
    Public Sub Append9(sb As System.Text.StringBuilder, intSize As Integer, decValue As Nullable(Of Decimal))
        ' Two extra width positions hold the cents digits that the barcode format adds; a null
        ' amount gives only spaces.
        sb.Append(If(decValue.HasValue, FormatAmountForBarcode2D(decValue.Value), String.Empty).PadLeft(intSize + 2, " "c))
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub Append9(sb As System.Text.StringBuilder, intSize As Integer, strValue As String)
        ' Right-justifies the text, and a longer string is not truncated.
        sb.Append(strValue.PadLeft(intSize, " "c))
    End Sub
End Module
End Namespace
