' Shared helper routines for a Windows Forms program: pausing control redraw, copying and moving
' files, building paths and dialog filters, rounding decimals half away from zero, formatting
' address blocks, spelling amounts in words, quoting values for DBF query text, opening the
' manual, JPEG byte round trips, splitting delimited lines, and small date and string helpers.
' Every method is Shared and the class keeps no state between calls. Language-dependent members
' branch on glbCulture, and localized words come from utlMsg.GetString. The file helpers record
' exceptions through glbError.SetError and return False rather than throwing.
Imports System.IO
Imports System.Drawing.Imaging
Imports System.Drawing

Namespace AEDB
Friend Class utlCmn
#Region "Refresh"
    ''' <summary>
    ''' Window message sent through SendMessage; a wParam of zero turns a control's painting off and
    ''' a nonzero wParam turns it back on.
    ''' </summary>
    Private Const WM_SETREDRAW As Integer = &HB

    ''' <summary>
    ''' Direct user32 call so the redraw flag reaches the control's window at once; the returned
    ''' value is not inspected by either caller.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("user32.dll", CharSet:=System.Runtime.InteropServices.CharSet.Auto, SetLastError:=True)> _
    Private Shared Function SendMessage(ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    End Function

    ''' <summary>
    ''' Stops the control from painting while many changes are made to it. It must be paired with
    ''' RefreshOn, or the control stays frozen on screen. Reading ctl.Handle creates the window
    ''' handle if it does not exist yet.
    ''' </summary>
    Public Shared Sub RefreshOff(ByVal ctl As System.Windows.Forms.Control)
        SendMessage(ctl.Handle, WM_SETREDRAW, New IntPtr(0), IntPtr.Zero)
    End Sub

    Public Shared Sub RefreshOn(ByVal ctl As System.Windows.Forms.Control)
        ' -1 serves as the nonzero wParam that re-enables drawing; Windows does not repaint the
        ' skipped changes by itself, hence the explicit Refresh that follows.
        SendMessage(ctl.Handle, WM_SETREDRAW, New IntPtr(-1), IntPtr.Zero)
        ctl.Refresh()
    End Sub
#End Region

#Region "File Manipulation"
    ''' <summary>
    ''' Copies a file and can then delete the source. It returns False only for the failures the
    ''' flags mark as fatal, each recorded through glbError.SetError first. When overwriting is off
    ''' and the target exists, the copy is skipped, the delete step still runs, and the call returns
    ''' True.
    ''' </summary>
    Public Shared Function CopyFile(ByVal strFromPath As String, _
                                    ByVal strToPath As String, _
                                    Optional ByVal blnOverwrite As Boolean = False, _
                                    Optional ByVal blnDeleteOriginal As Boolean = False, _
                                    Optional ByVal blnFailOnNoSource As Boolean = True, _
                                    Optional ByVal blnFailOnDelete As Boolean = False) As Boolean

        Try
            ' The copy runs unless overwriting is off and the target already exists, so in that
            ' case the existing target is left untouched.
            If Not (Not blnOverwrite AndAlso File.Exists(strToPath)) Then
                File.Copy(strFromPath, strToPath, blnOverwrite)
            End If
            If blnDeleteOriginal Then
                ' The inner Try keeps delete failures away from the outer handlers: with
                ' blnFailOnDelete False, a locked or read-only source stays in place and the call
                ' still returns True.
                Try
                    If File.Exists(strFromPath) Then File.Delete(strFromPath)
                Catch ex As Exception
                    If blnFailOnDelete Then
                        glbError.SetError(ex, -1, "", "", "")
                        Return False
                    End If
                End Try
            End If
        Catch ex As FileNotFoundException
            ' A missing source is fatal only when blnFailOnNoSource is True; otherwise execution
            ' falls through to Return True, with nothing copied and no delete attempted.
            If blnFailOnNoSource Then
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End If
        Catch ex As Exception
            ' Any other copy failure, such as denied access or a missing folder, always makes the
            ' call return False.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Moves a path into another folder by name only: the file name of strFullPath is joined to
    ''' strDirectory, so C:\a\f.txt with D:\b gives D:\b\f.txt. Nothing on disk is touched.
    ''' </summary>
    Public Shared Function ChangeDirectory(ByVal strFullPath As String, ByVal strDirectory As String) As String
        Return PathCombine(strDirectory, System.IO.Path.GetFileName(strFullPath))
    End Function

    ''' <summary>
    ''' Resolves a relative path against the folder of the running executable; LaunchManual uses it
    ''' to find the manual.
    ''' </summary>
    Public Shared Function GetInExecutablePath(ByVal strPath As String) As String
        Return PathCombine(GetExecutablePath(), strPath)
    End Function

    Public Shared Function ChangeExtension(ByVal strFullPath As String, ByVal strExt As String) As String
        Return System.IO.Path.ChangeExtension(strFullPath, strExt)
    End Function

    Public Shared Function GetExtension(ByVal strFullPath As String) As String
        Return System.IO.Path.GetExtension(strFullPath)
    End Function

    ''' <summary>
    ''' Builds one file-dialog filter pair. The extension is expected with its leading dot, so .csv
    ''' gives (*.csv)|*.csv.
    ''' </summary>
    Public Shared Function FileFilter(ByVal strExt As String) As String
        Return "(*" & strExt & ")|*" & strExt
    End Function

    ''' <summary>
    ''' Two-extension variant: .txt and .csv give (*.txt, *.csv)|*.txt;*.csv, with the
    ''' semicolon-separated pattern list that dialog filters use.
    ''' </summary>
    Public Shared Function FileFilter(ByVal strExt1 As String, ByVal strExt2 As String) As String
        Return "(*" & strExt1 & ", *" & strExt2 & ")|*" & strExt1 & ";*" & strExt2
    End Function

    Public Shared Function PathCombine(ByVal strPath1 As String, ByVal strPath2 As String) As String
        ' Path.Combine returns its second argument alone when that argument is rooted, so leading
        ' separators are trimmed from strPath2 to keep it relative: C:\a with \b.txt gives
        ' C:\a\b.txt. An empty strPath1 is replaced by a bare separator, so the result starts at
        ' the root. Both arguments must be non-null, because their members are called directly.
        Return System.IO.Path.Combine(If(strPath1.Length > 0, strPath1, CStr(System.IO.Path.DirectorySeparatorChar)), strPath2.TrimStart(System.IO.Path.DirectorySeparatorChar))
    End Function

    Public Shared Function FileNamePrepend(ByVal strFileName As String, ByVal strTextToPrepend As String) As String
        ' Inserts text before the file name only: C:\d\f.txt with x_ gives C:\d\x_f.txt. A bare
        ' file name has an empty directory, which PathCombine turns into a root-relative path.
        Return utlCmn.PathCombine(System.IO.Path.GetDirectoryName(strFileName), strTextToPrepend & System.IO.Path.GetFileName(strFileName))
    End Function
    Public Shared Function FileNameAppend(ByVal strFileName As String, ByVal strTextToAppend As String) As String
        ' Inserts text between the name and its extension: C:\d\f.txt with _1 gives C:\d\f_1.txt.
        ' A name without an extension just gets the text at its end.
        Return utlCmn.PathCombine(System.IO.Path.GetDirectoryName(strFileName), System.IO.Path.GetFileNameWithoutExtension(strFileName) & strTextToAppend & System.IO.Path.GetExtension(strFileName))
    End Function

    ''' <summary>
    ''' Deletes one file and reports failure as False after recording the exception. File.Delete
    ''' does not fail when the file simply does not exist, so that case returns True.
    ''' </summary>
    Public Shared Function DeleteFile(ByVal strFilePath As String) As Boolean
        Try
            File.Delete(strFilePath)
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Renames or moves a file. File.Move refuses an existing target, so with blnOverwrite the
    ''' target is first removed through DeleteFile, which records its own error before this returns
    ''' False.
    ''' </summary>
    Public Shared Function MoveFile(ByVal strFileName As String, ByVal strNewFileName As String, Optional ByVal blnOverwrite As Boolean = False) As Boolean
        Try
            If blnOverwrite AndAlso Not DeleteFile(strNewFileName) Then Return False

            ' Without blnOverwrite, an existing target makes File.Move throw; that lands in the
            ' Catch and the call returns False.
            File.Move(strFileName, strNewFileName)
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function
#End Region

#Region "Strings"
    ''' <summary>
    ''' Looks for each digit character 0 to 9 with InStr and returns True at the first one found; an
    ''' empty string returns False.
    ''' </summary>
    Public Shared Function ContainsNumber(ByVal sTest As String) As Boolean
        For iIndex As Integer = 0 To 9
            If InStr(sTest, CStr(iIndex)) > 0 Then Return True
        Next

        Return False
    End Function
    Public Shared Function GetExecutablePath() As String
        ' Folder of the running executable, with no trailing separator; GetInExecutablePath joins
        ' onto it.
        Return System.IO.Path.GetDirectoryName(Application.ExecutablePath)
    End Function
    ''' <summary>
    ''' Cuts the string to at most iLength characters; a string of that length or shorter comes back
    ''' unchanged.
    ''' </summary>
    Public Shared Function TrimString(ByVal sString As String, ByVal iLength As Integer) As String
        If sString.Length > iLength Then
            sString = sString.Substring(0, iLength)
        End If
        Return sString
    End Function

    ''' <summary>
    ''' Picks the text for the current UI language from glbCulture. If the French text is missing,
    ''' the English text is returned wrapped in !!, which makes an untranslated string visible on
    ''' screen instead of blank.
    ''' </summary>
    Public Shared Function Translate(ByVal strEnglish As String, ByVal strFrench As String) As String
        If glbCulture.IsEnglish Then Return strEnglish
        If strFrench = String.Empty Then Return "!!" + strEnglish + "!!"

        Return strFrench
    End Function
    ''' <summary>
    ''' Parses accounting-style amounts in which parentheses mark a negative: (12.50) becomes -12.50
    ''' before parsing. Decimal.Parse uses the current culture's separators, and any text it
    ''' rejects, including an empty string, yields zero rather than an error.
    ''' </summary>
    Public Shared Function DecimalParse(ByVal sValue As String) As Decimal
        sValue = Replace(sValue, "(", "-")
        sValue = Replace(sValue, ")", "")

        Try
            Return Decimal.Parse(sValue)
        Catch
            Return Decimal.Zero
        End Try
    End Function

    ''' <summary>
    ''' Returns the quotient rounded to four decimals half away from zero, and a zero denominator
    ''' gives zero instead of raising DivideByZeroException. For example, 1 over 3 gives 0.3333 and
    ''' 2 over 3 gives 0.6667.
    ''' </summary>
    Public Shared Function Ratio(ByVal dNumerator As Decimal, ByVal dDenominator As Decimal) As Decimal
        If dDenominator = Decimal.Zero Then Return Decimal.Zero

        Return utlCmn.Round(dNumerator / dDenominator, 4)
    End Function
