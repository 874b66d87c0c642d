''' <summary>
''' Turns payroll dates into remittance periods and works out WCB premiums on unremitted pay
''' cheques. Unremitted stop dates are mapped to periods by the configured CRA or WCB frequency,
''' then deduplicated by period ID and limited to one fiscal year. HasUnremitted combines those
''' period lists to decide whether anything is still open at a given date. GetPayChequesWCBAndYTD
''' processes reversals first and then detail lines, so each premium is capped against per-employee
''' year-to-date totals that grow as it goes. Frequencies are read from
''' mgrGXPayrollSettings.Settings on every call, and the remaining members pass straight through to
''' the provider classes.
''' </summary>
Friend Class mgrGXPayrollRemit
    Public Shared Function GetNextRemitNumber(intRemittanceType As mgrGXStatic.genmPayrollRemittanceType, dtmStopDate As Date) As Integer
        Return prvGXPayrollRemittances.GetNextRemitNumber(intRemittanceType, dtmStopDate)
    End Function

    Public Shared Function GetDeductionTypeListByPayrollRemittanceType(intRemitType As mgrGXStatic.genmPayrollRemittanceType) As List(Of String)
        ' This is only used to find stubs
        Dim lstDeductionType As New List(Of String)
        ' Each remittance type maps to a fixed set of single-letter deduction codes. Any type not
        ' listed here returns an empty list.
        Select Case intRemitType
            Case mgrGXStatic.genmPayrollRemittanceType.CRA
                lstDeductionType.Add("C")
                lstDeductionType.Add("E")
                lstDeductionType.Add("F")
                lstDeductionType.Add("P")
                lstDeductionType.Add("A")
            Case mgrGXStatic.genmPayrollRemittanceType.Quebec
                lstDeductionType.Add("D")
                lstDeductionType.Add("G")
                lstDeductionType.Add("Q")
                lstDeductionType.Add("B")
            Case mgrGXStatic.genmPayrollRemittanceType.Custom
                lstDeductionType.Add("N")
        End Select
        Return lstDeductionType
    End Function

    Public Shared Function GetLastPayrollRemitDate() As Date
        Return prvGXPayrollRemittances.GetLastRemitDate()
    End Function

    Public Shared Function HasUnremitted(dtmEndDate As Date) As Boolean
        ' Return a boolean if there is any unremitted cheques between the last remittance date and not including the supplied End Date
        ' This is used for the check on the remittdesc form

        Dim objSettings As clsGXPayrollSettings = mgrGXPayrollSettings.Settings
        Dim lstUnremitted As New List(Of GARDENIA.AEListItemString)
        Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmEndDate)
        ' When no fiscal year contains dtmEndDate there are no periods to test, so the answer is
        ' False.
        If objFY Is Nothing Then
            Return False
        End If

        ' CRA and Quebec periods are only gathered when RemittanceFrequency is not 1. WCB periods
        ' below are likewise skipped when WCBRemittanceFrequency is 1.
        If objSettings.RemittanceFrequency <> 1 Then
            lstUnremitted.AddRange(LoadUnremittedCombo(mgrGXStatic.genmPayrollRemittanceType.CRA, objFY))
            lstUnremitted.AddRange(LoadUnremittedCombo(mgrGXStatic.genmPayrollRemittanceType.Quebec, objFY))
        End If
        ' Custom deductions are loaded once per remitted tag, passing the tag's ID as strTag, so
        ' periods from every tag end up in one list.
        For Each objItem In LoadDeductionTagCombo()
            lstUnremitted.AddRange(LoadUnremittedCombo(mgrGXStatic.genmPayrollRemittanceType.Custom, objFY, objItem.ID))
        Next
        If objSettings.WCBRemittanceFrequency <> 1 Then
            lstUnremitted.AddRange(LoadUnremittedWCBCombo(objFY))
        End If

        ' Every loader has already limited its periods to objFY, so the first period that starts
        ' on or before dtmEndDate is enough to return True.
        For Each objItem In lstUnremitted
            Dim objRemit As clsGXRemitPeriod = TryCast(objItem, clsGXRemitPeriod)
            If objRemit IsNot Nothing Then
                If objRemit.StartDate <= dtmEndDate Then
                    Return True
                End If
            End If

            Dim objRemitWCB As clsGXRemitPeriod = TryCast(objItem, clsGXRemitPeriod)
            If objRemitWCB IsNot Nothing Then
                If objRemitWCB.StartDate <= dtmEndDate Then
                    Return True
                End If
            End If
        Next

        Return False
    End Function

    Public Shared Function LoadUnremittedComboCurrentFiscal(intType As mgrGXStatic.genmPayrollRemittanceType, Optional ByVal strTag As String = "") As List(Of GARDENIA.AEListItemString)
        ' Same as LoadUnremittedCombo, with the fiscal year fixed to the current one.
        Return LoadUnremittedCombo(intType, mgrGXFiscalYears.GetCurrentFiscalYear, strTag)
    End Function

    Public Shared Function LoadUnremittedCombo(intType As mgrGXStatic.genmPayrollRemittanceType, objFY As clsGXFiscalYears, Optional ByVal strTag As String = "") As List(Of GARDENIA.AEListItemString)
        Dim dctAdded As New HashSet(Of String)
        Dim lstCombo As New List(Of GARDENIA.AEListItemString)
        Dim objRemitPeriod As clsGXRemitPeriod
        ' The CRA frequency is read once per call and used for every stop date. Stop dates from
        ' different pay runs can therefore collapse into one period.
        Dim intCRAFrequency As mgrGXStatic.genmRemittanceCRA = mgrGXPayrollSettings.Settings.RemittanceFrequency

        For Each dtmStopDate In utlRptLinq.GetRemittanceDates(intType, strTag)
            objRemitPeriod = GetRemitPeriodForDate(dtmStopDate, intCRAFrequency)
            ' Deduplication uses the period ID, which is the start and stop dates in round-trip
            ' format. For example, with a monthly frequency the stop dates Mar 5 and Mar 20 both
            ' give Mar 1 to Mar 31, and that period is added only once. Periods whose stop date
            ' falls outside objFY are dropped.
            If Not dctAdded.Contains(objRemitPeriod.ID) And objFY.ContainsDate(objRemitPeriod.StopDate) Then
                dctAdded.Add(objRemitPeriod.ID)
                lstCombo.Add(objRemitPeriod)
            End If
        Next
        Return lstCombo
    End Function

    Public Shared Function LoadUnremittedWCBComboCurrentFiscal() As List(Of GARDENIA.AEListItemString)
        Return LoadUnremittedWCBCombo(mgrGXFiscalYears.GetCurrentFiscalYear)
    End Function

    Public Shared Function LoadUnremittedWCBCombo(objFY As clsGXFiscalYears) As List(Of GARDENIA.AEListItemString)
        Dim dctAdded As New HashSet(Of String)
        Dim lstCombo As New List(Of GARDENIA.AEListItemString)
        Dim objRemitPeriod As clsGXRemitPeriodWCB
        Dim genWCBFrequency = mgrGXPayrollSettings.Settings.WCBRemittanceFrequency


        ' Each pair's key is a province code, which is passed on as strProvince. Its value holds
        ' that province's unremitted dates.
        For Each p In prvGXPayChequeDetails.GetWCBDatesUnremitted()
            ' The duplicate set is reset for each province. WCB IDs begin with the province code,
            ' so periods from different provinces could never collide anyway.
            dctAdded.Clear()
            For Each dtmStopDate In p.Value
                objRemitPeriod = GetRemitPeriodForDate(p.Key, dtmStopDate, genWCBFrequency)
                If Not dctAdded.Contains(objRemitPeriod.ID) And objFY.ContainsDate(objRemitPeriod.StopDate) Then
                    dctAdded.Add(objRemitPeriod.ID)
                    lstCombo.Add(objRemitPeriod)
                End If
            Next
        Next

        Return lstCombo
    End Function


    Public Shared Function LoadDeductionTagCombo() As List(Of GARDENIA.AEListItemString)
        Return prvGXDeductions.GetRemittedTagsAsListItems()
    End Function

    Public Shared Function GetRemitPeriodForDate(dteDate As Date, intRemittanceFrequency As mgrGXStatic.genmRemittanceCRA) As clsGXRemitPeriod
        Dim intMonthsInPeriod As Integer
        Dim dteStartDate As Date = Nothing
        Dim dteStopDate As Date = Nothing
        Dim strDisplay As String = dteDate.Year.ToString & " - "

        ' In this branch intMonthsInPeriod holds 7 days, not months. Days 1–7, 8–14 and 15–21 each
        ' form a week, and day 22 onward forms one final stretch that ends at month end. Example:
        ' Feb 29 2024 gives (29-1)\7=4, so the start would be day 29; that is capped to 22, and
        ' the stop is Feb 29.
        If intRemittanceFrequency = mgrGXStatic.genmRemittanceCRA.Weekly Then
            intMonthsInPeriod = 7
            Dim intDayOfMonth As Integer = (dteDate.Day - 1) \ intMonthsInPeriod
            Dim intStartDayOfMonth As Integer = ((intDayOfMonth) * intMonthsInPeriod) + 1
            If intStartDayOfMonth > 22 Then
                intStartDayOfMonth = 22
            End If
            dteStartDate = New Date(dteDate.Year, dteDate.Month, intStartDayOfMonth)
            If intStartDayOfMonth >= 22 Then
                dteStopDate = New Date(dteDate.Year, dteDate.Month, Date.DaysInMonth(dteDate.Year, dteDate.Month))
            Else
                dteStopDate = dteStartDate.AddDays(intMonthsInPeriod - 1)
            End If
            strDisplay = strDisplay & mgrGXStatic.StText(mgrGXStatic.genmSStatic.Month, dteStopDate.Month.ToString) & " (" & utlCmn.DayOfMonthRange(dteStartDate.Day, dteStopDate.Day) & ")"
        ElseIf intRemittanceFrequency = mgrGXStatic.genmRemittanceCRA.BiMonthly Then
            ' Semi-monthly split: days 1–15 form one period and day 16 to month end the other.
            ' Example: Apr 20 gives Apr 16 to Apr 30.
            If dteDate.Day <= 15 Then
                dteStartDate = New Date(dteDate.Year, dteDate.Month, 1)
                dteStopDate = New Date(dteDate.Year, dteDate.Month, 15)
            Else
                dteStartDate = New Date(dteDate.Year, dteDate.Month, 16)
                dteStopDate = New Date(dteDate.Year, dteDate.Month, Date.DaysInMonth(dteDate.Year, dteDate.Month))
            End If
            strDisplay = strDisplay & mgrGXStatic.StText(mgrGXStatic.genmSStatic.Month, dteStopDate.Month.ToString) & " (" & utlCmn.DayOfMonthRange(dteStartDate.Day, dteStopDate.Day) & ")"
        Else
            Select Case intRemittanceFrequency
                Case mgrGXStatic.genmRemittanceCRA.Monthly
                    intMonthsInPeriod = 1
                Case mgrGXStatic.genmRemittanceCRA.Quarterly
                    intMonthsInPeriod = 3
                Case Else
                    ' Any frequency other than the four handled here returns Nothing instead of a
                    ' period.
                    Return Nothing
            End Select
            ' Rounds the month down to the first month of its block. Example: quarterly with
            ' August gives ((8-1)\3)*3+1 = 7, so the period is Jul 1 to Sep 30. Periods never
            ' cross a year, so the year taken from dteDate for the display text matches the stop
            ' date's year.
            Dim intStartMonth As Integer = (((dteDate.Month) - 1) \ intMonthsInPeriod) * intMonthsInPeriod + 1
            dteStartDate = New Date(dteDate.Year, intStartMonth, 1)
            dteStopDate = dteStartDate.AddMonths(intMonthsInPeriod).AddDays(-1)
            strDisplay &= mgrGXStatic.StText(mgrGXStatic.genmSStatic.Month, dteStopDate.Month.ToString)
        End If
        ' The ID joins the start and stop dates in round-trip ("o") format. Callers deduplicate on
        ' this string.
        Return New clsGXRemitPeriod(String.Format("{0},{1}", dteStartDate.ToString("o"), dteStopDate.ToString("o")), strDisplay, dteStartDate, dteStopDate)
    End Function

    Private Shared Function GetRemitPeriodForDate(strProvince As String, dteDate As Date, intRemittanceFrequency As mgrGXStatic.genmRemittanceWCB) As clsGXRemitPeriodWCB
        Dim intMonthsInPeriod As Integer
        Dim dteStartDate As Date = Nothing
        Dim dteStopDate As Date = Nothing

        Select Case intRemittanceFrequency
            Case mgrGXStatic.genmRemittanceWCB.Monthly
                intMonthsInPeriod = 1
            Case mgrGXStatic.genmRemittanceWCB.Quarterly
                intMonthsInPeriod = 3
            Case mgrGXStatic.genmRemittanceWCB.SemiAnnually
                intMonthsInPeriod = 6
            Case mgrGXStatic.genmRemittanceWCB.Annually
                intMonthsInPeriod = 12
            Case Else
                Return Nothing
        End Select
        ' Same month-block rounding as the CRA overload, with blocks of 1, 3, 6 or 12 months.
        ' Example: semi-annual with October gives ((10-1)\6)*6+1 = 7, so the period is Jul 1 to
        ' Dec 31.
        Dim intStartMonth As Integer = (((dteDate.Month) - 1) \ intMonthsInPeriod) * intMonthsInPeriod + 1
        dteStartDate = New Date(dteDate.Year, intStartMonth, 1)
        dteStopDate = dteStartDate.AddMonths(intMonthsInPeriod).AddDays(-1)
        ' The ID puts the province first, so the same dates in two provinces give distinct
        ' periods. The display text shows the province name, the stop year and the stop month.
        Return New clsGXRemitPeriodWCB(String.Format("{0},{1},{2}", strProvince, dteStartDate.ToString("o"), dteStopDate.ToString("o")), mgrGXStatic.StText(mgrGXStatic.genmSStatic.Province, strProvince) & " " & dteStopDate.Year.ToString & " - " & mgrGXStatic.StText(mgrGXStatic.genmSStatic.Month, dteStopDate.Month.ToString), strProvince, dteStartDate, dteStopDate)
    End Function


    Public Shared Function GetYTDWCBEligible(strProvince As String, intYear As Integer) As Dictionary(Of String, Decimal)
        Return prvGXPayCheques.GetYTDWCBEligible(strProvince, intYear)
    End Function

    Public Shared Function GetYTDWCBAmount(strProvince As String, intYear As Integer) As Dictionary(Of String, Decimal)
        Return prvGXPayCheques.GetYTDWCBAmount(strProvince, intYear)
    End Function

    ''' <summary>
    ''' Returns one pay cheque per distinct PayChequeID, with its WCB fields filled in. Through the
    ''' ByRef dicYTDAmount it also hands back each employee's year-to-date premium, including this
    ''' run's amounts. Both YTD dictionaries are keyed by EmployeeID.
    ''' </summary>
    Public Shared Function GetPayChequesWCBAndYTD(strProvince As String, dteStartDate As Date, dteStopDate As Date, ByRef dicYTDAmount As Dictionary(Of String, Decimal)) As ICollection(Of clsGXPayCheques)
        Dim dicPayCheques As New Dictionary(Of String, clsGXPayCheques)
        Dim objEmployee As clsGXEmployees
        ' Get current YTD amounts
        Dim decHSFYearMax As Decimal = mgrCRA.GetWCBMax(strProvince, dteStopDate.Year)
        Dim dicYTDWCBEligible As Dictionary(Of String, Decimal) = GetYTDWCBEligible(strProvince, dteStopDate.Year)
        dicYTDAmount = GetYTDWCBAmount(strProvince, dteStopDate.Year)

        ' Reversals are added to the YTD totals with their stored wages and amounts before any new
        ' line is priced. The cap checks that follow therefore already account for them.
        For Each objPayCheque In prvGXPayCheques.GetListUnremittedWCBReversals(strProvince, dteStartDate, dteStopDate)
            If Not dicPayCheques.ContainsKey(objPayCheque.PayChequeID) Then
                dicPayCheques(objPayCheque.PayChequeID) = objPayCheque
            End If
            If Not dicYTDWCBEligible.ContainsKey(objPayCheque.EmployeeID) Then
                dicYTDWCBEligible(objPayCheque.EmployeeID) = 0
            End If
            If Not dicYTDAmount.ContainsKey(objPayCheque.EmployeeID) Then
                dicYTDAmount(objPayCheque.EmployeeID) = 0
            End If
            dicYTDWCBEligible(objPayCheque.EmployeeID) += objPayCheque.WCBEligibleWages
            dicYTDAmount(objPayCheque.EmployeeID) += objPayCheque.WCBAmount
        Next

        Dim decWages As Decimal = 0
        Dim decWCB As Decimal = 0
        ' Detail lines that belong to the same pay cheque share one cheque object through
        ' dicPayCheques. That is why the totals on the cheque accumulate across lines.
        For Each objChequeDetail In prvGXPayChequeDetails.GetListUnremittedWCB(strProvince, dteStartDate, dteStopDate)
            If Not dicPayCheques.ContainsKey(objChequeDetail.PayChequeID) Then
                dicPayCheques(objChequeDetail.PayChequeID) = objChequeDetail.GetPayCheque
            End If

            decWages = objChequeDetail.Amount
            decWCB = 0
            With dicPayCheques(objChequeDetail.PayChequeID)
                If Not dicYTDWCBEligible.ContainsKey(.EmployeeID) Then
                    dicYTDWCBEligible(.EmployeeID) = 0
                End If
                If Not dicYTDAmount.ContainsKey(.EmployeeID) Then
                    dicYTDAmount(.EmployeeID) = 0
                End If

                objEmployee = .GetEmployee
                ' The employee's tax table and WCB rate are copied onto the cheque each time, and
                ' the rate is then used to price this line.
                .WCBTaxTable = objEmployee.TaxTable
                .WCBRate = objEmployee.WCBRate

                ' Calculate tax for this payout
                If decHSFYearMax - dicYTDWCBEligible(.EmployeeID) > decWages Then
                    ' We will not be reaching yearly max
                    decWCB = utlCmn.Round(decWages * .WCBRate)
                Else
                    ' We will be reaching yearly max, set wages up to yearly max
                    decWages = Math.Max(decHSFYearMax - dicYTDWCBEligible(.EmployeeID), 0)
                    If decWages <> 0 Then
                        decWCB = utlCmn.Round(decHSFYearMax * .WCBRate) - dicYTDAmount(.EmployeeID)
                    End If
                End If
                ' Update totals
                .WCBEligibleWages += objChequeDetail.Amount
                .WCBAmount += decWCB
                ' The cheque's eligible wages take the full line amount. The employee's YTD
                ' eligible grows only by the capped wages, so it never passes the maximum through
                ' this path.
                dicYTDWCBEligible(.EmployeeID) += decWages
                dicYTDAmount(.EmployeeID) += decWCB
            End With
        Next

        ' The order follows the dictionary's values: reversal cheques first, then cheques first
        ' met through detail lines.
        Return dicPayCheques.Values
    End Function

    Public Shared Function GetPreviousHSFRate(dteCutoff As Date) As Decimal
        Dim objRemit As clsGXPayrollRemittances = prvGXPayrollRemittances.GetLastByTypeBeforeDate(mgrGXStatic.genmPayrollRemittanceType.Quebec, dteCutoff)
        ' Uses the HSF rate of the most recent Quebec remittance before the cutoff. When there is
        ' none, it falls back to the minimum HSF rate for the cutoff's year.
        If objRemit IsNot Nothing Then
            Return objRemit.HSFRate
        Else
            Return mgrCRA.GetHSFMinRate(dteCutoff.Year)
        End If
    End Function
End Class
