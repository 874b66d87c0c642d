' Answers fiscal-year questions for the rest of the program: lists of years, the year that
' contains a date, period begin and end dates, date-range checks and proration. It also adds or
' extends years inside transactions. Most methods read prvGXFiscalYears.GetListAllSort and treat
' index 0 as the most recent year and the last index as the oldest, and the oldest year is often
' skipped as a historical year. The current year comes from mgrGXBusinessInformation.Settings,
' which InsertNewFiscalYear repoints to the year it inserts.
Namespace AEDB
    Friend Class mgrGXFiscalYears

        Public Shared Function GetFiscalYearsExcludeFirst() As List(Of clsGXFiscalYears)
            Dim lst As List(Of clsGXFiscalYears)
            lst = prvGXFiscalYears.GetListAllSort()
            ' Because the list runs newest to oldest, the last element is the oldest year; an
            ' empty list makes RemoveAt(-1) throw ArgumentOutOfRangeException.
            lst.RemoveAt(lst.Count - 1) 'remove first year
            Return lst
        End Function

        Public Shared Function GetFiscalYears() As List(Of clsGXFiscalYears)
            Return prvGXFiscalYears.GetListAllSort()
        End Function

        Public Shared Function GetFiscalYearsUpToCurrent() As List(Of clsGXFiscalYears)
            Dim objCurrentFY As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
            Return GetFiscalYearsUpTo(objCurrentFY)
        End Function

        Public Shared Function GetFiscalYearsUpTo(objFY As clsGXFiscalYears) As List(Of clsGXFiscalYears)
            Dim lst As New List(Of clsGXFiscalYears)
            For Each obj In prvGXFiscalYears.GetListAllSort()
                ' Keeps each year that ends on or before objFY's end, in the provider's order;
                ' objFY must not be Nothing.
                If obj.FiscalYearEnd <= objFY.FiscalYearEnd Then
                    lst.Add(obj)
                End If
            Next
            Return lst
        End Function

        Public Shared Function GetFiscalYearByAsAtDate(dtmAsAt As Date) As clsGXFiscalYears
            Return prvGXFiscalYears.GetFiscalYearByAsAtDate(dtmAsAt)
        End Function

        Public Shared Function GetFiscalYears(strFiscalYearID As String) As clsGXFiscalYears
            Return prvGXFiscalYears.GetByKey(strFiscalYearID)
        End Function

        ''' <summary>
        ''' Period n ends the day before month n after the year begin, capped at the year end.
        ''' Example: with a begin of 1 Apr 2023, period 3 gives 1 Jul 2023 minus one day, which is
        ''' 30 Jun 2023; if the year ended on 31 May 2023, the result would be capped to 31 May.
        ''' </summary>
        Public Shared Function GetPeriodEndDateFix(iPeriodNo As Integer, Optional objYear As clsGXFiscalYears = Nothing) As Date
            If objYear Is Nothing Then
                objYear = mgrGXFiscalYears.GetCurrentFiscalYear()
            End If
            Dim dtmEndDate As Date = Date.MinValue

            dtmEndDate = objYear.FiscalYearBegin.AddMonths(iPeriodNo).AddDays(-1)
            If dtmEndDate > objYear.FiscalYearEnd Then
                Return objYear.FiscalYearEnd
            Else
                Return dtmEndDate
            End If

        End Function

        Public Shared Function GetPeriodBegDateFix(iPeriodNo As Integer, Optional objYear As clsGXFiscalYears = Nothing) As Date
            If objYear Is Nothing Then
                objYear = mgrGXFiscalYears.GetCurrentFiscalYear()
            End If

            ' Period n begins n-1 months after the year begin, so period 3 of a year beginning 1
            ' Apr 2023 begins 1 Jun 2023; unlike the end date, this is not capped.
            Return objYear.FiscalYearBegin.AddMonths(iPeriodNo - 1)

        End Function

        Public Shared Function GetAbsoluteEndDate() As Date
            Return GetMostRecentFiscalYear().FiscalYearEnd
        End Function

        Public Shared Function GetPeriodForDateFix(dtDate As Date) As Integer
            Dim objFY As clsGXFiscalYears
            Dim dtmFiscalYearBegin As Date
            Dim iPeriod As Integer

            objFY = GetFiscalYearByAsAtDate(dtDate)
            dtmFiscalYearBegin = objFY.FiscalYearBegin
            iPeriod = 0

            ' When the condition holds, months are counted from the year begin until a month
            ' boundary passes dtDate, and the Do loop makes the result at least 1; otherwise the
            ' result is 0. Example: with a begin of 1 Apr and a date of 15 May, the count reaches
            ' 2 because 15 May >= 1 May holds and 15 May >= 1 Jun fails.
            If dtDate > dtmFiscalYearBegin Or dtDate < objFY.FiscalYearEnd Then
                Do
                    iPeriod += 1
                Loop While dtDate >= (dtmFiscalYearBegin.AddMonths(iPeriod))
            End If
            Return iPeriod
        End Function

        Public Shared Function IncrementFiscalEndDate(dtmOldFiscalEndDate As Date) As Date
            ' DateAdd keeps the month and day and turns 29 Feb into 28 Feb in a non-leap year, and
            ' the check then moves a 28 Feb landing in a leap year to 29 Feb. Example: 28 Feb 2023
            ' becomes 28 Feb 2024 and then 29 Feb 2024, while 29 Feb 2024 becomes 28 Feb 2025 and
            ' stays there.
            Dim dtmNewFiscalEndDate As Date = DateAdd(DateInterval.Year, 1, dtmOldFiscalEndDate)
            If Date.IsLeapYear(dtmNewFiscalEndDate.Year) And Month(dtmNewFiscalEndDate) = 2 And DateAndTime.Day(dtmNewFiscalEndDate) = 28 Then
                dtmNewFiscalEndDate = DateAdd(DateInterval.Day, 1, dtmNewFiscalEndDate)
            End If
            Return dtmNewFiscalEndDate
        End Function

        Public Shared Function DecrementFiscalBeginDate(dtmOldFiscalBeginDate As Date) As Date
            Dim dtmNewFiscalBeginDate As Date = DateAdd(DateInterval.Year, -1, dtmOldFiscalBeginDate)
            'If old begin date was nonleap to leap it should have been incremented by 1 day
            If Date.IsLeapYear(dtmOldFiscalBeginDate.Year) And Month(dtmOldFiscalBeginDate) = 2 And DateAndTime.Day(dtmOldFiscalBeginDate) = 29 Then
                dtmNewFiscalBeginDate = DateAdd(DateInterval.Day, 1, dtmNewFiscalBeginDate)
            End If
            Return dtmNewFiscalBeginDate
        End Function

        Public Shared Function GetCurrentFiscalYear() As clsGXFiscalYears
            Return mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
        End Function

        ''' <summary>
        ''' Both private helpers expect a list sorted newest first and return Nothing when it is
        ''' empty, so callers that read a property of the result, such as GetAbsoluteEndDate and
        ''' GetFirstValidFiscalYear, need at least one year to exist.
        ''' </summary>
        Private Shared Function GetLeastRecentFiscalYear(lst As List(Of clsGXFiscalYears)) As clsGXFiscalYears
            If lst.Count = 0 Then
                Return Nothing
            End If
            Return lst(lst.Count - 1)
        End Function

        Private Shared Function GetMostRecentFiscalYear(lst As List(Of clsGXFiscalYears)) As clsGXFiscalYears
            If lst.Count = 0 Then
                Return Nothing
            End If
            Return lst(0)
        End Function
        Public Shared Function GetMostRecentFiscalYear() As clsGXFiscalYears
            Return GetMostRecentFiscalYear(prvGXFiscalYears.GetListAllSort())
        End Function
        Public Shared Function GetLeastRecentFiscalYear() As clsGXFiscalYears
            Return GetLeastRecentFiscalYear(prvGXFiscalYears.GetListAllSort())
        End Function
        Public Shared Function GetLeastRecentFiscalYearBeforeFiscalYear(strFiscalYearID As String) As clsGXFiscalYears
            Return GetLeastRecentFiscalYear(prvGXFiscalYears.GetListBeforeFiscalYear(strFiscalYearID))
        End Function
        Public Shared Function GetPreviousFiscalYear(objFiscalYear As clsGXFiscalYears) As clsGXFiscalYears
            ' The previous year is the one that contains the day before this year's begin, and
            ' GetNextFiscalYear uses the day after this year's end; both return whatever
            ' GetFiscalYearByAsAtDate gives for that day.
            Return prvGXFiscalYears.GetFiscalYearByAsAtDate(objFiscalYear.FiscalYearBegin.AddDays(-1))
        End Function
        Public Shared Function GetNextFiscalYear(objFiscalYear As clsGXFiscalYears) As clsGXFiscalYears
            Return prvGXFiscalYears.GetFiscalYearByAsAtDate(objFiscalYear.FiscalYearEnd.AddDays(1))
        End Function
        Public Shared Function GetFirstValidFiscalYear() As clsGXFiscalYears
            ' The day after the oldest year's end is looked up; this is the second-oldest year
            ' that IsValidDateAnyFiscal uses as its lower bound.
            Dim dtmDate As Date = GetLeastRecentFiscalYear(prvGXFiscalYears.GetListAllSort()).FiscalYearEnd.AddDays(1)
            Return prvGXFiscalYears.GetFiscalYearByAsAtDate(dtmDate)
        End Function

        Public Shared Function IsValidDateCurrentFiscal(dtm As Date, Optional blnSetError As Boolean = True) As Boolean
            Dim objFiscalYear As clsGXFiscalYears = GetCurrentFiscalYear()
            If objFiscalYear Is Nothing Then
                glbError.SetError(5030, "", "", "")
                Return False
            End If
            Return IsValidDate(dtm, objFiscalYear.FiscalYearBegin.Date, objFiscalYear.FiscalYearEnd.Date, blnSetError, 5033)
        End Function
        Public Shared Function IsValidDateAnyFiscal(dtm As Date, Optional blnSetError As Boolean = True) As Boolean
            Dim lst As List(Of clsGXFiscalYears) = GetFiscalYears()
            ' At least two years are required because the oldest year is excluded; the range runs
            ' from the begin of lst(Count - 2), the second-oldest year, to the end of the newest
            ' year.
            If lst.Count < 2 Then
                glbError.SetError(5030, "", "", "")
                Return False
            End If
            Return IsValidDate(dtm, lst(lst.Count - 2).FiscalYearBegin, lst(0).FiscalYearEnd.Date, blnSetError, 5029)
        End Function

        Public Shared Function IsValidDateAnyFiscalIncludeHistoricalYear(dtm As Date, Optional blnSetError As Boolean = True) As Boolean
            Dim lst As List(Of clsGXFiscalYears) = GetFiscalYears()
            If lst.Count = 0 Then
                glbError.SetError(5030, "", "", "")
                Return False
            End If
            ' Here the range starts at the oldest year's begin, so a single year is enough.
            Return IsValidDate(dtm, lst(lst.Count - 1).FiscalYearBegin, lst(0).FiscalYearEnd.Date, blnSetError, 5029)
        End Function

        Private Shared Function IsValidDate(dtm As Date, dteBegin As Date, dteEnd As Date, blnSetError As Boolean, intErrorCode As Integer) As Boolean
            ' Only date parts are compared, so any time of day on the end date still passes; the
            ' error receives both bounds in the short date pattern.
            If Not dtm.Date.IsBetween(dteBegin.Date, dteEnd.Date, True) Then
                If blnSetError Then
                    glbError.SetError(intErrorCode, dteBegin.ToString("d"), dteEnd.ToString("d"), "")
                End If
                Return False
            End If
            Return True
        End Function

        Public Shared Function IsStartupFiscalYear() As Boolean
            Dim objFY As clsGXFiscalYears = GetMostRecentFiscalYear()
            ' True only when the startup date, ignoring time, lies within the newest year, with
            ' both ends inclusive.
            If mgrGXBusinessInformation.Settings.StartupDate.Date >= objFY.FiscalYearBegin.Date And mgrGXBusinessInformation.Settings.StartupDate.Date <= objFY.FiscalYearEnd.Date Then
                Return True
            End If
            Return False
        End Function

        Public Shared Function GetStartupFiscalYear() As clsGXFiscalYears
            Return GetFiscalYearByAsAtDate(mgrGXBusinessInformation.Settings.StartupDate)
        End Function

        Public Shared Function GetProRate(strFiscalYearID As String) As Decimal
            ' check if fiscal year begin and end span TWO calendar years 
            ' if so return proration for 2nd calendar year
            ' for example: fiscal year runs Sep 1,2013 to Aug 31,2014
            ' calculate proration for days in sep, oct, nov and dec 2014 divided by 365/366 for days in 2014
            Dim dblProrate As Decimal = 1
            Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
            ' Months are counted as calendar-month boundaries crossed, plus one. Example: 1 Jan to
            ' 31 Aug 2023 gives 7 + 1 = 8 months and 242 + 1 = 243 days, so the result is 243 /
            ' 365, about 0.6658; a span of 12 or more months returns 1.
            Dim iMonths As Integer = CInt(DateDiff(DateInterval.Month, objFY.FiscalYearBegin, objFY.FiscalYearEnd, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) + 1
            Dim iDays As Integer
            If iMonths < 12 Then
                iDays = CInt(DateDiff(DateInterval.Day, objFY.FiscalYearBegin, objFY.FiscalYearEnd, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)) + 1
                dblProrate = CDec(iDays) / If(Date.IsLeapYear(objFY.FiscalYearEnd.Year), 366D, 365D)
            End If
            Return dblProrate
        End Function

        Public Shared Function InsertNewFiscalYear(dtmFiscalYearBegin As Date, dtmFiscalYearEnd As Date) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    Dim objFY As New clsGXFiscalYears
                    objFY.FiscalYearBegin = dtmFiscalYearBegin
                    objFY.FiscalYearEnd = dtmFiscalYearEnd
                    If objFY.IsValidForInsert() = False Then
                        Return False
                    End If
                    prvGXFiscalYears.Insert(objFY)

                    ' The new year becomes the current one by updating a Clone of the settings
                    ' with objFY.FiscalYearID as read after Insert, in the same transaction; if
                    ' that update fails, Commit is skipped.
                    Dim objBIForCurrentFY As clsGXBusinessInformation = mgrGXBusinessInformation.Settings.Clone
                    objBIForCurrentFY.CurrentFiscalYearID = objFY.FiscalYearID
                    If mgrGXBusinessInformation.UpdateBusinessInformation(objBIForCurrentFY, True) = False Then
                        Return False
                    End If

                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True

        End Function

        Public Shared Function UpdateLatestFiscalYear(dtmNewFiscalYearEnd As Date) As Boolean
            Try
                Using cnSQL As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                    Dim objMostRecentFY As clsGXFiscalYears
                    objMostRecentFY = GetMostRecentFiscalYear()
                    ' An unchanged end date returns True without any write or Commit.
                    If objMostRecentFY.FiscalYearEnd = dtmNewFiscalYearEnd Then Return True

                    ' Moving the newest year's end also adds a following year that begins the day
                    ' after the new end; a new end of 31 Mar 2024 gives a new year from 1 Apr 2024
                    ' to 31 Mar 2025.
                    objMostRecentFY.FiscalYearEnd = dtmNewFiscalYearEnd
                    If objMostRecentFY.IsValidForUpdate() = False Then
                        Return False
                    End If
                    prvGXFiscalYears.Update(objMostRecentFY)

                    'will insert new FY automatically after updating
                    Dim objNewFY As New clsGXFiscalYears
                    'to keep same day of month as begin day and month of prev fy
                    objNewFY.FiscalYearBegin = DateAdd(DateInterval.Day, 1, dtmNewFiscalYearEnd)
                    'to keep same day of month as end day and month of prev fy
                    objNewFY.FiscalYearEnd = IncrementFiscalEndDate(dtmNewFiscalYearEnd)

                    If objNewFY.IsValidForInsert() = False Then
                        Return False
                    End If
                    prvGXFiscalYears.Insert(objNewFY)
                    cnSQL.Commit()
                End Using
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                Return False
            End Try
            Return True

        End Function

    End Class
End Namespace