#End Region

#Region "Rounding"
    ''' <summary>
    ''' Halves move away from zero here, unlike the banker's rounding that Math.Round uses by
    ''' default: 2.345 becomes 2.35 and -2.345 becomes -2.35.
    ''' </summary>
    Public Shared Function Round(ByVal dVal As Decimal) As Decimal
        ' Returns the value rounded to 2 decimal places.
        Dim tottrunk As Decimal

        If dVal = 0 Then Return 0

        If dVal > 0 Then
            ' Fix drops the fraction toward zero, so adding 0.5 first rounds a half up: 234.5 +
            ' 0.5 = 235, and 235 / 100 = 2.35.
            tottrunk = Fix(dVal * 100 + 0.5D)
            Round = tottrunk / 100
        Else
            ' For negatives the half is subtracted, so Fix still ends up away from zero: -234.5 -
            ' 0.5 = -235.
            tottrunk = Fix(dVal * 100 - 0.5D)
            Round = tottrunk / 100
        End If
    End Function

    ''' <summary>
    ''' General form of the two-decimal Round. The scale factor is 10 to the power iDecimals, built
    ''' as "1" followed by iDecimals zeros, so 4 gives 10000; zero or negative iDecimals use 1 and
    ''' round to a whole number. For 3.14159 to 4 decimals: 31415.9 + 0.5 = 31416.4, Fix gives
    ''' 31416, and dividing back gives 3.1416.
    ''' </summary>
    Public Shared Function Round(ByVal dVal As Decimal, ByVal iDecimals As Integer) As Decimal
        Dim iRound As Decimal
        Dim sRound As String = String.Empty

        If iDecimals > 0 Then
            ' PadLeft on the empty string produces exactly iDecimals zeros.
            iRound = CDec("1" & sRound.PadLeft(iDecimals, CChar("0")))
        Else
            iRound = 1.0
        End If

        If dVal = 0 Then Return 0

        If dVal > 0 Then
            Return Fix((dVal * iRound) + 0.5D) / iRound
        Else
            Return Fix((dVal * iRound) - 0.5D) / iRound
        End If
    End Function

    ''' <summary>
    ''' Uses the same scale factor as Round, but Fix alone cuts the extra digits toward zero, with
    ''' no half adjustment: 2.789 to 2 decimals gives 2.78, and -2.789 gives -2.78.
    ''' </summary>
    Public Shared Function Truncate(ByVal dVal As Decimal, ByVal iDecimals As Integer) As Decimal
        Dim iRound As Decimal
        Dim sRound As String = String.Empty

        If iDecimals > 0 Then
            iRound = CDec("1" & sRound.PadLeft(iDecimals, CChar("0")))
        Else
            iRound = 1.0
        End If

        If dVal = 0 Then Return 0

        Return Fix(dVal * iRound) / iRound
    End Function
#End Region

