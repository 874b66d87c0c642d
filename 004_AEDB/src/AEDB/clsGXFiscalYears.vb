' Holds one fiscal year, defined by its begin and end dates and a creation date, and decides
' whether it may be saved or deleted. The insert and update check requires any IDs to be empty or
' 36 characters long and both period dates to fall in or after 1900. The delete check confirms
' that the year exists. It then walks twelve referencing tables in a fixed order and refuses
' deletion while any of them still counts rows for this year, naming that table's description in
' error 3016.
Namespace AEDB
Partial Friend Class clsGXFiscalYears

    Protected mstrRowID As String = String.Empty
    Protected mstrFiscalYearID As String = String.Empty
    Protected mdtmDateCreated As Date
    ''' <summary>
    ''' Assigning Nothing to a Date gives Date.MinValue, the first day of year 1. An unset begin or
    ''' end therefore fails the 1900 floor check.
    ''' </summary>
    Protected mdtmFiscalYearBegin As Date = Nothing
    Protected mdtmFiscalYearEnd As Date = Nothing


    Public Property RowID() As String
        Get
            Return mstrRowID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrRowID = String.Empty
            Else
                mstrRowID = Value.Trim
            End If
        End Set
    End Property

    Public Property FiscalYearID() As String
        Get
            Return mstrFiscalYearID
        End Get
        Set(ByVal Value As String)
            If Value Is Nothing Then
                mstrFiscalYearID = String.Empty
            Else
                mstrFiscalYearID = Value.Trim
            End If
        End Set
    End Property

    Public Property DateCreated() As Date
        Get
            Return mdtmDateCreated
        End Get
        Set(ByVal Value As Date)
            mdtmDateCreated = Value
        End Set
    End Property

    Public Property FiscalYearBegin() As Date
        Get
            Return mdtmFiscalYearBegin
        End Get
        Set(ByVal Value As Date)
            mdtmFiscalYearBegin = Value
        End Set
    End Property

    Public Property FiscalYearEnd() As Date
        Get
            Return mdtmFiscalYearEnd
        End Get
        Set(ByVal Value As Date)
            mdtmFiscalYearEnd = Value
        End Set
    End Property

    Public Function IsValidForInsertUpdateGen() As Boolean

        ' Both ID checks accept an empty value, so a new year without IDs is valid here; only the
        ' dates are required.
        If Len(mstrRowID) <> 0 And Len(mstrRowID) <> 36 Then
            Call glbError.SetError(4754, menmFields.RowID, "RowID", "", "")
            Return False
        End If

        If Len(mstrFiscalYearID) <> 0 And Len(mstrFiscalYearID) <> 36 Then
            Call glbError.SetError(4754, menmFields.FiscalYearID, "FiscalYearID", "", "")
            Return False
        End If

        ' The begin and end dates are checked separately here. Their order relative to each other
        ' is not checked in this method.
        If mdtmFiscalYearBegin < #1/1/1900# Then
            Call glbError.SetError(3362, menmFields.FiscalYearBegin, "FiscalYearBegin", "", "")
            Return False
        End If

        If mdtmFiscalYearEnd < #1/1/1900# Then
            Call glbError.SetError(3362, menmFields.FiscalYearEnd, "FiscalYearEnd", "", "")
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Only the first referencing table that still has rows is reported; later tables are not
    ''' counted once one blocks the delete.
    ''' </summary>
    Protected Function IsValidForDeleteGen() As Boolean

        If Not prvGXFiscalYears.Exists(mstrFiscalYearID) Then
            Call glbError.SetError(3017, "", "", "")
            Return False
        End If

        ' The business information table is matched on its current fiscal year column, so a year
        ' in use as the current one cannot be deleted.
        If prvGXBusinessInformation.CountByCurrentFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BusinessInformation), "", "")
            Return False
        End If

        ' The benchmarking settings table is matched on its production unit costing fiscal year
        ' column, not a plain fiscal year column.
        If prvGXBenchmarkingSettings.CountByProductionUnitCostingFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.BenchmarkingSettings), "", "")
            Return False
        End If

        If prvGXCashFlow.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CashFlow), "", "")
            Return False
        End If

        If prvGXBudget.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.Budget), "", "")
            Return False
        End If

        If prvGXOptionalMandatoryInventoryAdjustments.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments), "", "")
            Return False
        End If

        If prvGXAgriStabilityAcresPlanted.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresPlanted), "", "")
            Return False
        End If

        If prvGXAgriStabilityAcresUnharvested.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityAcresUnharvested), "", "")
            Return False
        End If

        If prvGXAgriStabilityPEIResaleAccounts.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts), "", "")
            Return False
        End If

        If prvGXTaxForecasterSettings.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.TaxForecasterSettings), "", "")
            Return False
        End If

        If prvGXCCAScheduleYears.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CCAScheduleYears), "", "")
            Return False
        End If

        If prvGXAgriStabilityPEIPerishableSales.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales), "", "")
            Return False
        End If

        If prvGXCashFlowBeginningCash.CountByFiscalYearID(mstrFiscalYearID) > 0 Then
            Call glbError.SetError(3016, menmFields.FiscalYearID, mgrDbCommon.GetTableNameDescription(mgrDbCommon.genmTable.CashFlowBeginningCash), "", "")
            Return False
        End If

        Return True

    End Function

    Public Function GetListKey() As String

        ' The list key is the FiscalYearID alone.
        Return mstrFiscalYearID

    End Function

    Public Function Clone() As clsGXFiscalYears
        Return DirectCast(Me.MemberwiseClone, clsGXFiscalYears)
    End Function

    ''' <summary>
    ''' These numbers are passed to glbError.SetError to say which field failed. DateCreated has a
    ''' value even though nothing above validates it.
    ''' </summary>
    Friend Enum menmFields As Integer
        RowID = 357
        FiscalYearID = 358
        DateCreated = 359
        FiscalYearBegin = 360
        FiscalYearEnd = 361
    End Enum

End Class
End Namespace
