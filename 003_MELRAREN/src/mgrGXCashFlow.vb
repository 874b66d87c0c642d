''' <summary>
''' Builds, edits and saves a twelve-month cash flow grid held as a list of clsGXCashFlow rows: one
''' detail row per account and section letter, plus section header and total rows. GetCashFlow
''' assembles the list from posted balances, a saved projection or fresh account rows, adds header
''' and total rows, sorts it and computes totals. The Fill, Clear and Total routines then change
''' rows in place on that same list and recompute section totals, group totals and cash on hand. The
''' totalling code needs each section's rows to sit together in ascending letter order, with
''' beginning cash in section B, group totals in J and T and cash on hand in V.
''' InsertUpdateProjection writes the grid back in one transaction, and the setup helpers decide
''' which section letters each account appears in.
''' </summary>
Friend Class mgrGXCashFlow

    Public Shared Function ProjectionExists(ByVal strFiscalYearId As String) As Boolean

        Dim mb As New System.Text.StringBuilder(256)
        ' The year id sits inside quotes in a filter expression, so each embedded single quote is
        ' doubled to keep it literal; a Nothing id becomes an empty string instead of failing on
        ' Replace.
        mb.AppendFormat("FiscalYearId = '{0}'", If(strFiscalYearId, String.Empty).Replace("'", "''"))

        Return prvGXCashFlow.Count(mb.ToString) > 0

    End Function

    ''' <summary>
    ''' Returns the grid ready to display. Actual mode always reads posted balances. Projected mode
    ''' uses the saved projection when any row exists for the year, and otherwise starts from blank
    ''' account rows.
    ''' </summary>
    Public Shared Function GetCashFlow(ByVal IsActual As Boolean, ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)

        Dim lst As List(Of clsGXCashFlow)

        If IsActual Then
            lst = GetActualCashFlow(strFiscalYearId)
        Else
            If ProjectionExists(strFiscalYearId) Then
                lst = GetProjectedCashFlow(strFiscalYearId)
            Else
                lst = CreateRebuildCashFlow(strFiscalYearId)
            End If
        End If

        ' The Sort must come after the headers are added and before the totals. CalculateAllTotals
        ' walks the list by index and ends a section at the first row of another section, so it
        ' needs rows grouped by section in ascending order.
        AddSectionHeaders(lst, strFiscalYearId, IsActual)
        lst.Sort()
        CalculateAllTotals(lst)

        Return lst

    End Function

    ''' <summary>
    ''' Actual figures leave out every account listed under section X, just as AddSectionHeaders
    ''' drops the X header and total rows in actual mode.
    ''' </summary>
    Private Shared Function GetActualCashFlow(ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)

        Dim al As List(Of clsGXCashFlow)

        al = GetAccountList(strFiscalYearId, True)
        GetActualValues(al, strFiscalYearId)

        Return al

    End Function

    ''' <summary>
    ''' Saved rows come first. Any account and section pair created since the projection was saved
    ''' is appended from the current account list, so new accounts still appear. Saved rows whose
    ''' account no longer has that section are kept as they are.
    ''' </summary>
    Private Shared Function GetProjectedCashFlow(ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)

        Dim lstResult As List(Of clsGXCashFlow)
        Dim lstAccts As List(Of clsGXCashFlow)
        Dim objAcount As clsGXCashFlow

        lstResult = prvGXCashFlow.GetListByFiscalYearID(strFiscalYearId)
        lstAccts = GetAccountList(strFiscalYearId)

        For Each objAcount In lstAccts
            Dim iIndex As Integer
            ' A row counts as already saved only when both the account id and the section letter
            ' match, because one account can have rows in several sections.
            iIndex = lstResult.FindIndex(Function(x) x.AccountID = objAcount.AccountID And x.Section = objAcount.Section)

            If iIndex = -1 Then
                lstResult.Add(objAcount)
            End If
        Next

        Return lstResult
    End Function

    Private Shared Function CreateRebuildCashFlow(ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)

        Return GetAccountList(strFiscalYearId)

    End Function

    ''' <summary>
    ''' Returns 0 when the year or account id is empty, or when there is no previous fiscal year.
    ''' Actual mode sums the prior year's posted balances for the account and section. Projected
    ''' mode reads the Total of the prior year's saved row and stays 0 when that year was never
    ''' saved.
    ''' </summary>
    Public Shared Function GetLastYearTotal(ByVal IsActual As Boolean, ByVal strFiscalYearId As String, ByVal strAccountId As String, ByVal strSection As String) As Decimal
        If (strFiscalYearId = String.Empty) OrElse (strAccountId = String.Empty) Then
            Return 0
        End If

        Dim LastYearTotal As Decimal = 0
        Dim lastYear As clsGXFiscalYears
        lastYear = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXFiscalYears.GetFiscalYears(strFiscalYearId))

        If lastYear IsNot Nothing Then
            If IsActual Then
                LastYearTotal = mgrGXBalances.GetAccountBalancesCashFlowTotal(lastYear.FiscalYearID, strAccountId, strSection)
            Else
                ' projected year may not be saved
                Dim cf As clsGXCashFlow
                cf = prvGXCashFlow.GetByFiscalYearIDAccountIDSection(lastYear.FiscalYearID, strAccountId, strSection)
                If cf IsNot Nothing Then
                    LastYearTotal = cf.Total
                End If
            End If
        End If

        Return LastYearTotal
    End Function

#Region "Internal"

    ''' <summary>
    ''' Produces one detail row per letter in each account's CashFlowSections string, skipping B.
    ''' For example, "DM" gives two rows and "BD" gives only a D row. With NoInventory set, an
    ''' account whose string contains X is left out entirely, not just its X row, so "DX" yields
    ''' nothing. Every row gets fresh GUIDs for RowID and CashFlowID.
    ''' </summary>
    Private Shared Function GetAccountList(ByVal strFiscalYearId As String, Optional ByVal NoInventory As Boolean = False) As List(Of clsGXCashFlow)

        Dim al As New List(Of clsGXCashFlow)
        Dim objAcount As clsGXAccounts
        Dim objCashFlow As clsGXCashFlow

        For Each objAcount In mgrGXAccounts.GetAllAccounts()
            If objAcount.CashFlowSections <> String.Empty Then
                Dim strSections As String
                strSections = objAcount.CashFlowSections
                If Not (strSections.Contains("X") And NoInventory) Then
                    Dim i As Integer
                    For i = 0 To strSections.Length - 1
                        If strSections(i) <> "B"c Then
                            objCashFlow = New clsGXCashFlow
                            objCashFlow.Section = strSections(i)
                            objCashFlow.RowID = System.Guid.NewGuid.ToString
                            objCashFlow.CashFlowID = System.Guid.NewGuid.ToString
                            objCashFlow.FiscalYearID = strFiscalYearId
                            objCashFlow.AccountID = objAcount.AccountID
                            objCashFlow.mstrDescription = objAcount.AccountString
                            objCashFlow.mstrClassCode = objAcount.ClassCode
                            al.Add(objCashFlow)
                        End If
                    Next
                End If
            End If
        Next

        Return al

    End Function

    ''' <summary>
    ''' Appends a header row (class H, account number 0) and a total row (class T, account number
    ''' 999999) for each static cash flow section, each only when that section's Header or Total
    ''' flag is set. Section X gets neither in actual mode. CalcSectionTotals later fills T rows
    ''' with the running sum of the detail rows before them.
    ''' </summary>
    Private Shared Sub AddSectionHeaders(ByVal lst As List(Of clsGXCashFlow), ByVal fiscalYearId As String, ByVal IsActual As Boolean)

        Dim objList As clsGXCashflowSection
        Dim objCashFlow As clsGXCashFlow

        For Each objList In mgrGXStatic.StSList(mgrGXStatic.genmSStatic.CashflowSection)
            If Not (objList.ID = "X" And IsActual) Then
                If objList.Header Then
                    objCashFlow = New clsGXCashFlow
                    objCashFlow.Section = objList.ID
                    objCashFlow.RowID = System.Guid.NewGuid.ToString
                    objCashFlow.FiscalYearID = fiscalYearId
                    objCashFlow.mstrDescription = objList.GetDescription(String.Empty)
                    objCashFlow.mstrClassCode = "H"
                    objCashFlow.mintAcctNum = 0
                    lst.Add(objCashFlow)
                End If
                If objList.Total Then
                    objCashFlow = New clsGXCashFlow
                    objCashFlow.Section = objList.ID
                    objCashFlow.RowID = System.Guid.NewGuid.ToString
                    objCashFlow.FiscalYearID = fiscalYearId
                    objCashFlow.mstrDescription = objList.GetDescription("TOTAL ")
                    objCashFlow.mstrClassCode = "T"
                    objCashFlow.mintAcctNum = 999999
                    ' Only the column for the fiscal year's first month is set here; for example,
                    ' a year starting in July sets Month(7).
                    If objList.ID = "B" Then
                        'For beginning cash, fill in beginning cash ammounts
                        Dim objFiscalYear As clsGXFiscalYears
                        objFiscalYear = mgrGXFiscalYears.GetFiscalYears(fiscalYearId)
                        objCashFlow.Month(objFiscalYear.FiscalYearBegin.Month) = GetBeginningCashOnHand(fiscalYearId, IsActual)
                    End If
                    lst.Add(objCashFlow)
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Applies the single-account defaults to each account in the list; the list itself is not
    ''' replaced.
    ''' </summary>
    Public Shared Sub SetSetupDefaults(ByRef lst As List(Of clsGXAccounts))

        Dim objAccount As clsGXAccounts

        For Each objAccount In lst
            SetSetupDefaults(objAccount)

        Next

    End Sub

    ''' <summary>
    ''' Rebuilds CashFlowSections from scratch. Header and total accounts, and the mandatory
    ''' receivable, payable, current earnings and retained earnings accounts, get no section. Every
    ''' other account gets the ID of each static section whose DefAccountType contains its TypeCode,
    ''' joined in static list order: if sections D and M both list the type, the result is "DM".
    ''' </summary>
    Public Shared Sub SetSetupDefaults(ByVal objAccount As clsGXAccounts)

        Dim objList As clsGXCashflowSection

        ' Clearing first means that the early Exit Sub paths leave the account with no sections
        ' rather than its previous ones.
        objAccount.CashFlowSections = String.Empty
        If objAccount.ClassCode = "H" Or objAccount.ClassCode = "T" Then
            Exit Sub
        End If
        'AP, AR and earnings have no section
        If objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Or
           objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Or
           objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID Or
           objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID Then
            Exit Sub
        End If
        For Each objList In mgrGXStatic.StSList(mgrGXStatic.genmSStatic.CashflowSection)
            If objList.DefAccountType.Contains(objAccount.TypeCode) Then objAccount.CashFlowSections &= objList.ID

        Next

    End Sub

    ''' <summary>
    ''' Actual mode sums the cash-on-hand accounts as they stood on the day before the fiscal year
    ''' starts. Projected mode returns the beginning cash stored for the year, or 0 when none was
    ''' saved.
    ''' </summary>
    Private Shared Function GetBeginningCashOnHand(ByVal FiscalYearId As String, ByVal IsActual As Boolean) As Decimal

        Dim dblBegBal As Decimal = 0
        Dim lstCashAccts As List(Of String) = mgrGXAccounts.GetAccountIDsUsedAsCashOnHand
        Dim diAcBalances As Dictionary(Of String, clsGXAccountBalance)
        Dim objAcBalance As clsGXAccountBalance

        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(FiscalYearId)

        If IsActual Then
            Dim dProjFyEnd As Date
            Dim dProjFyStart As Date

            dProjFyStart = objFiscalYear.FiscalYearBegin
            ' For example, a year starting 1 July is checked against balances on 30 June.
            dProjFyEnd = dProjFyStart.AddDays(-1)
            If mgrGXFiscalYears.IsValidDateAnyFiscal(dProjFyEnd, True) Then
                diAcBalances = mgrGXBalances.GetAccountBalances(dProjFyEnd)
            Else
                'If there is no fiscal year end then use starting balances
                diAcBalances = mgrGXBalances.GetOpeningBalances(objFiscalYear)
            End If

            ' Each cash account id is read with the dictionary indexer, so an id missing from the
            ' balances raises KeyNotFoundException. Postable accounts whose default column is D
            ' add their balance and all others subtract it: 1,000 in a D account and 200 in
            ' another gives 800. Non-postable accounts are ignored.
            For Each strAcId As String In lstCashAccts
                objAcBalance = diAcBalances(strAcId)
                If objAcBalance.IsPostable Then
                    If objAcBalance.DefaultColumn = "D" Then
                        dblBegBal += objAcBalance.Balance
                    Else
                        dblBegBal -= objAcBalance.Balance
                    End If
                End If
            Next
        Else
            Dim objBeginningCash As clsGXCashFlowBeginningCash
            objBeginningCash = prvGXCashFlowBeginningCash.GetByFiscalYearID(FiscalYearId)
            If objBeginningCash IsNot Nothing Then
                dblBegBal = objBeginningCash.BeginningCash
            Else
                dblBegBal = 0
            End If
        End If

        Return dblBegBal

    End Function

    ''' <summary>
    ''' Keys have the form "AccountID,Section,month" with month 1 to 12, for example "100,D,3". A
    ''' month with no entry keeps the row's existing value.
    ''' </summary>
    Private Shared Sub GetActualValues(ByVal lst As List(Of clsGXCashFlow), ByVal strFiscalYearId As String)

        Dim diAcBalances As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        Dim objCashFlow As clsGXCashFlow
        Dim minMonth As Integer
        Dim strKey As String

        diAcBalances = mgrGXBalances.GetAccountBalancesCashFlow(strFiscalYearId)

        For Each objCashFlow In lst
            For minMonth = 1 To 12
                strKey = objCashFlow.AccountID & "," & objCashFlow.Section & "," & minMonth
                If diAcBalances.ContainsKey(strKey) Then
                    objCashFlow.Month(minMonth) = diAcBalances(strKey).CashBalance
                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Saves the projection in one transaction. All stored rows for the year are deleted first and
    ''' each detail row is inserted afresh, so rows gone from the grid also disappear from storage.
    ''' Returns False when a validation fails, before Commit is reached, or when an exception is
    ''' logged.
    ''' </summary>
    Public Shared Function InsertUpdateProjection(ByVal objFiscalYear As clsGXFiscalYears, ByVal lst As List(Of clsGXCashFlow)) As Boolean

        Dim strFiscalYearId As String = objFiscalYear.FiscalYearID

        Try
            Using ts As clsDbTransaction = glbConnections.Connection.CreateTransaction

                prvGXCashFlow.DeleteByFiscalYearID(strFiscalYearId)        'can't call Count many times in here b/c doesn't use same transaction.
                For Each objCashFlow As clsGXCashFlow In lst
                    ' Rows with neither a fiscal year nor an account, and rows of class P, H or T,
                    ' are not stored. GetCashFlow recreates header and total rows and recomputes
                    ' totals on every load.
                    If (objCashFlow.FiscalYearID = String.Empty And objCashFlow.AccountID = String.Empty) Or
                        (objCashFlow.ClassCode = "P" Or objCashFlow.ClassCode = "H" Or objCashFlow.ClassCode = "T") Then
                        ''skip period, section and total lines
                    Else
                        If Not objCashFlow.IsValidForInsert Then Return False       'will always insert due to delete above
                        prvGXCashFlow.Insert(objCashFlow)
                    End If

                    ''Save the entire total line again incase something was changed
                    If (objCashFlow.FiscalYearID <> String.Empty And objCashFlow.Section = "B") Then
                        Dim objBeginningCash As clsGXCashFlowBeginningCash
                        Dim objFiscalYear1 As clsGXFiscalYears
                        objBeginningCash = prvGXCashFlowBeginningCash.GetByFiscalYearID(objCashFlow.FiscalYearID)
                        objFiscalYear1 = mgrGXFiscalYears.GetFiscalYears(objCashFlow.FiscalYearID)
                        If objBeginningCash Is Nothing Then
                            'add beginning cash
                            objBeginningCash = New clsGXCashFlowBeginningCash
                            objBeginningCash.FiscalYearID = objCashFlow.FiscalYearID
                            objBeginningCash.BeginningCash = objCashFlow.Month(objFiscalYear1.FiscalYearBegin.Month)
                            If Not objBeginningCash.IsValidForInsert Then Return False
                            prvGXCashFlowBeginningCash.Insert(objBeginningCash)
                        Else
                            'update Beginning cash
                            objBeginningCash.BeginningCash = objCashFlow.Month(objFiscalYear1.FiscalYearBegin.Month)
                            If Not objBeginningCash.IsValidForUpdate Then Return False
                            prvGXCashFlowBeginningCash.Update(objBeginningCash)
                        End If
                    End If
                Next

                ts.Commit()
            End Using
        Catch ex As Exception
            Call glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

