''' <summary>
''' Fiscal-year rules built on two list orders from prvGXFiscalYears. GetListAllSort is newest
''' first, so index 0 is the most recent year and the last item is the historical year.
''' GetListAllSortAscending is the reverse.
''' </summary>
Friend Class mgrGXFiscalYears

	''' <summary>
	''' Get the fiscal years at least partially occurring within the period of interest.
	'''
	''' Fiscal years will be returned from earliest to latest.
	''' </summary>
	Public Shared Function GetFiscalYearsByStartEndDates(dtmStart As Date, dtmEnd As Date) As List(Of clsGXFiscalYears)
		' Ascending order means the year holding dtmStart is met before any year after it. If no
		' year contains dtmStart, the result is empty.
		Dim lstFiscalYears As List(Of clsGXFiscalYears) = prvGXFiscalYears.GetListAllSortAscending()
		Dim lstValidFiscalYears As New List(Of clsGXFiscalYears)
		Dim blnIntersects As Boolean = False

		For Each objFiscalYear As clsGXFiscalYears In lstFiscalYears
			If Not blnIntersects Then
				If objFiscalYear.ContainsDate(dtmStart) Then
					lstValidFiscalYears.Add(objFiscalYear)
					blnIntersects = True
				End If
			Else
				' Once the start year is found, every later year is added until one contains
				' dtmEnd. If no year contains dtmEnd, all remaining years are returned.
				lstValidFiscalYears.Add(objFiscalYear)
				If objFiscalYear.ContainsDate(dtmEnd) Then
					Exit For
				End If
			End If
		Next

		Return lstValidFiscalYears
	End Function

	''' <summary>
	''' Gets the list of Fiscal years excluding the first year and sorted by fiscal years with the oldest dates on the top
	'''
	''' Used for dropdown lists
	''' </summary>
	Public Shared Function GetFiscalYearsExcludeFirstAscending() As List(Of clsGXFiscalYears)
		Dim lst As List(Of clsGXFiscalYears) = prvGXFiscalYears.GetListAllSortAscending()
		' In ascending order the historical year is at index 0. RemoveAt throws
		' ArgumentOutOfRangeException when no fiscal years exist.
		lst.RemoveAt(0) 'remove historical year
		Return lst
	End Function

	''' <summary>
	''' Gets the list of Fiscal years excluding the first year and sorted by fiscal years with the newest dates on the top
	'''
	''' Used for dropdown lists
	''' </summary>
	Public Shared Function GetFiscalYearsExcludeFirst() As List(Of clsGXFiscalYears)
		Dim lst As List(Of clsGXFiscalYears) = prvGXFiscalYears.GetListAllSort()
		' In newest-first order the historical year is the last item.
		lst.RemoveAt(lst.Count - 1) 'remove historical year
		Return lst
	End Function

	''' <summary>
	''' Get all the fiscal years including first historical year
	''' </summary>
	Public Shared Function GetFiscalYears() As List(Of clsGXFiscalYears)
		Return prvGXFiscalYears.GetListAllSort()
	End Function

	''' <summary>
	''' Get fiscal years from the most recent one ( this year) up to the current fiscal year. No historical.
	''' </summary>
	Public Shared Function GetFiscalYearsUpToCurrent() As List(Of clsGXFiscalYears)
		Return GetFiscalYearsUpTo(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear())
	End Function

	''' <summary>
	''' Returns the Fiscal Years up to and including the fiscal year of the given fiscal year.
	''' </summary>
	Public Shared Function GetFiscalYearsUpTo(objFY As clsGXFiscalYears) As List(Of clsGXFiscalYears)
		Dim lst As New List(Of clsGXFiscalYears)
		For Each objYear As clsGXFiscalYears In prvGXFiscalYears.GetListAllSort()
			' Comparing end dates keeps every year ending on or before objFY's end, in
			' newest-first order.
			If objYear.FiscalYearEnd <= objFY.FiscalYearEnd Then
				lst.Add(objYear)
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
	''' Returns the range of fiscal years as list items.
	''' </summary>
	Public Shared Function GetAsListItemsExcludeFirst() As List(Of GARDENIA.AEListItemString)
		Dim lst As New List(Of GARDENIA.AEListItemString)
		For Each obj As clsGXFiscalYears In prvGXFiscalYears.GetListAllSort()
			lst.Add(New GARDENIA.AEListItemString(obj.FiscalYearID, obj.DropDownString))
		Next
		' Removal happens after the whole list is built, so the last item is the historical year.
		lst.RemoveAt(lst.Count - 1) 'remove historical year
		Return lst
	End Function

	Public Shared Function GetAsListItems() As List(Of GARDENIA.AEListItemString)
		Dim lst As New List(Of GARDENIA.AEListItemString)
		For Each obj As clsGXFiscalYears In prvGXFiscalYears.GetListAllSort()
			lst.Add(New GARDENIA.AEListItemString(obj.FiscalYearID, obj.DropDownString))
		Next
		Return lst
	End Function

	''' <summary>
	''' Returns the payroll years as list items.
	''' </summary>
	Public Shared Function GetPayrollYearsAsListItems() As List(Of GARDENIA.AEListItemInteger)
		Dim lst As New List(Of GARDENIA.AEListItemInteger)
		Dim lstFunnel As New List(Of Integer)
		' Years come newest first with the historical year left out. A fiscal year spanning two
		' calendar years can contribute both of them.
		For Each obj As clsGXFiscalYears In GetFiscalYearsExcludeFirst()
			If Not lstFunnel.Contains(obj.FiscalYearBegin.Year) Then
				lst.Add(New GARDENIA.AEListItemInteger(obj.FiscalYearBegin.Year, obj.FiscalYearBegin.Year.ToString))
				lstFunnel.Add(obj.FiscalYearBegin.Year)
			End If
			If Not lstFunnel.Contains(obj.FiscalYearEnd.Year) Then
				lst.Add(New GARDENIA.AEListItemInteger(obj.FiscalYearEnd.Year, obj.FiscalYearEnd.Year.ToString))
				lstFunnel.Add(obj.FiscalYearBegin.Year)
			End If
		Next
		Return lst
	End Function

	Public Shared Function GetDistinctCalendarYears() As List(Of Integer)
		Return prvGXFiscalYears.GetDistinctCalendarYears
	End Function

	Public Shared Function GetDistinctCalendarYearsAsListItems() As List(Of GARDENIA.AEListItemInteger)
		Dim lst As New List(Of GARDENIA.AEListItemInteger)
		For Each obj As Integer In GetDistinctCalendarYears()
			lst.Add(New GARDENIA.AEListItemInteger(obj, CStr(obj)))
		Next
		Return lst
	End Function

	''' <summary>
	''' Gets the fiscal end date given a fiscal year and a period no
	'''
	''' Fiscal year used as a parameter must have been set up
	'''
	''' date is end of last day of the period
	'''
	''' Example:
	'''    The fiscal year ends on March/31 and period 12 ends on March/31
	''' </summary>
	Public Shared Function GetPeriodEndDateFix(iPeriodNo As Integer, Optional objYear As clsGXFiscalYears = Nothing) As Date

		' Nothing means the current fiscal year from business settings.
		If objYear Is Nothing Then
			objYear = GetCurrentFiscalYear()
		End If

		Dim dtmPeriodEnd As Date = Nothing
		Dim dtmSimplePeriodEnd As Date = Nothing
		' With a year beginning Apr 1 2023, period 1 gives May 1 minus one day, which is Apr 30.
		' Period 12 gives Mar 31 2024.
		dtmSimplePeriodEnd = objYear.FiscalYearBegin.AddMonths(iPeriodNo)
		dtmSimplePeriodEnd = dtmSimplePeriodEnd.AddDays(-1)

		' This clamp keeps short years and out-of-range period numbers inside the year. With a
		' year running Apr 1 to Sep 30, period 12 would give Mar 31, so Sep 30 is returned
		' instead.
		If dtmSimplePeriodEnd > objYear.FiscalYearEnd Then
			dtmPeriodEnd = objYear.FiscalYearEnd
		Else
			dtmPeriodEnd = dtmSimplePeriodEnd
		End If

		Return dtmPeriodEnd

	End Function

	''' <summary>
	'''   Gets the fiscal begin date given a fiscal year and a period no
	'''
	'''   Fiscal year used as a parameter must have been set up
	'''
	'''   date is beg of first day of the period
	''' </summary>
	Public Shared Function GetPeriodBegDateFix(iPeriodNo As Integer, Optional objYear As clsGXFiscalYears = Nothing) As Date

		If objYear Is Nothing Then
			objYear = GetCurrentFiscalYear()
		End If

		Dim dtmPeriodBeg As Date
		' Period 1 returns FiscalYearBegin itself. Period 3 of a year beginning Apr 1 returns Jun
		' 1.
		dtmPeriodBeg = objYear.FiscalYearBegin.AddMonths(iPeriodNo - 1)

		Return dtmPeriodBeg

	End Function

	Public Shared Function GetAbsoluteEndDate() As Date
		Return GetMostRecentFiscalYear().FiscalYearEnd
	End Function

	''' <summary>
	''' Calculates a period number given a date
	'''
	''' Fiscal year used as a parameter must have been set up
	'''
	''' starts counting from 1
	'''
	''' counts as month ends
	''' (this is not as simple as calculating the months between two dates because if the year ends on March 31, a period starting
	''' on march 1 will end on march 31, and a period starting on April 15 will end on May 14....
	''' </summary>
	Public Shared Function GetPeriodForDateFix(dtDate As Date) As Integer

		' The date must fall inside a set-up fiscal year, because the result is used without a
		' Nothing check.
		Dim objFiscalYear As clsGXFiscalYears = GetFiscalYearByAsAtDate(dtDate)
		Dim dtmYearBegin As Date = objFiscalYear.FiscalYearBegin
		Dim iPeriodCounter As Integer = 0

		If dtDate > dtmYearBegin Or dtDate < objFiscalYear.FiscalYearEnd Then
			' Do...Loop While runs at least once, so the count starts at 1. With a year beginning
			' Apr 1, a date of May 15 gives 2: May 15 is on or after May 1 but before Jun 1.
			Do
				iPeriodCounter = iPeriodCounter + 1
			Loop While dtDate >= dtmYearBegin.AddMonths(iPeriodCounter)
		End If

		Return iPeriodCounter

	End Function

	Public Shared Function IncrementFiscalEndDate(dtmOldFiscalEndDate As Date) As Date
		'add one year to passed date
		Dim dtmNewFiscalEndDate As Date = DateAdd(DateInterval.Year, 1, dtmOldFiscalEndDate)

		'is it a leap year
		If Date.IsLeapYear(dtmNewFiscalEndDate.Year) = True _
		AndAlso Month(dtmNewFiscalEndDate) = 2 _
		AndAlso DateAndTime.Day(dtmNewFiscalEndDate) = 28 Then 'add extra day in leap year

			' DateAdd keeps Feb 28 when the new year is a leap year. For example, Feb 28 2023
			' becomes Feb 28 2024, and this step moves it to Feb 29 2024. Going from Feb 29 2024
			' gives Feb 28 2025, which is left unchanged.
			dtmNewFiscalEndDate = DateAdd(DateInterval.Day, 1, dtmNewFiscalEndDate)
		End If

		Return dtmNewFiscalEndDate
	End Function

	''' <summary>
	''' Get the fiscal end date a begin date given by subtracting a year
	'''
	''' </summary>
	Public Shared Function DecrementFiscalBeginDate(dtmOldFiscalBeginDate As Date) As Date
		'subtract one year from passed date
		Dim dtmNewFiscalBeginDate As Date = DateAdd(DateInterval.Year, -1, dtmOldFiscalBeginDate)

		'Special case : if the passed date is Feb 29, then the adjusted date should be Mar 1 instead of Feb 28 (as given by DateAdd function)
		If Date.IsLeapYear(dtmOldFiscalBeginDate.Year) = True _
		AndAlso Month(dtmOldFiscalBeginDate) = 2 _
		AndAlso DateAndTime.Day(dtmOldFiscalBeginDate) = 29 Then 'add extra day in leap year

			' Feb 29 2024 minus one year gives Feb 28 2023 from DateAdd. One day is then added,
			' giving Mar 1 2023.
			dtmNewFiscalBeginDate = DateAdd(DateInterval.Day, 1, dtmNewFiscalBeginDate)
		End If

		Return dtmNewFiscalBeginDate
	End Function

	Public Shared Function GetCurrentFiscalYear() As clsGXFiscalYears
		Return mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
	End Function

	''' <summary>
	''' Returns the date range for the current fiscal
	''' </summary>
	Public Shared Function GetRangeCurrentFiscal() As GARDENIA.AEDateRange
		Return mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.GetRangeForYear()
	End Function

	''' <summary>
	''' Returns the date range for the most recent fiscal year. This is the same as the current + one. Or next.
	''' </summary>
	Public Shared Function GetRangeMostRecentFiscal() As GARDENIA.AEDateRange
		Return GetMostRecentFiscalYear().GetRangeForYear()
	End Function

	''' <summary>
	''' Returns the date range for the current and previous fiscal year.
	'''
	''' The beginning day of the previous fiscal year is guaranteed to be after the historical start.
	'''
	''' The first valid fiscal year must be before the current and previous or equal to the previous.
	''' </summary>
	Public Shared Function GetRangeCurrentAndPreviousFiscal() As GARDENIA.AEDateRange
		Dim objCurrent As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
		Dim objPrevious As clsGXFiscalYears = GetPreviousFiscalYear(GetCurrentFiscalYear())
		Dim objFirstValid As clsGXFiscalYears = GetFirstValidFiscalYear()
		' Max of the ticks keeps the range from starting in the historical year. This matters when
		' the current year is the first valid one, because its previous year is then the
		' historical year.
		Return New GARDENIA.AEDateRange(New Date(Math.Max(objFirstValid.FiscalYearBegin.Ticks, objPrevious.FiscalYearBegin.Ticks)), objCurrent.FiscalYearEnd)
	End Function

	''' <summary>
	''' Returns the date range for the fiscal year containing the given date.
	''' </summary>
	Public Shared Function GetRangeFiscalByAsAt(dtmAsAtDate As Date) As GARDENIA.AEDateRange
		Return GetFiscalYearByAsAtDate(dtmAsAtDate).GetRangeForYear()
	End Function

	''' <summary>
	''' Returns the range of fiscal years with the beginning date the first valid fiscal year begin
	''' and the end date the most recent fiscal year end. Does not include the first historical year.
	''' </summary>
	Public Shared Function GetRangeAllFiscal() As GARDENIA.AEDateRange
		Return New GARDENIA.AEDateRange(GetFirstValidFiscalYear().FiscalYearBegin, GetMostRecentFiscalYear().FiscalYearEnd)
	End Function

	''' <summary>
	''' Returns the range of fiscal years with the beginning date the historical
	''' fiscal year begin and the end date the most recent fiscal year end. Includes historical year.
	''' </summary>
	Public Shared Function GetRangeAllFiscalIncludeHistorical() As GARDENIA.AEDateRange
		Return New GARDENIA.AEDateRange(GetLeastRecentFiscalYear().FiscalYearBegin, GetMostRecentFiscalYear().FiscalYearEnd)
	End Function

	Private Shared Function GetLeastRecentFiscalYear(lst As List(Of clsGXFiscalYears)) As clsGXFiscalYears
		If lst.Count = 0 Then
			Return Nothing
		Else
			' Newest-first order puts the historical year last. An empty list gives Nothing.
			Return lst(lst.Count - 1)
		End If
	End Function

	Private Shared Function GetMostRecentFiscalYear(lst As List(Of clsGXFiscalYears)) As clsGXFiscalYears
		If lst.Count = 0 Then
			Return Nothing
		Else
			Return lst(0)
		End If
	End Function

	Public Shared Function GetMostRecentFiscalYear() As clsGXFiscalYears
		Return GetMostRecentFiscalYear(prvGXFiscalYears.GetListAllSort())
	End Function

	Public Shared Function GetLeastRecentFiscalYear() As clsGXFiscalYears
		Return GetLeastRecentFiscalYear(prvGXFiscalYears.GetListAllSort())
	End Function

	Public Shared Function GetPreviousFiscalYear(objFiscalYear As clsGXFiscalYears) As clsGXFiscalYears
		' The day before a year's begin falls in the previous year only while fiscal years are
		' contiguous. UpdateLatestFiscalYear keeps them contiguous by starting each new year the
		' day after the prior end.
		Return prvGXFiscalYears.GetFiscalYearByAsAtDate(objFiscalYear.FiscalYearBegin.AddDays(-1))
	End Function

	Public Shared Function GetNextFiscalYear(objFiscalYear As clsGXFiscalYears) As clsGXFiscalYears
		Return prvGXFiscalYears.GetFiscalYearByAsAtDate(objFiscalYear.FiscalYearEnd.AddDays(1))
	End Function

	''' <summary>
	''' Returns the fiscal year after the least recent historical.
	''' </summary>
	Public Shared Function GetFirstValidFiscalYear() As clsGXFiscalYears
		' The first valid year is the one holding the day after the historical year's end. This
		' throws when no years exist, since the least recent year is then Nothing.
		Return prvGXFiscalYears.GetFiscalYearByAsAtDate(GetLeastRecentFiscalYear(prvGXFiscalYears.GetListAllSort).FiscalYearEnd.AddDays(1))
	End Function

	Public Shared Function IsValidDateCurrentFiscal(dtm As Date, Optional blnSetError As Boolean = True) As Boolean
		Dim objFY As clsGXFiscalYears = GetCurrentFiscalYear()
		If objFY Is Nothing Then
			glbError.SetError(523005946)
			Return False
		Else
			Return IsValidDate(dtm, objFY.FiscalYearBegin.Date, objFY.FiscalYearEnd.Date, blnSetError, 472417670) 'Date must be between current fiscal year
		End If
	End Function

	Public Shared Function IsValidDateAnyFiscal(dtm As Date, Optional blnSetError As Boolean = True) As Boolean
		Dim lst As List(Of clsGXFiscalYears) = GetFiscalYears()
		If lst.Count < 2 Then
			glbError.SetError(523005946)
			Return False
		Else
			' The lower bound is the begin of the second-last year in newest-first order, which is
			' the year after the historical one. The upper bound is the most recent year's end.
			Return IsValidDate(dtm, lst(lst.Count - 2).FiscalYearBegin, lst(0).FiscalYearEnd.Date, blnSetError, -1028837217) 'Date must be between available fiscal years
		End If
	End Function

	''' <summary>
	''' Returns true if the given date is between the historical year start and the most recent fiscal end.
	''' </summary>
	Public Shared Function IsValidDateAnyFiscalIncludeHistoricalYear(dtm As Date, Optional blnSetError As Boolean = True) As Boolean
		Dim lst As List(Of clsGXFiscalYears) = GetFiscalYears()
		If lst.Count = 0 Then
			glbError.SetError(523005946)
			Return False
		Else
			Return IsValidDate(dtm, lst(lst.Count - 1).FiscalYearBegin, lst(0).FiscalYearEnd.Date, blnSetError, -1028837217) 'Date must be between available fiscal years
		End If
	End Function

	Private Shared Function IsValidDate(dtm As Date, dteBegin As Date, dteEnd As Date, blnSetError As Boolean, intErrorCode As Integer) As Boolean
		' Only the date part is compared, so time of day on either side never affects the result.
		If Not dtm.Date.IsBetween(dteBegin.Date, dteEnd.Date) Then
			If blnSetError Then
				glbError.SetError(intErrorCode, dteBegin.ToString("d"), dteEnd.ToString("d"))
			End If
			Return False
		Else
			Return True
		End If
	End Function

	''' <summary>
	''' Checks to see if the StartupFiscalYear is in the most recent Fiscal Year
	''' </summary>
	Public Shared Function IsStartupFiscalYear() As Boolean
		Dim objYear As clsGXFiscalYears = GetMostRecentFiscalYear()
		' Both ends are inclusive and compared by date only.
		If mgrGXBusinessInformation.Settings.StartupDate.Date >= objYear.FiscalYearBegin.Date AndAlso mgrGXBusinessInformation.Settings.StartupDate.Date <= objYear.FiscalYearEnd.Date Then
			Return True
		Else
			Return False
		End If
	End Function

	Public Shared Function GetStartupFiscalYear() As clsGXFiscalYears
		Return GetFiscalYearByAsAtDate(mgrGXBusinessInformation.Settings.StartupDate)
	End Function

	''' <summary>
	''' Returns true if the current fiscal year is the same as the first valid fiscal year.
	''' </summary>
	Public Shared Function IsCurrentFirstValid() As Boolean
		' This throws when either lookup returns Nothing.
		If GetCurrentFiscalYear.FiscalYearID = GetFirstValidFiscalYear.FiscalYearID Then
			Return True
		Else
			Return False
		End If
	End Function

	Public Shared Function GetDayBeforeFiscalYearBegin(dtm As Date) As Date
		Return DateAdd(DateInterval.Day, -1, GetFiscalYearByAsAtDate(dtm).FiscalYearBegin)
	End Function

	''' <summary>
	''' Gets the pro rate of months in the given year. Return a decimal between 0 and 1
	''' </summary>
	Public Shared Function GetProRate(ByVal strFiscalYearID As String) As Decimal
		Dim curProRate As Decimal = 1
		With GetFiscalYears(strFiscalYearID)
			' DateDiff by month counts month boundaries, so Apr 1 to Mar 31 gives 11 + 1 = 12 and
			' the rate stays 1. For Apr 1 to Sep 30 it gives 6, so the rate becomes (182 + 1) /
			' 365 ≈ 0.5014. The 365 or 366 divisor depends on the end year.
			If CInt(DateDiff(DateInterval.Month, .FiscalYearBegin, .FiscalYearEnd)) + 1 < 12 Then
				curProRate = CDec(CInt(DateDiff(DateInterval.Day, .FiscalYearBegin, .FiscalYearEnd)) + 1) / CDec(If(Date.IsLeapYear(.FiscalYearEnd.Year) = True, 366, 365))
			End If
		End With
		Return curProRate
	End Function

	''' <summary>
	''' Inserts a year manually off the production screen
	''' </summary>
	Public Shared Function InsertNewFiscalYear(dtmFiscalYearBegin As Date, dtmFiscalYearEnd As Date) As Boolean

		Try
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction

				Dim objGXFiscalYears As New clsGXFiscalYears

				objGXFiscalYears.FiscalYearBegin = dtmFiscalYearBegin
				objGXFiscalYears.FiscalYearEnd = dtmFiscalYearEnd
				' Every early Return inside the Using skips Commit.
				If objGXFiscalYears.IsValidForInsert() = False Then Return False


				prvGXFiscalYears.Insert(objGXFiscalYears)

				'Update current fiscal year for the business
				Dim objUpdate As clsGXBusinessInformation = mgrGXBusinessInformation.Settings.Clone
				objUpdate.CurrentFiscalYearID = objGXFiscalYears.FiscalYearID
				' The inserted year becomes the business's current fiscal year within the same
				' transaction.
				If mgrGXBusinessInformation.UpdateBusinessInformation(objUpdate, True) = False Then Return False

				objTransaction.Commit()
			End Using

		Catch ex As Exception
			glbError.SetError(ex)
			Return False
		End Try

		Return True
	End Function

	''' <summary>
	''' Updates the most recent fiscal year end increasing the year.
	'''
	''' Inserts a new most recent fiscal year.
	'''
	''' Shortens the total year budgets
	''' </summary>
	Public Shared Function UpdateLatestFiscalYear(dtmNewFiscalYearEnd As Date) As Boolean
		Try
			Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
				Dim objMostRecentFiscalYear As clsGXFiscalYears = GetMostRecentFiscalYear()
				' An unchanged end date returns True without inserting a new year and without
				' broadcasting.
				If objMostRecentFiscalYear.FiscalYearEnd = dtmNewFiscalYearEnd Then
					Return True
				End If

				objMostRecentFiscalYear.FiscalYearEnd = dtmNewFiscalYearEnd
				If Not objMostRecentFiscalYear.IsValidForUpdate() Then
					Return False
				End If

				' The current latest year is shortened or extended first, so the year inserted
				' next starts right after its new end.
				prvGXFiscalYears.Update(objMostRecentFiscalYear)

				'Insert the new fiscal year
				Dim objFiscalYear As New clsGXFiscalYears
				' The new year begins the day after the new end and runs one year. For example, an
				' end of Mar 31 2025 gives Apr 1 2025 to Mar 31 2026.
				objFiscalYear.FiscalYearBegin = DateAdd(DateInterval.Day, 1, dtmNewFiscalYearEnd)
				objFiscalYear.FiscalYearEnd = IncrementFiscalEndDate(dtmNewFiscalYearEnd)

				If Not objFiscalYear.IsValidForInsert() Then
					Return False
				End If

				prvGXFiscalYears.Insert(objFiscalYear)

				' Budgets are shortened before Commit. A failure here returns False with nothing
				' committed.
				If Not mgrGXBudget.ShortenBudgetYearNoTransaction(objMostRecentFiscalYear) Then
					Return False
				End If
				objTransaction.Commit()
			End Using

			' The broadcast goes out only after a successful commit.
			mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iFiscalYearEdited)

		Catch ex As Exception
			glbError.SetError(ex)
			Return False
		End Try
		Return True
	End Function

	''' <summary>
	''' Checks for remittances before new year begin.
	''' </summary>
	Public Shared Function CheckforOutstandingRemittances(dteCheck As Date, intOneMessage As Integer, intTwoMessage As Integer, intThreeMessage As Integer) As Boolean
		Dim blnGST As Boolean = False
		Dim blnPST As Boolean = False

		' The check covers GST and PST remittances plus payroll remittances up to dteCheck.
		blnGST = mgrGXTaxRemittances.HasUnremitted(mgrGXStatic.genmTaxRemittanceType.GST, dteCheck)
		blnPST = mgrGXTaxRemittances.HasUnremitted(mgrGXStatic.genmTaxRemittanceType.PST, dteCheck)
		Dim blnRRSP As Boolean = mgrGXPayrollRemit.HasUnremitted(dteCheck)
		Dim lstStrings As New List(Of String)

		If blnGST Then lstStrings.Add(mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.GST))
		If blnPST Then lstStrings.Add(mgrGXBusinessInformation.GetTaxName(mgrGXStatic.genmTaxRemittanceType.PST))
		If blnRRSP Then lstStrings.Add(utlMsg.GetString(-900666286, "", "", ""))

		Dim strMessage As String = String.Empty
		' The caller supplies one message ID for each possible count, filled with the tax names in
		' GST, PST, payroll order.
		Select Case lstStrings.Count 'known constant so no need to load/display
			Case 1
				strMessage = utlMsg.GetString(intOneMessage, lstStrings(0))
			Case 2
				strMessage = utlMsg.GetString(intTwoMessage, lstStrings(0), lstStrings(1))
			Case 3
				strMessage = utlMsg.GetString(intThreeMessage, lstStrings(0), lstStrings(1), lstStrings(2))
			Case Else
				' With nothing unremitted, the method returns True without prompting.
				Return True
		End Select

		' Only an explicit No from the user returns False.
		If utlMsg.ShowConfirmation(strMessage) = DialogResult.No Then
			Return False
		Else
			Return True
		End If
	End Function

End Class
