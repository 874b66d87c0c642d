''' <summary>
''' Builds loan figures from the Visual Basic financial functions, treating dblRate as an annual
''' rate divided by the payments per year and dblTerm as years. CalcPayment returns the level
''' payment for a loan. GetAmortTable returns an ArrayList of clsLoanPayment rows, one per period,
''' with date, beginning balance, principal, interest, cumulative interest and ending balance. When
''' an extra (fixed) payment is given, the number of periods comes from NPer instead of the term.
''' The last row absorbs whatever balance remains, so the schedule always closes at zero.
''' </summary>
Friend Class mgrGXLoanCalculator
    Public Enum menmLoanCalc
        PaymentNo
        PaymentDate
        BeginningBalance
        Interest
        Principal
        EndingBalance
        CumulativeInterest
    End Enum

    ''' <summary>
    ''' Example: a rate of 0.12, 12 payments a year and a term of 1 gives Pmt(0.01, 12, -1000) for
    ''' 1000 borrowed, about 88.85. The amount is negated so that Pmt returns a positive payment.
    ''' </summary>
    Public Shared Function CalcPayment(ByVal dblTerm As Double, ByVal dblNoPayments As Double, ByVal dblRate As Double, ByVal dblAmount As Double) As Double
        Dim dblRatePerPeriod As Double = dblRate / dblNoPayments
        Dim PaymentMade As Double = dblTerm * dblNoPayments

        Return Pmt(dblRatePerPeriod, PaymentMade, -dblAmount)
    End Function

    Public Shared Function GetAmortTable(ByVal dblTerm As Double, ByVal dblNoPayments As Double, ByVal dblRate As Double, _
                                         ByVal dblExtra As Double, ByVal dblAmount As Double, ByVal dStartDate As Date) As ArrayList

        Dim arr As New ArrayList
        Dim somepayment As clsLoanPayment
        Dim cumulativeinterest, begbalance As Double
        Dim dblInterest, dblPrincipal, extra, y As Double
        Dim i, TotalPayment As Double
        Dim m, paydate As Integer
        Dim difDue As Integer

        TotalPayment = dblTerm * dblNoPayments
        dblRate = dblRate

        ' The original day of month is kept so that later dates can be pulled back to day 30 or 31
        ' after AddMonths clamps them to a shorter month.
        paydate = dStartDate.Day

        ' A count of payments a year that divides 12 maps to 12 / count months. Any other count
        ' leaves difDue at 0, so every payment date stays at the start date.
        Select Case dblNoPayments
            Case Is = 1
                difDue = 12
            Case Is = 2
                difDue = 6
            Case Is = 12
                difDue = 1
            Case 3, 4, 6
                difDue = CInt(12 / dblNoPayments)
        End Select

        ' A zero extra payment means the schedule uses the computed level payment over term ×
        ' payments-per-year periods.
        If dblExtra = 0 Then
            extra = CDbl(Pmt(dblRate / dblNoPayments, TotalPayment, -dblAmount))
            y = TotalPayment
        Else
            extra = dblExtra
            ' NPer gives a possibly fractional period count for the chosen payment. It is rounded
            ' up, e.g. 10.3 becomes 11 rows, while y keeps 10.3 for the PPmt/IPmt calls.
            y = NPer(dblRate / dblNoPayments, extra, -dblAmount)
            If y > Fix(y) Then
                TotalPayment = Fix(y) + 1
            Else
                TotalPayment = y
            End If
        End If

        begbalance = dblAmount
        'Amortization Schedule
        For i = 1 To TotalPayment
            somepayment = New clsLoanPayment
            ' m runs in step with i and numbers the payments from 1.
            m = m + 1
            somepayment.PmtNo = m

            If i <> 1 Then
                'Increments the monthly timeframe to get the next payment date.
                dStartDate = dStartDate.AddMonths(difDue)
                'Actual solution for the 31st day problem
                If (paydate = 30 Or paydate = 31) And paydate <> dStartDate.Day And dStartDate.Month <> 2 _
                    And (dStartDate.Month <> 4 And dStartDate.Month <> 6 And dStartDate.Month <> 9 And dStartDate.Month <> 11) Then
                    ' Example with payday 31: AddMonths takes Jan 31 to Feb 28 and then Feb 28 to
                    ' Mar 28, and this adds 3 days to get Mar 31. Months of 30 days and February
                    ' are excluded from the adjustment.
                    dStartDate = dStartDate.AddDays(paydate - dStartDate.Day)
                End If
            End If
            somepayment.PaymentDate = dStartDate

            somepayment.BegBalance = begbalance
            ' Principal and interest for period i come from the financial functions over y periods
            ' and are rounded to 2 decimals. The running balance is reduced by the rounded
            ' principal, so small drift can build up across rows.
            dblPrincipal = PPmt(dblRate / dblNoPayments, i, y, -dblAmount)
            dblPrincipal = utlCmn.Round(CDec(dblPrincipal), 2)
            dblInterest = IPmt(dblRate / dblNoPayments, i, y, -dblAmount)
            dblInterest = utlCmn.Round(CDec(dblInterest), 2)
            somepayment.Principal = dblPrincipal
            somepayment.Interest = dblInterest
            ' Cumulative interest is the sum of the rounded per-period interest values.
            cumulativeinterest = cumulativeinterest + dblInterest
            somepayment.CumulativeInterest = cumulativeinterest

            begbalance = begbalance - dblPrincipal
            ' On the last row the principal is replaced by the whole remaining balance and the
            ' ending balance is forced to 0, absorbing rounding drift and any short final payment.
            If i = TotalPayment Then
                somepayment.Principal = somepayment.BegBalance
                begbalance = 0
            End If
            somepayment.EndingBalance = begbalance

            arr.Add(somepayment)
        Next
        Return arr
    End Function
End Class
