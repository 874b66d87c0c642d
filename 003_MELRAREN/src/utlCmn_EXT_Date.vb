' Turns dates and days of the month into display text. DateText formats a date, and
' DayOfMonthOrdinal adds a suffix that depends on the culture. DayOfMonthRange joins two such
' ordinals with a looked-up connecting word, and in French puts another looked-up word in front.
Partial Friend Class utlCmn

    Public Shared Function DateText(ByVal dtm As Date, Optional ByVal strFormat As String = "d") As String

        'textualize a date for display

        If dtm = Nothing Then
            ' A Date equal to Nothing is the default Date value, so an unset date shows as empty
            ' text.
            Return String.Empty
        Else
            Return Format(dtm, strFormat)
        End If

    End Function

    Public Shared Function DayOfMonthOrdinal(ByVal intDayOfMonth As Integer) As String

        Dim strTypeAppend As String = String.Empty

        ' French uses "er" only for day 1, and "e" for every other day.
        If glbCulture.IsFrench() Then
            If intDayOfMonth = 1 Then
                strTypeAppend = "er"
            Else
                strTypeAppend = "e"
            End If
        Else
            ' (intDayOfMonth \ 10) Mod 10 = 1 catches 11 to 13, which take "th". Otherwise the
            ' last digit decides, so 21 gives "21st" and 22 gives "22nd".
            If intDayOfMonth \ 10 Mod 10 = 1 Then
                strTypeAppend = "th"
            Else
                Select Case intDayOfMonth Mod 10
                    Case 1
                        strTypeAppend = "st"
                    Case 2
                        strTypeAppend = "nd"
                    Case 3
                        strTypeAppend = "rd"
                    Case Else
                        strTypeAppend = "th"
                End Select
            End If
        End If

        Return intDayOfMonth & strTypeAppend

    End Function

    Public Shared Function DayOfMonthRange(ByVal intFrom As Integer, ByVal intTo As Integer) As String

        Dim strResult As String = String.Empty

        If glbCulture.IsFrench() Then
            strResult = utlMsg.GetString(-1515507531, "", "", "") & " "
        End If

        strResult &= DayOfMonthOrdinal(intFrom) & " " & utlMsg.GetString(-452882250, "", "", "") & " " & DayOfMonthOrdinal(intTo)

        Return strResult

    End Function


End Class
