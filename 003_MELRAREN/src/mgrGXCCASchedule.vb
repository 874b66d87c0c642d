''' <summary>
''' Manages CCA schedules and their per-fiscal-year rows through Shared methods. Reads pass straight
''' to prvGXCCASchedule and prvGXCCAScheduleYears, and the dictionary and sorted-list builders key
''' those rows for lookup. Each write first validates the object (IsValidForInsert, IsValidForUpdate
''' or IsValidForDelete) and then calls the provider. Each public write takes
''' blnAlreadyInTransaction: when it is True the work joins the caller's transaction and nothing is
''' committed here; otherwise a transaction is opened from glbConnections and committed only if the
''' private routine returns True. RefreshCCAScheduleYears creates any missing year rows, seeding
''' their rates from the latest earlier year or from the mgrCRA defaults. The Check methods apply
''' the business rules, and class "10.1" also has its beginning balance capped by
''' GetMaxAmountTenPointOne.
''' </summary>
Friend Class mgrGXCCASchedule

#Region "Get Functions"

    ''' <summary>
    ''' The class-number string is passed through unchanged, so how several numbers are written in
    ''' it is up to the provider.
    ''' </summary>
    Public Shared Function GetActiveListByClassNumber(strClassNumbers As String) As List(Of clsGXCCASchedule)
        Return prvGXCCASchedule.GetActiveListByClassNumber(strClassNumbers)
    End Function

    Public Shared Function GetActiveListByBookValueAccountID(strAccountID As String) As List(Of clsGXCCASchedule)
        Return prvGXCCASchedule.GetActiveListByBookValueAccountID(strAccountID)
    End Function

    ''' <summary>
    ''' Runs the same query as GetActiveListByBookValueAccountID, then FindAll builds a new list
    ''' without rows whose ClassNumber is exactly "10.1". The provider's list is left as it was, and
    ''' an empty query gives an empty list.
    ''' </summary>
    Public Shared Function GetActiveListByBookValueAccountIDExclude101(strAccountID As String) As List(Of clsGXCCASchedule)
        Dim lst As List(Of clsGXCCASchedule)
        Dim lstLimited As List(Of clsGXCCASchedule)
        lst = prvGXCCASchedule.GetActiveListByBookValueAccountID(strAccountID)

        lstLimited = lst.FindAll(Function(X) X.ClassNumber <> "10.1")

        Return lstLimited
    End Function

    ''' <summary>
    ''' Builds one list item per distinct class number, using the same string for both item
    ''' arguments, in the order the provider returns them.
    ''' </summary>
    Public Shared Function GetClassNumbersAsListItems() As List(Of GARDENIA.AEListItemString)
        Dim lstResult As New List(Of GARDENIA.AEListItemString)

        For Each strClassNumber As String In prvGXCCASchedule.GetDistinctCCAClassNumbers()
            lstResult.Add(New GARDENIA.AEListItemString(strClassNumber, strClassNumber))
        Next

        Return lstResult
    End Function

    Public Shared Function GetCCAScheduleByKey(strCCAScheduleID As String) As clsGXCCASchedule
        Return prvGXCCASchedule.GetByKey(strCCAScheduleID)
    End Function

    Public Shared Function GetDictionaryCCASchedulesAll() As Dictionary(Of String, clsGXCCASchedule)
        Return prvGXCCASchedule.GetDictionaryAll
    End Function

    Public Shared Function GetListCCASchedulesExcludeClassNumber(strClassNumbers As String) As List(Of clsGXCCASchedule)
        Return prvGXCCASchedule.GetListExcludeClassNumber(strClassNumbers)
    End Function

#End Region

#Region "Get CCA Schedule Years"

    ''' <summary>
    ''' Keys one fiscal year's rows by CCAScheduleID. The merge callback stores rows through the
    ''' indexer, so a repeated ID keeps the last row passed to it instead of throwing as Add would.
    ''' </summary>
    Public Shared Function GetDictionaryYearsByFiscalYear(strFiscalYearID As String) As Dictionary(Of String, clsGXCCAScheduleYears)
        Dim dic As Dictionary(Of String, clsGXCCAScheduleYears)

        dic = New Dictionary(Of String, clsGXCCAScheduleYears)
        dic.Merge(prvGXCCAScheduleYears.GetListByFiscalYearID(strFiscalYearID), AddressOf MergeCCAScheduleYearsByFiscalYear)

        Return dic
    End Function

    Private Shared Sub MergeCCAScheduleYearsByFiscalYear(dic As IDictionary(Of String, clsGXCCAScheduleYears), obj As clsGXCCAScheduleYears)
        dic(obj.CCAScheduleID) = obj
    End Sub

    ''' <summary>
    ''' Keys each row by the FiscalYearBegin of its own fiscal year, so the SortedList holds the
    ''' years in chronological order. GetReferenceCCAScheduleYearForFiscalYear depends on that
    ''' order. Two rows with the same begin date collapse to the last one merged.
    ''' </summary>
    Public Shared Function GetSortedListYearsByCCAScheduleID(strCCAScheduleID As String) As SortedList(Of Date, clsGXCCAScheduleYears)
        Dim lst As SortedList(Of Date, clsGXCCAScheduleYears)

        lst = New SortedList(Of Date, clsGXCCAScheduleYears)
        lst.Merge(prvGXCCAScheduleYears.GetListByCCAScheduleID(strCCAScheduleID), AddressOf MergeCCAScheduleYearsByCCAScheduleID)

        Return lst
    End Function

    Private Shared Sub MergeCCAScheduleYearsByCCAScheduleID(dic As IDictionary(Of Date, clsGXCCAScheduleYears), obj As clsGXCCAScheduleYears)
        dic(obj.GetFiscalYear.FiscalYearBegin) = obj
    End Sub

    ''' <summary>
    ''' Scans from the latest year to the earliest and returns the first row whose fiscal year
    ''' begins strictly before the target year. For example, with rows beginning Y1 &lt; Y2 &lt; Y3
    ''' and a target that begins at Y3, it returns the Y2 row. The Y3 row is skipped because an
    ''' equal date does not pass the `&lt; 0` test.
    ''' </summary>
    Private Shared Function GetReferenceCCAScheduleYearForFiscalYear(objCCASchedule As clsGXCCASchedule, objFiscalYear As clsGXFiscalYears) As clsGXCCAScheduleYears
        Dim objCCAScheduleYearPrevious As clsGXCCAScheduleYears
        Dim objCCAScheduleYear As clsGXCCAScheduleYears
        Dim dtmFiscalYearBegin As Date = objFiscalYear.FiscalYearBegin
        Dim lstCCAScheduleYears As SortedList(Of Date, clsGXCCAScheduleYears)

        lstCCAScheduleYears = GetSortedListYearsByCCAScheduleID(objCCASchedule.CCAScheduleID)

        For intIdx As Integer = lstCCAScheduleYears.Count - 1 To 0 Step -1
            objCCAScheduleYear = lstCCAScheduleYears.Values(intIdx)

            If Date.Compare(lstCCAScheduleYears.Keys(intIdx), dtmFiscalYearBegin) < 0 Then
                Return objCCAScheduleYear
            End If
        Next

        'Code below for legacy data support only
        If objCCASchedule.ClassNumber = "10.1" AndAlso lstCCAScheduleYears.Count > 0 Then
            objCCAScheduleYearPrevious = lstCCAScheduleYears.Values(0)
        Else
            objCCAScheduleYearPrevious = Nothing
        End If

        Return objCCAScheduleYearPrevious
    End Function

    ''' <summary>
    ''' Creates and inserts a year row for strFiscalYearID for each schedule that has no entry in
    ''' dicCCAScheduleYears, all inside one transaction. The caller's dictionary acts as the
    ''' "already exists" filter. New rows are added to it only after Commit, so on any False return
    ''' the dictionary is unchanged. A schedule ID that appears twice in lstCCASchedules passes
    ''' ContainsKey both times, and the second Add on dicCCAScheduleYearsToInsert throws, which ends
    ''' in the Catch.
    ''' </summary>
    Public Shared Function RefreshCCAScheduleYears(lstCCASchedules As IEnumerable(Of clsGXCCASchedule), strFiscalYearID As String, dicCCAScheduleYears As IDictionary(Of String, clsGXCCAScheduleYears)) As Boolean
        Dim dicCCAScheduleYearsToInsert As Dictionary(Of String, clsGXCCAScheduleYears)
        Dim objFiscalYear As clsGXFiscalYears
        Dim objCCAScheduleYearPrevious As clsGXCCAScheduleYears
        Dim objCCAScheduleYear As clsGXCCAScheduleYears

        Try
            dicCCAScheduleYearsToInsert = New Dictionary(Of String, clsGXCCAScheduleYears)

            ' The fiscal year is loaded once and reused for every schedule's reference-year
            ' lookup.
            objFiscalYear = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)

            Using objDbTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                For Each objCCASchedule As clsGXCCASchedule In lstCCASchedules
                    If Not dicCCAScheduleYears.ContainsKey(objCCASchedule.CCAScheduleID) Then
                        objCCAScheduleYearPrevious = GetReferenceCCAScheduleYearForFiscalYear(objCCASchedule, objFiscalYear)

                        objCCAScheduleYear = New clsGXCCAScheduleYears
                        objCCAScheduleYear.CCAScheduleID = objCCASchedule.CCAScheduleID
                        objCCAScheduleYear.FiscalYearID = strFiscalYearID

                        ' Every new year row starts with a zero balance. Only the rates are
                        ' carried over from the reference year.
                        If objCCAScheduleYearPrevious IsNot Nothing Then
                            objCCAScheduleYear.BeginningBalance = 0
                            objCCAScheduleYear.MaximumCCADepreciationRate = objCCAScheduleYearPrevious.MaximumCCADepreciationRate
                            objCCAScheduleYear.UserDepreciationRate = objCCAScheduleYearPrevious.UserDepreciationRate
                        Else
                            objCCAScheduleYear.BeginningBalance = 0
                            ' With no reference year, the maximum rate comes from the mgrCRA rates
                            ' for the schedule's class and the user rate starts at 0.
                            objCCAScheduleYear.MaximumCCADepreciationRate = mgrCRA.GetCCAScheduleRatesByClassNumber(objCCASchedule.ClassNumber).MaximumRate
                            objCCAScheduleYear.UserDepreciationRate = 0
                        End If

                        ' A failed validation returns before Commit, so rows already inserted in
                        ' this loop are not committed. This path does not call glbError.
                        If Not objCCAScheduleYear.IsValidForInsert(objCCASchedule.ClassNumber) Then
                            Return False
                        End If

                        prvGXCCAScheduleYears.Insert(objCCAScheduleYear)

                        dicCCAScheduleYearsToInsert.Add(objCCASchedule.CCAScheduleID, objCCAScheduleYear)
                    End If
                Next

                objDbTransaction.Commit()

                ' Runs only after Commit succeeds, so the caller's dictionary lists only rows that
                ' were committed.
                dicCCAScheduleYears.AddRange(dicCCAScheduleYearsToInsert)
            End Using
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