#Region "Address Formatting"
    ''' <summary>
    ''' Builds a multi-line address block, and the name line is always written. Each line ends with
    ''' vbCrLf, and the final Replace folds each doubled break left by skipped fields into one.
    ''' Phone and fax must be at least ten plain digits, read as area code, exchange and number, so
    ''' 6135551234 prints as (613) 555-1234.
    ''' </summary>
    Public Shared Function FormatAddress(ByVal sName As String, ByVal sAddress1 As String, ByVal sAddress2 As String, ByVal sTown As String, _
                                         ByVal sProv As String, ByVal sPostalCode As String, ByVal sPhone As String, ByVal sFax As String) As String
        Dim sbAddress As New System.Text.StringBuilder(512)

        sbAddress.Append(sName & vbCrLf)
        If sAddress1 <> String.Empty Then sbAddress.Append(sAddress1 & vbCrLf)
        If sAddress2 <> String.Empty Then sbAddress.Append(sAddress2 & vbCrLf)
        If sTown <> String.Empty Then sbAddress.Append(sTown)
        If sProv <> String.Empty Then
            If sTown <> String.Empty Then sbAddress.Append("  ")
            sbAddress.Append(sProv)
        End If
        If sPostalCode <> String.Empty Then sbAddress.Append("  " & sPostalCode & vbCrLf)
        ' This break matters only when the town/province line has no postal code to end it; after
        ' a postal code it forms a double break that the final Replace removes.
        If sPhone <> String.Empty Or sFax <> String.Empty Then sbAddress.Append(vbCrLf)
        ' The Substring positions assume the digits-only form that StripPhoneFormat produces; with
        ' fewer than ten characters, Substring throws.
        If sPhone <> String.Empty Then sbAddress.AppendFormat("({0}) {1}-{2}", sPhone.Substring(0, 3), sPhone.Substring(3, 3), sPhone.Substring(6, 4))
        If sFax <> String.Empty Then sbAddress.AppendFormat(", ({0}) {1}-{2}", sFax.Substring(0, 3), sFax.Substring(3, 3), sFax.Substring(6, 4))
        sbAddress.Append(vbCrLf)

        ' A single pass turns each pair of adjacent breaks into one, so the trailing break added
        ' above merges with the break already ending a postal-code line.
        Return Replace(sbAddress.ToString, vbCrLf & vbCrLf, vbCrLf)
    End Function
    ''' <summary>
    ''' Business variant. The name line is skipped when empty, town and province are joined by a
    ''' comma, and phone, evening phone and fax each get their own line, headed by a label from the
    ''' message table. Numbers go through Val and the (000) 000-0000 mask, so they must be plain
    ''' digits, because Val stops reading at the first character that cannot belong to a number.
    ''' </summary>
    Public Shared Function FormatAddressBusiness(ByVal sName As String, ByVal sAddress1 As String, ByVal sAddress2 As String, ByVal sTown As String, _
                                                 ByVal sProv As String, ByVal sPostalCode As String, ByVal sPhone As String, ByVal sPhoneEvening As String, ByVal sFax As String) As String
        Dim sbAddress As New System.Text.StringBuilder(512)

        If sName <> String.Empty Then sbAddress.Append(sName & vbCrLf)
        If sAddress1 <> String.Empty Then sbAddress.Append(sAddress1 & vbCrLf)
        If sAddress2 <> String.Empty Then sbAddress.Append(sAddress2 & vbCrLf)
        If sTown <> String.Empty Then sbAddress.Append(sTown)
        If sProv <> String.Empty Then
            If sTown <> String.Empty Then sbAddress.Append(", ")
            sbAddress.Append(sProv)
        End If
        If sPostalCode <> String.Empty Then sbAddress.Append(" " & sPostalCode & vbCrLf)
        ' Each phone-type line is preceded by a break that either ends an unterminated
        ' town/province line or merges with the previous line's break in the final Replace.
        If sPhone <> String.Empty Then sbAddress.Append(vbCrLf)
        If sPhone <> String.Empty Then sbAddress.Append(utlMsg.GetString(1976, "", "", "") & " " & Format(Val(sPhone), "(000) 000-0000") & vbCrLf)
        If sPhoneEvening <> String.Empty Then sbAddress.Append(vbCrLf)
        If sPhoneEvening <> String.Empty Then sbAddress.Append(utlMsg.GetString(1979, "", "", "") & " " & Format(Val(sPhoneEvening), "(000) 000-0000") & vbCrLf)
        If sFax <> String.Empty Then sbAddress.Append(vbCrLf)
        If sFax <> String.Empty Then sbAddress.Append(utlMsg.GetString(1977, "", "", "") & " " & Format(Val(sFax), "(000) 000-0000"))
        sbAddress.Append(vbCrLf)

        Return Replace(sbAddress.ToString, vbCrLf & vbCrLf, vbCrLf)
    End Function

    ''' <summary>
    ''' Remittance variant with name, street and town lines only. The closing break ends the
    ''' town/province line when there is no postal code and otherwise merges in the final Replace.
    ''' </summary>
    Public Shared Function FormatAddressRemit(ByVal sName As String, ByVal sAddress1 As String, ByVal sAddress2 As String, ByVal sTown As String, _
                                              ByVal sProv As String, ByVal sPostalCode As String) As String
        Dim sbAddress As New System.Text.StringBuilder(512)

        sbAddress.Append(sName & vbCrLf)
        If sAddress1 <> String.Empty Then sbAddress.Append(sAddress1 & vbCrLf)
        If sAddress2 <> String.Empty Then sbAddress.Append(sAddress2 & vbCrLf)
        If sTown <> String.Empty Then sbAddress.Append(sTown)
        If sProv <> String.Empty Then
            If sTown <> String.Empty Then sbAddress.Append(", ")
            sbAddress.Append(sProv)
        End If
        If sPostalCode <> String.Empty Then sbAddress.Append(" " & sPostalCode & vbCrLf)
        sbAddress.Append(vbCrLf)

        Return Replace(sbAddress.ToString, vbCrLf & vbCrLf, vbCrLf)
    End Function

    ''' <summary>
    ''' Returns six bare line breaks and no text; unlike the Format functions no Replace is applied,
    ''' so all six remain.
    ''' </summary>
    Public Shared Function HideAddress() As String
        Dim sbAddress As New System.Text.StringBuilder(512)
        sbAddress.Append(vbCrLf)
        sbAddress.Append(vbCrLf)
        sbAddress.Append(vbCrLf)
        sbAddress.Append(vbCrLf)
        sbAddress.Append(vbCrLf)
        sbAddress.Append(vbCrLf)

        Return sbAddress.ToString()
    End Function
#End Region

