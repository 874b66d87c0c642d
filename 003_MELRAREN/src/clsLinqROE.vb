''' <summary>
''' Collects the values printed in the numbered blocks of an employee's ROE form, reading most of
''' them directly from the employee record and from the business and payroll settings. The
''' constructor seeds Block6 from the employee's pay cycle and the date blocks from the hire and
''' termination dates, and callers may then override Block6, Block10, Block11 or Block12.
''' RecalcAmounts must run after any such change. It first rebuilds the pay-period calendar backward
''' from Block12, then loads payroll cheques for the surrounding years and sums their hours into
''' Block15A and their earnings into Block15B. The per-period totals and the matched cheque lists
''' stay available through the list properties.
''' </summary>
Friend Class clsLinqROE
    Private mobjEmployee As clsGXEmployees

    Private mstrBlock6 As String
    Private mdtmBlock10 As Date
    Private mdtmBlock11 As Date
    Private mdtmBlock12 As Date
    Private mdecBlock15A As Decimal = 0
    Private mdecBlock15B As Decimal = 0
    Private mlstChequesFor15A As New List(Of clsLinqPayrollBalance)
    Private mlstChequesFor15B As New List(Of clsLinqPayrollBalance)
    ''' <summary>
    ''' Pay periods ordered newest first, where period 1 ends on Block12; RecalcCalendar replaces
    ''' this list on each recalculation.
    ''' </summary>
    Private mlstPeriodsFor15C As New List(Of clsLinqROE15CPeriod)