#End Region

#Region "Insert"

    ''' <summary>
    ''' Refuses deletion while any capital asset still references this schedule's ID, and records
    ''' the error through glbError.
    ''' </summary>
    Public Shared Function CanDelete(obj As clsGXCCASchedule) As Boolean
        'Any Capital Asset with this CCA Schedule ID?
        If prvGXCapitalAssets.CountByCCAScheduleID(obj.CCAScheduleID) > 0 Then
            glbError.SetError(1249365038)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' If blnAlreadyInTransaction is True, the private overload runs in the caller's transaction
    ''' and its result is returned, leaving Commit to the caller. Otherwise a new transaction is
    ''' committed only when the overload returns True. Any exception is recorded through glbError
    ''' and turned into False.
    ''' </summary>
    Public Shared Function InsertCCAScheduleAndYear(objCCASchedule As clsGXCCASchedule, objCCAScheduleYear As clsGXCCAScheduleYears, blnTenPointOne As Boolean, blnAlreadyInTransaction As Boolean) As Boolean
        Try
            If blnAlreadyInTransaction Then
                Return InsertCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne)
            Else
                Using objDbTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not InsertCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne) Then
                        Return False
                    End If

                    objDbTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function
    ''' <summary>
    ''' Uses the same transaction handling as InsertCCAScheduleAndYear, for the schedule row alone.
    ''' </summary>
    Public Shared Function InsertCCASchedule(objCCASchedule As clsGXCCASchedule, blnTenPointOne As Boolean, blnAlreadyInTransaction As Boolean) As Boolean
        Try
            If blnAlreadyInTransaction Then
                Return InsertCCASchedule(objCCASchedule, blnTenPointOne)
            Else
                Using objDbTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not InsertCCASchedule(objCCASchedule, blnTenPointOne) Then
                        Return False
                    End If

                    objDbTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The schedule must be inserted first. Its CCAScheduleID is then copied onto the year row, so
    ''' the year links to the schedule as it stands after the insert.
    ''' </summary>
    Private Shared Function InsertCCAScheduleAndYear(objCCASchedule As clsGXCCASchedule, objCCAScheduleYear As clsGXCCAScheduleYears, blnTenPointOne As Boolean) As Boolean
        'Add the CCA Schedule Object to the Database
        If Not InsertCCASchedule(objCCASchedule, blnTenPointOne) Then
            Return False
        End If

        'Add the CCA Schedule Year Object to the Database
        objCCAScheduleYear.CCAScheduleID = objCCASchedule.CCAScheduleID
        ' The year row is validated against the schedule's ClassNumber. If this fails, the
        ' schedule row has already been inserted, and only a missing Commit keeps it from being
        ' kept.
        If Not InsertCCAScheduleYear(objCCAScheduleYear, objCCASchedule.ClassNumber) Then
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' blnTenPointOne is passed to the schedule's own validation. A failed validation returns False
    ''' before anything is written.
    ''' </summary>
    Private Shared Function InsertCCASchedule(objCCASchedule As clsGXCCASchedule, blnTenPointOne As Boolean) As Boolean
        'Check if object is valid for insertion
        If Not objCCASchedule.IsValidForInsert(blnTenPointOne) Then
            Return False
        End If

        'Insert in DB
        prvGXCCASchedule.Insert(objCCASchedule)

        Return True
    End Function

    Private Shared Function InsertCCAScheduleYear(objCCAScheduleYear As clsGXCCAScheduleYears, strClassNumber As String) As Boolean
        'Check if object is valid for insertion
        If Not objCCAScheduleYear.IsValidForInsert(strClassNumber) Then
            Return False
        End If

        'Insert in DB
        prvGXCCAScheduleYears.Insert(objCCAScheduleYear)

        Return True
    End Function

#End Region

#Region "Update"

    ''' <summary>
    ''' Uses the same transaction handling as the insert wrappers: the caller's transaction when the
    ''' flag is True, otherwise a new one committed only on success.
    ''' </summary>
    Public Shared Function UpdateCCAScheduleAndYear(objCCASchedule As clsGXCCASchedule, objCCAScheduleYear As clsGXCCAScheduleYears, blnTenPointOne As Boolean, blnAlreadyInTransaction As Boolean) As Boolean
        Try
            If blnAlreadyInTransaction Then
                Return UpdateCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne)
            Else
                Using objDbTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not UpdateCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne) Then
                        Return False
                    End If

                    objDbTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Public Shared Function UpdateCCASchedule(objCCASchedule As clsGXCCASchedule, blnTenPointOne As Boolean, blnAlreadyInTransaction As Boolean) As Boolean
        Try
            If blnAlreadyInTransaction Then
                Return UpdateCCASchedule(objCCASchedule, blnTenPointOne)
            Else
                Using objDbTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not UpdateCCASchedule(objCCASchedule, blnTenPointOne) Then
                        Return False
                    End If

                    objDbTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The schedule is updated before its year row. Unlike the insert path, no ID is copied here,
    ''' so the year row must already carry its schedule's ID.
    ''' </summary>
    Private Shared Function UpdateCCAScheduleAndYear(objCCASchedule As clsGXCCASchedule, objCCAScheduleYear As clsGXCCAScheduleYears, blnTenPointOne As Boolean) As Boolean
        'Update CCA Schedule in DB
        If Not UpdateCCASchedule(objCCASchedule, blnTenPointOne) Then
            Return False
        End If

        'Update CCA Schedule Year in DB
        If Not UpdateCCAScheduleYear(objCCAScheduleYear, objCCASchedule.ClassNumber) Then
            Return False
        End If

        Return True
    End Function

    Private Shared Function UpdateCCASchedule(objCCASchedule As clsGXCCASchedule, blnTenPointOne As Boolean) As Boolean
        'Check if object is valid for update
        If Not objCCASchedule.IsValidForUpdate(blnTenPointOne) Then
            Return False
        End If

        'Update in DB
        prvGXCCASchedule.Update(objCCASchedule)

        Return True
    End Function

    Private Shared Function UpdateCCAScheduleYear(objCCAScheduleYear As clsGXCCAScheduleYears, strClassNumber As String) As Boolean
        'Check if object is valid for update
        If Not objCCAScheduleYear.IsValidForUpdate(strClassNumber) Then
            Return False
        End If

        'Update in DB
        prvGXCCAScheduleYears.Update(objCCAScheduleYear)

        Return True
    End Function

#End Region

#Region "Delete"

    ''' <summary>
    ''' Uses the same transaction handling as the insert and update wrappers.
    ''' </summary>
    Public Shared Function DeleteCCASchedule(obj As clsGXCCASchedule, blnAlreadyInTransaction As Boolean) As Boolean
        Try
            If blnAlreadyInTransaction Then
                Return DeleteCCASchedule(obj)
            Else
                Using objDbTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                    If Not DeleteCCASchedule(obj) Then
                        Return False
                    End If

                    objDbTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Year rows for this schedule are deleted before IsValidForDelete is checked. Both deletes
    ''' rely on the enclosing transaction for their Commit.
    ''' </summary>
    Private Shared Function DeleteCCASchedule(obj As clsGXCCASchedule) As Boolean
        'Delete CCA Schedule Year
        prvGXCCAScheduleYears.DeleteByCCAScheduleID(obj.CCAScheduleID)

        'Delete CCA Schedule
        If Not obj.IsValidForDelete Then
            Return False
        End If

        prvGXCCASchedule.Delete(obj)

        Return True
    End Function

