' Adds constructors, display strings and period rules to fiscal years. Insert and update both run
' the generated checks and then UserCheck. Each follows with its own check against the most recent
' stored year from mgrGXFiscalYears. Inserts must continue straight on from that year, and updates
' may not end after it.
Namespace AEDB
Partial Friend Class clsGXFiscalYears

    Public Sub New(ByVal dtmDateCreated As Date, ByVal dtmFiscalYearBegin As Date, ByVal dtmFiscalYearEnd As Date)
        MyBase.New()
        mdtmDateCreated = dtmDateCreated
        mdtmFiscalYearBegin = dtmFiscalYearBegin
        mdtmFiscalYearEnd = dtmFiscalYearEnd
    End Sub

    Public Sub New()
        MyBase.New()
    End Sub

    Public ReadOnly Property DropDownString As String
        Get
            ' A year ending on 31 December is labelled by its end year alone, e.g. "N". A year
            ' running from 1 April N to 31 March N+1 shows as "N-N+1" with the actual numbers.
            If FiscalYearEnd.Month = 12 And FiscalYearEnd.Day = 31 Then
                Return CStr(FiscalYearEnd.Year)
            Else
                Return String.Format("{0}-{1}", FiscalYearBegin.Year, FiscalYearEnd.Year)
            End If
        End Get
    End Property
    Public ReadOnly Property FiscalYearString As String
        Get
            ' The label is the text of message 5051 followed by a space and DropDownString;
            ' RetainEarningsString does the same with message 5042.
            Return String.Format("{0} {1}", utlMsg.GetString(5051, "", "", ""), DropDownString)
        End Get
    End Property
    Public ReadOnly Property RetainEarningsString As String
        Get
            Return String.Format("{0} {1}", utlMsg.GetString(5042, "", "", ""), DropDownString)
        End Get
    End Property


    ''' <summary>
    ''' The generated date checks run before UserCheck, so the period comparisons never see an unset
    ''' date.
    ''' </summary>
    Public Function IsValidForInsert() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        If Not UserCheck() Then
            Return False
        End If

        If Not UserCheckInsert() Then
            Return False
        End If

        Return True

    End Function
    Public Function IsValidForUpdate() As Boolean

        If Not IsValidForInsertUpdateGen() Then
            Return False
        End If

        If Not UserCheck() Then
            Return False
        End If

        If Not UserCheckUpdate() Then
            Return False
        End If

        Return True

    End Function
    Public Function IsValidForDelete() As Boolean

        If Not IsValidForDeleteGen() Then
            Return False
        End If

        Return (True)

    End Function

    Private Function UserCheckInsert() As Boolean

        Dim objLastYear As clsGXFiscalYears
        objLastYear = mgrGXFiscalYears.GetMostRecentFiscalYear
        If objLastYear IsNot Nothing Then
            ' The new year must start the day after the latest year ends: if that year ends 31
            ' March N, the begin date must be 1 April N. With no stored years, any begin date is
            ' accepted.
            If FiscalYearBegin <> DateAdd(DateInterval.Day, 1, objLastYear.FiscalYearEnd) Then
                Call glbError.SetError(5006, menmFields.FiscalYearEnd, "", "", "")
                Return False
            End If
        End If

        Return True

    End Function
    Private Function UserCheckUpdate() As Boolean

        Dim objLastYear As clsGXFiscalYears
        objLastYear = mgrGXFiscalYears.GetMostRecentFiscalYear
        ' On update, the end date may not move past the most recent stored year's end; failing
        ' this gives 5003.
        If objLastYear IsNot Nothing And FiscalYearEnd > objLastYear.FiscalYearEnd Then
            Call glbError.SetError(5003, menmFields.FiscalYearEnd, "", "", "")
            Return False
        End If

        Return True

    End Function
    Private Function UserCheck() As Boolean

        ' An end date before the begin date fails with 5004; equal dates pass this test.
        If FiscalYearEnd < FiscalYearBegin Then
            Call glbError.SetError(5004, menmFields.FiscalYearEnd, "", "", "")
            Return False
        End If

        Dim dteMinimumFYEndDate As Date
        ' The ceiling is what IncrementFiscalEndDate returns for the day before the begin date,
        ' and an end date later than that fails with 5005. An end date on or before the ceiling
        ' passes.
        dteMinimumFYEndDate = mgrGXFiscalYears.IncrementFiscalEndDate(DateAdd(DateInterval.Day, -1, FiscalYearBegin))
        If FiscalYearEnd > dteMinimumFYEndDate Then
            Call glbError.SetError(5005, menmFields.FiscalYearEnd, "", "", "")
            Return False
        End If

        Return True

    End Function

    Public Function ContainsDate(ByVal dte As DateTime) As Boolean
        ' The year's begin and end dates are passed to the IsBetween extension along with True.
        Return dte.IsBetween(FiscalYearBegin, FiscalYearEnd, True)
    End Function

End Class
End Namespace
