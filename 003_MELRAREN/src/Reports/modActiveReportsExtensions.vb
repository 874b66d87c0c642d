' Adds extension methods for ActiveReports controls. They read a TextBox's bound Value as a typed
' nullable or fallback value, and format account, phone and SIN numbers. They also set drill-down
' hyperlinks, gated by utlReport.ShowDrillDowns, and bind a DataField with an OutputFormat. Every
' format binder goes through SetField, and both drill-down overloads go through the one that keeps
' the original style in Tag.
Imports System
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Runtime.CompilerServices

Namespace Reports
Module modActiveReportsExtensions

    ''' <summary>
    ''' A value is returned only when Value is an actual Boolean. Strings such as "True", and
    ''' numbers, give Nothing.
    ''' </summary>
    <Extension()> Public Function AsBoolean(txt As TextBox) As Boolean?
        If txt.Value IsNot Nothing AndAlso txt.Value IsNot DBNull.Value AndAlso TypeOf txt.Value Is Boolean Then Return CBool(txt.Value)
        Return Nothing
    End Function

    <Extension()> Public Function AsBoolean(txt As TextBox, defaultVal As Boolean) As Boolean
        Dim objBoolean As Boolean? = txt.AsBoolean()
        If objBoolean.HasValue Then Return objBoolean.Value
        Return defaultVal
    End Function

    <Extension()> Public Function AsInteger(txt As TextBox) As Integer?
        ' Enum values are accepted and converted to their integer value. Long, Short or Decimal
        ' values give Nothing.
        If txt.Value IsNot Nothing AndAlso txt.Value IsNot DBNull.Value AndAlso (TypeOf txt.Value Is Integer OrElse txt.Value.GetType.IsEnum) Then Return CInt(txt.Value)
        Return Nothing
    End Function

    <Extension()> Public Function AsInteger(txt As TextBox, defaultVal As Integer) As Integer
        Dim objInteger As Integer? = txt.AsInteger()
        If objInteger.HasValue Then Return objInteger.Value
        Return defaultVal
    End Function

    <Extension()> Public Function AsDecimal(txt As TextBox) As Decimal?
        If txt.Value IsNot Nothing AndAlso txt.Value IsNot DBNull.Value Then
            If TypeOf txt.Value Is Decimal Then Return CDec(txt.Value)
            ' A Double is converted to Decimal. Any other type, including Integer, yields Nothing.
            If TypeOf txt.Value Is Double Then Return Convert.ToDecimal(CDbl(txt.Value))
        End If
        Return Nothing
    End Function

    <Extension()> Public Function AsDecimal(txt As TextBox, defaultVal As Decimal) As Decimal
        Dim objInteger As Decimal? = txt.AsDecimal()
        If objInteger.HasValue Then Return objInteger.Value
        Return defaultVal
    End Function

    <Extension()> Public Function AsString(txt As TextBox) As String
        If txt.Value IsNot Nothing AndAlso txt.Value IsNot DBNull.Value AndAlso TypeOf txt.Value Is String Then Return CStr(txt.Value)
        Return String.Empty
    End Function

    <Extension()> Public Function AsAccountNumberString(txt As TextBox) As String
        Dim objNumber As Integer? = txt.AsInteger
        If objNumber.HasValue AndAlso objNumber.Value > 0 Then
            ' Zero or negative numbers give an empty string. Whole hundreds drop the suffix, so
            ' 12300 gives "123", while 12345 is padded to "0123-45".
            If (objNumber.Value Mod 100) = 0 Then
                Return (CDbl(objNumber.Value) / 100).ToString
            Else
                Return objNumber.Value.ToString("0000-00")
            End If
        End If
        Return String.Empty
    End Function

    <Extension()> Public Function AsDate(txt As TextBox) As Date?
        If txt.Value IsNot Nothing AndAlso txt.Value IsNot DBNull.Value AndAlso TypeOf txt.Value Is Date Then Return CDate(txt.Value)
        Return Nothing
    End Function

    <Extension()> Public Function AsPhoneNumberString(txt As TextBox) As String
        ' The Substring calls need at least six characters. For example, "5551234567" becomes
        ' "(555) 123-4567", with the last group taking everything from position 6 on.
        If txt.Value IsNot Nothing AndAlso TypeOf txt.Value Is String AndAlso CStr(txt.Value) <> String.Empty Then
            Dim strValue As String = txt.Value.ToString
            Return String.Format("({0}) {1}-{2}", strValue.Substring(0, 3), strValue.Substring(3, 3), strValue.Substring(6))
        End If
        Return String.Empty
    End Function

    <Extension()> Public Function AsSINNumberString(txt As TextBox) As String
        If txt.Value IsNot Nothing AndAlso TypeOf txt.Value Is String AndAlso CStr(txt.Value) <> String.Empty Then
            Dim strValue As String = txt.Value.ToString
            ' The value is split like the phone format but with spaces, so "123456789" gives "123
            ' 456 789".
            Return String.Format("{0} {1} {2}", strValue.Substring(0, 3), strValue.Substring(3, 3), strValue.Substring(6))
        End If
        Return String.Empty
    End Function

    Private Function GetDrillDown(intType As glbConstants.genmDrilldownReportType, ParamArray strParams As String()) As String
        ' The numeric report type and each parameter are joined by semicolons, so type 3 with "A"
        ' and "B" gives "3;A;B".
        Return CInt(intType) & ";" & String.Join(";", strParams)
    End Function

    Private Sub SetDrillDownStyle(ByRef strStyle As String)
        ' The "; " separator is added only when the style already has content.
        strStyle &= (If(strStyle.Length > 0, "; ", String.Empty) & "color: blue; text-decoration: underline")
    End Sub

    <Extension()> Public Sub SetDrillDown(txt As TextBox, intType As glbConstants.genmDrilldownReportType, blnChangeStyle As Boolean, ParamArray strParams As String())
        If utlReport.ShowDrillDowns Then
            ' The first call saves the original style in Tag. Later calls restart from it, so the
            ' link style is not appended again and again and can be undone.
            If txt.Tag Is Nothing Then txt.Tag = txt.Style
            If blnChangeStyle Then
                If TypeOf txt.Tag Is String Then txt.Style = CStr(txt.Tag)
                ' Passing the Style property ByRef makes VB write the changed string back to
                ' txt.Style after the call.
                Call SetDrillDownStyle(txt.Style)
            End If
            txt.HyperLink = GetDrillDown(intType, strParams)
        Else
            ' With drill-downs off, the saved style is restored and the link is cleared, so a
            ' reused control loses any earlier link look.
            If txt.Tag IsNot Nothing AndAlso TypeOf txt.Tag Is String Then txt.Style = CStr(txt.Tag)
            txt.HyperLink = String.Empty
        End If
    End Sub

    <Extension()> Public Sub SetDrillDown(txt As TextBox, intType As glbConstants.genmDrilldownReportType, ParamArray strParams As String())
        Call SetDrillDown(txt, intType, False, strParams)
    End Sub

    <Extension()> Public Sub SetField(ctl As ARControl, strField As String, Optional strFormat As String = "")
        If ctl IsNot Nothing Then
            ctl.DataField = strField
            ' Only TextBox controls get an OutputFormat, and an empty format leaves the existing
            ' one in place.
            If TypeOf ctl Is TextBox And strFormat.Length > 0 Then DirectCast(ctl, TextBox).OutputFormat = strFormat
        End If
    End Sub

    <Extension()> Public Sub SetFieldDate(txt As TextBox, strField As String)
        Call SetField(txt, strField, "d")
    End Sub

    <Extension()> Public Sub SetFieldAccountNumber(txt As TextBox, strField As String)
        Call SetField(txt, strField, "0000-00")
    End Sub

    <Extension()> Public Sub SetFieldAuditNumber(txt As TextBox, strField As String)
        Call SetField(txt, strField, "'#'0")
    End Sub

    <Extension()> Public Sub SetFieldPercent(txt As TextBox, strField As String, Optional intDecimals As Integer = 3)
        ' intDecimals zeros are used in both the positive and the bracketed negative section, so 3
        ' gives "##0.000;(##0.000)". At most ten zeros are available.
        Dim strFormat As String = "##0.<DEC>;(##0.<DEC>)".Replace("<DEC>", "0000000000".Substring(0, intDecimals))
        Call SetField(txt, strField, strFormat)
    End Sub

    <Extension()> Public Sub SetFieldQuantity(txt As TextBox, strField As String, Optional blnKeepWholeZero As Boolean = False)
        ' By default the "#" third section prints zero as blank, and blnKeepWholeZero removes it
        ' so zero shows as 0.000.
        Call SetField(txt, strField, If(blnKeepWholeZero, "##,###,##0.000;(##,###,##0.000)", "##,###,##0.000;(##,###,##0.000);#"))
    End Sub

    <Extension()> Public Sub SetFieldQuantityFlexDecimal(txt As TextBox, strField As String, Optional blnKeepWholeZero As Boolean = False)
        Call SetField(txt, strField, If(blnKeepWholeZero, "##,###,##0.###;(##,###,##0.###)", "##,###,###.###;(##,###,###.###);#"))
    End Sub

    <Extension()> Public Sub SetFieldCurrency(txt As TextBox, strField As String, Optional blnKeepWholeZero As Boolean = True, Optional blnZeroIsBlank As Boolean = True)
        ' blnZeroIsBlank adds the "#" section that blanks zero. blnKeepWholeZero puts "0" before
        ' the point, so 0.5 prints as 0.50 rather than .50.
        Call SetField(txt, strField, If(blnZeroIsBlank, If(blnKeepWholeZero, "##,###,##0.00;(##,###,##0.00);#", "##,###,###.00;(##,###,###.00);#"), If(blnKeepWholeZero, "##,###,##0.00;(##,###,##0.00)", "##,###,###.00;(##,###,###.00)")))
    End Sub

    <Extension()> Public Sub SetFieldCurrencyWithDollar(txt As TextBox, strField As String, Optional blnKeepWholeZero As Boolean = True, Optional blnZeroIsBlank As Boolean = True)
        Call SetField(txt, strField, If(blnZeroIsBlank, If(blnKeepWholeZero, "$##,###,##0.00;($##,###,##0.00);#", "$##,###,###.00;($##,###,###.00);#"), If(blnKeepWholeZero, "$##,###,##0.00;($##,###,##0.00)", "$##,###,###.00;($##,###,###.00)")))
    End Sub

    <Extension()> Public Sub SetFieldInvoiceUnitPrice(txt As TextBox, strField As String)
        ' Two decimals are always shown, plus up to two more, so 1.2345 prints as $1.2345 and 3
        ' prints as $3.00.
        Call SetField(txt, strField, "$##,###,##0.00##;($##,###,##0.00##)")
    End Sub

    <Extension()> Public Sub SetGroupHeader(header As GroupHeader, strField As String)
        header.DataField = strField
    End Sub

    ''' <summary>
    ''' The new TextBox is invisible but bound, so callers can read the field's value through the
    ''' returned control without displaying it.
    ''' </summary>
    <Extension()> Public Function CreateHiddenField(section As Section, strField As String, Optional strFormat As String = "") As TextBox
        Dim objTextbox As New TextBox
        With objTextbox
            .Visible = False
            .DataField = strField
            .OutputFormat = If(strFormat.Length > 0, strFormat, String.Empty)
            section.Controls.Add(objTextbox)
        End With
        Return objTextbox
    End Function

End Module
End Namespace