#End Region

#Region "Fill Row"

    ''' <summary>
    ''' With bPercentage, the existing months are scaled: 10 gives a factor of 1.10, so 200 becomes
    ''' 220, rounded by utlCmn.Round. Otherwise every month is set to dAmount. Negative amounts are
    ''' rejected with False, so this overload can only raise or keep values. Totals for the row's
    ''' section are then recomputed.
    ''' </summary>
    Public Shared Function FillRow(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer, ByVal dAmount As Decimal, ByVal bPercentage As Boolean) As Boolean

        If dAmount >= 0 Then
            Dim objCashFlow As clsGXCashFlow
            objCashFlow = al(iRow)
            If bPercentage Then
                ''dAmount is a percent change
                Dim dInc As Decimal = 1 + (dAmount / 100)
                Dim i As Integer
                For i = 1 To 12
                    objCashFlow.Month(i) = utlCmn.Round(objCashFlow.Month(i) * dInc)
                Next
            Else
                Dim i As Integer
                ''dAmount is the amount for every month
                For i = 1 To 12
                    objCashFlow.Month(i) = dAmount
                Next
            End If
            CalculateTotals(al, iRow)
        Else
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Builds a twelve-month series that starts at the calendar month of dteStartMonth and wraps
    ''' past December. Only detail rows of class D or S change; other rows are left alone but still
    ''' return True. Example: start March, amount 100, increment 5 as a percentage gives Apr 105.00
    ''' and May 110.25; as an amount it gives Apr 105 and May 110, ending at 155 in February.
    ''' </summary>
    Public Shared Function FillRow(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer, ByVal dAmount As Decimal, ByVal dIncr As Decimal, ByVal bPercentage As Boolean, ByVal dteStartMonth As Date) As Boolean

        If dAmount >= 0 Then
            Dim objCashFlow As clsGXCashFlow
            objCashFlow = al(iRow)

            ''This code requires that Revenue and Expense types only have one cash flow record
            If objCashFlow.ClassCode = "D" Or objCashFlow.ClassCode = "S" Then
                Dim dCurr As Decimal
                ''Set the amount for the start month 
                dCurr = dAmount
                objCashFlow.Month(dteStartMonth.Month) = dCurr

                Dim i As Integer
                Dim iMonth As Integer
                For i = 1 To 11
                    ''Starting with the next month set the amounts based on dInc or as a percnt change
                    iMonth = dteStartMonth.AddMonths(i).Month
                    If bPercentage Then
                        ''dIncr is a percent change
                        dCurr = Decimal.Round(dCurr * (1 + (dIncr / 100)), 2)
                    Else
                        ''dIncr is added to the previous month
                        dCurr = dCurr + dIncr
                    End If
                    ' Each month is derived from the previous month's value, not from the starting
                    ' amount, so percentage changes compound.
                    objCashFlow.Month(iMonth) = dCurr
                Next
                CalculateTotals(al, iRow)
            End If
        Else
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies a whole row from another year. With bBudget the source is the budget record for the
    ''' row's account. Otherwise it is that year's posted cash flow balances, with the row cleared
    ''' first so months without a balance end at zero. Returns False for an empty year id, and also
    ''' when no budget record exists, because Exit Function leaves the default False and the row
    ''' unchanged.
    ''' </summary>
    Public Shared Function FillRow(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer, ByVal sYearID As String, ByVal bBudget As Boolean) As Boolean

        If sYearID = "" Then
            Return False
        Else
            Dim objCashFlow As clsGXCashFlow

            objCashFlow = al(iRow)

            If bBudget Then
                Dim objBeginningCash As clsGXBudget
                objBeginningCash = prvGXBudget.GetByFiscalYearIDAccountID(sYearID, objCashFlow.AccountID)
                If objBeginningCash Is Nothing Then Exit Function
                Dim minMonth As Integer
                For minMonth = 1 To 12
                    objCashFlow.Month(minMonth) = objBeginningCash.ValueByMonth(minMonth)
                Next
            Else

                Dim diAcBalances As Dictionary(Of String, clsGXAccountBalanceCashFlow)
                Dim minMonth As Integer            'month of the fiscal year
                Dim strKey As String

                diAcBalances = mgrGXBalances.GetAccountBalancesCashFlow(sYearID)
                'always start our amount fresh from scratch
                objCashFlow.ResetAmounts()
                For minMonth = 1 To 12
                    strKey = objCashFlow.GetKey(minMonth)
                    If diAcBalances.ContainsKey(strKey) Then
                        objCashFlow.Month(minMonth) = diAcBalances(strKey).CashBalance
                    End If
                Next
            End If
            CalculateTotals(al, iRow)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Copies months iStartMonth to iEndMonth, inclusive, into every detail row from another year's
    ''' source, then recomputes all totals; nothing is copied when the start is after the end.
    ''' Actual and projected values match on account and section. Rows without a match keep their
    ''' values. An empty year id returns False, and an empty source list exits with the default
    ''' False before anything changes.
    ''' </summary>
    Public Shared Function FillMonths(ByVal al As List(Of clsGXCashFlow), ByVal iStartMonth As Integer, ByVal iEndMonth As Integer, ByVal sYearId As String, ByVal bBudget As Boolean, Optional ByVal bActual As Boolean = True) As Boolean

        If sYearId = "" Then
            Return False
        Else
            Dim objCashFlow As clsGXCashFlow
            Dim iMonth As Integer
            Dim lstBudgets As List(Of clsGXBudget)
            Dim lstCashFlow As List(Of clsGXCashFlow)

            If bBudget Then
                Dim intIndex As Integer

                lstBudgets = mgrGXBudget.GetBudgetListByFiscalYear(sYearId)
                'Don't call set values if there are no records. Will wipe out any manual input records full of zeros
                If lstBudgets.Count = 0 Then Exit Function
                For Each objCashFlow In al        'CashFlow list from GUI
                    If objCashFlow.ClassCode = "D" OrElse objCashFlow.ClassCode = "S" Then
                        ' Budgets match on account id alone, so an account that appears in several
                        ' sections gets the same budget values in each of its rows.
                        intIndex = lstBudgets.FindIndex(Function(x) x.AccountID = objCashFlow.AccountID)
                        If intIndex <> -1 Then              'don't add zeros to a non-existent budget record unless it is already manually there
                            ''Unlike the income statement, we just carry forward the original value and do not increment.
                            For iMonth = iStartMonth To iEndMonth
                                objCashFlow.Month(iMonth) = lstBudgets(intIndex).ValueByMonth(iMonth)
                            Next
                        End If
                    End If
                Next
            Else
                'Actual or projected from the tables
                Dim intIndex As Integer

                If bActual Then
                    lstCashFlow = GetActualCashFlow(sYearId)
                Else
                    lstCashFlow = GetProjectedCashFlow(sYearId)
                End If

                If lstCashFlow.Count = 0 Then Exit Function
                For Each objCashFlow In al
                    If objCashFlow.ClassCode = "D" OrElse objCashFlow.ClassCode = "S" Then
                        intIndex = lstCashFlow.FindIndex(Function(x) x.AccountID = objCashFlow.AccountID And x.Section = objCashFlow.Section)
                        If intIndex <> -1 Then
                            For iMonth = iStartMonth To iEndMonth
                                objCashFlow.Month(iMonth) = lstCashFlow(intIndex).Month(iMonth)
                            Next
                        End If
                    End If
                Next
            End If

            CalculateAllTotals(al)
        End If

        Return True

    End Function

    ''' <summary>
    ''' Scales months iStartMonth to iEndMonth of every detail row by 1 + dPercent/100: -20 gives
    ''' 0.80 and turns 500 into 400. Unlike FillRow, negative percentages are accepted here. A
    ''' percentage of 0 returns False with no change.
    ''' </summary>
    Public Shared Function FillMonths(ByVal al As List(Of clsGXCashFlow), ByVal iStartMonth As Integer, ByVal iEndMonth As Integer, ByVal dPercent As Decimal) As Boolean

        If dPercent = 0 Then
            Return False
        Else
            Dim iMonth As Integer
            Dim objCashFlow As clsGXCashFlow
            Dim dInc As Decimal

            dInc = (1 + (dPercent / 100))
            For Each objCashFlow In al
                If objCashFlow.ClassCode = "D" OrElse objCashFlow.ClassCode = "S" Then
                    'This is a revenue or expense line
                    For iMonth = iStartMonth To iEndMonth
                        'Change by percentage for each month
                        objCashFlow.Month(iMonth) = utlCmn.Round(objCashFlow.Month(iMonth) * dInc)
                    Next
                End If
            Next
            CalculateAllTotals(al)
        End If

        Return True

    End Function

#End Region

#Region "Clear"

    ''' <summary>
    ''' Zeroes all twelve months of one row and recomputes its totals. Row index 0 is rejected with
    ''' False.
    ''' </summary>
    Public Shared Function ClearRow(ByRef al As List(Of clsGXCashFlow), ByVal iRow As Integer) As Boolean

        If iRow > 0 Then
            Dim objCashFlow As clsGXCashFlow
            Dim i As Integer

            objCashFlow = al(iRow)
            For i = 1 To 12
                objCashFlow.Month(i) = 0
            Next
            CalculateTotals(al, iRow)
        Else
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Zeroes one month column in every detail row, not just iRow. iRow only has to be greater than
    ''' 0 for the call to go ahead.
    ''' </summary>
    Public Shared Function ClearMonth(ByRef al As List(Of clsGXCashFlow), ByVal iMonth As Integer, ByVal iRow As Integer) As Boolean

        If iRow > 0 Then
            Dim objCashFlow As clsGXCashFlow

            For Each objCashFlow In al
                If objCashFlow.ClassCode = "D" OrElse
                    objCashFlow.ClassCode = "S" Then
                    objCashFlow.Month(iMonth) = 0
                End If
            Next

            CalculateAllTotals(al)
        Else
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Zeroes every month of every detail row; header and total rows are rebuilt afterwards by
    ''' CalculateAllTotals. Always returns True.
    ''' </summary>
    Public Shared Function ClearEntire(ByRef al As List(Of clsGXCashFlow)) As Boolean

        Dim intMonth As Integer
        Dim objCashFlow As clsGXCashFlow

        For Each objCashFlow In al
            If objCashFlow.ClassCode = "D" OrElse
               objCashFlow.ClassCode = "S" Then
                For intMonth = 1 To 12
                    objCashFlow.Month(intMonth) = 0
                Next
            End If
        Next
        CalculateAllTotals(al)

        Return True

    End Function

#End Region

#Region "Total"

    ''' <summary>
    ''' Writes beginning cash into the fiscal-start month of the first row whose section is B, then
    ''' stops; later B rows are not touched.
    ''' </summary>
    Public Shared Sub SetBeginningBalance(ByVal al As List(Of clsGXCashFlow), ByVal bActual As Boolean)

        Dim cf As clsGXCashFlow

        For Each cf In al
            If cf.Section = "B" Then
                Dim objFiscalYear As clsGXFiscalYears

                objFiscalYear = mgrGXFiscalYears.GetFiscalYears(cf.FiscalYearID)
                cf.Month(objFiscalYear.FiscalYearBegin.Month) = GetBeginningCashOnHand(cf.FiscalYearID, bActual)
                Exit Sub
            End If
        Next

    End Sub

    ''' <summary>
    ''' Each CalcSection call starts where the previous one stopped, so the letters must be visited
    ''' in the same ascending order the list is sorted in. A section absent from the list just
    ''' returns the position of the next section. Group totals come after all section totals, and
    ''' cash on hand comes last because it reads the J and T rows.
    ''' </summary>
    Public Shared Sub CalculateAllTotals(ByVal al As List(Of clsGXCashFlow))

        Dim iNew As Integer
        iNew = CalcSection(al, 0, "C")
        iNew = CalcSection(al, iNew, "D")
        iNew = CalcSection(al, iNew, "E")
        iNew = CalcSection(al, iNew, "F")
        iNew = CalcSection(al, iNew, "G")
        iNew = CalcSection(al, iNew, "H")
        iNew = CalcSection(al, iNew, "I")
        iNew = CalcSection(al, iNew, "M")
        iNew = CalcSection(al, iNew, "N")
        iNew = CalcSection(al, iNew, "O")
        iNew = CalcSection(al, iNew, "P")
        iNew = CalcSection(al, iNew, "Q")
        iNew = CalcSection(al, iNew, "R")
        iNew = CalcSection(al, iNew, "S")
        iNew = CalcSection(al, iNew, "X")
        ' The search for L starts at the index returned by the A-to-J group, so it begins after
        ' that group instead of rescanning the whole list.
        iNew = CalcGroupTotals(al, "A", "J", 0)
        iNew = CalcGroupTotals(al, "L", "T", iNew)
        CalcCashOnHand(al)

    End Sub

    ''' <summary>
    ''' Recomputes only what one edited row affects. A B row goes straight to cash on hand. For
    ''' other rows, the code walks back to the start of the row's contiguous section and recomputes
    ''' that section. It then redoes the A-to-J group when the letter is strictly between A and J,
    ''' or the L-to-T group when it is strictly between L and T, followed by cash on hand. For
    ''' example, an M row updates M, the L-to-T group and cash on hand, while an X row updates only
    ''' X.
    ''' </summary>
    Public Shared Sub CalculateTotals(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer)

        Dim objCashFlow As clsGXCashFlow
        Dim objCashInList As clsGXCashFlow

        objCashFlow = al(iRow)
        Dim isBegin As Boolean = False
        If objCashFlow.Section = "B" Then
            isBegin = True
        Else
            Dim intRow As Integer
            Dim intSectStart As Integer
            ' If the backward scan reaches index 0 still inside the same section, the section
            ' starts at row 0.
            For intRow = iRow To 0 Step -1
                objCashInList = al(intRow)
                If objCashFlow.Section <> objCashInList.Section Then
                    intSectStart = intRow + 1
                    Exit For
                Else
                    If intRow = 0 Then
                        intSectStart = intRow
                        Exit For
                    End If
                End If
            Next intRow

            CalcSection(al, intSectStart, objCashFlow.Section)

            If objCashFlow.Section > "A" And objCashFlow.Section < "J" Then
                CalcGroupTotals(al, "A", "J", 0)
                isBegin = True
            End If

            If objCashFlow.Section > "L" And objCashFlow.Section < "T" Then
                CalcGroupTotals(al, "L", "T", 0)
                isBegin = True
            End If

        End If
        If isBegin Then CalcCashOnHand(al)

    End Sub

    ''' <summary>
    ''' Finds the contiguous block of rows in section sSection at or after iFirst and totals it.
    ''' Returns where the search stopped: the first row of the next section, the last row when the
    ''' section runs to the end, the first higher-lettered row when the section is absent, or
    ''' al.Count when the list runs out.
    ''' </summary>
    Private Shared Function CalcSection(ByVal al As List(Of clsGXCashFlow), ByVal iFirst As Integer, ByVal sSection As String) As Integer

        Dim i As Integer
        Dim objCashFlow As clsGXCashFlow
        Dim intFirst As Integer = 0
        Dim intLast As Integer
        For i = iFirst To al.Count - 1
            objCashFlow = al(i)
            If intFirst = 0 Then
                If objCashFlow.Section > sSection Then
                    Exit For
                ElseIf objCashFlow.Section = sSection Then
                    intFirst = i
                End If
            Else
                If objCashFlow.Section <> sSection Then
                    intLast = i - 1
                    CalcSectionTotals(al, intFirst, intLast)
                    Exit For
                Else
                    If i = al.Count - 1 Then
                        intLast = i
                        CalcSectionTotals(al, intFirst, intLast)
                        Exit For
                    End If
                End If
            End If
        Next

        Return i

    End Function

    ''' <summary>
    ''' Walks the section after its first row, adding each class D or S row to a running sum. A
    ''' header row (H) restarts the sum, and each total row (T) is cleared and given the running
    ''' sum, so a total covers the detail rows since the last header. Example: January amounts of 50
    ''' and 30 before a T row give that row 80.
    ''' </summary>
    Private Shared Sub CalcSectionTotals(ByVal al As List(Of clsGXCashFlow), ByVal iSectionStart As Integer, ByVal iSectionEnd As Integer)

        Dim i As Integer
        Dim cftot As New clsGXCashFlow
        Dim cfNext As New clsGXCashFlow
        Dim cfTmp As clsGXCashFlow = Nothing
        For i = iSectionStart + 1 To iSectionEnd
            cfTmp = al(i)
            If cfTmp.ClassCode = "H" Then
                'we have a new header reset it.
                cftot = New clsGXCashFlow
            Else
                If cfTmp.ClassCode = "D" Or
                    cfTmp.ClassCode = "S" Then
                    AddToTotal(cfTmp, cftot)
                End If
                If cfTmp.ClassCode = "T" Then
                    cfTmp.ResetAmounts()
                    cfTmp.CopyAmounts(cftot)
                End If
            End If
        Next i
        cfTmp.CopyAmounts(cfNext)

    End Sub

    ''' <summary>
    ''' Finds the first row of section sGroupHeader at or after iStartPoint, then the first
    ''' sGroupTotal row after it. That row is cleared and receives the sum of every class D or S row
    ''' in between, excluding section B. For example, A starting at row 2 and the first J row at 40
    ''' sums rows 2 to 39 into row 40. Returns the index just before the total row.
    ''' </summary>
    Private Shared Function CalcGroupTotals(ByVal al As List(Of clsGXCashFlow), ByVal sGroupHeader As String, ByVal sGroupTotal As String, ByVal iStartPoint As Integer) As Integer

        Dim i As Integer
        Dim intSectStart As Integer
        Dim intSectEnd As Integer
        Dim objCashFlow As clsGXCashFlow = Nothing
        Dim objCashInList As clsGXCashFlow = Nothing

        For i = iStartPoint To al.Count - 1
            objCashFlow = al(i)
            If objCashFlow.Section = sGroupHeader Then
                'found starting point
                intSectStart = i
                Exit For
            End If
        Next

        For i = intSectStart To al.Count - 1
            objCashFlow = al(i)
            If objCashFlow.Section = sGroupTotal Then
                'found ending point
                intSectEnd = i - 1
                Exit For
            End If
        Next

        objCashFlow.ResetAmounts()
        'total
        For i = intSectStart To intSectEnd
            objCashInList = al(i)
            If (objCashInList.ClassCode = "D" Or objCashInList.ClassCode = "S") And objCashInList.Section <> "B" Then
                AddToTotal(al(i), objCashFlow)
            End If
        Next

        Return intSectEnd

    End Function

    ''' <summary>
    ''' Finds the first rows of sections B, J, T and V in turn, each search starting where the
    ''' previous one stopped, so they must appear in that order. For each of the twelve months from
    ''' the fiscal start, V = B + J − T. Every month except the year-end month carries its closing
    ''' cash into B for the next calendar month. Example: July with B 1,000, J 500 and T 300 gives V
    ''' 1,200 and August's B 1,200.
    ''' </summary>
    Private Shared Sub CalcCashOnHand(ByVal al As List(Of clsGXCashFlow))

        Dim i As Integer
        Dim iMonth As Integer
        Dim dCashThisMonth As Decimal
        Dim objSectionB As clsGXCashFlow = Nothing
        Dim objSectionJ As clsGXCashFlow = Nothing
        Dim objSectionT As clsGXCashFlow = Nothing
        Dim objSectionV As clsGXCashFlow = Nothing
        Dim strFiscalYearId As String = String.Empty

        'find locations
        For i = 0 To al.Count - 1
            Dim cf As clsGXCashFlow
            cf = al(i)
            ' The fiscal year comes from the last row read before B is found, and the dates below
            ' are taken from that year.
            strFiscalYearId = cf.FiscalYearID
            If cf.Section = "B" Then objSectionB = al(i) : Exit For
        Next
        For i = i To al.Count - 1
            If al(i).Section = "J" Then objSectionJ = al(i) : Exit For
        Next
        For i = i To al.Count - 1
            If al(i).Section = "T" Then objSectionT = al(i) : Exit For
        Next
        For i = i To al.Count - 1
            If al(i).Section = "V" Then objSectionV = al(i) : Exit For
        Next

        'beg bal, + section J - section T.  Fill in for 12 months, but beginning in the first month of the following fiscal year.
        Dim dteFyStart As Date = mgrGXFiscalYears.GetFiscalYears(strFiscalYearId).FiscalYearBegin
        Dim dteFyEnd As Date = mgrGXFiscalYears.GetFiscalYears(strFiscalYearId).FiscalYearEnd
        Dim dteMonth As Date = dteFyStart
        i = 0
        Do While i <= 11
            iMonth = dteFyStart.AddMonths(i).Month
            dteMonth = dteFyStart.AddMonths(i)
            dCashThisMonth = objSectionB.Month(iMonth) + objSectionJ.Month(iMonth) - objSectionT.Month(iMonth)
            objSectionV.Month(iMonth) = dCashThisMonth
            'Fill beginning cash in for end of fiscal year and beginning of the next year.
            If dteMonth.Date < dteFyEnd.Date Then
                If (iMonth <> dteFyEnd.Month) Then
                    'Calcualate beginning cash for next month
                    If iMonth + 1 > 12 Then iMonth = 0
                    objSectionB.Month(iMonth + 1) = dCashThisMonth
                End If
            End If
            i += 1
        Loop

    End Sub

    ''' <summary>
    ''' Adds each of the twelve named month properties of the detail row into the running total.
    ''' </summary>
    Private Shared Sub AddToTotal(ByVal cfDtl As clsGXCashFlow, ByVal cfTot As clsGXCashFlow)

        cfTot.Jan += cfDtl.Jan
        cfTot.Feb += cfDtl.Feb
        cfTot.Mar += cfDtl.Mar
        cfTot.Apr += cfDtl.Apr
        cfTot.May += cfDtl.May
        cfTot.Jun += cfDtl.Jun
        cfTot.Jul += cfDtl.Jul
        cfTot.Aug += cfDtl.Aug
        cfTot.Sep += cfDtl.Sep
        cfTot.Oct += cfDtl.Oct
        cfTot.Nov += cfDtl.Nov
        cfTot.Dec += cfDtl.Dec

    End Sub

#End Region

#Region " Insert Update Delete "

    ''' <summary>
    ''' Saves account changes in one transaction. An account that now has no cash flow sections also
    ''' has its stored projection rows deleted. Returns False on a validation failure, before
    ''' Commit, or on an exception. The accounts-changed broadcast is sent only after a successful
    ''' Commit.
    ''' </summary>
    Public Shared Function UpdateCashflowAccounts(ByVal lst As List(Of clsGXAccounts)) As Boolean

        Try

            Using ts As clsDbTransaction = glbConnections.Connection.CreateTransaction
                For Each objAccount As clsGXAccounts In lst
                    If Not objAccount.IsValidForUpdate(Nothing) Then Return False
                    prvGXAccounts.Update(objAccount)
                    'Stored cash flow will be wrong for this account so delete it.
                    If objAccount.CashFlowSections = String.Empty Then
                        prvGXCashFlow.DeleteByAccountID(objAccount.AccountID)
                    End If
                Next
                ts.Commit()

                ' Inform others of change
                mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iAccountsChanged)
            End Using
        Catch ex As Exception
            Call glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

#End Region


End Class
