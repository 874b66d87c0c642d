''' <summary>
''' Manages budget rows per fiscal year: reads by year, and single-row insert, update and delete
''' each in their own transaction. InitializeYear finds the previous year's budgets and asks the
''' user whether to copy them as budgets or rebuild them from last year's actual account balances.
''' Each copy path writes every row in one transaction through InsertBudgetPrivate, which opens none
''' itself. ShortenBudgetYearNoTransaction likewise relies on the caller's transaction. It trims
''' amounts for a shorter year, deleting rows that drop to zero and updating the rest.
''' </summary>
Friend Class mgrGXBudget

	Public Shared Function GetBudgetListByFiscalYear(ByVal strFiscalYearID As String) As List(Of clsGXBudget)
		GetBudgetListByFiscalYear = prvGXBudget.GetListByFiscalYearID(strFiscalYearID)
	End Function
	Public Shared Function GetBudgetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Generic.Dictionary(Of String, clsGXBudget)
		GetBudgetDictionaryByFiscalYearID = prvGXBudget.GetAlternateDictionaryByFiscalYearID(strFiscalYearID)
	End Function

	''' <summary>
	''' Wraps InsertBudgetPrivate in its own transaction; use the private form when a transaction is
	''' already open.
	''' </summary>
	Public Shared Function InsertBudget(obj As clsGXBudget) As Boolean
        Try
			Using t As clsDbTransaction = Connection.CreateTransaction()
				If (Not InsertBudgetPrivate(obj)) Then Return False
				t.Commit()
			End Using
		Catch ex As Exception
            SetError(ex)
            Return False
		End Try
        Return True
	End Function
	''' <summary>
	''' Validates and inserts without opening a transaction, so callers own commit and rollback; the
	''' copy methods rely on this to insert many rows atomically.
	''' </summary>
	Public Shared Function InsertBudgetPrivate(ByRef obj As clsGXBudget) As Boolean
		If (Not obj.IsValidForInsert()) Then Return False
		prvGXBudget.Insert(obj)
		Return True
	End Function
	Public Shared Function UpdateBudget(ByRef obj As clsGXBudget) As Boolean
        Try
			Using t As clsDbTransaction = Connection.CreateTransaction()
				If (Not obj.IsValidForUpdate()) Then Return False
				prvGXBudget.Update(obj)
				t.Commit()
			End Using
		Catch ex As Exception
            SetError(ex)
            Return False
		End Try
        Return True
	End Function
	Public Shared Function DeleteBudget(ByRef obj As clsGXBudget) As Boolean
        Try
			Using t As clsDbTransaction = Connection.CreateTransaction()
				If (Not obj.IsValidForDelete()) Then Return False
				prvGXBudget.Delete(obj)
				t.Commit()
			End Using
		Catch ex As Exception
            SetError(ex)
            Return False
		End Try
        Return True
	End Function

    ''' <summary>
    ''' Returns True whenever nothing needs copying: there is no previous year, it has no budgets,
    ''' the dialog is closed, or the third choice is picked. Only a failed copy returns False.
    ''' </summary>
    Public Shared Function InitializeYear(strFiscalYearID As String) As Boolean
        Dim objPrevYear As clsGXFiscalYears
        Dim dicPreviousBudget As Generic.Dictionary(Of String, clsGXBudget)
        Dim intResponse As Integer?

        ' Resolves the ID to its year object first, because GetPreviousFiscalYear works from that
        ' object.
        objPrevYear = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXFiscalYears.GetFiscalYears(strFiscalYearID))
        If (objPrevYear Is Nothing) Then Return True

        dicPreviousBudget = GetBudgetDictionaryByFiscalYearID(objPrevYear.FiscalYearID)
        If (dicPreviousBudget.Count = 0) Then Return True

        ' The result is the zero-based index of the clicked button in the array, so reordering the
        ' three strings changes which case below runs.
        intResponse = utlMsg.ShowMessageCustom(utlMsg.GetString(-1143662123),
                                            utlMsg.GetString(599649066),
                                            utlMsg.MessageIcons.Question,
                                            New String() {utlMsg.GetString(1417269844), utlMsg.GetString(-25795189), utlMsg.GetString(-363150683)})
        If (intResponse Is Nothing) Then Return True 'User closed the dialog box

        Select Case intResponse
            Case 0 'Copy To Budget selected
                Return CopyToYearBudget(strFiscalYearID, dicPreviousBudget)
            Case 1 'Copy To Actual selected
                Return CopyToYearActual(strFiscalYearID, dicPreviousBudget)
            Case Else 'Don't copy
                Return True
        End Select
    End Function
    ''' <summary>
    ''' Reuses the previous year's objects in place, which changes the dictionary's contents. Any
    ''' failed insert returns before Commit, so no copied row is committed.
    ''' </summary>
    Private Shared Function CopyToYearBudget(strFiscalYearIDTo As String, dicBudget As Generic.Dictionary(Of String, clsGXBudget)) As Boolean
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                For Each objBudget As clsGXBudget In dicBudget.Values
                    ' Blanking both IDs makes the insert create new rows instead of pointing at
                    ' last year's.
                    objBudget.RowID = String.Empty
                    objBudget.BudgetID = String.Empty
                    objBudget.FiscalYearID = strFiscalYearIDTo
                    objBudget.ClearOutOfFiscalAmounts()

                    'no need to check for zero budgets while loading. we did a insert and rolled back unnecessarily.
                    If (Not InsertBudgetPrivate(objBudget)) Then Return False
                Next
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function

    ''' <summary>
    ''' objLastYear is not checked for Nothing here; InitializeYear only calls this after finding a
    ''' previous year.
    ''' </summary>
    Private Shared Function CopyToYearActual(strFiscalYearIDTo As String, dicBudget As Generic.Dictionary(Of String, clsGXBudget)) As Boolean
        Dim objLastYear As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXFiscalYears.GetFiscalYears(strFiscalYearIDTo))
        Dim dicFullYearBalances As Generic.Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalancesBudget(objLastYear.GetRangeForYear())
        ' Per-period balances are cached by RangeID and loaded on first use, so each period is
        ' queried once for all budgets rather than once per budget.
        Dim dicPeriodBalances As New Generic.Dictionary(Of Integer, Generic.Dictionary(Of String, clsGXAccountBalance))
        Try
            Using t As clsDbTransaction = Connection.CreateTransaction()
                For Each objBudget As clsGXBudget In dicBudget.Values
                    objBudget.RowID = String.Empty
                    objBudget.BudgetID = String.Empty
                    objBudget.FiscalYearID = strFiscalYearIDTo

                    'set the budget amounts equal to last year
                    Select Case objBudget.BudgetType
                        Case 1 'monthly
                            objBudget.Yearly = 0
                            For intCount As Integer = 1 To 12
                                ' The dictionary indexer throws KeyNotFoundException if an account
                                ' has no balance entry; the Catch turns that into False with
                                ' nothing committed. Every month gets the same value, e.g. a
                                ' full-year balance of 1200 gives 100 per month.
                                objBudget(intCount) = CopyToYearActualValue(objBudget.BudgetType, dicFullYearBalances(objBudget.AccountID))
                            Next
                        Case 3 'annual distributed
                            ' The whole-year value goes into Yearly, and the monthly slots are
                            ' zeroed.
                            objBudget.Yearly = CopyToYearActualValue(objBudget.BudgetType, dicFullYearBalances(objBudget.AccountID))
                            For intCount As Integer = 1 To 12
                                objBudget(intCount) = 0
                            Next
                        Case Else
                            objBudget.Yearly = 0
                            'loop through the final year balances
                            For Each dteRange As GARDENIA.AEDateRange In objLastYear.GetPeriodList
                                'set the dictionary if not already filled
                                If (Not dicPeriodBalances.ContainsKey(dteRange.RangeID)) Then dicPeriodBalances(dteRange.RangeID) = mgrGXBalances.GetAccountBalancesBudget(dteRange)

                                ' Each period's balance goes into the slot for its start month.
                                ' Two periods starting in the same month would leave only the
                                ' later one.
                                objBudget(dteRange.StartDate.Month) = CopyToYearActualValue(objBudget.BudgetType, dicPeriodBalances(dteRange.RangeID)(objBudget.AccountID))
                            Next dteRange
                    End Select

                    'clear out of fiscal (should not have data this is just a safety check)
                    objBudget.ClearOutOfFiscalAmounts()

                    ' Rows whose copied amounts total zero or less are skipped rather than
                    ' inserted.
                    If (objBudget.Total > 0) Then
                        If (Not InsertBudgetPrivate(objBudget)) Then Return False
                    End If
                Next
                t.Commit()
            End Using
        Catch ex As Exception
            SetError(ex)
            Return False
        End Try
        Return True
    End Function
    ''' <summary>
    ''' Uses the cash balance and, for monthly budgets, divides it by 12 and rounds. It negates the
    ''' result when TypeCode is "D" and clamps negatives to 0. Example: a balance of -2400 on a
    ''' monthly "D" account gives -200, negated to 200; a balance of 600 on an annual "D" account
    ''' gives -600, clamped to 0.
    ''' </summary>
    Private Shared Function CopyToYearActualValue(intBudgetType As Integer, objBalance As clsGXAccountBalance) As Decimal
        CopyToYearActualValue = objBalance.CashBalance
        'for monthly amounts-use average balance
        If intBudgetType = 1 Then CopyToYearActualValue = utlCmn.Round(CopyToYearActualValue / 12)

        If objBalance.TypeCode = "D" Then CopyToYearActualValue = -CopyToYearActualValue
        If CopyToYearActualValue < 0 Then CopyToYearActualValue = CDec(0)
    End Function

	''' <summary>
	''' Opens no transaction, so the caller must hold one. Rows handled before an invalid one have
	''' already been written when this returns False.
	''' </summary>
	Public Shared Function ShortenBudgetYearNoTransaction(objShortenedYear As clsGXFiscalYears) As Boolean
		'clear out budget for days that no longer exist
        Dim lstBudget As List(Of clsGXBudget) = mgrGXBudget.GetBudgetListByFiscalYear(objShortenedYear.FiscalYearID)


        For Each objBudget As clsGXBudget In lstBudget
            ' This overload takes the shortened year, so amounts for periods that no longer exist
            ' are cleared before the total is checked.
            objBudget.ClearOutOfFiscalAmounts(objShortenedYear)
            'delete if all budget amounts are zero
            If (objBudget.Total = 0) Then
                If (Not objBudget.IsValidForDelete) Then Return False
                prvGXBudget.Delete(objBudget)
            Else
                If (Not objBudget.IsValidForUpdate) Then Return False
                prvGXBudget.Update(objBudget)
            End If
        Next
        Return True
	End Function

	Public Shared Function BudgetValuesExistForFiscalYear(strFiscalYearId As String) As Boolean
		' Only the row count is checked, so a row holding all-zero amounts still counts as
		' existing.
		BudgetValuesExistForFiscalYear = prvGXBudget.CountByFiscalYearID(strFiscalYearId) > 0
	End Function

End Class
