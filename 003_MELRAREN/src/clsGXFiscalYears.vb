Option Strict On
Option Explicit On
Imports GARDENIA

''' <summary>
''' One fiscal year, bounded by its begin and end dates. Besides validation, it works out
''' monthly periods counted from the begin date, quarters of three periods each, and labels for
''' lists and the status bar.
''' </summary>
Friend Class clsGXFiscalYears
    Protected mstrRowID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty
    Protected mdtmDateCreated As Date
    ''' <summary>
    ''' Nothing for a Date is DateTime.MinValue, so a begin or end date that was never set fails
    ''' the 1900 check in IsValidForInsertUpdateGen.
    ''' </summary>
    Protected mdtmFiscalYearBegin As Date = Nothing
    Protected mdtmFiscalYearEnd As Date = Nothing

    Friend Enum menmFields As Integer
        'Note: Value must be unique across all tables. In additions, value must not have been used in the past
        RowID = 384
        FiscalYearID = 385
        DateCreated = 386
        FiscalYearBegin = 387
        FiscalYearEnd = 388
    End Enum

    Public Enum menmFieldsExtra As Integer
        DropDownString = 0
    End Enum

    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(value As String)
            If value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = value.Trim
            End If
        End Set
    End Property

    Public Property FiscalYearID() As String
        Get
            Return mstrFiscalYearID
        End Get
        Set(value As String)
            If value Is Nothing Then
                mstrFiscalYearID = String.Empty
            Else
                mstrFiscalYearID = value.Trim
            End If
        End Set
    End Property

    Public Property DateCreated() As Date
        Get
            Return mdtmDateCreated
        End Get
        Set(value As Date)
            mdtmDateCreated = value
        End Set
    End Property

    Public Property FiscalYearBegin() As Date
        Get
            Return mdtmFiscalYearBegin
        End Get
        Set(value As Date)
            mdtmFiscalYearBegin = value
        End Set
    End Property

    Public Property FiscalYearEnd() As Date
        Get
            Return mdtmFiscalYearEnd
        End Get
        Set(value As Date)
            mdtmFiscalYearEnd = value
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> glbConstants.cintGUIDLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.RowID, "RowID")
            Return False
        End If

        If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> glbConstants.cintGUIDLength Then
            glbError.SetError(utlMsgBase.DatagenNew.GuidValueInvalid, menmFields.FiscalYearID, "FiscalYearID")
            Return False
        End If


        '''
        ''' Check that the date is after the database minimum supported date (1900, 1, 1)
        ''' 
        If mdtmFiscalYearBegin < #1/1/1900# Then
            glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.FiscalYearBegin, "FiscalYearBegin")
            Return False
        End If

        '''
        ''' Check that the date is after the database minimum supported date (1900, 1, 1)
        ''' 
        If mdtmFiscalYearEnd < #1/1/1900# Then
            glbError.SetError(utlMsgBase.DatagenNew.DateTooLow, menmFields.FiscalYearEnd, "FiscalYearEnd")
            Return False
        End If

        Return True
    End Function

    Protected Function IsValidForDeleteGen() As Boolean

        ''' <summary>
        ''' The passed-in record can't be deleted due to its being referenced by rows in referencing tables.
        ''' </summary>
        If prvGXFiscalYears.Exists(mstrFiscalYearID) = False Then
            glbError.SetError(utlMsgBase.DatagenNew.RecordToDeleteDoesNotExist)
            Return False
        Else
            '''
            ''' If record is indeed in the database, check if no child in any referencing table is referencing it
            ''' and throw error GS1012 accordingly
            '''               

            If prvGXBusinessInformation.CountByCurrentFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BusinessInformation))
                Return False
            End If
            If prvGXBenchmarkingSettings.CountByProductionUnitCostingFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BenchmarkingSettings))
                Return False
            End If
            If prvGXCashFlow.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CashFlow))
                Return False
            End If
            If prvGXBudget.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Budget))
                Return False
            End If
            If prvGXOptionalMandatoryInventoryAdjustments.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments))
                Return False
            End If
            If prvGXAgriStabilityAcresPlanted.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresPlanted))
                Return False
            End If
            If prvGXAgriStabilityAcresUnharvested.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresUnharvested))
                Return False
            End If
            If prvGXAgriStabilityPEIResaleAccounts.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts))
                Return False
            End If
            If prvGXCCAScheduleYears.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCAScheduleYears))
                Return False
            End If
            If prvGXAgriStabilityPEIPerishableSales.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales))
                Return False
            End If
            If prvGXCashFlowBeginningCash.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
                glbError.SetError(utlMsgBase.DatagenNew.UsedByAnotherTable, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CashFlowBeginningCash))
                Return False
            End If
        End If
        Return True
    End Function

    Public Function GetListKey() As String
        Return mstrFiscalYearID
    End Function

    Public Function Clone() As clsGXFiscalYears
        Return CType(Me.MemberwiseClone, clsGXFiscalYears)
    End Function

    Sub New(ByVal dtmDateCreated As Date, ByVal dtmFiscalYearBegin As Date, ByVal dtmFiscalYearEnd As Date)
        mdtmDateCreated = dtmDateCreated
        mdtmFiscalYearBegin = dtmFiscalYearBegin
        mdtmFiscalYearEnd = dtmFiscalYearEnd
    End Sub

    Sub New()
        ' DO NOT DELETE
    End Sub

    ''' <summary>
    ''' At the AEF level, provide this string if asked - it's easier to manage here than
    ''' from a utility subroutine
    ''' </summary>
    Public ReadOnly Property DropDownString() As String
        Get
            ' A year ending on 31 December is labelled by its end year alone, such as "2023".
            ' Any other year is labelled by both years, so 1 April 2023 to 31 March 2024 gives
            ' "2023-2024".
            If FiscalYearEnd.Month = 12 And FiscalYearEnd.Day = 31 Then
                Return CStr(FiscalYearEnd.Year)
            Else
                Return $"{FiscalYearBegin.Year}-{FiscalYearEnd.Year}"
            End If
        End Get
    End Property

    Public ReadOnly Property FiscalYearString() As String
        Get
            Return $"{utlMsg.GetString(utlMsgBase.Common.FiscalYear)} {DropDownString}"
        End Get
    End Property

    Public ReadOnly Property RetainEarningsString() As String
        Get
            Return $"{utlMsg.GetString(utlMsgBase.rptRetainedEarnings.titlePart)} {DropDownString}"
        End Get
    End Property

    Public ReadOnly Property FiscalYearStringStatusBar() As String
        Get
            Dim strFiscalYearText As String

            ' In English the year text comes after the years, and in other cultures it comes
            ' before them.
            If glbCulture.IsEnglish Then
                strFiscalYearText = $"{DropDownString} {utlMsg.GetString(utlMsgBase.Common.FiscalYear)}"
            Else
                strFiscalYearText = $"{utlMsg.GetString(utlMsgBase.Common.FiscalYear)} {DropDownString}"
            End If

            Return strFiscalYearText
        End Get
    End Property

    Public Function IsValidForInsert() As Boolean

        ' The checks run in this order: general field checks, then the order and length of the
        ' dates, then the link to the previous year. The first failure leaves its error in
        ' glbError.
        If IsValidForInsertUpdateGen() = False Then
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

        If Me.IsValidForInsertUpdateGen = False Then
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

        If Me.IsValidForDeleteGen = False Then
            Return False
        End If
        Return True
    End Function

    Private Function UserCheckInsert() As Boolean

        Dim objFiscalYear As clsGXFiscalYears

        ' When no fiscal year is stored yet, any begin date is accepted for the first year.
        objFiscalYear = mgrGXFiscalYears.GetMostRecentFiscalYear
        If objFiscalYear Is Nothing Then
            Return True
        End If

        ' The new year must begin on the day after the most recent year ends. A year ending 31
        ' March 2024 requires a begin date of 1 April 2024, so both gaps and overlaps are
        ' rejected.
        If FiscalYearBegin <> DateAdd(DateInterval.Day, 1, objFiscalYear.FiscalYearEnd) Then

            glbError.SetError(utlMsgBase.frmFiscalYears.BeginningMustBeImmediatelyAfter, menmFields.FiscalYearEnd)
            Return False
        End If

        Return True
    End Function

    Private Function UserCheckUpdate() As Boolean

        Dim objFiscalYear As clsGXFiscalYears

        objFiscalYear = mgrGXFiscalYears.GetMostRecentFiscalYear
        If objFiscalYear Is Nothing Then
            Return True
        End If

        ' An edited year may not end after the most recent stored year. Only the end dates are
        ' compared.
        If FiscalYearEnd > objFiscalYear.FiscalYearEnd Then
            glbError.SetError(utlMsgBase.frmFiscalYears.CanOnlyShortenCurrent, menmFields.FiscalYearEnd)
            Return False
        End If

        Return True
    End Function

    Private Function UserCheck() As Boolean

        'Check that the begin date is not before the prior year end date
        If FiscalYearEnd < FiscalYearBegin Then
            glbError.SetError(utlMsgBase.frmFiscalYears.YearEndBeforeYearBegin, menmFields.FiscalYearEnd)
            Return False
        End If

        ' The cap is the date that mgrGXFiscalYears.IncrementFiscalEndDate returns for the day
        ' before the begin date, treated as the end of a preceding year. An end date later
        ' than that fails with ErrorMaximum12MonthFiscalYear.
        Dim DateCapValue As Date = mgrGXFiscalYears.IncrementFiscalEndDate(DateAdd(DateInterval.Day, -1, FiscalYearBegin))
        If FiscalYearEnd > DateCapValue Then
            glbError.SetError(utlMsgBase.frmFiscalYears.FiscalYearMoreThanOneYear, menmFields.FiscalYearEnd)
            Return False
        End If


        Return True
    End Function

    Public Function ContainsDate(ByVal dtm As Date) As Boolean
        Return dtm.IsBetween(FiscalYearBegin, FiscalYearEnd, True)

    End Function

    ''' <summary>
    ''' Returns the period within this fiscal year beginning with 1.
    ''' Returns 0 if date is outside of the fiscal year
    ''' </summary>
    Public Function GetPeriodForDate(ByVal dtmDate As Date) As Integer

        Dim intPeriod As Integer = 0

        ' A date outside the year returns 0 without looping. Inside the year, the period is
        ' the number of months from the begin date needed to pass the date. For a begin date
        ' of 1 April 2023, 30 April is period 1, 15 June is period 3 and 31 March 2024 is
        ' period 12.
        If dtmDate >= FiscalYearBegin And dtmDate <= FiscalYearEnd Then
            Do
                intPeriod += 1
            Loop Until dtmDate < FiscalYearBegin.AddMonths(intPeriod)
        End If

        Return intPeriod

    End Function

    ''' <summary>
    ''' Return List of 12 periods
    ''' </summary>
    Public Function GetPeriodList() As List(Of AEDateRange)

        Dim lstDateRanges As New List(Of AEDateRange)

        Dim dtrPeriod As AEDateRange = Nothing
        Dim intLoopCounter As Integer

        ' Periods whose start falls outside the year are skipped, so a year shorter than
        ' twelve months gives fewer entries. A year from 1 April to 30 September 2023 gives
        ' six.
        For intLoopCounter = 1 To 12
            dtrPeriod = GetRangeForPeriod(intLoopCounter)
            If dtrPeriod IsNot Nothing Then
                lstDateRanges.Add(dtrPeriod)
            End If
        Next intLoopCounter

        Return lstDateRanges
    End Function

    ''' <summary>
    ''' Return Dictionary of 12 periods with dates.  Key = Period number
    ''' </summary>
    Public Function GetPeriodDictionary() As Dictionary(Of Integer, AEDateRange)

        Dim dctDateRanges As New Dictionary(Of Integer, AEDateRange)

        Dim dtrPeriod As AEDateRange = Nothing
        Dim intLoopCounter As Integer

        ' The keys are period numbers, present only for periods that start inside the year.
        For intLoopCounter = 1 To 12
            dtrPeriod = GetRangeForPeriod(intLoopCounter)
            If dtrPeriod IsNot Nothing Then
                dctDateRanges.Add(intLoopCounter, dtrPeriod)
            End If
        Next intLoopCounter

        Return dctDateRanges
    End Function

    ''' <summary>
    ''' Returns a date range of the start of the fiscal year to the end of the provided period within this fiscal year
    ''' Period 12 should cover the whole year
    ''' Returns Nothing if provided period is not within the fiscal year accounting periods
    ''' If asAt is true, the start date is the start of the fiscal year
    ''' </summary>
    Public Function GetRangeForPeriod(ByVal intPeriod As Integer, Optional ByVal blnAsAt As Boolean = False) As AEDateRange

        Dim dtrRange As New AEDateRange
        dtrRange.RangeID = intPeriod

        If blnAsAt Then
            dtrRange.StartDate = FiscalYearBegin
        Else
            dtrRange.StartDate = GetStartDateForPeriod(intPeriod)
        End If

        dtrRange.EndDate = GetEndDateForPeriod(intPeriod)

        ' Only the start date decides this. A period whose start falls outside the year, such
        ' as 0 or 13 for a twelve-month year, gives Nothing.
        If dtrRange.StartDate = glbConstants.cndtEmptyDate Then
            Return Nothing
        Else
            Return dtrRange
        End If

    End Function

    ''' <summary>
    ''' Returns a date range of the start of the fiscal year to the end of the provided quarter within this fiscal year
    ''' Quarter 4 should cover the whole year
    ''' Returns Nothing if provided quarter is not within the fiscal year accounting quarter
    ''' If asAt is true, the start date is the start of the fiscal year
    ''' </summary>
    Public Function GetRangeForQuarter(ByVal intQuarter As Integer, Optional ByVal blnAsAt As Boolean = False) As AEDateRange

        Dim dtrRange As New AEDateRange
        dtrRange.RangeID = intQuarter

        If blnAsAt Then
            dtrRange.StartDate = FiscalYearBegin
        Else
            ' Quarter n spans periods 3n-2 to 3n. For a year beginning 1 April, quarter 2 is
            ' periods 4 to 6, which is 1 July to 30 September.
            dtrRange.StartDate = GetStartDateForPeriod((intQuarter * 3) - 2)
        End If

        dtrRange.EndDate = GetEndDateForPeriod(intQuarter * 3)

        If dtrRange.StartDate = glbConstants.cndtEmptyDate Then
            Return Nothing
        Else
            Return dtrRange
        End If

    End Function

    ''' <summary>
    ''' Returns a date range of the entire fiscal year
    ''' </summary>
    Public Function GetRangeForYear() As AEDateRange

        Dim dtrRange As New AEDateRange
        dtrRange.RangeID = 1    'Highest range ID - to provide an order for lists etc.

        dtrRange.StartDate = FiscalYearBegin
        dtrRange.EndDate = FiscalYearEnd

        Return dtrRange

    End Function
    ''' <summary>
    ''' Returns the start date of the provided period.  Returns empty date if period
    ''' is not within the fiscal year accounting periods
    ''' </summary>
    Private Function GetStartDateForPeriod(ByVal intPeriod As Integer) As Date

        Dim dtmStartDate As Date
        ' Period 1 starts on FiscalYearBegin. AddMonths clamps to the last day of shorter
        ' months, so in a year beginning 31 January, period 2 starts on 28 or 29 February.
        dtmStartDate = FiscalYearBegin.AddMonths(intPeriod - 1)

        If Not ContainsDate(dtmStartDate) Then
            Return glbConstants.cndtEmptyDate
        End If

        Return dtmStartDate

    End Function

    ''' <summary>
    ''' Returns the end date of the provided period.  Accounts for month end anomolies.
    ''' Does not go past the end of the fiscal year.
    ''' </summary>
    Private Function GetEndDateForPeriod(ByVal intPeriod As Integer) As Date
        Dim dtmEndDate As Date

        ' The end is the day before the next period's start. For a begin date of 1 April 2023,
        ' period 1 ends 30 April and period 12 ends 31 March 2024. The end is capped at
        ' FiscalYearEnd, so the last period of a short year stops there.
        dtmEndDate = FiscalYearBegin
        dtmEndDate = dtmEndDate.AddMonths(intPeriod)
        dtmEndDate = dtmEndDate.AddDays(-1)

        If dtmEndDate > FiscalYearEnd Then dtmEndDate = FiscalYearEnd

        Return dtmEndDate

    End Function

End Class