#End Region

#Region "Check"

    ''' <summary>
    ''' Runs CheckCCASchedule first, so schedule-level errors are reported before any year-level
    ''' errors.
    ''' </summary>
    Public Shared Function CheckCCAScheduleAndYear(objCCASchedule As clsGXCCASchedule, objCCAScheduleYear As clsGXCCAScheduleYears) As Boolean
        Dim objCapitalAsset As clsGXCapitalAssets
        Dim decTenPointOneMax As Decimal

        If Not CheckCCASchedule(objCCASchedule) Then
            Return False
        End If

        If objCCASchedule.ClassNumber = "10.1" Then
            ' For class "10.1", the capital asset linked to this schedule supplies the inputs for
            ' the balance cap.
            objCapitalAsset = mgrGXCapitalAssets.GetByCCAScheduleID(objCCASchedule.CCAScheduleID)
            decTenPointOneMax = GetMaxAmountTenPointOne(objCapitalAsset.PurchaseDate, objCapitalAsset.AdjustedCost, objCapitalAsset.BusinessPercent, objCapitalAsset.GSTPaid, objCapitalAsset.PSTPaid)
            If objCCAScheduleYear.BeginningBalance > decTenPointOneMax Then
                ' The cap is formatted for the message with two decimals and thousands separators,
                ' with negative values shown in parentheses.
                glbError.SetError(-655514802, 217, decTenPointOneMax.ToString("##,###,###.00;(##,###,###.00)"))
                Return False
            End If
        End If

        ' The user rate may equal the maximum rate but may not exceed it.
        If objCCAScheduleYear.UserDepreciationRate > objCCAScheduleYear.MaximumCCADepreciationRate Then
            glbError.SetError(-19515556, 218)
            Return False
        End If

        Return True
    End Function

    Public Shared Function CheckCCASchedule(objCCASchedule As clsGXCCASchedule) As Boolean
        If objCCASchedule.BookValueAccountID.Length = 0 Then 'Must be set
            glbError.SetError(1299582767, 212)
            Return False
        ElseIf objCCASchedule.AccumulatedDepreciationAccountID.Length = 0 Then 'Must be set
            glbError.SetError(1492105614, 213)
            Return False
        ElseIf objCCASchedule.ClassNumber.StartsWith("0") OrElse Not Text.RegularExpressions.Regex.IsMatch(objCCASchedule.ClassNumber, "^\d{1,2}(?:\.\d)?$") Then
            glbError.SetError(1975682744, 211)
            Return False
        ElseIf objCCASchedule.ClassNumber <> "10.1" AndAlso prvGXCCASchedule.CountByClassNumberExcludeID(objCCASchedule.ClassNumber, objCCASchedule.CCAScheduleID) > 0 Then
            glbError.SetError(-692571936, 211)
            Return False
        ElseIf objCCASchedule.BookValueAccountID = objCCASchedule.AccumulatedDepreciationAccountID Then
            glbError.SetError(2029210011, 212)
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' Computes the largest allowed beginning balance for a "10.1" asset. It adds the owner's share
    ''' of the cost, GST and PST, each capped at that share of the MaximumCost in effect on the
    ''' purchase date. decBusPercent is a percentage, so it is divided by 100. Worked example:
    ''' MaximumCost 30000, 80 percent, cost 40000, GSTRate 0.05, PSTRate 0.07, GST paid 2000, PST
    ''' paid 2800, type other than "C". Cost gives min(32000, 24000) = 24000, GST gives min(1600,
    ''' 1200) = 1200, PST gives min(2240, 1680) = 1680, for a total of 26880.
    ''' </summary>
    Private Shared Function GetMaxAmountTenPointOne(dtmPurchaseDate As Date, decCost As Decimal, decBusPercent As Decimal, decGST As Decimal, decPST As Decimal) As Decimal
        Dim decMaxOwner As Decimal
        Dim decMaximumCost As Decimal
        Dim decCostOwner As Decimal
        Dim decGSTUsed As Decimal
        Dim decPSTUsed As Decimal
        Dim decMaxGSTUsed As Decimal
        Dim decMaxPSTUsed As Decimal
        Dim decBusPercentRaw As Decimal
        Dim strTypeOfBusiness As String

        'Determine % for owner
        decBusPercentRaw = decBusPercent / 100

        'get the rate that was in effect as of the date of purchase
        'add the maxim amount
        decMaximumCost = mgrCRA.GetCCAScheduleRatesByClassNumberEffectiveDate("10.1", dtmPurchaseDate).MaximumCost
        ' Each part is rounded on its own, so the result is a sum of rounded amounts rather than a
        ' rounded sum.
        decMaxOwner = utlCmn.Round(decMaximumCost * decBusPercentRaw)

        decMaxGSTUsed = utlCmn.Round((mgrGXBusinessInformation.Settings.GSTRate * decMaximumCost) * decBusPercentRaw)
        decMaxPSTUsed = utlCmn.Round((mgrGXBusinessInformation.Settings.PSTRate * decMaximumCost) * decBusPercentRaw)

        'Get the type of business
        strTypeOfBusiness = mgrGXBusinessInformation.Settings.TypeOfBusiness

        'owner's share of the cost, limited to the maximum
        decCostOwner = Math.Min(utlCmn.Round(decCost * decBusPercentRaw), decMaxOwner)

        'add the gst/vat used
        If (strTypeOfBusiness = "C" And decBusPercentRaw > 0.5D) Or (strTypeOfBusiness <> "C" And decBusPercentRaw >= 0.9D) Then
            ' GST adds nothing when the business type is "C" with a share above 50 percent, or any
            ' other type with a share of 90 percent or more. In the example above, 80 percent with
            ' a type other than "C" falls through to the capped GST.
            decGSTUsed = 0
        Else
            'calculate GST used and add to max
            decGSTUsed = utlCmn.Round(decGST * decBusPercentRaw)

            'base the amount they can claim off their paid
            decGSTUsed = Math.Min(decGSTUsed, decMaxGSTUsed)
        End If

        'add the pst used
        'calculate pst used and add to max
        decPSTUsed = utlCmn.Round(decPST * decBusPercentRaw)

        'base the amount they can claim off their paid
        decPSTUsed = Math.Min(decPSTUsed, decMaxPSTUsed)

        ' PST is always included, capped like GST, whatever the business type.
        Return decCostOwner + decGSTUsed + decPSTUsed
    End Function

#End Region

End Class
