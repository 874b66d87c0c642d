' Writes amounts into report textboxes in one of two ways. One way splits an amount into separate
' whole-dollar and cents boxes. The other writes a single money string and swaps the decimal
' separator for spaces.
Imports System
Imports GrapeCity.ActiveReports.SectionReportModel
Imports System.Runtime.CompilerServices

Namespace Reports.T4
Module modT4Extensions

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetTextFormatted
    '   Description:    Sets the whole and decimals textboxes for an amount
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Sub SetTextFormatted(ctl As TextBox, ctlDecimals As TextBox)
        If ctl IsNot Nothing AndAlso ctlDecimals IsNot Nothing Then
            ' Any value that is not a boxed Decimal, including null or a Double, is treated as
            ' zero, which blanks both boxes.
            Dim decAmount As Decimal = If(TypeOf ctl.Value Is Decimal, CDec(ctl.Value), 0D)
            If decAmount = 0 Then
                ctl.Text = String.Empty
                ctlDecimals.Text = String.Empty
            Else
                Dim decWhole As Decimal = Math.Truncate(decAmount)
                ' Cents are the fractional remainder scaled by 100. For example, 1234.56 gives
                ' whole 1234 and decimals 56, while -12.34 gives -12 and -34.
                Dim decDecimals As Decimal = (decAmount - decWhole) * 100
                ctl.Text = Format(decWhole, "##,###,###")
                ctlDecimals.Text = Format(decDecimals, "00")
            End If
        End If
    End Sub

    '----------------------------------------------------------------------------------------------------
    '   Sub:            SetTextFormatted
    '   Description:    Sets a textbox as a money, with the decimal point replaced by 4 spaces
    '----------------------------------------------------------------------------------------------------
    <Extension()>
    Public Sub SetTextFormatted(ctl As TextBox, Optional blnKeepZero As Boolean = False, Optional strDecimalSeparator As String = "    ")
        If ctl IsNot Nothing Then
            ' Without blnKeepZero, the third section "#" blanks zero and amounts under one lose
            ' the leading zero, so 0.5 becomes ".50". Negative amounts are wrapped in parentheses.
            Dim str As String = Format(ctl.Value, If(blnKeepZero, "##,###,##0.00;(##,###,##0.00)", "##,###,###.00;(##,###,###.00);#"))
            ' Replacing the culture's separator turns "1,234.56" into "1,234    56" with the
            ' default four spaces. Passing Nothing keeps the separator.
            If strDecimalSeparator IsNot Nothing Then str = str.Replace(glbCulture.AppCulture.NumberFormat.NumberDecimalSeparator, strDecimalSeparator)
            ctl.Text = str
        End If
    End Sub

End Module
End Namespace
