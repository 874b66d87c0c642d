Imports System.Runtime.CompilerServices

''' <summary>
''' Date helpers called as extensions (copied from AEDB's DateExtensions, which is Friend there).
''' </summary>
Friend Module DateExtensions
    <Extension()> _
    Public Function IsBetween(ByVal dteThis As Date, ByVal dteLower As Date, ByVal dteUpper As Date, Optional ByVal blnInclusive As Boolean = True) As Boolean
        ' Inclusive by default, so a date equal to either bound counts as between.
        If blnInclusive Then
            Return (dteThis >= dteLower) AndAlso (dteThis <= dteUpper)
        Else
            Return (dteThis > dteLower) AndAlso (dteThis < dteUpper)
        End If
    End Function

    ''' <summary>
    ''' Returns the date end of month (leap year aware)
    ''' </summary>
    <Extension()> _
    Public Function EndOfMonth(ByVal dte As Date) As Date
        ' The time of day is dropped. A February in a leap year gives day 29.
        Return New Date(dte.Year, dte.Month, Date.DaysInMonth(dte.Year, dte.Month))
    End Function
End Module