#Region "Properties"
    Public Sub New(objEmployee As clsGXEmployees)
        mobjEmployee = objEmployee

        ' Block6 holds the pay-period code later passed to StROEPayPeriod; if it is empty,
        ' RecalcAmounts leaves every total at zero.
        mstrBlock6 = mgrGXStatic.StROEPayPeriodByPayCycle(mobjEmployee.PayCycle)

        ' Rebuilding the date from year, month and day drops any time of day, so comparisons
        ' against the whole-date period boundaries match on the calendar day.
        mdtmBlock11 = New Date(mobjEmployee.DateTerminated.Year, mobjEmployee.DateTerminated.Month, mobjEmployee.DateTerminated.Day)
        mdtmBlock12 = mdtmBlock11
        mdtmBlock10 = New Date(mobjEmployee.DateHired.Year, mobjEmployee.DateHired.Month, mobjEmployee.DateHired.Day)
        If mlstPeriodsFor15C.Count > 0 Then
            Dim dtm As Date = mlstPeriodsFor15C(mlstPeriodsFor15C.Count - 1).PayPeriodStart
            If dtm > mdtmBlock10 Then mdtmBlock10 = dtm
        End If
    End Sub

    Public ReadOnly Property Block3 As String
        Get
            Return mobjEmployee.EmployeeNumber
        End Get
    End Property

    Public ReadOnly Property Block4 As String
        Get
            Return mgrGXBusinessInformation.Settings.AddressLabelROE
        End Get
    End Property

    Public ReadOnly Property Block5 As String
        Get
            Return mgrGXPayrollSettings.Settings.AccountNumber
        End Get
    End Property

    Public ReadOnly Property Block6AEF As String
        Get
            Return mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayCycle, mobjEmployee.PayCycle)
        End Get
    End Property

    Public Property Block6 As String
        Get
            Return mstrBlock6
        End Get
        Set(Value As String)
            mstrBlock6 = Value
        End Set
    End Property

    Public ReadOnly Property Block7 As String
        Get
            Return mgrGXBusinessInformation.Settings.PostalCode
        End Get
    End Property

    Public ReadOnly Property Block8 As String
        Get
            ' Val reads the leading numeric part of the stored number, and the format pads it to
            ' nine digits in three groups, so a shorter number gains leading zeros.
            Return Format(Val(mobjEmployee.SIN), "000 000 000")
        End Get
    End Property

    Public ReadOnly Property Block9 As String
        Get
            Return mobjEmployee.GetAddressLabelROE()
        End Get
    End Property

    Public Property Block10 As Date
        Get
            Return mdtmBlock10
        End Get
        Set(Value As Date)
            ' Like the constructor, the setters strip the time of day; changing a date does not
            ' rebuild the periods or totals until RecalcAmounts runs.
            mdtmBlock10 = New Date(Value.Year, Value.Month, Value.Day)
        End Set
    End Property

    Public Property Block11 As Date
        Get
            Return mdtmBlock11
        End Get
        Set(Value As Date)
            mdtmBlock11 = New Date(Value.Year, Value.Month, Value.Day)
        End Set
    End Property

    Public Property Block12 As Date
        Get
            Return mdtmBlock12
        End Get
        Set(Value As Date)
            mdtmBlock12 = New Date(Value.Year, Value.Month, Value.Day)
        End Set
    End Property

    Public ReadOnly Property Block13 As String
        Get
            Return mobjEmployee.JobTitle
        End Get
    End Property

    Public ReadOnly Property Block15A As Decimal
        Get
            Return mdecBlock15A
        End Get
    End Property

    Public ReadOnly Property Block15B As Decimal
        Get
            Return mdecBlock15B
        End Get
    End Property

    Public ReadOnly Property Block16 As String
        Get
            ' Blocks 16 through 17C are always returned blank.
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Block17 As String
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Block17A As String
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Block17B As String
        Get
            Return String.Empty
        End Get
    End Property

    Public ReadOnly Property Block17C As String
        Get
            Return String.Empty
        End Get
    End Property

    Public Property ChequesFor15A As List(Of clsLinqPayrollBalance)
        Get
            Return mlstChequesFor15A
        End Get
        Set(Value As List(Of clsLinqPayrollBalance))
            ' Any list assigned here is replaced by a new empty one on the next RecalcAmounts, and
            ' the same holds for the other two list properties.
            mlstChequesFor15A = Value
        End Set
    End Property

    Public Property ChequesFor15B As List(Of clsLinqPayrollBalance)
        Get
            Return mlstChequesFor15B
        End Get
        Set(Value As List(Of clsLinqPayrollBalance))
            mlstChequesFor15B = Value
        End Set
    End Property

    Public Property PeriodsFor15C As List(Of clsLinqROE15CPeriod)
        Get
            Return mlstPeriodsFor15C
        End Get
        Set(Value As List(Of clsLinqROE15CPeriod))
            mlstPeriodsFor15C = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Private Sub RecalcCalendar()
        ' A fresh list means periods from an earlier calculation never survive; an empty Block6 or
        ' Block12 leaves it empty, so no cheque can match later.
        mlstPeriodsFor15C = New List(Of clsLinqROE15CPeriod)
        If mstrBlock6 = String.Empty Then Exit Sub
        If mdtmBlock12 = glbConstants.cndtEmptyDate Then Exit Sub

        Dim objROEPayPeriod As clsGXROEPayPeriod = mgrGXStatic.StROEPayPeriod(mstrBlock6)

        Dim dtmDate As Date = mdtmBlock12
        ' Each pass builds one period and walks backward, with dtmDate as that period's last day.
        ' NumberOfPayPeriodsHours caps the count, and the first NumberOfPayPeriodsEarnings
        ' periods, counted from Block12, also feed Block15B.
        For lngPayPeriodNumber As Integer = 1 To objROEPayPeriod.NumberOfPayPeriodsHours
            Dim objPeriod As New clsLinqROE15CPeriod

            objPeriod.UseForBlock15B = lngPayPeriodNumber <= objROEPayPeriod.NumberOfPayPeriodsEarnings

            objPeriod.PayPeriodNumber = lngPayPeriodNumber
            Select Case objROEPayPeriod.ID
                Case "W"
                    ' A weekly period ending on the 20th starts on the 14th, and a biweekly one
                    ' ending on the 20th starts on the 7th.
                    objPeriod.PayPeriodStart = DateAdd(DateInterval.Day, -6, dtmDate)
                    objPeriod.PayPeriodEnd = dtmDate
                Case "B"
                    objPeriod.PayPeriodStart = DateAdd(DateInterval.Day, -13, dtmDate)
                    objPeriod.PayPeriodEnd = dtmDate
                Case "M"
                    objPeriod.PayPeriodStart = New Date(dtmDate.Year, dtmDate.Month, 1)
                    objPeriod.PayPeriodEnd = New Date(dtmDate.Year, dtmDate.Month, Date.DaysInMonth(dtmDate.Year, dtmDate.Month))
                Case "S"
                    ' A semi-monthly date on the 20th yields the 16th to month end; the next pass
                    ' then lands on the 15th and yields the 1st to the 15th.
                    If dtmDate.Day <= 15 Then
                        objPeriod.PayPeriodStart = New Date(dtmDate.Year, dtmDate.Month, 1)
                        objPeriod.PayPeriodEnd = New Date(dtmDate.Year, dtmDate.Month, 15)
                    Else
                        objPeriod.PayPeriodStart = New Date(dtmDate.Year, dtmDate.Month, 16)
                        objPeriod.PayPeriodEnd = New Date(dtmDate.Year, dtmDate.Month, Date.DaysInMonth(dtmDate.Year, dtmDate.Month))
                    End If
            End Select

            ' Building stops at the first period that ends before Block10, so no period lies
            ' wholly before the first day, while the period containing Block10 is still kept.
            If mdtmBlock10 > objPeriod.PayPeriodEnd Then
                Exit Sub
            End If

            mlstPeriodsFor15C.Add(objPeriod)

            ' The day before this start becomes the next older period's end, which keeps periods
            ' contiguous; a monthly period starting on the 1st steps back to the last day of the
            ' previous month.
            dtmDate = DateAdd(DateInterval.Day, -1, objPeriod.PayPeriodStart)
        Next lngPayPeriodNumber
    End Sub

    Public Function RecalcAmounts() As Boolean
        ' The calendar is rebuilt first because the cheque matching below looks periods up in it.
        RecalcCalendar()

        mdecBlock15A = 0D
        mdecBlock15B = 0D
        mlstChequesFor15A = New List(Of clsLinqPayrollBalance)
        mlstChequesFor15B = New List(Of clsLinqPayrollBalance)

        If mstrBlock6 = String.Empty Then Exit Function
        If mdtmBlock10 = glbConstants.cndtEmptyDate Then Exit Function
        If mdtmBlock12 = glbConstants.cndtEmptyDate Then Exit Function

        Dim lst As New List(Of clsLinqPayrollBalance)

        ' The range runs from two years before termination to one year after, but never earlier
        ' than the first day's year: terminating in year N after years of service loads N-2
        ' through N+1, while a start in N-1 loads N-1 through N+1.
        For lngYear As Integer = Math.Max(mdtmBlock10.Year, mdtmBlock11.Year - 2) To mdtmBlock11.Year + 1
            lst.AddRange(utlRptLinq.GetReportData_PayrollDetailsByEmployeeID(mobjEmployee.EmployeeID, lngYear))
        Next

        For Each objCheque In lst
            'Only show cheques that were issued for a period that ended on or after the longest payperiod
            'And only those with calendar pay periods
            Dim objPeriod15C = mlstPeriodsFor15C.Find(Function(x) x.PayPeriodStart <= objCheque.PayPeriodEndDate And x.PayPeriodEnd >= objCheque.PayPeriodEndDate)
            If objPeriod15C Is Nothing Then Continue For

            ' The oldest kept period can begin before Block10, so cheques for periods ending
            ' before the first day are still dropped here.
            If objCheque.PayPeriodEndDate < mdtmBlock10 Then Continue For

            ' Every kept cheque counts toward hours, but its earnings count only when its period
            ' lies within the earnings window.
            mdecBlock15A += objCheque.GetROEHours
            mlstChequesFor15A.Add(objCheque)

            If objPeriod15C.UseForBlock15B Then
                mdecBlock15B += objCheque.GetROEEarnings
                mlstChequesFor15B.Add(objCheque)
            End If

            ' Several cheques for the same period add together in that period's hours, amount and
            ' cheque list.
            objPeriod15C.Hours += objCheque.GetROEHours
            objPeriod15C.Amount += objCheque.GetROEEarnings
            objPeriod15C.ChequesPeriod.Add(objCheque)
        Next
    End Function
#End Region

End Class
