' Shared helpers used across the program: path and file-dialog text, decimal parsing and
' half-away-from-zero rounding, address labels, amounts spelled out in English or French words
' with an NN/100 cents suffix, SQL literal text, opening documents with their associated program,
' and JPEG image byte conversions. ConvertToWords picks the language. The French path fills two
' word tables with LoadTheWords and builds each two-digit block with a_cent. Ratio and
' CheckDecimals rely on the Round overloads. LaunchManual goes through ShellDocument and
' GetExecutableFile to the shell32 FindExecutable call. After RefreshOff, RefreshOn must be called
' on the same control, or that control stays frozen.
Imports System.Data.SqlServerCe
Imports System.IO
Imports System.Net.Mail
Imports System.Text
Imports AEConstants.Conversions
Imports Analyst.ExtensionMethods
Imports C1.Win.C1FlexGrid
Imports NorvoZo

Friend Class utlCmn

#Region " API Declarations "

    ''' <summary>
    ''' Raw user32 SendMessage; in this class it is used only to send WM_SETREDRAW to a control's
    ''' window handle.
    ''' </summary>
    <Runtime.InteropServices.DllImport("user32.dll", SetLastError:=True, CharSet:=Runtime.InteropServices.CharSet.Auto)>
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Asks shell32 which program is associated with a file and writes that program's path into the
    ''' caller's StringBuilder, so the buffer needs room for a full path.
    ''' </summary>
    <Runtime.InteropServices.DllImport("shell32.dll")>
    Public Shared Function FindExecutable(ByVal fileName As String, ByVal fileDir As String, ByVal buffer As StringBuilder) As Integer
    End Function

#End Region