#Region "Numeric To Text"
    ''' <summary>
    ''' Spells an amount in words for the current language, with cents written as a two-digit
    ''' fraction over 100; both paths drop the sign.
    ''' </summary>
    Public Shared Function ConvertToWords(ByVal dcValue As Decimal) As String
        If glbCulture.IsEnglish Then
            Return ConvertToWordsEnglish(dcValue)
        Else
            Return ConvertToWordsFrench(dcValue)
        End If
    End Function

    ''' <summary>
    ''' Walks the whole part's digits from right to left and prepends words, so the text ends up in
    ''' reading order. A digit's place within its group of three decides its role: units (with
    ''' teens), tens or hundreds. A scale word from sTheGroupedWords follows each group's units. Any
    ''' exception is shown through utlMsg.ShowMessage, and an empty string is returned.
    ''' </summary>
    Private Shared Function ConvertToWordsEnglish(ByVal dcValue As Decimal) As String
        Dim sReturn As String
        Dim sNumber As String
        Dim sNumberInWords As String
        Dim sPartialText As String
        Dim iPosition As Integer
        Dim iCurrentNumber As Integer
        Dim iPositionModulo As Integer
        Try
            ' Build an array of words to use for numbers zero to ninety-nine.
            Dim sTheNumbersFrom0To9(10) As String
            sTheNumbersFrom0To9(0) = utlMsg.GetString(614, "", "", "")
            sTheNumbersFrom0To9(1) = utlMsg.GetString(609, "", "", "")
            sTheNumbersFrom0To9(2) = utlMsg.GetString(613, "", "", "")
            sTheNumbersFrom0To9(3) = utlMsg.GetString(612, "", "", "")
            sTheNumbersFrom0To9(4) = utlMsg.GetString(607, "", "", "")
            sTheNumbersFrom0To9(5) = utlMsg.GetString(606, "", "", "")
            sTheNumbersFrom0To9(6) = utlMsg.GetString(611, "", "", "")
            sTheNumbersFrom0To9(7) = utlMsg.GetString(610, "", "", "")
            sTheNumbersFrom0To9(8) = utlMsg.GetString(605, "", "", "")
            sTheNumbersFrom0To9(9) = utlMsg.GetString(608, "", "", "")

            ' Build an array of words to use for numbers ten to nineteen
            Dim sTheNumbersFrom10To19(10) As String
            ' Indexed by the units digit of a number whose tens digit is 1, so 15 uses index 5.
            sTheNumbersFrom10To19(0) = utlMsg.GetString(625, "", "", "")
            sTheNumbersFrom10To19(1) = utlMsg.GetString(617, "", "", "")
            sTheNumbersFrom10To19(2) = utlMsg.GetString(624, "", "", "")
            sTheNumbersFrom10To19(3) = utlMsg.GetString(623, "", "", "")
            sTheNumbersFrom10To19(4) = utlMsg.GetString(619, "", "", "")
            sTheNumbersFrom10To19(5) = utlMsg.GetString(618, "", "", "")
            sTheNumbersFrom10To19(6) = utlMsg.GetString(622, "", "", "")
            sTheNumbersFrom10To19(7) = utlMsg.GetString(621, "", "", "")
            sTheNumbersFrom10To19(8) = utlMsg.GetString(616, "", "", "")
            sTheNumbersFrom10To19(9) = utlMsg.GetString(620, "", "", "")

            ' Build an array of words to use for numbers ninety.
            Dim sTheNumbers90(10) As String
            ' Indexed by the tens digit; index 0 is empty because a zero tens digit adds no word.
            sTheNumbers90(0) = ""
            sTheNumbers90(1) = utlMsg.GetString(630, "", "", "")
            sTheNumbers90(2) = utlMsg.GetString(634, "", "", "")
            sTheNumbers90(3) = utlMsg.GetString(633, "", "", "")
            sTheNumbers90(4) = utlMsg.GetString(628, "", "", "")
            sTheNumbers90(5) = utlMsg.GetString(627, "", "", "")
            sTheNumbers90(6) = utlMsg.GetString(632, "", "", "")
            sTheNumbers90(7) = utlMsg.GetString(631, "", "", "")
            sTheNumbers90(8) = utlMsg.GetString(626, "", "", "")
            sTheNumbers90(9) = utlMsg.GetString(629, "", "", "")

            ' Build an array of words to use for the various thousands
            Dim sTheGroupedWords(4) As String
            ' Index 0 is empty for the lowest group; indexes 1 to 3 are the scale words for the
            ' second, third and fourth groups of three digits.
            sTheGroupedWords(0) = ""
            sTheGroupedWords(1) = utlMsg.GetString(635, "", "", "")
            sTheGroupedWords(2) = utlMsg.GetString(637, "", "", "")
            sTheGroupedWords(3) = utlMsg.GetString(636, "", "", "")

            ' Retrieve the cents if any
            sNumberInWords = "and " & Format(Math.Abs(dcValue - Fix(dcValue)) * 100, "00") & "/100"

            ' Convert the number to a string.
            sNumber = CStr(Math.Abs(Fix(dcValue)))

            ' Starting from the end of the long number, cut the number in group of 3 numbers each.
            iPosition = Len(sNumber)
            ' Example for 1215.50: the text starts as and 50/100. Position 4 holds 5 with a 1
            ' before it, so the teen word for index 5 is emitted and the 1 is consumed. Position 2
            ' emits the word for 2 plus hundred. Position 1 emits the word for 1 plus group word
            ' 1, giving one, group word 1, two hundred, fifteen, and 50/100.
            While iPosition >= 1
                ' Read the current number, starting from one.
                iCurrentNumber = CInt(Mid(sNumber, iPosition, 1))
                ' Calculate the current 10's position, staring from one.
                iPositionModulo = Len(sNumber) - iPosition + 1
                ' Use the modulo 3 position to determine if we should display the decimals and singles, the tenths and teens or the hundreds.
                Select Case iPositionModulo Mod 3
                    ' Units place of a group: digit positions 1, 4, 7 and 10 counted from the
                    ' right.
                    Case 1
                        Dim bSkipNumberZeroAndSkipGroup As Boolean = False

                        If iPosition = 1 Then
                            sPartialText = sTheNumbersFrom0To9(iCurrentNumber) & " "
                        ElseIf Mid(sNumber, iPosition - 1, 1) = "1" Then
                            sPartialText = sTheNumbersFrom10To19(iCurrentNumber) & " "
                            iPosition = iPosition - 1
                        ElseIf iCurrentNumber > 0 Then
                            sPartialText = sTheNumbersFrom0To9(iCurrentNumber) & " "
                        Else
                            ' A zero units digit adds no word, but the group word is still needed
                            ' unless the whole group of three is zero; the two look-backs check
                            ' this. In 1000000, the middle group is all zeros and gets no scale
                            ' word.
                            bSkipNumberZeroAndSkipGroup = True
                            If iPosition > 1 AndAlso Mid(sNumber, iPosition - 1, 1) <> "0" Then
                                bSkipNumberZeroAndSkipGroup = False
                            End If
                            If iPosition > 2 AndAlso Mid(sNumber, iPosition - 2, 1) <> "0" Then
                                bSkipNumberZeroAndSkipGroup = False
                            End If
                            sPartialText = ""
                        End If
                        ' iPositionModulo of 4, 7 or 10 divided by 3 and rounded by CInt gives
                        ' group index 1, 2 or 3; the lowest group (modulo 1) gets no scale word.
                        If Not bSkipNumberZeroAndSkipGroup And iPositionModulo > 1 Then
                            sPartialText = sPartialText & sTheGroupedWords(CInt(iPositionModulo / 3)) & " "
                        End If
                        sNumberInWords = sPartialText & sNumberInWords
                    Case 2
                        ' Tens digit 2 to 9, since a tens digit of 1 was already consumed with the
                        ' teens; zero adds nothing.
                        If iCurrentNumber > 0 Then sNumberInWords = sTheNumbers90(iCurrentNumber) & " " & sNumberInWords
                    Case 0
                        ' Hundreds place of the group; "hundred" is literal English text, not a
                        ' message-table entry.
                        If iCurrentNumber > 0 Then sNumberInWords = sTheNumbersFrom0To9(iCurrentNumber) & " hundred " & sNumberInWords
                End Select
                iPosition = iPosition - 1
            End While

            If Len(sNumberInWords) > 0 Then
                sNumberInWords = Left(sNumberInWords, 1) & Mid(sNumberInWords, 2)
                ' The whole text is upper-cased, including the literal and, hundred and the /100
                ' fraction.
                sNumberInWords = sNumberInWords.ToUpper()
            End If

            sReturn = sNumberInWords

        Catch ex As Exception
            utlMsg.ShowMessage(ex.Message, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "")
            sReturn = ""
        End Try

        Return sReturn
    End Function

    ''' <summary>
    ''' Fills the French word tables. sVingt holds the words for 0 to 19 by value, with index 0
    ''' empty so a zero unit adds nothing. sCent is indexed by the tens digit: index 1 is empty
    ''' because 10 to 19 come from sVingt, index 7 repeats index 6's entry and index 9 repeats index
    ''' 8's, since a_cent builds the 70s and 90s from that tens word plus a 10-to-19 word.
    ''' </summary>
    Private Shared Sub LoadTheWords(ByRef sVingt() As String, ByRef sCent() As String)
        ' Build an array of words to use for numbers zero to ninety-nine.
        sVingt(0) = ""
        sVingt(1) = utlMsg.GetString(609, "", "", "")
        sVingt(2) = utlMsg.GetString(613, "", "", "")
        sVingt(3) = utlMsg.GetString(612, "", "", "")
        sVingt(4) = utlMsg.GetString(607, "", "", "")
        sVingt(5) = utlMsg.GetString(606, "", "", "")
        sVingt(6) = utlMsg.GetString(611, "", "", "")
        sVingt(7) = utlMsg.GetString(610, "", "", "")
        sVingt(8) = utlMsg.GetString(605, "", "", "")
        sVingt(9) = utlMsg.GetString(608, "", "", "")

        sVingt(10) = utlMsg.GetString(625, "", "", "")
        sVingt(11) = utlMsg.GetString(617, "", "", "")
        sVingt(12) = utlMsg.GetString(624, "", "", "")
        sVingt(13) = utlMsg.GetString(623, "", "", "")
        sVingt(14) = utlMsg.GetString(619, "", "", "")
        sVingt(15) = utlMsg.GetString(618, "", "", "")
        sVingt(16) = utlMsg.GetString(622, "", "", "")
        sVingt(17) = utlMsg.GetString(621, "", "", "")
        sVingt(18) = utlMsg.GetString(616, "", "", "")
        sVingt(19) = utlMsg.GetString(620, "", "", "")

        sCent(0) = ""
        sCent(1) = ""
        sCent(2) = utlMsg.GetString(634, "", "", "")
        sCent(3) = utlMsg.GetString(633, "", "", "")
        sCent(4) = utlMsg.GetString(628, "", "", "")
        sCent(5) = utlMsg.GetString(627, "", "", "")
        sCent(6) = utlMsg.GetString(632, "", "", "")
        sCent(7) = utlMsg.GetString(632, "", "", "")
        sCent(8) = utlMsg.GetString(626, "", "", "")
        sCent(9) = utlMsg.GetString(626, "", "", "")
    End Sub

    ''' <summary>
    ''' Prepends the French words for a two-digit value to sResult, which callers build right to
    ''' left; chiff1 is the tens digit and chiff2 the units digit. Values up to 19 come straight
    ''' from sVingt. For 7x and 9x the unit is looked up at unit + 10: 71 gives sCent(7), " et ",
    ''' sVingt(11), while 91 uses "-" instead of " et ". Other tens join a unit of 1 with " et "
    ''' (except 81, which uses "-") and units 2 to 9 with "-".
    ''' </summary>
    Private Shared Sub a_cent(ByVal chiff1 As Integer, ByVal chiff2 As Integer, ByRef sResult As String, ByVal sVingt() As String, ByVal sCent() As String)
        Dim vingt As Integer
        Dim cent, unit As Integer

        vingt = 10 * chiff1 + chiff2
        cent = chiff1
        unit = chiff2
        If vingt <= 19 Then
            sResult = sVingt(vingt) & sResult
        Else
            ' Handle seventy to ninety-nine
            If cent = 7 Or cent = 9 Then
                If Not unit = 0 Then
                    sResult = sVingt(unit + 10) & sResult
                    If unit = 1 Then
                        If Not cent = 9 Then
                            sResult = " et " & sResult
                        Else
                            sResult = "-" & sResult
                        End If
                    Else
                        sResult = "-" & sResult
                    End If
                    sResult = sCent(cent) & sResult
                Else
                    ' An exact 70 or 90 is the tens word, a hyphen, then sVingt(10).
                    sResult = sCent(cent) & "-" & sVingt(unit + 10) & sResult
                End If
            Else
                If Not unit = 0 Then
                    ' Handle twenty-one to twenty-nine and twenty-one to sixty-nine.
                    sResult = sVingt(unit) & sResult
                End If
                If unit = 0 Then
                    If cent = 8 Then
                        ' Only 80 with nothing after it gets the trailing s.
                        sResult = "s" & sResult
                    End If
                End If
                If unit = 1 Then
                    If Not cent = 8 Then
                        ' Handles twenty-one, thirty-one, forty-one, fifty-one and sixty-one
                        sResult = " et " & sResult
                    Else
                        ' Handle eighty-one
                        sResult = "-" & sResult
                    End If
                End If
                If unit >= 2 And unit <= 9 Then
                    sResult = "-" & sResult
                End If
                sResult = sCent(cent) & sResult
            End If
        End If
    End Sub

    ''' <summary>
    ''' Builds the French text right to left, like a_cent does. It handles the last two digits
    ''' first, then the hundreds digit, then up to three more groups of three (mille, million,
    ''' milliard), reading each digit by its offset from the end of sNumber. Digits beyond the
    ''' twelfth from the right are not read. The cents are appended last as " et NN/100".
    ''' </summary>
    Private Shared Function ConvertToWordsFrench(ByVal dcNumberToConvert As Decimal) As String
        Dim dcOriginalValue As Decimal
        Dim sNumber As String
        Dim iTextLength As Integer
        Dim iTemp1 As Integer
        Dim iTemp2 As Integer
        Dim sResult As String = String.Empty
        Dim sVingt(20) As String
        Dim sCent(10) As String

        dcOriginalValue = dcNumberToConvert

        ' for the number specified, initialize the global arrays sVingt, and dCent
        LoadTheWords(sVingt, sCent)

        ' Remove the decimal part
        dcNumberToConvert = Math.Abs(Int(dcNumberToConvert))

        ' The digit count decides every later branch, and the same string supplies each digit by
        ' its offset from the end.
        iTextLength = dcNumberToConvert.ToString().Length
        sNumber = dcNumberToConvert.ToString()

        ' handle zero value separately
        If dcNumberToConvert = 0 Then
            ' sVingt(0) is empty, so zero needs its own message-table word.
            sResult = utlMsg.GetString(614, "", "", "")
        ElseIf iTextLength = 1 Then
            ' Convert single post-decimal digit numbers
            sResult = sVingt(CInt(sNumber.Substring(sNumber.Length - 1, 1)))
        ElseIf iTextLength > 1 Then
            ' The last two digits go first; for 245, sResult then holds the words for 45.
            a_cent(CInt(sNumber.Substring(sNumber.Length - 2, 1)), CInt(sNumber.Substring(sNumber.Length - 1, 1)), sResult, sVingt, sCent)
            iTemp1 = 0
            If iTextLength >= 3 Then
                ' Handle any hundreds
                iTemp2 = CInt(sNumber.Substring(sNumber.Length - 3, 1))
                ' A hundreds count of 2 or more with nothing after it takes the plural s, so 200
                ' becomes sVingt(2) plus " cents". For 100 no number word is added, because a_cent
                ' is called here only for a digit above 1.
                If sResult = "" And iTemp2 > 1 Then
                    sResult = "s" & sResult
                Else
                    sResult = " " & sResult
                End If
                If iTemp2 > 0 Then sResult = " cent" & sResult
                ' With a zero tens digit, a_cent simply prepends sVingt(iTemp2), the count of
                ' hundreds.
                If iTemp2 > 1 Then a_cent(iTemp1, iTemp2, sResult, sVingt, sCent)
            End If

            If iTextLength >= 4 Then
                ' Handle any thousands
                iTemp1 = 0
                iTemp2 = 0
                Dim iTemp3 As Integer = 0
                If iTextLength <= 4 Then
                    iTemp3 = CInt(sNumber.Substring(sNumber.Length - 4, 1))
                End If
                If iTextLength > 4 Then
                    iTemp2 = CInt(sNumber.Substring(sNumber.Length - 5, 1))
                    iTemp3 = CInt(sNumber.Substring(sNumber.Length - 4, 1))
                End If
                If iTextLength > 5 Then
                    iTemp1 = CInt(sNumber.Substring(sNumber.Length - 6, 1))
                End If

                sResult = " " & sResult
                ' The group word appears when any digit of the group is nonzero. A count of
                ' exactly 1 gets no number word, so 1000 reads as mille alone, while 2000 puts
                ' sVingt(2) before it.
                If ((iTemp1 * 100) + (iTemp2 * 10) + iTemp3) > 0 Then sResult = " mille" & sResult
                If ((iTemp2 * 10) + iTemp3) > 1 Then a_cent(iTemp2, iTemp3, sResult, sVingt, sCent)

                ' Hundreds of thousands: " cent " is added, with the count before it only when the
                ' count is above 1.
                If iTemp1 > 0 Then sResult = " cent " & sResult
                If iTemp1 > 1 Then sResult = sVingt(iTemp1) & sResult
            End If
            If iTextLength >= 7 Then
                ' Handle any millions
                ' Handle thousands Part
                iTemp1 = 0
                iTemp2 = 0
                Dim iTemp3 As Integer = 0
                If iTextLength <= 7 Then
                    iTemp3 = CInt(sNumber.Substring(sNumber.Length - 7, 1))
                End If
                If iTextLength > 7 Then
                    iTemp2 = CInt(sNumber.Substring(sNumber.Length - 8, 1))
                    iTemp3 = CInt(sNumber.Substring(sNumber.Length - 7, 1))
                End If
                If iTextLength > 8 Then
                    iTemp1 = CInt(sNumber.Substring(sNumber.Length - 9, 1))
                End If

                sResult = " " & sResult
                If ((iTemp1 * 100) + (iTemp2 * 10) + iTemp3) > 1 Then sResult = "s" & sResult
                If ((iTemp1 * 100) + (iTemp2 * 10) + iTemp3) > 0 Then sResult = " million" & sResult
                a_cent(iTemp2, iTemp3, sResult, sVingt, sCent)

                If iTemp1 > 0 Then
                    sResult = " cent" & sResult
                    If iTemp1 > 1 Then sResult = sVingt(iTemp1) & sResult
                End If
            End If

            If iTextLength >= 10 Then
                ' Handle any billions
                ' Handle billions
                iTemp1 = 0
                iTemp2 = 0
                Dim iTemp3 As Integer = 0
                If iTextLength <= 10 Then
                    iTemp3 = CInt(sNumber.Substring(sNumber.Length - 10, 1))
                End If

                If iTextLength > 10 Then
                    iTemp2 = CInt(sNumber.Substring(sNumber.Length - 11, 1))
                    iTemp3 = CInt(sNumber.Substring(sNumber.Length - 10, 1))
                End If

                If iTextLength > 11 Then
                    iTemp1 = CInt(sNumber.Substring(sNumber.Length - 12, 1))
                End If
                sResult = " " & sResult
                If ((iTemp1 * 100) + (iTemp2 * 10) + iTemp3) > 1 Then sResult = "s" & sResult
                If ((iTemp1 * 100) + (iTemp2 * 10) + iTemp3) > 0 Then sResult = " milliard" & sResult
                a_cent(iTemp2, iTemp3, sResult, sVingt, sCent)

                If iTemp1 > 0 Then
                    sResult = " cent" & sResult
                    If iTemp1 > 1 Then sResult = sVingt(iTemp1) & sResult
                End If
            End If
        End If
        ' Add the cents
        sResult = sResult & " et " & Format((dcOriginalValue - Int(dcOriginalValue)) * 100, "00") & "/100"

        Return sResult
    End Function
#End Region

#Region "DBF Support"
    ''' <summary>
    ''' Quotes text as a SQL string literal by doubling embedded single quotes, so it's becomes
    ''' 'it''s'.
    ''' </summary>
    Public Shared Function DbfString(ByVal s As String) As String
        Return "'" & Replace(s, "'", "''") & "'"
    End Function
    Public Shared Function DbfString(ByVal s As String, ByVal iMaxChars As Integer) As String
        ' The text is truncated before escaping, so the quoted result can be longer than iMaxChars
        ' when quotes are doubled.
        If s.Length > iMaxChars Then s = s.Substring(0, iMaxChars)
        Return "'" & Replace(s, "'", "''") & "'"
    End Function
    Public Shared Function DbfString(ByVal dt As Date) As String
        ' The empty-date sentinel becomes the SQL keyword Null; any other date becomes a
        ' #yyyy/MM/dd# literal.
        If dt = glbConstants.cndtEmptyDate Then Return "Null"
        ' The escaped "/" stays a slash whatever the current culture's date separator.
        Return "#" & dt.ToString("yyyy\/MM\/dd") & "#"
    End Function
    Public Shared Function DbfString(ByVal i As Int32) As String
        ' Numbers are written with glbCulture.AppNeutral rather than the current culture, so the
        ' user's regional separators do not reach the query text.
        Return i.ToString(glbCulture.AppNeutral)
    End Function
    Public Shared Function DbfString(ByVal d As Decimal) As String
        Return d.ToString(glbCulture.AppNeutral)
    End Function

#End Region

#Region "Launch Manual"
    ''' <summary>
    ''' Opens the manual PDF for the current language from Support\Manuals under the executable's
    ''' folder. A missing file shows error message 1842 and stops. Any exception while launching,
    ''' including one thrown by GetExecutableFile, shows 1843.
    ''' </summary>
    Public Shared Sub LaunchManual()
        Dim sFilePath As String

        If glbCulture.IsEnglish Then
            sFilePath = GetInExecutablePath(utlCmn.PathCombine("Support\Manuals", "TorvaVex Analyst.pdf"))
        Else
            sFilePath = GetInExecutablePath(utlCmn.PathCombine("Support\Manuals", "Analyste TorvaVex.pdf"))
        End If
        If Not IO.File.Exists(sFilePath) Then
            utlMsg.ShowErrorMessage(1842, "", "")
            Exit Sub
        End If

        Try
            ShellDocument(sFilePath)
        Catch
            utlMsg.ShowErrorMessage(1843, "", "")
        End Try
    End Sub
    Public Shared Sub ShellDocument(ByVal sFile As String)
        ' Asks Windows which program is associated with the file, then runs that program with the
        ' path in quotes so spaces in the path survive. Shell throws when the command cannot be
        ' started.
        Shell(GetExecutableFile(sFile) + " """ + sFile + """", AppWinStyle.NormalFocus)
    End Sub
    ''' <summary>
    ''' Maps FindExecutable's return code. Codes 2 and 3 (file or path not found) throw
    ''' FileNotFoundException, 31 (no associated program) returns an empty string, 32 or more means
    ''' success and returns the program path from the buffer, and anything else returns Nothing. The
    ''' 260-character buffer matches the classic Windows path limit.
    ''' </summary>
    Private Shared Function GetExecutableFile(ByVal filePath As String) As String
        Dim result As New System.Text.StringBuilder(260)
        Dim returnValue As Integer

        returnValue = FindExecutable(System.IO.Path.GetFileName(filePath), _
            System.IO.Path.GetDirectoryName(filePath), result)

        Select Case returnValue
            Case 2, 3
                Throw New System.IO.FileNotFoundException()
            Case 31
                Return ""
            Case Is >= 32
                Return result.ToString
            Case Else
                Return Nothing
        End Select
    End Function

    ''' <summary>
    ''' shell32 lookup of the program registered for a document; it writes that program's path into
    ''' the caller-sized buffer.
    ''' </summary>
    Public Declare Function FindExecutable Lib "shell32.dll" ( _
        ByVal fileName As String, _
        ByVal fileDir As String, _
        ByVal buffer As System.Text.StringBuilder) As Integer

#End Region

#Region "Image Manipulation"
    'Convert an image object into a type useful for database storage
    Public Shared Function GetByteArrayFromImage(ByVal img As Image) As Byte()
        If img Is Nothing Then Return Nothing

        Dim iStream As New MemoryStream()
        Dim iEncoderParams As New EncoderParameters()

        ' The image is always re-encoded as JPEG at quality 90, so the bytes are lossy: a PNG or
        ' bitmap comes back as JPEG, and repeated round trips lose detail.
        Dim jpgEncoder As ImageCodecInfo = GetEncoderInfo("image/jpeg")
        ' A default EncoderParameters has one slot, and Quality must be given as a Long, hence the
        ' & suffix.
        iEncoderParams.Param(0) = New EncoderParameter(Encoder.Quality, 90&)

        img.Save(iStream, jpgEncoder, iEncoderParams)
        iEncoderParams.Dispose()

        ' VB array declarations give the upper index, hence Length - 1; the stream is rewound
        ' before its bytes are copied out.
        Dim bytOut(CInt(iStream.Length - 1)) As Byte
        iStream.Position = 0
        iStream.Read(bytOut, 0, CInt(iStream.Length))
        iStream.Dispose()

        Return bytOut
    End Function

    'Convert a byte array into an image
    Public Shared Function GetImageFromByteArray(ByRef bytImage() As Byte) As Image
        If bytImage Is Nothing Then Return Nothing

        ' The MemoryStream is not disposed, because GDI+ reads from the source stream for as long
        ' as the Image lives.
        Dim iStream As New MemoryStream(bytImage)

        Return Image.FromStream(iStream)
    End Function

    ''' <summary>
    ''' Searches the installed GDI+ encoders by MIME type and returns Nothing when none matches.
    ''' </summary>
    Private Shared Function GetEncoderInfo(ByVal strMimeType As String) As ImageCodecInfo
        Dim iCodecInfoArray() As ImageCodecInfo = ImageCodecInfo.GetImageEncoders()
        For iIndex As Integer = 0 To iCodecInfoArray.Length - 1
            If iCodecInfoArray(iIndex).MimeType = strMimeType Then
                Return iCodecInfoArray(iIndex)
            End If
        Next

        Return Nothing
    End Function
#End Region

#Region "Split CSV"
    ''' <summary>
    ''' Splits one delimited line while honouring a qualifier: delimiters inside a qualified span
    ''' are kept as text, and the qualifier characters themselves are dropped. With a comma and a
    ''' double quote, a,"b,c",d gives a, b,c and d. An empty line yields one empty token. Delimiter
    ''' and Qualifier are compared against single characters, and the qualifier is tested first.
    ''' </summary>
    Public Shared Function SplitSpecial(ByVal CurrentLine As String, ByVal Delimiter As String, ByVal Qualifier As String) As String()
        Dim aTokens As New ArrayList
        Dim sLetters As String
        Dim UseLetter As Boolean = True
        Dim TokenPointer As Integer = 0
        Dim Token As String = ""

        'Parse the whole line
        For I As Integer = 0 To Len(CurrentLine) - 1
            sLetters = CurrentLine.Substring(I, 1)
            Select Case sLetters
                Case Qualifier
                    ' Each qualifier toggles the quoted state, so a doubled qualifier inside a
                    ' field toggles twice and leaves no character in the token.
                    If UseLetter Then
                        UseLetter = False
                        'DO NOT add the double quote to the Token() string
                    Else
                        UseLetter = True
                        'DO NOT add the double quote to the Token() string
                    End If

                Case Delimiter
                    If UseLetter Then
                        aTokens.Add(Token)
                        Token = ""
                        TokenPointer = TokenPointer + 1
                        'Don't ADD the Delimiter to the Token+() string
                    Else
                        Token = Token & sLetters
                    End If

                Case Else
                    Token = Token & sLetters

            End Select
        Next

        'This should add the last token 
        If UseLetter Then
            ' When the line ends inside an unclosed qualifier, the last token is not added.
            aTokens.Add(Token)
        End If

        'Return the array (cast is required to make correct)
        Return CType(aTokens.ToArray(GetType(String)), String())
    End Function
#End Region

#Region "Month Text"
    ''' <summary>
    ''' Returns the month name for 1 to 12, in English or in lower-case French; any other number
    ''' falls through to an empty string.
    ''' </summary>
    Public Shared Function GetMonthText(ByVal iMonth As Int32) As String
        If glbCulture.IsEnglish Then
            Select Case iMonth
                Case 1
                    Return ("January")
                Case 2
                    Return ("February")
                Case 3
                    Return ("March")
                Case 4
                    Return ("April")
                Case 5
                    Return ("May")
                Case 6
                    Return ("June")
                Case 7
                    Return ("July")
                Case 8
                    Return ("August")
                Case 9
                    Return ("September")
                Case 10
                    Return ("October")
                Case 11
                    Return ("November")
                Case 12
                    Return ("December")
            End Select
        Else
            Select Case iMonth
                Case 1
                    Return ("janvier")
                Case 2
                    Return ("février")
                Case 3
                    Return ("mars")
                Case 4
                    Return ("avril")
                Case 5
                    Return ("mai")
                Case 6
                    Return ("juin")
                Case 7
                    Return ("juillet")
                Case 8
                    Return ("août")
                Case 9
                    Return ("septembre")
                Case 10
                    Return ("octobre")
                Case 11
                    Return ("novembre")
                Case 12
                    Return ("décembre")
            End Select
        End If

        Return String.Empty
    End Function
#End Region

#Region "Miscellaneous Functions"
    ''' <summary>
    ''' Each value is the power of 1024 that its suffix stands for; Closest tells FormatFileSize to
    ''' derive the power from the size.
    ''' </summary>
    Public Enum enmFileSizeSuffix As Integer
        Closest = -1
        B = 0
        KB = 1
        MB = 2
        GB = 3
        TB = 4
        PB = 5
        EB = 6
        ZB = 7
        YB = 8
    End Enum

    ''' <summary>
    ''' Takes the power of 1024 as the floor of the size's base-1024 logarithm unless a suffix is
    ''' given, divides by it, rounds to two decimals and appends the enum name. For 1536 the log is
    ''' about 1.05, so the power is 1 and the result is 1.5 KB. The number is formatted with the
    ''' current culture.
    ''' </summary>
    Public Shared Function FormatFileSize(ByVal lngSize As Long, Optional ByVal enmSuffix As enmFileSizeSuffix = enmFileSizeSuffix.Closest) As String
        Dim iSuffix As Int32 = 0

        ' Get the suffix index either by using an
        ' explicit value, or determining it from the
        ' file size
        If enmSuffix = enmFileSizeSuffix.Closest Then
            ' The log of zero is negative infinity, so zero and negative sizes skip the log and
            ' stay at power 0 (B).
            If lngSize > 0 Then iSuffix = CType(Math.Floor(Math.Log(lngSize, 1024)), Int32)
        Else
            iSuffix = CType(enmSuffix, Int32)
        End If

        ' Divide the file size to the appropriate power
        ' of 1024 for the given suffix
        Dim dVal As Double = Math.Round(CDbl(lngSize / Math.Pow(1024, iSuffix)), 2)

        ' Return the factored value and suffix
        ' as one string
        Return String.Format("{0} {1}", dVal, [Enum].GetName(GetType(enmFileSizeSuffix), Math.Min(iSuffix, 8)))
    End Function

    ''' <summary>
    ''' Returns the first argument that is not Nothing; when all are Nothing, or none are passed,
    ''' Nothing is returned.
    ''' </summary>
    Public Shared Function IfNothing(Of T)(ByVal ParamArray objs As T()) As T
        Dim oObj As T = Nothing
        Dim i As Int32

        For i = 0 To objs.Length - 1
            oObj = objs(i)
            If oObj IsNot Nothing Then Return oObj
        Next

        Return oObj
    End Function


    ' Stores a value in a variable and returns it
    Public Shared Function Assign(Of T)(ByRef target As T, ByVal value As T) _
    As T
        ' Lets an assignment sit inside an expression, such as a While condition, and returns the
        ' value just stored.
        target = value
        Return target
    End Function


    ' Swaps the values of two objects
    Public Shared Sub Swap(Of T)(ByRef this As T, ByRef that As T)
        Dim tmp As T = this
        this = that
        that = tmp
    End Sub


    ' Joins the elements in a collection, separated by the given 
    ' separator string, using the given functor for converting 
    ' elements to strings
    Public Delegate Function agxFormatter(ByVal value As Object) As String
    ''' <summary>
    ''' Applies func to each element and puts strSeparator only between elements, so one element
    ''' gives no separator and an empty collection gives an empty string.
    ''' </summary>
    Public Shared Function Join(ByVal strSeparator As String, ByVal col As IEnumerable, ByVal func As agxFormatter) As String
        Dim str As String = "" ' string to which we concatenate parts
        Dim e As IEnumerator

        e = col.GetEnumerator()
        If e.MoveNext() _
        Then
            Do While True
                str += func(e.Current)
                If e.MoveNext() Then str += strSeparator Else Exit Do
            Loop
        End If

        Return str
    End Function


    ' Joins the elements in a collection, separated by the given 
    ' separator string, using the given format for converting 
    ' elements to strings
    Public Shared Function Join(ByVal strSeparator As String, ByVal col As IEnumerable, ByVal strFormat As String) As String
        ' Same pattern, but each element goes through String.Format(strFormat, element): a
        ' separator of ", " and a format of <{0}> over 1, 2, 3 give <1>, <2>, <3>.
        Dim str As String = "" ' string to which we concatenate parts
        Dim e As IEnumerator

        e = col.GetEnumerator()
        If e.MoveNext() _
        Then
            Do While True
                str += String.Format(strFormat, e.Current)
                If e.MoveNext() Then str += strSeparator Else Exit Do
            Loop
        End If

        Return str
    End Function


    ' Joins the elements of a collection, separated by the given 
    ' separator string, using the given functor for converting 
    ' elements to strings
    Public Delegate Function agxFormatter(Of TheType)(ByVal value As TheType) As String
    ''' <summary>
    ''' Generic version of the delegate-based Join; the typed delegate receives each element without
    ''' a cast from Object.
    ''' </summary>
    Public Shared Function Join(Of TheType)(ByVal strSeparator As String, ByVal col As IEnumerable(Of TheType), ByVal func As agxFormatter(Of TheType)) As String
        Dim str As String = "" ' string to which we concatenate parts
        Dim e As IEnumerator(Of TheType)

        e = col.GetEnumerator()
        If e.MoveNext() _
        Then
            Do While True
                str += func(e.Current)
                If e.MoveNext() Then str += strSeparator Else Exit Do
            Loop
        End If

        Return str
    End Function
    Public Shared Function DateText(ByVal dtm As Date, Optional ByVal strFormat As String = "d") As String
        ' Comparing a Date to Nothing tests for the default DateTime value, which is shown as
        ' empty text. The default "d" format is the current culture's short date pattern.
        If dtm = Nothing Then Return String.Empty

        Return Format(dtm, strFormat)
    End Function
    ''' <summary>
    ''' Appends an ordinal suffix to a day number. In English, a tens digit of 1 forces th (11th,
    ''' 12th, 13th); otherwise the units digit picks st, nd, rd or th, so 22 gives 22nd. In French,
    ''' 1 gives 1er and every other day takes e.
    ''' </summary>
    Public Shared Function DayOfMonthOrdinal(ByVal intDayOfMonth As Int32) As String
        Dim strOrdinal As String = String.Empty
        Dim iMod10 As Int32 = intDayOfMonth Mod 10
        ' Holds the tens digit: day \ 10, then Mod 10.
        Dim iMod100 As Int32 = (intDayOfMonth \ 10) Mod 10

        If glbCulture.IsFrench Then
            If intDayOfMonth = 1 Then
                strOrdinal = "er"
            Else
                strOrdinal = "e"
            End If
        Else
            If iMod100 = 1 Then
                strOrdinal = "th"
            Else
                Select Case iMod10
                    Case 1
                        strOrdinal = "st"
                    Case 2
                        strOrdinal = "nd"
                    Case 3
                        strOrdinal = "rd"
                    Case Else
                        strOrdinal = "th"
                End Select
            End If
        End If

        Return intDayOfMonth & strOrdinal
    End Function
    ''' <summary>
    ''' Builds range text from two ordinal days joined by a message-table word; in French, another
    ''' message-table word goes in front.
    ''' </summary>
    Public Shared Function DayOfMonthRange(ByVal intFrom As Int32, ByVal intTo As Int32) As String
        Dim strRt As String = String.Empty

        If glbCulture.IsFrench Then
            strRt = utlMsg.GetString(5810, "", "", "") & " "
        End If

        strRt = strRt & DayOfMonthOrdinal(intFrom) & " " & utlMsg.GetString(5811, "", "", "") & " " & DayOfMonthOrdinal(intTo)
        Return strRt
    End Function

    ''' <summary>
    ''' Removes only parentheses, hyphens and spaces, so (613) 555-1234 becomes the 6135551234 form
    ''' the address formatters expect; any other character is kept.
    ''' </summary>
    Public Shared Function StripPhoneFormat(ByVal strPhone As String) As String
        strPhone = strPhone.Replace("(", "")
        strPhone = strPhone.Replace(")", "")
        strPhone = strPhone.Replace("-", "")
        strPhone = strPhone.Replace(" ", "")

        Return strPhone
    End Function

    Public Shared Function SubtractFiscalYear(ByVal dt As Date) As Date
        ' Start of the twelve-month period that ends on dt: go back one year, then forward one
        ' day.
        Dim dtmRt As Date = DateAdd(DateInterval.Day, 1, DateAdd(DateInterval.Year, -1, dt))

        ' DateSerial(year, 2, 29) equals dtmRt only in a leap year, because in other years it
        ' rolls over to 1 March; a result on 29 February is thus moved to 1 March.
        If dtmRt = DateSerial(dtmRt.Year, 2, 29) Then dtmRt = DateSerial(dtmRt.Year, 3, 1)
        Return dtmRt
    End Function

    Public Shared Function MinDate(ByVal dtm1 As Date, ByVal dtm2 As Date) As Date
        ' In both MinDate and MaxDate, equal dates return dtm2.
        If dtm1 < dtm2 Then Return dtm1
        Return dtm2
    End Function
    Public Shared Function MaxDate(ByVal dtm1 As Date, ByVal dtm2 As Date) As Date
        If dtm1 > dtm2 Then Return dtm1
        Return dtm2
    End Function
#End Region
End Class
End Namespace
