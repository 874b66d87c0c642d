''' <summary>
''' Derives short keys that change with the current date and are salted by a fixed application
''' string. GetKey and GetKeyAN13 share one scheme: today's date as an eight-digit number is divided
''' by a constant, and only the digits after the decimal separator are kept as a seed. Each output
''' position then mixes one seed digit with one salt character by XOR and modulo arithmetic and maps
''' the result into a 33-character alphabet. GetKeyAN13 also folds an activation mode and a payroll
''' flag into the seed and returns a grouped sixteen-character key.
''' </summary>
Friend Class utlBackdoor

    Private Const cstrValidChars As String = "123456789ABCDEFGHJKLMNPQRSTUVWXYZ"

    ''' <summary>
    ''' Only the length of this string, six, is used: it sets how many characters GetKey produces.
    ''' </summary>
    Private Const cstrDefaultFormat As String = "&&&&&&"

    Private Const gcstrApplicationKeyFMP As String = "FMP"

    Private Const gcstrApplicationKeyFM As String = "FM"

    Private Const gcstrApplicationKeyAN As String = "AN"

    Private Const gcstrApplicationKeyAN13 As String = "AN13"

    Public Shared Function GetKeyAN() As String

        Return GetKey(gcstrApplicationKeyAN)

    End Function

    Public Shared Function GetKeyFMP() As String

        Return GetKey(gcstrApplicationKeyFMP)

    End Function

    Public Shared Function GetKeyFM() As String

        Return GetKey(gcstrApplicationKeyFM)

    End Function

    Public Shared Function GetKey(ByVal strApplicationKey As String) As String

        Dim strTime As String

        Dim lngTMP As Integer

        Dim strKeyTMP As String

        Dim strKeyPrivate As String

        Dim lngKeyChar As Integer

        Dim lngCharIndexTMP As Integer

        Dim strKeyReturn As String = String.Empty

        ' A neutral culture keeps the number text stable; the Finally block restores the normal
        ' culture even when the calculation throws.
        Call glbCulture.SetCultureNeutral()

        Try

            strTime = CStr(Convert.ToDouble(CDec(Format(Now, "yyyyMMdd"))) / 0.324521)

            ' Both separators are checked because the decimal mark depends on culture. InStr is
            ' 1-based and Substring is 0-based, so the cut starts two characters past the
            ' separator, dropping it and the first digit after it.
            If InStr(strTime, ".") > 0 Then strTime = strTime.Substring(InStr(strTime, ".") + 1)

            If InStr(strTime, ",") > 0 Then strTime = strTime.Substring(InStr(strTime, ",") + 1)

            strTime = LCase(Trim(strTime))

            ' A seed with no digits left returns an empty key instead of reaching Mod by a zero
            ' length below.
            If Len(strTime) = 0 Then Return String.Empty

            For lngKeyChar = 1 To cstrDefaultFormat.Length

                ' Position n reads seed character (n Mod length) + 1, so a 13-digit seed supplies
                ' digits 2 through 7 for the six positions, and shorter seeds wrap around.
                strKeyTMP = Mid(strTime, (lngKeyChar Mod Len(strTime)) + 1, 1)

                strKeyPrivate = Mid(strApplicationKey, ((lngKeyChar Mod Len(strApplicationKey)) + 1), 1)

                ' Worked example with salt "FM" at position 1: the salt character is M (77),
                ' giving (77*1*2+1) Mod 33 + 1 = 24. Both masks fall between 1 and 33, and the
                ' final Mod 33 + 1 keeps the index inside the alphabet.
                lngTMP = (Asc(strKeyPrivate) * lngKeyChar * Len(strApplicationKey) + 1) Mod Len(cstrValidChars) + 1

                strKeyTMP = Chr(Asc(strKeyTMP) Xor lngTMP)

                lngTMP = (Asc(strKeyPrivate) * lngKeyChar * Len(strTime) + 1) Mod Len(cstrValidChars) + 1

                lngCharIndexTMP = (Asc(Chr(Asc(strKeyTMP) Xor lngTMP)) Xor Asc(strKeyPrivate)) Mod Len(cstrValidChars) + 1

                strKeyReturn &= Mid(cstrValidChars, lngCharIndexTMP, 1)

            Next

        Catch

            Throw

        Finally

            Call glbCulture.SetCultureNormal()

        End Try

        Return strKeyReturn

    End Function

    Public Shared Function GetKeyAN13(ByVal intActivationMode As Integer, ByVal blnPayroll As Boolean) As String

        Dim strTime As String

        Dim lngTMP As Integer

        Dim strKeyTMP As String

        Dim strKeyPrivate As String

        Dim lngCharIndexTMP As Integer

        Dim strKeyReturn As String = String.Empty

        Call glbCulture.SetCultureNeutral()

        Try

            strTime = CStr(Convert.ToDouble(CDec(Format(Now, "yyyyMMdd"))) / 0.324521)

            If InStr(strTime, ".") > 0 Then strTime = strTime.Substring(InStr(strTime, ".") + 1)

            If InStr(strTime, ",") > 0 Then strTime = strTime.Substring(InStr(strTime, ",") + 1)

            ' The mode digits, and the word PAYROLL when requested, lengthen the seed. This
            ' changes which characters each position reads, and Len(strTime) also feeds the second
            ' mask.
            strTime &= intActivationMode.ToString()

            strTime &= IIf(blnPayroll, "PAYROLL", "")

            strTime = LCase(Trim(strTime))

            If Len(strTime) = 0 Then Return String.Empty

            Const intPosMax As Integer = 16

            Dim intPos As Integer

            For intPos = 1 To intPosMax

                strKeyTMP = Mid(strTime, (intPos Mod Len(strTime)) + 1, 1)

                strKeyPrivate = Mid(gcstrApplicationKeyAN13, ((intPos Mod Len(gcstrApplicationKeyAN13)) + 1), 1)

                lngTMP = (Asc(strKeyPrivate) * intPos * Len(gcstrApplicationKeyAN13) + 1) Mod Len(cstrValidChars) + 1

                strKeyTMP = Chr(Asc(strKeyTMP) Xor lngTMP)

                lngTMP = (Asc(strKeyPrivate) * intPos * Len(strTime) + 1) Mod Len(cstrValidChars) + 1

                lngCharIndexTMP = (Asc(Chr(Asc(strKeyTMP) Xor lngTMP)) Xor Asc(strKeyPrivate)) Mod Len(cstrValidChars) + 1

                strKeyReturn &= Mid(cstrValidChars, lngCharIndexTMP, 1)

                ' A hyphen after every fourth character except the last gives four groups of four,
                ' 19 characters in all.
                If intPos Mod 4 = 0 And intPos <> intPosMax Then

                    strKeyReturn &= "-"

                End If

            Next

        Catch

            Throw

        Finally

            Call glbCulture.SetCultureNormal()

        End Try

        Return strKeyReturn


    End Function

End Class
