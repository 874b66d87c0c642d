' Shared methods over prvGXCCASchedule and prvGXCCAScheduleYears that look up, validate and
' persist CCA schedules and their per-fiscal-year records, which are linked by CCAScheduleID. Each
' write has a public overload that either joins the caller's transaction or opens and commits its
' own on glbConnections.Connection. It then calls a private overload of the same name that
' validates and writes. Failures come back as False, with exceptions passed to glbError. Class
' number "10.1" gets special handling: it may appear on several schedules, and it falls back to
' its earliest year record.
Namespace AEDB
Friend Class mgrGXCCASchedule
    Public Shared Sub LoadComboClassNumbers(ByVal cbo As ComboBox)
        ' Binds the combo straight to the distinct class numbers without setting DisplayMember or
        ' ValueMember, so items show as returned.
        cbo.DataSource = prvGXCCASchedule.GetDistinctCCAClassNumbers()
    End Sub
    Public Shared Function GetCCAScheduleByKey(ByVal strCCAScheduleID As String) As clsGXCCASchedule
        Return prvGXCCASchedule.GetByKey(strCCAScheduleID)
    End Function
    Public Shared Function GetDictionaryCCASchedulesAll() As Dictionary(Of String, clsGXCCASchedule)
        Return prvGXCCASchedule.GetDictionaryAll()
    End Function
    ''' <summary>
    ''' ParamArray lets callers pass any number of class numbers, or an array, in one call.
    ''' </summary>
    Public Shared Function GetListCCASchedulesByClassNumber(ByVal ParamArray strClassNumbers() As String) As List(Of clsGXCCASchedule)
        Return prvGXCCASchedule.GetListByClassNumber(strClassNumbers)
    End Function
    Public Shared Function GetListCCASchedulesExcludeClassNumber(ByVal ParamArray strClassNumbers() As String) As List(Of clsGXCCASchedule)
        Return prvGXCCASchedule.GetListExcludeClassNumber(strClassNumbers)
    End Function
    Public Shared Function GetListCCASchedulesByBookValueAccountID(ByVal strAccountID As String) As List(Of clsGXCCASchedule)
        Return prvGXCCASchedule.GetListByBookValueAccountID(strAccountID)
    End Function
    Public Shared Function GetCCAScheduleYearByKey(ByVal strCCAScheduleID As String, _
                                                   ByVal strFiscalYearID As String) _
                                                   As clsGXCCAScheduleYears
        Return prvGXCCAScheduleYears.GetByKey(strCCAScheduleID, strFiscalYearID)
    End Function
    Public Shared Function GetCCAScheduleYearByClassNumberAndFiscalYear(ByVal strClassNumber As String, _
                                                                        ByVal strFiscalYearID As String) _
                                                                        As clsGXCCAScheduleYears
        Dim objCCASchedule As clsGXCCASchedule

        objCCASchedule = prvGXCCASchedule.GetByClassNumber(strClassNumber)
        ' With no schedule for the class number, a new empty year object is returned instead of
        ' Nothing, so callers can read its properties without a null check.
        If objCCASchedule Is Nothing Then
            Return New clsGXCCAScheduleYears
        Else
            Return prvGXCCAScheduleYears.GetByCCAScheduleAndFiscalYear(objCCASchedule.CCAScheduleID, strFiscalYearID)
        End If
    End Function
    ''' <summary>
    ''' Finds the year record in effect before a fiscal year: the latest record whose fiscal year
    ''' begins strictly earlier than objFiscalYear.FiscalYearBegin. Example: records keyed A &lt; B
    ''' &lt; C with the fiscal year beginning at C; index 2 (C) is not earlier, index 1 (B) is, so
    ''' B's record is returned.
    ''' </summary>
    Private Shared Function GetReferenceCCAScheduleYearForFiscalYear(ByVal objCCASchedule As clsGXCCASchedule, _
                                                                     ByVal objFiscalYear As clsGXFiscalYears) _
                                                           As clsGXCCAScheduleYears
        Dim slstSchedules As SortedList(Of Date, clsGXCCAScheduleYears)

        slstSchedules = GetSortedListYearsByCCAScheduleID(objCCASchedule.CCAScheduleID)
        ' SortedList keys ascend, so walking backward makes the first match the latest earlier
        ' record.
        For i As Integer = slstSchedules.Count - 1 To 0 Step -1
            If slstSchedules.Keys(i) < objFiscalYear.FiscalYearBegin Then
                Return slstSchedules.Values(i)
            End If
        Next
        'Check if we have class 10.1 which has different values throughout
        'When the fiscal year begins prior to every value in database, return the first value available
        If objCCASchedule.ClassNumber = "10.1" AndAlso slstSchedules.Count > 0 Then
            ' Index 0 holds the earliest begin date.
            Return slstSchedules.Values(0)
        End If
        ' Reached for an empty list, or when no record is earlier and the class is not "10.1".
        Return Nothing
    End Function
    Public Shared Function GetDictionaryYearsByFiscalYear(ByVal strFiscalYearID As String) _
                                                          As Dictionary(Of String, clsGXCCAScheduleYears)
        ' Despite the variable name, the result is keyed by CCAScheduleID, giving at most one year
        ' record per schedule for the fiscal year.
        Dim slstCCASchedulesByClassNumber As Dictionary(Of String, clsGXCCAScheduleYears)

        slstCCASchedulesByClassNumber = New Dictionary(Of String, clsGXCCAScheduleYears)
        slstCCASchedulesByClassNumber.Merge(prvGXCCAScheduleYears.GetListByFiscalYearID(strFiscalYearID), _
                                            AddressOf MergeCCAScheduleYearsByFiscalYear)
        Return slstCCASchedulesByClassNumber
    End Function
    Private Shared Sub MergeCCAScheduleYearsByFiscalYear(ByVal dic As IDictionary(Of String, clsGXCCAScheduleYears), _
                                                         ByVal obj As clsGXCCAScheduleYears)
        ' Assigning through the indexer means a second record with the same CCAScheduleID replaces
        ' the first instead of throwing.
        dic(obj.CCAScheduleID) = obj
    End Sub

    ''' <summary>
    ''' Orders a schedule's year records by the begin date of each record's fiscal year;
    ''' GetSortedListYearsByCCAScheduleID feeds the reference-year lookup above.
    ''' </summary>
    Public Shared Function GetSortedListYearsByCCAScheduleID(ByVal strCCAScheduleID As String) As SortedList(Of Date, clsGXCCAScheduleYears)
        Dim slstCCAScheduleYears As SortedList(Of Date, clsGXCCAScheduleYears)

        slstCCAScheduleYears = New SortedList(Of Date, clsGXCCAScheduleYears)
        slstCCAScheduleYears.Merge(prvGXCCAScheduleYears.GetListByCCAScheduleID(strCCAScheduleID), _
                             AddressOf MergeCCAScheduleYearsByCCAScheduleID)
        Return slstCCAScheduleYears
    End Function
    Private Shared Sub MergeCCAScheduleYearsByCCAScheduleID(ByVal dic As IDictionary(Of Date, clsGXCCAScheduleYears), _
                                                            ByVal obj As clsGXCCAScheduleYears)
        ' Two records whose fiscal years begin on the same date collapse to the one stored last.
        dic(obj.GetFiscalYear.FiscalYearBegin) = obj
    End Sub
    Public Shared Function CanDelete(ByVal obj As clsGXCCASchedule) As Boolean
        ' Any capital asset still referencing the schedule blocks deletion and sets error 118.
        If prvGXCapitalAssets.CountByCCAScheduleID(obj.CCAScheduleID) > 0 Then
            glbError.SetError(118, "", "", "")
            Return False
        End If
        Return True
    End Function
    ''' <summary>
    ''' Inserts CCA class and link to the fiscal year given into database
    ''' </summary>
    Public Shared Function InsertCCAScheduleAndYear(ByVal objCCASchedule As clsGXCCASchedule, _
                             ByVal objCCAScheduleYear As clsGXCCAScheduleYears, _
                             ByVal blnTenPointOne As Boolean, _
                             ByVal blnAlreadyInTransaction As Boolean) As Boolean
        Dim objTransaction As clsDbTransaction

        ' If Commit is not reached, whether through a False result or an exception, the Using
        ' block disposes the transaction with this work uncommitted.
        Try
            If blnAlreadyInTransaction Then
                ' The caller owns the open transaction here and decides whether to commit.
                Return InsertCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne)
            Else
                objTransaction = glbConnections.Connection.CreateTransaction()
                Using objTransaction
                    If Not InsertCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne) Then Return False
                    objTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Public Shared Function InsertCCASchedule(ByVal objCCASchedule As clsGXCCASchedule, _
                             ByVal blnTenPointOne As Boolean, _
                             ByVal blnAlreadyInTransaction As Boolean) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            If blnAlreadyInTransaction Then
                ' Same transaction pattern as InsertCCAScheduleAndYear, for the schedule alone.
                Return InsertCCASchedule(objCCASchedule, blnTenPointOne)
            Else
                objTransaction = glbConnections.Connection.CreateTransaction()
                Using objTransaction
                    If Not InsertCCASchedule(objCCASchedule, blnTenPointOne) Then Return False
                    objTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Private Shared Function InsertCCAScheduleAndYear(ByVal objCCASchedule As clsGXCCASchedule, _
                             ByVal objCCAScheduleYear As clsGXCCAScheduleYears, _
                             ByVal blnTenPointOne As Boolean) As Boolean
        ' The schedule is inserted first and its CCAScheduleID is copied afterward, so the year
        ' row carries the schedule's ID as it stands after the insert.
        If Not InsertCCASchedule(objCCASchedule, blnTenPointOne) Then Return False
        objCCAScheduleYear.CCAScheduleID = objCCASchedule.CCAScheduleID
        ' Year validation is passed the schedule's class number.
        If Not InsertCCAScheduleYear(objCCAScheduleYear, objCCASchedule.ClassNumber) Then Return False
        Return True
    End Function
    Private Shared Function InsertCCASchedule(ByVal objCCASchedule As clsGXCCASchedule, _
                             ByVal blnTenPointOne As Boolean) As Boolean
        ' Nothing is written when validation fails; the False result stops the caller before
        ' Commit.
        If Not objCCASchedule.IsValidForInsert(blnTenPointOne) Then Return False
        prvGXCCASchedule.Insert(objCCASchedule)
        Return True
    End Function
    Private Shared Function InsertCCAScheduleYear(ByVal objCCAScheduleYear As clsGXCCAScheduleYears, _
                         ByVal strClassNumber As String) As Boolean
        If Not objCCAScheduleYear.IsValidForInsert(strClassNumber) Then Return False
        prvGXCCAScheduleYears.Insert(objCCAScheduleYear)
        Return True
    End Function
    Public Shared Function UpdateCCAScheduleAndYear(ByVal objCCASchedule As clsGXCCASchedule, _
                             ByVal objCCAScheduleYear As clsGXCCAScheduleYears, _
                             ByVal blnTenPointOne As Boolean, _
                             ByVal blnAlreadyInTransaction As Boolean) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            If blnAlreadyInTransaction Then
                Return UpdateCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne)
            Else
                objTransaction = glbConnections.Connection.CreateTransaction()
                Using objTransaction
                    If Not UpdateCCAScheduleAndYear(objCCASchedule, objCCAScheduleYear, blnTenPointOne) Then Return False
                    objTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Public Shared Function UpdateCCASchedule(ByVal objCCASchedule As clsGXCCASchedule, _
                             ByVal blnTenPointOne As Boolean, _
                             ByVal blnAlreadyInTransaction As Boolean) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            If blnAlreadyInTransaction Then
                Return UpdateCCASchedule(objCCASchedule, blnTenPointOne)
            Else
                objTransaction = glbConnections.Connection.CreateTransaction()
                Using objTransaction
                    If Not UpdateCCASchedule(objCCASchedule, blnTenPointOne) Then Return False
                    objTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Private Shared Function UpdateCCAScheduleAndYear(ByVal objCCASchedule As clsGXCCASchedule, _
                             ByVal objCCAScheduleYear As clsGXCCAScheduleYears, _
                             ByVal blnTenPointOne As Boolean) As Boolean
        ' Unlike insert, no ID is copied, so the year object must already carry its CCAScheduleID.
        If Not UpdateCCASchedule(objCCASchedule, blnTenPointOne) Then Return False
        If Not UpdateCCAScheduleYear(objCCAScheduleYear, objCCASchedule.ClassNumber) Then Return False
        Return True
    End Function
    Private Shared Function UpdateCCASchedule(ByVal objCCASchedule As clsGXCCASchedule, _
                                              ByVal blnTenPointOne As Boolean) As Boolean
        If Not objCCASchedule.IsValidForUpdate(blnTenPointOne) Then Return False
        prvGXCCASchedule.Update(objCCASchedule)
        Return True
    End Function
    Private Shared Function UpdateCCAScheduleYear(ByVal objCCAScheduleYear As clsGXCCAScheduleYears, _
                         ByVal strClassNumber As String) As Boolean
        If Not objCCAScheduleYear.IsValidForUpdate(strClassNumber) Then Return False
        prvGXCCAScheduleYears.Update(objCCAScheduleYear)
        Return True
    End Function
    Public Shared Function DeleteCCASchedule(ByVal obj As clsGXCCASchedule, _
                             ByVal blnAlreadyInTransaction As Boolean) As Boolean
        Dim objTransaction As clsDbTransaction

        Try
            If blnAlreadyInTransaction Then
                Return DeleteCCASchedule(obj)
            Else
                objTransaction = glbConnections.Connection.CreateTransaction()
                Using objTransaction
                    If Not DeleteCCASchedule(obj) Then Return False
                    objTransaction.Commit()
                End Using
            End If
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try
        Return True
    End Function
    Private Shared Function DeleteCCASchedule(ByVal obj As clsGXCCASchedule) As Boolean
        ' All year rows of the schedule are removed before the schedule row itself. This runs
        ' ahead of IsValidForDelete, so on a False result the enclosing transaction must stay
        ' uncommitted for those rows to remain.
        prvGXCCAScheduleYears.DeleteByCCAScheduleID(obj.CCAScheduleID)
        If Not obj.IsValidForDelete() Then Return False
        prvGXCCASchedule.Delete(obj)
        Return True
    End Function
    ''' <summary>
    ''' Runs its checks in order and stops at the first failure, setting a glbError code and
    ''' returning False.
    ''' </summary>
    Public Shared Function CheckCCASchedule(ByVal objCCASchedule As clsGXCCASchedule) As Boolean
        Dim decValue As Decimal

        If objCCASchedule.BookValueAccountID.Length = 0 Then
            glbError.SetError(5455, 208, "", "", "")
            Return False
        End If
        If objCCASchedule.AccumulatedDepreciationAccountID.Length = 0 Then
            glbError.SetError(5456, 209, "", "", "")
            Return False
        End If
        decValue = 0
        ' The class number must parse as a non-zero decimal: "8" and "10.1" pass, while "0", ""
        ' and "abc" fail with error 114.
        If Not Decimal.TryParse(objCCASchedule.ClassNumber, decValue) OrElse decValue = 0 Then
            glbError.SetError(114, 207, "", "", "")
            Return False
        End If
        ' Class numbers must be unique except "10.1". Excluding the schedule's own ID lets an
        ' existing schedule keep its number when it is rechecked on update.
        If objCCASchedule.ClassNumber <> "10.1" _
                        AndAlso prvGXCCASchedule.CountByClassNumberExcludeID(objCCASchedule.ClassNumber, objCCASchedule.CCAScheduleID) > 0 Then
            glbError.SetError(113, 207, "", "", "")
            Return False
        End If
        ' The book value and accumulated depreciation accounts must differ.
        If objCCASchedule.BookValueAccountID = objCCASchedule.AccumulatedDepreciationAccountID Then
            glbError.SetError(2082, 208, "", "", "")
            Return False
        End If
        Return True
    End Function
    Public Shared Function GetUserRate(ByRef objAsset As clsGXCapitalAssets, ByVal strFiscalYearID As String) As Decimal
        Dim objCCAScheduleYear As clsGXCCAScheduleYears

        objCCAScheduleYear = GetCCAScheduleYearByKey(objAsset.CCAScheduleID, strFiscalYearID)
        ' An asset whose schedule has no record for the fiscal year gets a rate of 0.
        If objCCAScheduleYear Is Nothing Then Return 0
        Return objCCAScheduleYear.UserDepreciationRate
    End Function
    Public Shared Function GetMaxRate(ByRef objAsset As clsGXCapitalAssets, ByVal strFiscalYearID As String) As Decimal
        Dim objCCAScheduleYear As clsGXCCAScheduleYears

        objCCAScheduleYear = GetCCAScheduleYearByKey(objAsset.CCAScheduleID, strFiscalYearID)
        If objCCAScheduleYear Is Nothing Then Return 0
        ' Same lookup as GetUserRate, returning the maximum rate instead; 0 when no year record
        ' exists.
        Return objCCAScheduleYear.MaximumCCADepreciationRate
    End Function
End Class
End Namespace