#Region " Member Variables "

    ''' <summary>
    ''' Win32 WM_SETREDRAW message id: a wParam of zero suspends painting of the window, and a
    ''' nonzero wParam resumes it.
    ''' </summary>
    Private Const WM_SETREDRAW As Integer = &HB

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' Stops the control from repainting while many changes are made to it. Reading ctl.Handle
    ''' creates the window handle if it does not exist yet.
    ''' </summary>
    Public Shared Sub RefreshOff(ByVal ctl As Control)
        SendMessage(ctl.Handle, WM_SETREDRAW, New IntPtr(0), IntPtr.Zero)
    End Sub

    Public Shared Sub RefreshOn(ByVal ctl As Control)
        ' Any nonzero wParam turns painting back on; -1 is used here.
        SendMessage(ctl.Handle, WM_SETREDRAW, New IntPtr(-1), IntPtr.Zero)
        ' Turning redraw back on does not repaint what changed while it was off, so Refresh forces
        ' a full repaint at once.
        ctl.Refresh()
    End Sub

    ''' <summary>
    ''' Only the file name of strFullPath is kept. Example: (C:\a\b.txt, D:\x) gives D:\x\b.txt.
    ''' </summary>
    Public Shared Function ChangeDirectory(ByVal strFullPath As String, ByVal strDirectory As String) As String

        'returns the full path of the file in the new directory

        Return PathCombine(strDirectory, Path.GetFileName(strFullPath))

    End Function

    ''' <summary>
    ''' Resolves strPath against the folder that holds the running executable. Example:
    ''' Support\Manuals becomes &lt;exe folder&gt;\Support\Manuals.
    ''' </summary>
    Public Shared Function GetInExecutablePath(ByVal strPath As String) As String

        'returns the construction of a relative path in the executable directory

        Return PathCombine(GetExecutablePath(), strPath)

    End Function

    Public Shared Function ChangeExtension(ByVal strFullPath As String, ByVal strExt As String) As String
        Return Path.ChangeExtension(strFullPath, strExt)
    End Function

    Public Shared Function GetExtension(ByVal strFullPath As String) As String
        Return Path.GetExtension(strFullPath)
    End Function

    ''' <summary>
    ''' Example: ".pdf" gives "(*.pdf)|*.pdf", the description|pattern pair a Windows Forms file
    ''' dialog Filter expects. strExt must include its leading dot.
    ''' </summary>
    Public Shared Function FileFilter(ByVal strExt As String) As String
        'file filter format for dialogs (see anDialog)
        Return "(*" & strExt & ")|*" & strExt
    End Function

    ''' <summary>
    ''' Two extensions share one filter entry. Example: ".xls" and ".xlsx" give
    ''' "(*.xls;*.xlsx)|*.xls;*.xlsx".
    ''' </summary>
    Public Shared Function FileFilter(ByVal strExt1 As String, ByVal strExt2 As String) As String
        'file filter format for dialogs (see anDialog)
        Return $"(*{strExt1};*{strExt2})|*{strExt1};*{strExt2}"
    End Function

    Public Shared Function PathCombine(ByVal strPath1 As String, ByVal strPath2 As String) As String
        ' An empty first part is replaced by the separator so the result is rooted. Leading
        ' separators are trimmed from the second part because Path.Combine returns a rooted second
        ' part alone. Example: (C:\data, \f.txt) gives C:\data\f.txt rather than \f.txt.
        Return Path.Combine(If(strPath1.Length > 0, strPath1, Path.DirectorySeparatorChar), strPath2.TrimStart(Path.DirectorySeparatorChar))
    End Function

    Public Shared Function ContainsNumber(ByVal sTest As String) As Boolean

        ';checks to see if a string contains any numbers - ie: not all characters
        Dim i As Integer

        ' Each digit 0 to 9 is passed to InStr as a number, which turns it into its one-character
        ' text. A match anywhere returns True at once, and an empty string returns False.
        For i = 0 To 9
            If InStr(sTest, i) > 0 Then
                Return True
            End If
        Next

        Return False

    End Function

    Public Shared Function GetExecutablePath() As String

        'utility function to return the path for the executing assembly
        Return Path.GetDirectoryName(Application.ExecutablePath)

    End Function

    Public Shared Function TrimString(ByVal sString As String, ByVal iLength As Integer) As String

        'trim a string from particular point - for length deferences in reports
        If sString.Length > iLength Then
            ' A string at or under iLength comes back unchanged. A longer one keeps its first
            ' iLength characters, so ("Invoice", 3) gives "Inv".
            sString = sString.Substring(0, iLength)
        End If

        Return sString

    End Function

    Public Shared Function Translate(ByVal strEnglish As String, ByVal strFrench As String) As String

        ' English culture always gets strEnglish. Otherwise the French text is used; when it is
        ' empty, the English text is returned wrapped in "!!" so the gap shows on screen.
        If glbCulture.IsEnglish Then
            Return strEnglish
        ElseIf strFrench = String.Empty Then
            Return "!!" & strEnglish & "!!"
        Else
            Return strFrench
        End If

    End Function

    Public Shared Function DecimalParse(ByVal sValue As String) As Decimal

        'helper function to parse strings into decimal numbers

        sValue = Replace(sValue, "(", "-")
        ' Accounting negatives are rewritten first, so "(12.50)" becomes "-12.50" and parses to
        ' -12.50.
        sValue = Replace(sValue, ")", "")

        Try
            ' Decimal.Parse reads the text with the current culture's number format.
            DecimalParse = Decimal.Parse(sValue)
        Catch
            ' Any parse failure, including empty text, yields 0 instead of an exception.
            Return 0.0
        End Try

    End Function

    Public Shared Function Ratio(ByVal dNumerator As Decimal, ByVal dDenominator As Decimal) As Decimal

        'round after division for DEMAC reasons
        If dDenominator = 0 Then
            ' A zero denominator gives 0 rather than a DivideByZeroException.
            Return 0
        Else
            ' The quotient is rounded half away from zero to 4 places through Round. Example: 1/3
            ' gives 0.3333 and 2/3 gives 0.6667.
            Return Round(dNumerator / dDenominator, 4)
        End If

    End Function

    ''' <summary>
    ''' Rounds to two decimals, half away from zero. The value is scaled by 100, shifted 0.5 away
    ''' from zero, truncated with Fix, then scaled back.
    ''' </summary>
    Public Shared Function Round(ByVal dVal As Decimal) As Decimal

        'rounding function to do proper rounding
        If dVal = 0 Then

            Return 0

        ElseIf dVal > 0 Then

            ' Example: 2.345 becomes 234.5 + 0.5 = 235, giving 2.35. 2.344 becomes 234.9, which
            ' Fix truncates to 234, giving 2.34.
            Return (Fix((dVal * 100) + 0.5D) / 100)

        Else

            ' Negative values shift down before Fix truncates toward zero. So -2.345 gives -235 /
            ' 100 = -2.35, mirroring the positive case.
            Return Fix((dVal * 100) - 0.5D) / 100

        End If

    End Function

    Public Shared Function Round(ByVal dVal As Decimal, ByVal iDecimals As Integer) As Decimal

        'rounding function to do proper rounding

        Dim iDiv As Decimal
        Dim sFrac As String = String.Empty

        If iDecimals > 0 Then
            ' Padding the empty sFrac to iDecimals zeros builds the power of ten as text. Example:
            ' 3 decimals gives "1000", so iDiv = 1000.
            iDiv = CDec("1" & sFrac.PadLeft(iDecimals, "0"c))
        Else
            ' Zero or negative iDecimals rounds to a whole number.
            iDiv = 1
        End If

        If dVal = 0 Then

            Return 0

        ElseIf dVal > 0 Then

            ' Example with 3 decimals: 1.23456 * 1000 = 1234.56, plus 0.5 = 1235.06, Fix gives
            ' 1235, and the result is 1.235.
            Return (Fix((dVal * iDiv) + 0.5D) / iDiv)

        Else

            Return Fix((dVal * iDiv) - 0.5D) / iDiv

        End If

    End Function

    ''' <summary>
    ''' Uses the same scaling as Round but without the 0.5 shift, so digits past iDecimals are
    ''' dropped toward zero.
    ''' </summary>
    Public Shared Function Truncate(ByVal dVal As Decimal, ByVal iDecimals As Integer) As Decimal

        'truncate to the given number of decimals

        Dim iDiv As Decimal
        Dim sFrac As String = String.Empty

        If iDecimals > 0 Then
            iDiv = CDec("1" & sFrac.PadLeft(iDecimals, "0"c))
        Else
            iDiv = 1
        End If

        If dVal = 0 Then

            Return 0

        Else

            ' Example with 2 decimals: 2.349 gives Fix(234.9) = 234, so the result is 2.34; -2.349
            ' gives -2.34.
            Return Fix(dVal * iDiv) / iDiv

        End If

    End Function

    ''' <summary>
    ''' Returns True when decTest already equals itself rounded to intDecimals places, meaning no
    ''' nonzero digits lie beyond them. Example: 1.25 with 2 gives True, while 1.255 rounds to 1.26
    ''' and gives False.
    ''' </summary>
    Public Shared Function CheckDecimals(ByVal decTest As Decimal, Optional ByVal intDecimals As Integer = 2) As Boolean

        'checks if decimal decTest has any values past intDecimals decimal places

        Return (decTest - utlCmn.Round(decTest, intDecimals)) = 0

    End Function

    ''' <summary>
    ''' Builds a multi-line label: the name, the address lines, then town, province and postal code
    ''' on one line, then phone and fax after a blank line.
    ''' </summary>
    Public Shared Function FormatAddress(ByVal sName As String,
                                        ByVal sAddress1 As String,
                                        ByVal sAddress2 As String,
                                        ByVal sTown As String,
                                        ByVal sProv As String,
                                        ByVal sPostalCode As String,
                                        ByVal sPhone As String,
                                        ByVal sFax As String) As String

        'create a formatted address label
        Dim sResult As New StringBuilder(512)

        ' The name line is written even when sName is empty.
        sResult.Append(sName & vbCrLf)

        If sAddress1 <> String.Empty Then
            sResult.Append(sAddress1 & vbCrLf)
        End If

        If sAddress2 <> String.Empty Then
            sResult.Append(sAddress2 & vbCrLf)
        End If

        If sTown <> String.Empty Then
            sResult.Append(sTown)
        End If

        If sProv <> String.Empty Then
            ' Two spaces separate town and province only when both are present.
            If sTown <> String.Empty Then
                sResult.Append("  ")
            End If
            sResult.Append(sProv)
        End If

        If sPostalCode <> String.Empty Then
            ' The postal code closes the town line with a line break. Without a postal code, that
            ' line is ended by the break added before phone and fax, or by the final break.
            sResult.Append("  " & sPostalCode & vbCrLf)
        End If

        ' Or evaluates both sides; if either number is present, this break ends the address block
        ' and leaves a blank line before the numbers.
        If sPhone <> String.Empty Or sFax <> String.Empty Then
            sResult.Append(vbCrLf)
        End If

        If sPhone <> String.Empty Then
            ' Val reads only the leading numeric part of the text, so the number must be stored as
            ' plain digits. Example: 1234567890 formats as "(123) 456-7890".
            sResult.Append(Format(Val(sPhone), "(000) 000-0000") & vbCrLf)
        End If

        If sFax <> String.Empty Then
            sResult.Append(Format(Val(sFax), "(000) 000-0000"))
        End If

        'remove any blank lines
        sResult.Append(vbCrLf)

        ' Pairs of line breaks, left where an optional part was skipped or created by the extra
        ' break just appended, are collapsed into single breaks.
        Return Replace(sResult.ToString(), vbCrLf & vbCrLf, vbCrLf)

    End Function

    ''' <summary>
    ''' Remittance variant without phone and fax: town and province are joined by ", ", and the
    ''' postal code follows after one space.
    ''' </summary>
    Public Shared Function FormatAddressRemit(ByVal sName As String,
                                        ByVal sAddress1 As String,
                                        ByVal sAddress2 As String,
                                        ByVal sTown As String,
                                        ByVal sProv As String,
                                        ByVal sPostalCode As String) As String

        'create a formatted address label
        Dim sResult As New StringBuilder(512)

        sResult.Append(sName & vbCrLf)

        If sAddress1 <> String.Empty Then
            sResult.Append(sAddress1 & vbCrLf)
        End If

        If sAddress2 <> String.Empty Then
            sResult.Append(sAddress2 & vbCrLf)
        End If

        If sTown <> String.Empty Then
            sResult.Append(sTown)
        End If

        If sProv <> String.Empty Then
            If sTown <> String.Empty Then
                sResult.Append(", ")
            End If
            sResult.Append(sProv)
        End If

        If sPostalCode <> String.Empty Then
            sResult.Append(" " & sPostalCode & vbCrLf)
        End If

        'remove any blank lines
        sResult.Append(vbCrLf)

        Return Replace(sResult.ToString(), vbCrLf & vbCrLf, vbCrLf)

    End Function

    ''' <summary>
    ''' Convert a number to its english language equivalent.
    ''' </summary>
    ''' <param name="dcValue"></param>
    ''' <returns>The number in English words.</returns>
    ''' <remarks></remarks>
    Public Shared Function ConvertToWords(ByVal dcValue As Decimal) As String

        ' The language choice here comes from prxLanguage, while Translate uses glbCulture.
        If prxLanguage.IsEnglish() Then
            Return ConvertToWordsEnglish(dcValue)
        Else
            Return ConvertToWordsFrench(dcValue)
        End If

    End Function

    Private Shared Function ConvertToWordsEnglish(ByVal dcValue As Decimal) As String

        'This routine converts a number to its english language equivalent.

        'The conversion portion of the routine proceeds by subdividing and
        'processing the number in three-digit units from right to left. The
        'units are then identified by proper two - and three-digit codes or names
        'in English after the number is processed.

        Try

            ' The ones, teen and tens tables are indexed by a digit from 0 to 9. sThousands is
            ' indexed by the three-digit group number.
            Dim sOnes(10) As String
            Dim sHundreds(10) As String
            Dim sTens(10) As String
            Dim sThousands(4) As String
            Dim sCent As String
            Dim sNumber As String
            Dim iIndex As Integer
            Dim iDigit As Integer
            Dim iPlace As Integer
            Dim bHuns As Boolean
            Dim sTemp As String

            'initialize the ones place
            sOnes(0) = utlMsg.GetString(-1390082245, "", "", "")
            sOnes(1) = utlMsg.GetString(721893965, "", "", "")
            sOnes(2) = utlMsg.GetString(-487958863, "", "", "")
            sOnes(3) = utlMsg.GetString(-1806116037, "", "", "")
            sOnes(4) = utlMsg.GetString(-1477542725, "", "", "")
            sOnes(5) = utlMsg.GetString(-664325455, "", "", "")
            sOnes(6) = utlMsg.GetString(318610335, "", "", "")
            sOnes(7) = utlMsg.GetString(-1100298164, "", "", "")
            sOnes(8) = utlMsg.GetString(1547750170, "", "", "")
            sOnes(9) = utlMsg.GetString(-664325727, "", "", "")

            'initialize the teens
            sHundreds(0) = utlMsg.GetString(-95740151, "", "", "")
            sHundreds(1) = utlMsg.GetString(1856580696, "", "", "")
            sHundreds(2) = utlMsg.GetString(-1167319144, "", "", "")
            sHundreds(3) = utlMsg.GetString(614734070, "", "", "")
            sHundreds(4) = utlMsg.GetString(1034172519, "", "", "")
            sHundreds(5) = utlMsg.GetString(893155274, "", "", "")
            sHundreds(6) = utlMsg.GetString(456462739, "", "", "")
            sHundreds(7) = utlMsg.GetString(-1487789766, "", "", "")
            sHundreds(8) = utlMsg.GetString(-1625932320, "", "", "")
            sHundreds(9) = utlMsg.GetString(-125766207, "", "", "")

            'initialize the twenties
            sTens(0) = String.Empty
            sTens(1) = utlMsg.GetString(-1281119896, "", "", "")
            sTens(2) = utlMsg.GetString(379072426, "", "", "")
            sTens(3) = utlMsg.GetString(773473508, "", "", "")
            sTens(4) = utlMsg.GetString(1162973796, "", "", "")
            sTens(5) = utlMsg.GetString(-893854792, "", "", "")
            sTens(6) = utlMsg.GetString(-1684404040, "", "", "")
            sTens(7) = utlMsg.GetString(-1330139387, "", "", "")
            sTens(8) = utlMsg.GetString(1317905029, "", "", "")
            sTens(9) = utlMsg.GetString(-893854552, "", "", "")

            'initialize the thousands
            sThousands(0) = String.Empty
            ' sThousands(n) is the scale word for group n, counted from the right; group 0 is the
            ' units and has no word.
            sThousands(1) = utlMsg.GetString(-1790766556, "", "", "")
            sThousands(2) = utlMsg.GetString(-580913406, "", "", "")
            sThousands(3) = utlMsg.GetString(933475880, "", "", "")

            ' Cents come from the absolute fractional part times 100, shown as two digits.
            ' Example: 1234.56 gives "and 56/100" and 7 gives "and 00/100". The words are then
            ' prepended to this string.
            sCent = "and " & Format(Math.Abs(dcValue - Fix(dcValue)) * 100, "00") & "/100"

            ' Digits of the absolute whole part as text, so -1234.56 gives "1234" and the sign is
            ' dropped.
            sTemp = Math.Abs(Fix(dcValue))

            ' Digits are walked from right to left, so each new word goes in front of the text
            ' built so far.
            For iIndex = Len(sTemp) To 1 Step -1
                iDigit = CInt(Mid(sTemp, iIndex, 1))

                ' Place is counted from 1 on the right: in "1234" the 4 is place 1 and the 1 is
                ' place 4.
                iPlace = Len(sTemp) - iIndex + 1

                ' Place Mod 3 gives the digit's role in its three-digit group: 1 for ones, 2 for
                ' tens, 0 for hundreds.
                Select Case iPlace Mod 3

                    Case 1

                        bHuns = False

                        ' A leftmost digit in the ones slot has no tens digit to check. A lone "0"
                        ' gives the sOnes(0) word.
                        If iIndex = 1 Then

                            sNumber = sOnes(iDigit) & " "

                        ElseIf Mid(sTemp, iIndex - 1, 1) = "1" Then

                            ' A tens digit of 1 makes a teen, looked up in sHundreds by the ones
                            ' digit. iIndex moves one left so the loop's step skips the tens digit
                            ' already used. Example: in "15" the loop reads 5, takes teen entry 5
                            ' and ends.
                            sNumber = sHundreds(iDigit) & " "
                            iIndex = iIndex - 1

                        Else

                            If iDigit > 0 Then

                                sNumber = sOnes(iDigit) & " "

                            Else

                                ' bHuns marks a group whose ones, tens and hundreds digits are all
                                ' zero; such a group gets no scale word. Example: in "1000000",
                                ' place 4 and the two digits to its left are zeros, so no
                                ' thousands word is added.
                                bHuns = True

                                If iIndex > 1 Then
                                    If Mid(sTemp, iIndex - 1, 1) <> "0" Then bHuns = False
                                End If

                                If iIndex > 2 Then
                                    If Mid(sTemp, iIndex - 2, 1) <> "0" Then bHuns = False
                                End If

                                sNumber = ""

                            End If

                        End If

                        'append the appropriate thousands prefix
                        If bHuns = False And iPlace > 1 Then
                            ' CInt rounds iPlace / 3 to the group number: place 4 gives 1.33, so
                            ' group 1; place 7 gives group 2; place 10 gives group 3.
                            sNumber = sNumber & sThousands(CInt(iPlace / 3)) & " "
                        End If

                        sCent = sNumber & sCent

                    Case 2

                        If iDigit > 0 Then
                            ' A tens word is added only for a nonzero digit. Teens never reach
                            ' this branch, because the ones step already consumed their tens
                            ' digit.
                            sCent = sTens(iDigit) & " " & sCent
                        End If

                    Case 0

                        If iDigit > 0 Then
                            ' A hundreds digit adds its sOnes word plus the literal " hundred ".
                            ' Example: 234 gives sOnes(2) hundred sTens(3) sOnes(4).
                            sCent = sOnes(iDigit) & " hundred " & sCent
                        End If

                End Select

            Next iIndex

            'convert the first letter to uppercase
            If Len(sCent) > 0 Then
                sCent = Left(sCent, 1) & Mid(sCent, 2)
                ' ToUpper applies to the whole text, so every word and the cents part come back in
                ' capitals.
                sCent = sCent.ToUpper
            End If

            Return sCent

        Catch exp As Exception
            ' Any exception shows its message in a dialog, and the function returns an empty
            ' string.
            utlMsg.ShowMessage(exp.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Return ""
        End Try

    End Function

    ''' <summary>
    ''' Fills the caller's French tables in place. sVingt(0..19) holds the words for 0 to 19, with
    ''' entries 1 to 19 using the same message ids as the English ones and teen tables. sCent(2..9)
    ''' holds the tens words.
    ''' </summary>
    Private Shared Sub LoadTheWords(ByRef sVingt() As String, ByRef sCent() As String)

        'Init Vingt
        sVingt(0) = ""
        sVingt(1) = utlMsg.GetString(721893965, "", "", "")
        sVingt(2) = utlMsg.GetString(-487958863, "", "", "")
        sVingt(3) = utlMsg.GetString(-1806116037, "", "", "")
        sVingt(4) = utlMsg.GetString(-1477542725, "", "", "")
        sVingt(5) = utlMsg.GetString(-664325455, "", "", "")
        sVingt(6) = utlMsg.GetString(318610335, "", "", "")
        sVingt(7) = utlMsg.GetString(-1100298164, "", "", "")
        sVingt(8) = utlMsg.GetString(1547750170, "", "", "")
        sVingt(9) = utlMsg.GetString(-664325727, "", "", "")
        sVingt(10) = utlMsg.GetString(-95740151, "", "", "")
        sVingt(11) = utlMsg.GetString(1856580696, "", "", "")
        sVingt(12) = utlMsg.GetString(-1167319144, "", "", "")
        sVingt(13) = utlMsg.GetString(614734070, "", "", "")
        sVingt(14) = utlMsg.GetString(1034172519, "", "", "")
        sVingt(15) = utlMsg.GetString(893155274, "", "", "")
        sVingt(16) = utlMsg.GetString(456462739, "", "", "")
        sVingt(17) = utlMsg.GetString(-1487789766, "", "", "")
        sVingt(18) = utlMsg.GetString(-1625932320, "", "", "")
        sVingt(19) = utlMsg.GetString(-125766207, "", "", "")

        'Init Cent
        sCent(0) = ""
        sCent(1) = ""
        sCent(2) = utlMsg.GetString(379072426, "", "", "")
        sCent(3) = utlMsg.GetString(773473508, "", "", "")
        sCent(4) = utlMsg.GetString(1162973796, "", "", "")
        sCent(5) = utlMsg.GetString(-893854792, "", "", "")
        sCent(6) = utlMsg.GetString(-1684404040, "", "", "")
        ' Index 7 repeats the id of index 6, and index 9 repeats the id of index 8, because a_cent
        ' forms 70–79 and 90–99 from the tens word below plus a 10–19 word.
        sCent(7) = utlMsg.GetString(-1684404040, "", "", "")
        sCent(8) = utlMsg.GetString(1317905029, "", "", "")
        sCent(9) = utlMsg.GetString(1317905029, "", "", "")

    End Sub

    ''' <summary>
    ''' Prepends the words for the two-digit value (tens chiff1, ones chiff2) to sResult, which
    ''' already holds the text for the lower places. sVingt and sCent must come from LoadTheWords.
    ''' </summary>
    Private Shared Sub a_cent(ByVal chiff1 As Integer, ByVal chiff2 As Integer, ByRef sResult As String, ByVal sVingt() As String, ByVal sCent() As String)

        Dim bcle As Integer
        Dim tempo As Integer
        Dim iNumber As Integer
        Dim iTens As Integer

        iNumber = 10 * chiff1 + chiff2
        iTens = chiff1
        tempo = chiff2

        ' Values 0 to 19 are a direct sVingt lookup; 00 adds nothing because sVingt(0) is empty.
        If iNumber <= 19 Then

            'Got a number 00 to 19
            sResult = sVingt(iNumber) & sResult
            Exit Sub

        ElseIf iTens = 7 Or iTens = 9 Then

            'If we have for ex: 75 or 97 ("8" is "quatre")
            'This is weird but we talk of 97 as ""four twenties-seventeen""
            bcle = tempo + 10
            ' For tens 7 and 9, the ones digit plus 10 picks a teen word from sVingt, joined to
            ' the sCent word. Example: 90 gives sCent(9) "-" sVingt(10), and 95 gives sCent(9) "-"
            ' sVingt(15).
            If tempo = 0 Then
                'We don't want ""a dix-" in ""quatre_vingt-dix"
                sResult = sCent(iTens) & "-" & sVingt(bcle) & sResult
            Else
                sResult = sVingt(bcle) & sResult
                ' A ones digit of 1 is joined with " et " after tens 7 (71), but with "-" after
                ' tens 9 (91).
                If tempo = 1 Then
                    If iTens <> 9 Then
                        'We don't want ""quatres et vingt""
                        sResult = " et " & sResult
                    Else
                        sResult = "-" & sResult

                    End If
                Else
                    'We want ""a dix-" in ""quatre_vingt-dix"
                    sResult = "-" & sResult

                End If
                sResult = sCent(iTens) & sResult

            End If
            'Only cases remaining

        Else

            ' Tens 2 to 6 and 8 put the ones word, if there is one, after the tens word.
            If tempo <> 0 Then

                sResult = sVingt(tempo) & sResult

            End If
            'Specific case for ""quatre_vingting"
            'And not ""quatre_vingting_un""
            If tempo = 0 AndAlso iTens = 8 Then

                ' Only exactly 80 gets an "s" directly after the tens word.
                sResult = "s" & sResult

            End If
            'We don't want ""quatre_vingtings et un""
            'But ""quatre_vingtings_un""
            If tempo = 1 Then

                ' A ones digit of 1 is joined with " et ", except after tens 8, where "-" is used.
                If iTens <> 8 Then

                    sResult = " et " & sResult

                Else
                    'We want ""un" and not ""et un""
                    'after ""quatre_vingts""
                    sResult = "-" & sResult

                End If

            End If
            'We don't want ""quatre_vingts_trois"
            'But ""quatre_vingts-trois"
            If tempo >= 2 And tempo <= 9 Then

                ' Ones digits 2 to 9 are joined to the tens word with a hyphen.
                sResult = "-" & sResult

            End If
            ' The tens word goes in front last, once the joiner is in place.
            sResult = sCent(iTens) & sResult

        End If

    End Sub

    ''' <summary>
    ''' Converts a number from 0 to 999 999 999 999 to it's french representation,
    ''' </summary>
    ''' <param name="dcNumberToConvert"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function ConvertToWordsFrench(ByVal dcNumberToConvert As Decimal) As String

        'Converts a number from 0 to 999 999 999 999 to it's french representation,

        Dim place As Integer
        Dim centaines As Integer
        Dim dizaines As Integer
        Dim unites As Integer
        Dim result As String
        Dim dcTemp As Decimal
        Dim sNumber As String = String.Empty
        Dim sVingt(20) As String
        Dim sCent(10) As String

        ' The signed original is kept for the cents suffix, because the argument is overwritten
        ' with its absolute whole part below.
        dcTemp = dcNumberToConvert

        LoadTheWords(sVingt, sCent)

        dcNumberToConvert = Math.Abs(Fix(dcNumberToConvert))
        ' place is the digit count of the whole part, and result holds its digits as text. Each
        ' block below reads digits by their offset from the right.
        place = dcNumberToConvert.ToString.Length

        result = dcNumberToConvert.ToString

        Select Case dcNumberToConvert

            Case 0

                ' Zero has its own word, since the digit blocks below would produce nothing for
                ' it.
                sNumber = utlMsg.GetString(-1390082245, "", "", "")

            Case Else

                Select Case place

                    Case 1

                        sNumber = sVingt(CInt(result.Substring(result.Length - 1, 1)))

                    Case Is > 1

                        ' The last two digits go through a_cent first, so sNumber starts as the
                        ' words for 00 to 99.
                        a_cent(CInt(result.Substring(result.Length - 2, 1)), _
                        CInt(result.Substring(result.Length - 1, 1)), _
                        sNumber, sVingt, sCent)

                        centaines = 0

                        If place >= 3 Then

                            ' In this block dizaines holds the hundreds digit, the third from the
                            ' right.
                            dizaines = CInt(result.Substring(result.Length - 3, 1))

                            ' When the last two digits are 00 and the hundreds digit is above 1,
                            ' "s" follows " cent" to make the plural. Otherwise a space separates
                            ' " cent" from the words already built.
                            If sNumber = "" And dizaines > 1 Then

                                sNumber = "s" & sNumber

                            Else

                                sNumber = " " & sNumber

                            End If

                            If dizaines > 0 Then

                                sNumber = " cent" & sNumber

                            End If

                            ' The multiplier word goes in front only for hundreds digits 2 to 9;
                            ' a_cent(0, d) looks it up in sVingt. Example: 200 gives sVingt(2) "
                            ' cents".
                            If dizaines > 1 Then

                                a_cent(centaines, dizaines, sNumber, sVingt, sCent)

                            End If

                        End If

                        If place >= 4 Then

                            centaines = 0
                            dizaines = 0
                            unites = 0

                            If place <= 4 Then

                                ' Thousands group: unites, dizaines and centaines take the 4th,
                                ' 5th and 6th digits from the right, and stay 0 where the number
                                ' is shorter.
                                unites = CInt(result.Substring(result.Length - 4, 1))

                            End If

                            If place > 4 Then

                                dizaines = CInt(result.Substring(result.Length - 5, 1))
                                unites = CInt(result.Substring(result.Length - 4, 1))

                            End If

                            If place > 5 Then

                                centaines = CInt(result.Substring(result.Length - 6, 1))

                            End If

                            sNumber = " " & sNumber

                            ' " mille" is added only when the thousands group is nonzero, so
                            ' 1000000 gets none.
                            If centaines * 100 + dizaines * 10 + unites > 0 Then sNumber = " mille" & sNumber

                            ' A thousands group of exactly 1 gets no number word, so 1000 reads as
                            ' " mille" alone. Example: 2500 gives sVingt(2) " mille " sVingt(5) "
                            ' cents".
                            If dizaines * 10 + unites > 1 Then

                                a_cent(dizaines, unites, sNumber, sVingt, sCent)

                            End If

                            ' Hundreds of thousands use " cent ", with a multiplier word only for
                            ' digits 2 to 9.
                            If centaines > 0 Then

                                sNumber = " cent " & sNumber

                            End If

                            If centaines > 1 Then

                                sNumber = sVingt(centaines) & sNumber

                            End If

                        End If

                        If place >= 7 Then

                            centaines = 0
                            dizaines = 0
                            unites = 0

                            If place <= 7 Then

                                ' Millions group: the 7th to 9th digits from the right.
                                unites = CInt(result.Substring(result.Length - 7, 1))

                            End If

                            If place > 7 Then

                                dizaines = CInt(result.Substring(result.Length - 8, 1))
                                unites = CInt(result.Substring(result.Length - 7, 1))

                            End If

                            If place > 8 Then

                                centaines = CInt(result.Substring(result.Length - 9, 1))

                            End If

                            sNumber = " " & sNumber

                            ' A millions group above 1 takes the plural "s" after " million".
                            If centaines * 100 + dizaines * 10 + unites > 1 Then

                                sNumber = "s" & sNumber

                            End If

                            If centaines * 100 + dizaines * 10 + unites > 0 Then

                                sNumber = " million" & sNumber

                            End If

                            ' Unlike the thousands block, a_cent always runs here, so a group of 1
                            ' keeps its number word before " million".
                            a_cent(dizaines, unites, sNumber, sVingt, sCent)

                            If centaines > 0 Then

                                sNumber = " cent" & sNumber

                                If centaines > 1 Then

                                    sNumber = sVingt(centaines) & sNumber

                                End If

                            End If

                        End If

                        ' Milliards group: the 10th to 12th digits from the right, the highest
                        ' block read. It follows the same rules as the millions block.
                        If place >= 10 Then

                            centaines = 0
                            dizaines = 0
                            unites = 0

                            If place <= 10 Then

                                unites = CInt(result.Substring(result.Length - 10, 1))

                            End If

                            If place > 10 Then

                                dizaines = CInt(result.Substring(result.Length - 11, 1))
                                unites = CInt(result.Substring(result.Length - 10, 1))

                            End If

                            If place > 11 Then

                                centaines = CInt(result.Substring(result.Length - 12, 1))

                            End If

                            sNumber = " " & sNumber

                            If centaines * 100 + dizaines * 10 + unites > 1 Then

                                sNumber = "s" & sNumber

                            End If

                            If centaines * 100 + dizaines * 10 + unites > 0 Then

                                sNumber = " milliard" & sNumber

                            End If

                            a_cent(dizaines, unites, sNumber, sVingt, sCent)

                            If centaines > 0 Then

                                sNumber = " cent" & sNumber

                                If centaines > 1 Then

                                    sNumber = sVingt(centaines) & sNumber

                                End If

                            End If

                        End If

                End Select

        End Select

        ' The cents suffix uses the signed original. Example: 12.05 ends in " et 05/100".
        sNumber = sNumber & " et " & Format(Math.Abs(dcTemp - Fix(dcTemp)) * 100, "00") & "/100"

        Return sNumber

    End Function

    Public Shared Function DbfString(ByVal s As String) As String
        ' Quotes text as a SQL string literal and doubles embedded apostrophes, so it's becomes
        ' 'it''s'.
        Return "'" & Replace(s, "'", "''") & "'"
    End Function

    Public Shared Function DbfString(ByVal s As String, ByVal iMaxChars As Integer) As String
        ' Truncation happens before escaping, so the returned literal can exceed iMaxChars by the
        ' two quotes and any doubled apostrophes.
        If s.Length > iMaxChars Then
            s = s.Substring(0, iMaxChars)
        End If

        Return "'" & Replace(s, "'", "''") & "'"
    End Function

    ''' <summary>
    ''' The empty-date marker becomes an unquoted SQL Null. Other dates are wrapped in '#'; the escaped
    ''' '/' stays a slash whatever the current culture's date separator.
    ''' </summary>
    Public Shared Function DbfString(ByVal dt As Date) As String

        If dt = glbConstants.cndtEmptyDate Then
            Return "Null"
        End If

        Return "#" & dt.ToString("yyyy\/MM\/dd") & "#"

    End Function

    Public Shared Function DbfString(ByVal i As Integer) As String
        Return i.ToString(glbCulture.AppNeutral)
    End Function

    ''' <summary>
    ''' The culture-neutral format keeps SQL numbers free of current-culture separators. Example:
    ''' 1234.5 stays "1234.5" instead of using a decimal comma.
    ''' </summary>
    Public Shared Function DbfString(ByVal d As Decimal) As String
        Return d.ToString(glbCulture.AppNeutral)
    End Function

    ''' <summary>
    ''' Opens the help document for the current language from Support\Manuals under the executable
    ''' folder.
    ''' </summary>
    Public Shared Sub LaunchManual()

        ' Re-extract the manual as appropriate
        Dim strFile As String

        If prxLanguage.IsEnglish() Then
            strFile = utlCmn.GetInExecutablePath(utlCmn.PathCombine("Support\Manuals", "AgExpert Analyst.pdf"))
        Else
            strFile = utlCmn.GetInExecutablePath(utlCmn.PathCombine("Support\Manuals", "Analyste AgExpert.pdf"))
        End If

        'check to see if the file has been extracted in the spec direcitory
        If Not File.Exists(strFile) Then

            ' A missing document shows an error message, and nothing is launched.
            utlMsg.ShowErrorMessage(1110573247, "", "")

        Else

            Try
                ' Failures while finding or starting the associated program end in a second error
                ' message. These include the FileNotFoundException thrown by GetExecutableFile.
                ShellDocument(strFile)
            Catch
                utlMsg.ShowErrorMessage(-448764344, "", "")
            End Try

        End If

    End Sub

    Public Shared Sub ShellDocument(sFile As String)
        ' Runs the associated program with the document path in quotes as its argument, so paths
        ' with spaces stay whole.
        Shell(GetExecutableFile(sFile) & " """ & sFile & """", AppWinStyle.NormalFocus)
    End Sub

    Private Shared Function GetExecutableFile(ByVal filePath As String) As String

        Const SE_ERR_FNF As Integer = 2 '	The specified file was not found.
        Const SE_ERR_PNF As Integer = 3 '	The specified path was not found.
        Const SE_ERR_NOASSOC As Integer = 31 'There is no default application associated with this file type.
        Const ERROR_BAD_FORMAT As Integer = 11 'The .exe file is invalid.
        Const SE_ERR_ACCESSDENIED As Integer = 5 'Access denied on shared resource.

        ' 260 characters matches the Windows MAX_PATH limit for the returned program path.
        Dim buffer As New Text.StringBuilder(260)

        Dim retVal As Integer = FindExecutable(Path.GetFileName(filePath), Path.GetDirectoryName(filePath), buffer)
        ' File or path not found becomes a FileNotFoundException, and no association gives an
        ' empty string. Return codes of 32 and above are treated as success and return the buffer;
        ' any other code returns Nothing.
        If retVal = SE_ERR_FNF OrElse retVal = SE_ERR_PNF Then
            Throw New FileNotFoundException()
        ElseIf retVal = SE_ERR_NOASSOC Then
            Return ""
        ElseIf retVal >= 32 Then
            Return buffer.ToString()
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Encodes the image as JPEG at quality 90 into a byte array; Nothing in gives Nothing out.
    ''' </summary>
    Public Shared Function GetByteArrayAsJpegFromImage(ByVal img As Image) As Byte()
        If img Is Nothing Then
            Return Nothing
        Else
            Using stream As New MemoryStream()
                Dim encoderParameters As New System.Drawing.Imaging.EncoderParameters()
                Dim encoder As System.Drawing.Imaging.ImageCodecInfo = utlCmn.GetImageCodec(System.Drawing.Imaging.ImageFormat.Jpeg)
                encoderParameters.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 90L)

                img.Save(stream, encoder, encoderParameters)
                ' ToArray copies the written bytes out before the Using block disposes the stream.
                Return stream.ToArray()
            End Using
        End If
    End Function

    Public Shared Function GetByteArrayFromImage(ByVal img As Image) As Byte()

        If img Is Nothing Then
            Return Nothing
        Else

            'using the MemoryStream is most efficient instead of saving to a temp file
            'and reading from disk
            Dim ms As New MemoryStream()
            Dim codec As System.Drawing.Imaging.ImageCodecInfo

            Dim ecps As New System.Drawing.Imaging.EncoderParameters()

            'set the codec to save as jpeg (most supported format for images)
            codec = utlCmn.GetEncoderInfo("image/jpeg")
            'set the quality
            ecps.Param(0) = New System.Drawing.Imaging.EncoderParameter(System.Drawing.Imaging.Encoder.Quality, 90L)

            'save to memory stream with selected quality
            img.Save(ms, codec, ecps)
            ' The encoder parameters are released once the image has been written.
            ecps.Dispose()

            'return the bytes from the image
            Dim bytes(ms.Length - 1) As Byte
            ' Save leaves the stream positioned at its end, so it must be rewound before Read
            ' copies the bytes out.
            ms.Position = 0
            ms.Read(bytes, 0, CInt(ms.Length))
            ms.Dispose()
            Return bytes

        End If

    End Function

    Public Shared Function GetImageFromByteArray(ByRef bytImage() As Byte) As Image

        If bytImage Is Nothing Then

            Return Nothing

        Else

            ' The MemoryStream is not disposed here. GDI+ reads an image from its stream as
            ' needed, so the stream must stay open while the Image is in use.
            Return System.Drawing.Image.FromStream(New MemoryStream(bytImage))

        End If

    End Function

    Public Shared Function SaveImageFromByteArray(ByRef bytImage() As Byte, ByVal strFileName As String) As Boolean

        If bytImage Is Nothing Then

            Return False

        Else

            Using ms As New MemoryStream(bytImage)
                Dim image As Image = System.Drawing.Image.FromStream(ms)
                ' The bytes are decoded and saved again as JPEG, whatever the extension of
                ' strFileName. Only a Nothing array returns False; decode or write failures throw.
                image.Save(strFileName, System.Drawing.Imaging.ImageFormat.Jpeg)
            End Using

            Return True

        End If

    End Function

    Public Shared Function GetImageFromFile(ByVal strFileName As String) As Image

        Dim bytImage() As Byte

        ' Reading the whole file into memory first means the returned Image holds a memory stream,
        ' not an open handle on the file.
        bytImage = File.ReadAllBytes(strFileName)

        Return utlCmn.GetImageFromByteArray(bytImage)

    End Function

