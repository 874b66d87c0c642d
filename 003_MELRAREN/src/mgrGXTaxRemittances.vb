Option Strict On

''' <summary>
''' Shared helpers for sales tax remittances, keyed by tax type. Remittance lookups go through
''' prvGXTaxRemittances, and the HasUnremitted range check goes through mgrTaxRemit.
''' </summary>
Friend Class mgrGXTaxRemittances

    Public Shared Function HasUnremitted(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType, ByVal dtmEndDate As Date) As Boolean

        '  Determines whether or not there are unremitted transactions from last tax remittance to end date

        '  If its PST and there is no PST rate for this business, we assume there is nothing to remit

        If intTaxType = mgrGXStatic.genmTaxRemittanceType.PST And mgrGXBusinessInformation.Settings.PSTRate = 0D Then
            Return False
        End If

        '  Set up a pseudo remittance processing object so that we can use the
        '  ProcessTaxData function to determine the exact start and stop dates

        Dim objTR As New mgrTaxRemit(intTaxType, "")

        '  We have to check the entered date to see if it is within one of the RPtDs generated
        '  for the current fiscal year: ProcessTaxData() only checks if our date is within the
        '  current fiscal year, to allow users to back up into the old fiscal year to produce a
        '  report and not to prevent them from closing the year. But here if there is an RPtD
        '  in our same fiscal year which contains the as-at date in question we do not want to consider
        '  the date range because we want to create a new tax book with the latest info first.
        '  Any other transactions remaining to remit should, supposedly, wait until next time.

        '  Check for as-at date within RPtDs from this fiscal year
        If Not objTR.ValidateDate(dtmEndDate) Then Return False

        '  Get the fiscal year within which the date is on or after the begin, and on or before
        '  the end dates. If we can't find one, there is nothing to remit.
        Dim objYR As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmEndDate)

        If objYR Is Nothing Then Return False

        '  Now look and see if there is a RPtD for from the current FY: if not use the FY begin date
        Dim dtmStartDate As Date = prvGXTaxRemittances.GetLastRemitDateByFiscalYearEndDate(intTaxType, objYR.FiscalYearEnd)
        ' The empty-date constant means no remittance has been recorded for this fiscal year, so
        ' the range starts at the fiscal year's first day.
        If dtmStartDate = glbConstants.cndtEmptyDate Then
            dtmStartDate = objYR.FiscalYearBegin
        Else
            '  Move forward by one day after the end of the remittance range
            dtmStartDate = New Date(Math.Min(dtmStartDate.AddDays(1.0).Ticks, dtmEndDate.Ticks))
        End If

        ' Both dates must be set before ProcessTaxData runs, because that call reads the range
        ' from Params.
        objTR.Params.EndDate = dtmEndDate
        objTR.Params.StartDate = dtmStartDate

        '  Process the tax data, which will return False if nothing to process: a TOD will still
        '  be generated.
        If Not objTR.ProcessTaxData Then
            Return False
        Else
            Return True
        End If

    End Function

    Public Shared Function LoadTaxReturnCombo(ByVal cbo As GARDENIA.AEDropDownString, ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As List(Of clsGXTaxRemittances)

        '  Loads a list of remittances by tax return number into the combo

        Dim lstItems As New List(Of GARDENIA.AEListItemString)
        Dim lstTaxRemitNo As List(Of clsGXTaxRemittances) = prvGXTaxRemittances.GetListTaxReturnNos(intTaxType)

        For Each objTR As clsGXTaxRemittances In lstTaxRemitNo
            If objTR.TaxRemittanceID <> String.Empty Then
                ' A start date later than the stop date marks the initial return. Its label shows
                ' only the stop date, not a range.
                If objTR.StartDate > objTR.StopDate Then
                    '  This is the initial tax return result with no date range
                    lstItems.Add(New GARDENIA.AEListItemString(objTR.TaxRemittanceID, objTR.TaxRemittanceNumber.ToString & ": " & utlMsg.GetString(-1884761190, "", "", "") & " - " & utlReport.DateString(objTR.StopDate))) '  Initial Return
                Else
                    lstItems.Add(New GARDENIA.AEListItemString(objTR.TaxRemittanceID, objTR.TaxRemittanceNumber.ToString & ": " & utlReport.DateRange(objTR.StartDate, objTR.StopDate)))
                End If
            End If
        Next

        cbo.AESetup(lstItems, True)

        ' The returned list still holds entries left out of the combo, so a position in this list
        ' need not match a combo position.
        Return lstTaxRemitNo

    End Function

    Public Shared Function GetLastRemitDateCurrentFiscal(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As Date
        Return prvGXTaxRemittances.GetLastRemitDateCurrentFiscal(intTaxType)
    End Function

    Public Shared Function GetLastRemitNumberCurrentFiscal(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As Integer
        Return prvGXTaxRemittances.GetLastRemitNumberCurrentFiscal(intTaxType)
    End Function

    Public Shared Function GetLastRemitDate(ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType) As Date
        Return prvGXTaxRemittances.GetLastRemitDate(intTaxType)
    End Function

    Public Shared Function GetExistsByTaxRemittanceNumberTaxTypeDate(ByVal intTaxRemittanceNumber As Integer, ByVal intTaxType As mgrGXStatic.genmTaxRemittanceType, ByVal dtmStart As Date, ByVal dtmEnd As Date) As Boolean
        Return prvGXTaxRemittances.GetExistsByTaxRemittanceNumberTaxTypeDate(intTaxRemittanceNumber, intTaxType, dtmStart, dtmEnd)
    End Function

End Class
