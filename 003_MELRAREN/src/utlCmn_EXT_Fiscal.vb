Partial Friend Class utlCmn

    ''' <summary>
    ''' Subtract one calendar year from the current date (bypassing Feb 29).  This includes checking
    ''' if the added date is a leap year. 
    ''' </summary>
    ''' <param name="dt">The previous fiscal year for the current pay year.</param>
    Public Shared Function SubtractFiscalYear(ByVal dt As DateTime) As DateTime
        ' One year back, then one day forward, so a year-end date gives the first day of the year
        ' it closes.
        Dim dt2 As DateTime = DateAdd(DateInterval.Day, 1, DateAdd(DateInterval.Year, -1, dt))

        ' A leap-day result moves to the first of March. In other years DateSerial already rolls
        ' day 29 of February into March, so the test changes nothing.
        If dt2 = DateSerial(dt2.Year, 2, 29) Then
            dt2 = DateSerial(dt2.Year, 3, 1)
        End If

        Return dt2
    End Function

    ''' <summary>
    ''' Checks if 'dteThis' is within the passed date range, returning either 'dteThis' if it is in the range 
    ''' or returning the closest end of the date range.  It is doing an inclusive range comparison.
    ''' </summary>
    Public Shared Function ClosestDateInRange(ByVal dteThis As Date, dteBegin As Date, dteEnd As Date) As Date
        ' Clamps dteThis into the inclusive range. dteBegin must not be after dteEnd.
        If dteThis.IsBetween(dteBegin, dteEnd, True) Then
            Return dteThis
        ElseIf dteThis < dteBegin Then
            Return dteBegin
        Else
            Return dteEnd
        End If
    End Function

End Class