#End Region

#Region " Private Methods "

    Private Shared Function GetImageCodec(ByVal objFormat As System.Drawing.Imaging.ImageFormat) As System.Drawing.Imaging.ImageCodecInfo

        Dim objCodec As System.Drawing.Imaging.ImageCodecInfo

        ' Searches the installed decoders by format GUID and returns the first match, or Nothing
        ' if none matches.
        For Each objCodec In System.Drawing.Imaging.ImageCodecInfo.GetImageDecoders()
            If objCodec.FormatID = objFormat.Guid Then
                Return objCodec
            End If
        Next

        Return Nothing

    End Function

    Private Shared Function GetEncoderInfo(ByVal strMimeType As String) As System.Drawing.Imaging.ImageCodecInfo

        Dim j As Integer
        Dim encoders() As System.Drawing.Imaging.ImageCodecInfo

        encoders = System.Drawing.Imaging.ImageCodecInfo.GetImageEncoders()

        For j = 0 To encoders.Length - 1

            ' The first encoder whose MIME type equals strMimeType is returned, or Nothing if none
            ' does.
            If encoders(j).MimeType = strMimeType Then

                Return encoders(j)

            End If

        Next j

        Return Nothing

    End Function

    ''' <summary>
    ''' Example: a,"b,c",d with delimiter "," and qualifier """" gives a | b,c | d. Qualifier
    ''' characters are dropped from the parts.
    ''' </summary>
    Public Shared Function SplitSpecial(ByVal CurrentLine As String, ByVal Delimiter As String, ByVal Qualifier As String) As String()
        '-----------------------------------------------------------------------
        'Purpose.: Split line taking into account quote qualifiers
        '  input.: any delimited line
        ' output.: String array of parts of line
        '-----------------------------------------------------------------------

        Dim alParts As New ArrayList()          'ArrayList to hold the parts
        ' bBetween is True outside a qualified section, where delimiters split the line; each
        ' qualifier flips it.
        Dim bBetween As Boolean = True          'Set a boolean so we can track the quotes
        Dim iIndex As Integer               'Set an index for alParts
        Dim sToken As String                'String to hold the current character
        Dim sBuilder As String = ""        'String to build our parts

        'loop through this line
        For iChar As Integer = 0 To Len(CurrentLine) - 1
            'SO, Im going to get each character then place it based on its
            'value and rules... 
            sToken = CurrentLine.Substring(iChar, 1)

            ' Each token is one character, so only a single-character delimiter or qualifier can
            ' match. When both are the same character, the Qualifier case wins.
            Select Case sToken
                Case Qualifier
                    'First, checks to see if the character is a qualifier
                    'then checks to see if it the first qualifier found or not
                    'everything between a set of these qualifiers get put into a single part
                    If bBetween Then
                        bBetween = False
                    Else
                        bBetween = True
                    End If
                Case Delimiter
                    'Checks to see if any character is a delimiter
                    'then checks to see if we are between qualifiers
                    'if we are not, then the delimiter is the start of a part and then adds the 
                    'part to the array and resets the sBuilder
                    If bBetween Then
                        ' A delimiter outside qualifiers ends the current part. Two adjacent
                        ' delimiters therefore give an empty part, and a trailing delimiter gives
                        ' an empty last part.
                        alParts.Add(sBuilder)
                        sBuilder = ""
                        iIndex += 1
                    Else
                        sBuilder += sToken
                    End If
                Case Else
                    'if it is not a delim or qual then it is "any other" character
                    'and it just gets added to the part string
                    sBuilder += sToken
            End Select
        Next

        ' The last part is added only outside qualifiers. An unclosed qualifier drops that part,
        ' and an empty line gives one empty part.
        If bBetween Then alParts.Add(sBuilder)

        'Then output the parts into an array to be returned 
        Return CType(alParts.ToArray(GetType(String)), String())

    End Function

    ''' <summary>
    ''' Default method of formatting a filesize to include units
    ''' </summary>
    Public Shared Function FormatFileSize(ByVal lngSize As Long, Optional ByVal enmSuffix As enmFileSizeSuffix = enmFileSizeSuffix.Closest) As String
        Dim intSuffix As Integer = 0

        If enmSuffix = enmFileSizeSuffix.Closest Then
            If lngSize > 0 Then
                ' Closest picks the largest power of 1024 not above the size. Example: 1536 gives
                ' a base-1024 log of about 1.06, which floors to 1. Zero or negative sizes stay in
                ' bytes.
                intSuffix = CInt(Math.Floor(Math.Log(lngSize, 1024)))
            End If
        Else
            ' The value of an explicit suffix is used as the exponent: B is 0, KB is 1, and so on.
            intSuffix = enmSuffix
        End If

        ' Divides by 1024 to the suffix power and rounds to 2 places, so 1536 at KB gives 1.5.
        Dim dblSize As Double = Math.Round(lngSize / Math.Pow(1024, intSuffix), 2)

        ' The unit name comes from the enum by value, capped at 8 (YB), so 1536 shows as "1.5 KB".
        ' String.Format uses the current culture for the number.
        Return String.Format("{0} {1}", dblSize, [Enum].GetName(GetType(enmFileSizeSuffix), Math.Min(intSuffix, 8)))

    End Function

#End Region

End Class
