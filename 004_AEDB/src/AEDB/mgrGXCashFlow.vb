Namespace AEDB
Friend Class mgrGXCashFlow

    Public Overloads Shared Function ProjectionExists(ByVal strFiscalYearId As String) As Boolean
        Dim sbWhere As New Text.StringBuilder(256)
        ' Single quotes are doubled because the id is placed inside a quoted SQL literal. A
        ' Nothing id stays Nothing.
        Dim strSafeId As String = If(strFiscalYearId Is Nothing, Nothing, strFiscalYearId.Replace("'", "''"))

        sbWhere.AppendFormat("FiscalYearId = '{0}'", strSafeId)

        Return prvGXCashFlow.Count(sbWhere.ToString) > 0
    End Function

    ''' <summary>
    ''' Get Cash Flow data
    ''' </summary>
    ''' <param name="IsActual"></param>
    ''' <param name="strFiscalYearId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function GetCashFlow(ByVal IsActual As Boolean, ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)
        Dim lstCashFlow As List(Of clsGXCashFlow)

        If IsActual Then
            'Actual
            lstCashFlow = GetActualCashFlow(strFiscalYearId)
        Else
            ' With no saved projection for the year, rows are built fresh from the account setup
            ' with zero amounts.
            If ProjectionExists(strFiscalYearId) Then
                'Projected
                lstCashFlow = GetProjectedCashFlow(strFiscalYearId)
            Else
                'Rebuild
                lstCashFlow = CreateRebuildCashFlow(strFiscalYearId)
            End If
        End If

        'Add the Header and Total lines for each Cashflow section that is in use
        AddSectionHeaders(lstCashFlow, strFiscalYearId, IsActual)
        ' Sorting comes after the header and total rows are added, because their account numbers 0
        ' and 999999 only place them once the list is sorted.
        lstCashFlow.Sort()

        ' Totals are computed after sorting because the section scans assume each section's rows
        ' are contiguous and in ascending order.
        CalculateAllTotals(lstCashFlow)

        Return lstCashFlow
    End Function

    ''' <summary>
    ''' delivers cashflow (with acct balance and cashflow sections
    ''' from the user's corrections) with balance amounts.
    ''' </summary>
    ''' <param name="strFiscalYearId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetActualCashFlow(ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)
        'Does not get data from prvCashFlow, as the user
        'cannot actually change amounts for actual
        Dim lstCashFlow As List(Of clsGXCashFlow) = GetAccountList(strFiscalYearId, True)
        ' Inventory (X) accounts are left out of actuals, so they cannot distort cash on hand.
        GetActualValues(lstCashFlow, strFiscalYearId)

        Return lstCashFlow
    End Function

    ''' <summary>
    ''' gets user's last projection info. (with changes to
    ''' cashflows) and adds any new accts added.
    ''' </summary>
    ''' <param name="strFiscalYearId"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function GetProjectedCashFlow(ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)
        Dim lstCashFlow As List(Of clsGXCashFlow) = prvGXCashFlow.GetListByFiscalYearID(strFiscalYearId)
        'check for new accounts and add them
        For Each objAccount As clsGXCashFlow In GetAccountList(strFiscalYearId, False)
            ' An account can belong to several sections, so a match needs both the account and the
            ' section.
            Dim index As Integer = lstCashFlow.FindIndex(Function(x) x.AccountID = objAccount.AccountID And x.Section = objAccount.Section)
            If index = -1 Then
                'it's a new account, add it to cashflow
                lstCashFlow.Add(objAccount)
            End If
        Next
        'list does not include cashflow header rows for each section
        'or a "beginning cash on hand" row
        Return lstCashFlow
    End Function

    Private Shared Function CreateRebuildCashFlow(ByVal strFiscalYearId As String) As List(Of clsGXCashFlow)
        Return GetAccountList(strFiscalYearId)
    End Function

    ''' <summary>
    ''' returns actual or projected amounts from previous fiscal year;
    ''' fiscal years are identified by their beginning date (Jan-Dec
    ''' or whatever the fiscal period is)
    ''' </summary>
    ''' <param name="IsActual"></param>
    ''' <param name="strFiscalYearId">Fiscal Year ID</param>
    ''' <param name="strAccountId">Account ID</param>
    ''' <param name="strSection">Cash Flow section</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function GetLastYearTotal(ByVal IsActual As Boolean, ByVal strFiscalYearId As String, ByVal strAccountId As String, ByVal strSection As String) As Decimal
        ' A Nothing or empty year or account id returns 0 without any lookup, because VB treats
        ' Nothing as equal to String.Empty.
        If strFiscalYearId <> String.Empty And strAccountId <> String.Empty Then
        Else
            Return 0
        End If

        Dim curLastYearTotal As Decimal = 0
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearId)

        Dim objLastFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(objFiscalYear)
        ' With no previous fiscal year, the total stays 0.
        If Not objLastFiscalYear Is Nothing Then
            If IsActual Then 'Actuals are in the balances table
                curLastYearTotal = mgrGXBalances.GetAccountBalancesCashFlowTotal(objLastFiscalYear.FiscalYearID, strAccountId, strSection)
            Else 'Projections are in the cashflow table
                Dim ProjectedInv As clsGXCashFlow = prvGXCashFlow.GetByFiscalYearIDAccountIDSection(objLastFiscalYear.FiscalYearID, strAccountId, strSection)
                If Not ProjectedInv Is Nothing Then
                    curLastYearTotal = ProjectedInv.Total
                End If
            End If
        End If

        Return curLastYearTotal
    End Function

    ''' <summary>
    ''' This needs to create the collection and a default cash flow
    ''' line item for each account that has a cashflow value
    ''' </summary>
    ''' <param name="strFiscalYearId"></param>
    ''' <param name="NoInventory">
    ''' boolean determines whether Inventory line is created.
    ''' During state 1 of rebuild, Inventory cash-flow is set
    ''' to zero, so its AcctBalance would throw off AcctCashOnHand
    ''' </param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Overloads Shared Function GetAccountList(ByVal strFiscalYearId As String, Optional ByVal NoInventory As Boolean = False) As List(Of clsGXCashFlow)
        Dim lstReturn As New List(Of clsGXCashFlow)

        Dim lstAccounts As List(Of clsGXAccounts) = mgrGXAccounts.GetAllAccounts()
        For Each objAccount As clsGXAccounts In lstAccounts
            If objAccount.CashFlowSections <> String.Empty Then
                Dim strCode As String = objAccount.CashFlowSections

                'a "B" for an account ID means it is designated as the
                'account for CashOnHand. It does not have entries in
                'the cashflow table. The beginning balance is a single
                'figure entered by the user. Subsequent cash on hand
                'cash flow is a sum of the debits and credits from
                'this account and some others

                If strCode.Contains("X") And NoInventory Then
                    'discard the inventory account when rebuilding - it's
                    'not a real cashflow account and would throw off
                    'AcctCashOnHand totals.
                    Continue For
                End If

                ' Each character of CashFlowSections is one section code, and each code except B
                ' gets one row. For example, "DB" yields a single row, for section D.
                For n As Integer = 0 To strCode.Length - 1
                    If strCode(n) <> "B"c Then 'don't create col. for acct. "B"
                        Dim objCashFlow As New clsGXCashFlow
                        objCashFlow.Section = strCode(n)
                        objCashFlow.RowID = Guid.NewGuid.ToString
                        objCashFlow.CashFlowID = Guid.NewGuid.ToString
                        objCashFlow.FiscalYearID = strFiscalYearId
                        objCashFlow.AccountID = objAccount.AccountID
                        objCashFlow.mstrDescription = objAccount.AccountString
                        objCashFlow.mstrClassCode = objAccount.ClassCode

                        lstReturn.Add(objCashFlow)
                    End If
                Next
            End If
        Next

        Return lstReturn
    End Function

    ''' <summary>
    ''' 
    ''' </summary>
    ''' <param name="lst"></param>
    ''' <param name="fiscalYearId"></param>
    ''' <param name="IsActual"></param>
    ''' <remarks></remarks>
    Private Shared Sub AddSectionHeaders(ByVal lst As List(Of clsGXCashFlow), ByVal fiscalYearId As String, ByVal IsActual As Boolean)
        For Each objCFS As clsGXCashflowSection In mgrGXStatic.StSList(mgrGXStatic.genmSStatic.CashflowSection)
            'The Inventory section does not have a header or total line, since
            'it does not contribute anything to the actual cash on hand 
            'calculations. It is used only to compute the projected cash on hand
            'for the current fiscal year.
            If objCFS.ID <> "X" Or IsActual = False Then
                If objCFS.Header = True Then
                    Dim objCashFlow As New clsGXCashFlow
                    objCashFlow.Section = objCFS.ID
                    objCashFlow.RowID = Guid.NewGuid.ToString
                    objCashFlow.FiscalYearID = fiscalYearId
                    objCashFlow.mstrDescription = objCFS.GetDescription(String.Empty)
                    objCashFlow.mstrClassCode = "H"
                    objCashFlow.mintAcctNum = 0 'force sort to top of section
                    lst.Add(objCashFlow)
                End If
                If objCFS.Total = True Then
                    Dim objCashFlow As New clsGXCashFlow
                    objCashFlow.Section = objCFS.ID
                    objCashFlow.RowID = Guid.NewGuid.ToString
                    objCashFlow.FiscalYearID = fiscalYearId
                    objCashFlow.mstrDescription = objCFS.GetDescription("TOTAL ")
                    objCashFlow.mstrClassCode = "T"
                    objCashFlow.mintAcctNum = 999999  'force sort to bottom of section
                    If objCFS.ID = "B" Then
                        'Set the beginning balance on the first month of the
                        'fiscal year
                        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(fiscalYearId)
                        ' The B total row carries the beginning cash in the calendar month the
                        ' fiscal year starts. For a year beginning in July, that is Month(7).
                        objCashFlow.Month(objFiscalYear.FiscalYearBegin.Month) = GetBeginningCashOnHand(fiscalYearId, IsActual)
                    End If

                    lst.Add(objCashFlow)
                End If
            End If
        Next
    End Sub

    'determines whether the account will be displayed in the cashflow projection list
    'and if so, in what cash flow section.
    '
    'Called by frmAccounts
    'Sets the 'cashflowsections' property of each account based on user input. 
    Public Overloads Shared Sub SetSetupDefaults(ByRef lst As List(Of clsGXAccounts))
        ' Each account's sections are rebuilt from scratch, so header (H) and total (T) accounts
        ' end up with an empty string. An account type matching several sections gets several
        ' codes in StSList order, for example "DE".
        For Each objAccount As clsGXAccounts In lst
            objAccount.CashFlowSections = String.Empty
            For Each objCFS As clsGXCashflowSection In mgrGXStatic.StSList(mgrGXStatic.genmSStatic.CashflowSection)
                If objAccount.ClassCode = "H" OrElse objAccount.ClassCode = "T" Then
                    Continue For
                End If

                If objAccount.TypeCode = objCFS.DefAccountType Then
                    objAccount.CashFlowSections += objCFS.ID
                End If
            Next
        Next
    End Sub


    ''' <summary>
    ''' gets the sum of the beginning balances (dbt amts - crd amts) of accts
    ''' that are designated as cash on hand, which make up the beginning
    ''' cash on hand for the beginning of the fscl yr.
    ''' </summary>
    ''' <param name="FiscalYearId"></param>
    ''' <param name="IsActual"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    'If IsActual = True: gets amount as shown in prvBalance (this isthe GL
    ''If IsActual = False, gets amount from prvCashFlowBeginningCash
    Private Shared Function GetBeginningCashOnHand(ByVal FiscalYearId As String, ByVal IsActual As Boolean) As Decimal
        Dim decBeginningCash As Decimal = 0
        'get list of accounts that contribute to CashOnHand
        Dim lstCashAcctIDs As List(Of String) = mgrGXAccounts.GetAccountIDsUsedAsCashOnHand
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(FiscalYearId)
        Dim dteEndBalance As DateTime

        'BeginningCash = EndingCash + AcctBalance
        'EndingCash = dbtTotal - crdTotal

        If IsActual = True Then 'get list of actual ending account balances
            'this is the date for the ending balance of the previous fiscal yr.)
            'GetActualBalance needs this date
            dteEndBalance = objFiscalYear.FiscalYearBegin.AddDays(-1)

            'add up account activity amounts
            Dim bIsValidDate As Boolean = mgrGXFiscalYears.IsValidDateAnyFiscal(dteEndBalance, True)
            Dim lstPreviousActual As Dictionary(Of String, clsGXAccountBalance)

            ' When the day before the year start lies in no fiscal year, the opening balances of
            ' this year stand in for the prior year's ending balances.
            If bIsValidDate = True Then
                lstPreviousActual = mgrGXBalances.GetAccountBalances(dteEndBalance) 'get actual
            Else
                'projecting fiscal year 2, and the beginning year is in FiscalYear 1
                'THE RULE: eventhough fiscal 1 is projected, treat it as actual.
                lstPreviousActual = mgrGXBalances.GetOpeningBalances(objFiscalYear)
            End If

            For Each strAcctId As String In lstCashAcctIDs
                ' Every cash-on-hand account must have an entry in the dictionary. Otherwise the
                ' indexer throws KeyNotFoundException.
                Dim objAccountBalance As clsGXAccountBalance = lstPreviousActual(strAcctId)
                ' Debit-default accounts add their balance and others subtract it. For example, a
                ' debit account at 500 and a credit account at 200 give 300.
                If objAccountBalance.DefaultColumn = "D" Then
                    decBeginningCash += objAccountBalance.Balance
                Else
                    decBeginningCash -= objAccountBalance.Balance
                End If
            Next
        Else  'IsActual=False; get user input beginning balance from prvCashFlowBeginningCash
            Dim objBFromTable As clsGXCashFlowBeginningCash = prvGXCashFlowBeginningCash.GetByFiscalYearID(FiscalYearId)
            If Not objBFromTable Is Nothing Then
                decBeginningCash = objBFromTable.BeginningCash
            Else
                ' With no stored beginning cash for the year, projections start from 0.
                decBeginningCash = 0
            End If
        End If

        Return decBeginningCash
    End Function

    Private Shared Sub GetActualValues(ByVal lst As List(Of clsGXCashFlow), ByVal strFiscalYearId As String)
        'coming pasinformation for each account + section from prvBalanceCashFlow
        Dim objBalances As Dictionary(Of String, clsGXAccountBalanceCashFlow) = mgrGXBalances.GetAccountBalancesCashFlow(strFiscalYearId)
        For Each objCash As clsGXCashFlow In lst
            Dim AcctSecKey As String
            For n As Integer = 1 To 12
                ' Keys take the form "account,section,month", with a calendar month of 1 to 12.
                ' For example, account 100 in section D for March gives "100,D,3". Months with no
                ' key keep their current amount.
                AcctSecKey = objCash.AccountID & "," & objCash.Section & "," & n
                If objBalances.ContainsKey(AcctSecKey) Then
                    objCash.Month(n) = objBalances(AcctSecKey).CashBalance
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' deletes existing projection for a fiscal yr and inserts new
    ''' projection numbers; also updates the beginning cash on hand
    ''' record
    ''' </summary>
    ''' <param name="objFiscalYear"></param>
    ''' <param name="lst">List of the cash flow records (u/i grid</param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Overloads Shared Function InsertUpdateProjection(ByVal objFiscalYear As clsGXFiscalYears, ByVal lst As List(Of clsGXCashFlow)) As Boolean
        Try
            Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction
                'Crud out anything there before, even if there is nothing in the corresponding checkbook register.
                'If the business rules have changed or something has changed out of band, we will end up with an empty list here
                prvGXCashFlow.DeleteByFiscalYearID(objFiscalYear.FiscalYearID)

                Dim TheBeginningCash As clsGXCashFlowBeginningCash
                Dim TheFiscalYear As clsGXFiscalYears

                For Each objCashFlow As clsGXCashFlow In lst
                    ' Rows are skipped only when both the year and the account are empty. Header
                    ' and total rows carry a year, so the class-code test below is what keeps them
                    ' out of the table.
                    If objCashFlow.FiscalYearID = String.Empty And objCashFlow.AccountID = String.Empty Then
                        Continue For
                    End If
                    'Insert the altered cash flow records back into the table
                    If objCashFlow.ClassCode <> "P" And objCashFlow.ClassCode <> "H" And objCashFlow.ClassCode <> "T" Then
                        'Insert the altered cash flow records back into the table
                        If Not objCashFlow.IsValidForInsert() Then
                            ' Returning here exits before Commit, so no commit happens for this
                            ' save.
                            Return False
                        End If
                        prvGXCashFlow.Insert(objCashFlow)
                    End If 'the cash flow record extrapolation data (ClassCode "P") is not saved back to the table

                    ' Every section-B row that has a fiscal year writes the beginning-cash record,
                    ' so the last such row in list order decides the stored value.
                    If objCashFlow.FiscalYearID <> String.Empty And objCashFlow.Section = "B" Then
                        TheBeginningCash = prvGXCashFlowBeginningCash.GetByFiscalYearID(objCashFlow.FiscalYearID)
                        TheFiscalYear = mgrGXFiscalYears.GetFiscalYears(objCashFlow.FiscalYearID)

                        If TheBeginningCash Is Nothing Then
                            'Create a Beginning Cash record for this FiscalYear
                            TheBeginningCash = New clsGXCashFlowBeginningCash
                            TheBeginningCash.FiscalYearID = objCashFlow.FiscalYearID
                            ' The beginning cash is the amount in the fiscal year's first calendar
                            ' month. For a year starting in July, that is Month(7).
                            TheBeginningCash.BeginningCash = objCashFlow.Month(TheFiscalYear.FiscalYearBegin.Month)
                            If Not TheBeginningCash.IsValidForInsert Then
                                Return False
                            End If

                            prvGXCashFlowBeginningCash.Insert(TheBeginningCash)
                        Else
                            'Update the Beginning Cash for this Fiscal Year
                            TheBeginningCash.BeginningCash = objCashFlow.Month(TheFiscalYear.FiscalYearBegin.Month)
                            If Not TheBeginningCash.IsValidForUpdate Then
                                Return False
                            End If
                            prvGXCashFlowBeginningCash.Update(TheBeginningCash)
                        End If
                    End If
                Next

                objTransaction.Commit()
            End Using

        Catch exError As Exception
            ' Any exception is logged and reported as False, and the Commit is not reached.
            glbError.SetError(exError, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    'Fill the row with the specified amount
    Public Overloads Shared Function FillRow(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer, ByVal dAmount As Decimal, ByVal bPercentage As Boolean) As Boolean
        ' A negative amount is refused and the row is left unchanged. As a percentage, 10 gives a
        ' factor of 1.10, so 200 becomes 220 in every month.
        If dAmount >= 0 Then
            Dim af As clsGXCashFlow = al.Item(iRow)

            If bPercentage Then
                Dim dPercent As Decimal = 1 + (dAmount / 100)
                For n As Integer = 1 To 12
                    af.Month(n) = utlCmn.Round(af.Month(n) * dPercent)
                Next
            Else
                For n As Integer = 1 To 12
                    af.Month(n) = dAmount
                Next
            End If
            CalculateTotals(al, iRow)
        Else
            Return False
        End If
        Return True
    End Function

    'Fill the Row with an increasing amount
    Public Overloads Shared Function FillRow(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer, ByVal dAmount As Decimal, ByVal dIncr As Decimal, ByVal bPercentage As Boolean, ByVal dteStartMonth As Date) As Boolean
        If dAmount >= 0 Then
            Dim af As clsGXCashFlow = al.Item(iRow)
            ' Only detail (D) and summary (S) rows are filled. Other rows are left unchanged, and
            ' the method still returns True.
            If af.ClassCode = "D" Or af.ClassCode = "S" Then
                Dim dCurAmount As Decimal = dAmount
                af.Month(dteStartMonth.Month) = dCurAmount
                ' The 11 months after the start month follow in fiscal order and wrap past
                ' December. Starting in October at 100 with an increment of 10 gives October 100,
                ' November 110, and so on up to September 210.
                For n As Integer = 1 To 11
                    Dim dteMonth As Date = dteStartMonth.AddMonths(n)
                    Dim iMonth As Integer = dteMonth.Month
                    If bPercentage Then
                        ' Each step is rounded to cents before the next one compounds. At 5%, 100
                        ' becomes 105.00 and then 110.25.
                        dCurAmount = Decimal.Round(dCurAmount * (1 + (dIncr / 100)), 2)
                    Else
                        dCurAmount = dCurAmount + dIncr
                    End If
                    af.Month(iMonth) = dCurAmount
                Next
                CalculateTotals(al, iRow)
            End If
        Else
            Return False
        End If
        Return True
    End Function

    Public Overloads Shared Function FillRow(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer, ByVal sYearID As String, ByVal bBudget As Boolean) As Boolean
        If sYearID <> "" Then
            Dim af As clsGXCashFlow = al.Item(iRow)
            If bBudget Then
                Dim objBudget As clsGXBudget = prvGXBudget.GetByFiscalYearIDAccountID(sYearID, af.AccountID)
                If objBudget Is Nothing Then
                    ' With no budget for the account, the row stays unchanged and False is
                    ' returned.
                    Return False
                End If
                For n As Integer = 1 To 12
                    af.Month(n) = objBudget.Month(n)
                Next
            Else
                'get the data from the corresponding cashflow projection table for the user specified fiscal yr.
                Dim ProjectionFromPrevYear As Dictionary(Of String, clsGXAccountBalanceCashFlow) = mgrGXBalances.GetAccountBalancesCashFlow(sYearID)
                ' The row is zeroed first so months missing from the source end up as 0 rather
                ' than keeping old amounts.
                af.ResetAmounts()
                Dim strKey As String 'use this for locating projected values in tbl clsGXProjectCashFlow
                For p As Integer = 1 To 12
                    strKey = af.GetKey(p)
                    If ProjectionFromPrevYear.ContainsKey(strKey) Then 'not every AcctID & Section keys have values
                        af.Month(p) = ProjectionFromPrevYear(strKey).CashBalance
                    End If
                Next
            End If
            CalculateTotals(al, iRow)
        Else
            Return False
        End If

        Return True
    End Function

    ''' <summary>
    ''' copies values from either the current year's cash flow table
    ''' or the budget table to the rebuild cash flow(lst). Values
    ''' are posted per account and section.
    ''' </summary>
    ''' <param name="al">in-process rebuild data</param>
    ''' <param name="iStartMonth">posting start month for al</param>
    ''' <param name="iEndMonth">posting end month for al</param>
    ''' <param name="sYearId">fyID to get data from</param>
    ''' <param name="bActual">get actual info (if not, get proj</param>
    ''' <param name="bBudget">True: get info from Budget table</param>
    ''' <returns></returns>
    ''' <remarks>Current calling class = frmRebuildCashFlow</remarks>
    Public Overloads Shared Function FillMonths(ByVal al As List(Of clsGXCashFlow), ByVal iStartMonth As Integer, ByVal iEndMonth As Integer, ByVal sYearId As String, ByVal bBudget As Boolean, Optional ByVal bActual As Boolean = True) As Boolean
        If sYearId <> "" Then
            Dim iPos As Integer
            If bBudget Then
                Dim lstBudget As List(Of clsGXBudget) = mgrGXBudget.GetBudgetListByFiscalYear(sYearId)
                ' An empty budget returns False before any row is changed.
                If lstBudget.Count = 0 Then
                    Return False
                End If
                For Each af As clsGXCashFlow In al 'Loop through all of the Cash Flows in the rebuild 
                    Dim sClsCode As String = af.ClassCode
                    If sClsCode = "D" OrElse sClsCode = "S" Then
                        ' Budgets are matched by account only, so every section row of an account
                        ' receives the same budget amounts.
                        iPos = lstBudget.FindIndex(Function(x) x.AccountID = af.AccountID) 'look for index of acct in cashflow
                        If iPos <> -1 Then  'Found it in the Budget
                            ' Months run from iStartMonth up to iEndMonth in calendar order. If
                            ' the start is after the end, for example November to February,
                            ' nothing is copied.
                            For n As Integer = iStartMonth To iEndMonth
                                af.Month(n) = lstBudget(iPos).Month(n) 'assigns penny-montht value from current cashflow (or Budget) to current cashflow (lst).
                            Next
                        End If
                    End If
                Next
            Else
                Dim lstCashFlow As List(Of clsGXCashFlow)
                If bActual Then
                    lstCashFlow = GetActualCashFlow(sYearId)
                Else
                    lstCashFlow = GetProjectedCashFlow(sYearId)
                End If
                ' An empty source returns False with nothing changed.
                If lstCashFlow.Count = 0 Then
                    Return False
                End If
                Dim iPos2 As Integer
                For Each af As clsGXCashFlow In al 'Loop through List of clsGXCashFlows to be updated
                    Dim sClsCode As String = af.ClassCode
                    If sClsCode = "D" OrElse sClsCode = "S" Then
                        'look for index of acct and section in cashflow
                        iPos2 = lstCashFlow.FindIndex(Function(x) x.AccountID = af.AccountID And x.Section = af.Section)
                        If iPos2 <> -1 Then  'Account was matched
                            For n As Integer = iStartMonth To iEndMonth
                                af.Month(n) = lstCashFlow(iPos2).Month(n) 'assigns penny-montht value from current cashflow (or Budget) to current cashflow (lst).
                            Next
                        End If
                    End If

                Next
            End If
            CalculateAllTotals(al)
        Else
            Return False
        End If

        Return True
    End Function

    'Increase (or decrease) certain months by a specified percent
    Public Overloads Shared Function FillMonths(ByVal al As List(Of clsGXCashFlow), ByVal iStartMonth As Integer, ByVal iEndMonth As Integer, ByVal dPercent As Decimal) As Boolean
        ' A zero percent is refused as a no-op. A value of -10 gives a factor of 0.9.
        If dPercent <> 0 Then
            Dim dMod As Decimal = 1 + (dPercent / 100)
            For Each af As clsGXCashFlow In al
                Dim sClsCode As String = af.ClassCode
                If sClsCode = "D" OrElse sClsCode = "S" Then
                    For n As Integer = iStartMonth To iEndMonth
                        af.Month(n) = utlCmn.Round(af.Month(n) * dMod)
                    Next
                End If
            Next
            CalculateAllTotals(al)
        Else
            Return False
        End If

        Return True
    End Function

    'Clear out the values in the specified row
    Public Shared Function ClearRow(ByRef al As List(Of clsGXCashFlow), ByVal iRow As Integer) As Boolean
        ' Row 0 is refused, so the first row of the list is never cleared here.
        If iRow > 0 Then
            Dim af As clsGXCashFlow = al.Item(iRow)
            For n As Integer = 1 To 12
                af.Month(n) = 0
            Next
            CalculateTotals(al, iRow)
        Else
            Return False
        End If

        Return True
    End Function

    'Clear out the values in the specified month
    Public Shared Function ClearMonth(ByRef al As List(Of clsGXCashFlow), ByVal iMonth As Integer, ByVal iRow As Integer) As Boolean
        ' iRow only gates the call. The month is cleared in every D and S row, whatever the value
        ' of iRow.
        If iRow > 0 Then
            For Each af As clsGXCashFlow In al
                Dim sClsCode As String = af.ClassCode
                If sClsCode = "D" OrElse sClsCode = "S" Then
                    af.Month(iMonth) = 0
                End If
            Next
            CalculateAllTotals(al)
        Else
            Return False
        End If

        Return True
    End Function

    'Clear out the entire worksheet
    Public Overloads Shared Function ClearEntire(ByRef al As List(Of clsGXCashFlow)) As Boolean
        For Each af As clsGXCashFlow In al
            Dim sClsCode As String = af.ClassCode
            If sClsCode = "D" OrElse sClsCode = "S" Then
                For n As Integer = 1 To 12
                    af.Month(n) = 0
                Next
            End If
        Next
        CalculateAllTotals(al)
        Return True
    End Function

    'Set the beginning balance
    Public Shared Sub SetBeginningBalance(ByVal al As List(Of clsGXCashFlow), ByVal bActual As Boolean)
        For Each af As clsGXCashFlow In al
            ' Only the first section-B row is set. CalcCashOnHand reads the same first B row.
            If af.Section = "B" Then
                Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(af.FiscalYearID)
                af.Month(objFiscalYear.FiscalYearBegin.Month) = GetBeginningCashOnHand(af.FiscalYearID, bActual)
                Exit For
            End If
        Next
    End Sub

    'Calculate the totals
    Public Overloads Shared Sub CalculateAllTotals(ByVal al As List(Of clsGXCashFlow))
        ' Sections are passed in ascending order because CalcSection stops once it meets a greater
        ' section code. Each call returns where it stopped, and the next search starts there. A,
        ' B, J, L, T and V are not listed here. J and T receive the group totals below, B holds
        ' the beginning cash and V the ending cash.
        Dim iLastTotal As Integer = CalcSection(al, 0, "C")
        iLastTotal = CalcSection(al, iLastTotal, "D")
        iLastTotal = CalcSection(al, iLastTotal, "E")
        iLastTotal = CalcSection(al, iLastTotal, "F")
        iLastTotal = CalcSection(al, iLastTotal, "G")
        iLastTotal = CalcSection(al, iLastTotal, "H")
        iLastTotal = CalcSection(al, iLastTotal, "I")
        iLastTotal = CalcSection(al, iLastTotal, "M")
        iLastTotal = CalcSection(al, iLastTotal, "N")
        iLastTotal = CalcSection(al, iLastTotal, "O")
        iLastTotal = CalcSection(al, iLastTotal, "P")
        iLastTotal = CalcSection(al, iLastTotal, "Q")
        iLastTotal = CalcSection(al, iLastTotal, "R")
        iLastTotal = CalcSection(al, iLastTotal, "S")
        iLastTotal = CalcSection(al, iLastTotal, "X")
        ' The L–T group search starts where the A–J group ended, so the A–J group must come first.
        iLastTotal = CalcGroupTotals(al, "A", "J", 0)
        iLastTotal = CalcGroupTotals(al, "L", "T", iLastTotal)
        ' Cash on hand runs last because it reads the J and T group totals computed just above.
        CalcCashOnHand(al)
    End Sub

    Public Overloads Shared Sub CalculateTotals(ByVal al As List(Of clsGXCashFlow), ByVal iRow As Integer)
        Dim afl As clsGXCashFlow = al.Item(iRow)
        Dim bCalcCashOnHand As Boolean = False
        Dim iStart As Integer             'Start of section
        ' A change to section B only affects cash on hand, so no section or group total is
        ' recomputed.
        If afl.Section = "B" Then
            bCalcCashOnHand = True
        Else
            ' Walks back to the first row of this row's section. If no earlier row belongs to
            ' another section, the section starts at index 0.
            For n As Integer = iRow To 0 Step -1
                Dim af As clsGXCashFlow = al.Item(n)
                If afl.Section <> af.Section Then
                    iStart = n + 1
                    Exit For
                End If
                If n = 0 Then
                    iStart = n
                End If
            Next
            'Calculate the Cash Flow section totals
            CalcSection(al, iStart, afl.Section)
            ' Single-letter section codes compare alphabetically. Any section strictly between A
            ' and J, such as D, refreshes the A–J group, and then cash on hand. Sections outside
            ' both ranges, such as X, refresh only their own total.
            If afl.Section > "A" And afl.Section < "J" Then
                CalcGroupTotals(al, "A", "J", 0)
                bCalcCashOnHand = True
            End If
            If afl.Section > "L" And afl.Section < "T" Then
                CalcGroupTotals(al, "L", "T", 0)
                bCalcCashOnHand = True
            End If
        End If
        If bCalcCashOnHand Then
            'Calculate Cash on Hand
            CalcCashOnHand(al)
        End If
    End Sub
    ''' <summary>
    ''' Returns the index where the scan stopped. CalculateAllTotals passes it as the start of the
    ''' next section's search.
    ''' </summary>
    Private Shared Function CalcSection(ByVal al As List(Of clsGXCashFlow), ByVal iFirst As Integer, ByVal sSection As String) As Integer
        Dim iStart As Integer = 0
        Dim iEnd As Integer
        Dim af As clsGXCashFlow
        Dim n As Integer
        For n = iFirst To al.Count - 1
            af = al.Item(n)
            If iStart = 0 Then
                If af.Section > sSection Then
                    Exit For
                End If
                If af.Section = sSection Then
                    iStart = n
                End If
            Else
                If af.Section <> sSection Then
                    iEnd = n - 1
                    CalcSectionTotals(al, iStart, iEnd)
                    Exit For
                End If
                If n = al.Count - 1 Then
                    iEnd = n
                    CalcSectionTotals(al, iStart, iEnd)
                    Exit For
                End If
            End If
        Next
        Return n
    End Function
    Private Shared Sub CalcSectionTotals(ByVal al As List(Of clsGXCashFlow), ByVal iSectionStart As Integer, ByVal iSectionEnd As Integer)
        Dim bAddToTotals As Boolean
        Dim af, dfTotals As clsGXCashFlow
        'Hold Totals in current month
        Dim dfSectionTotals As New clsGXCashFlow
        dfTotals = New clsGXCashFlow
        af = Nothing
        'Total Up all calculations until the end of section
        For n As Integer = iSectionStart + 1 To iSectionEnd
            af = al.Item(n)
            'If the classcode is H alculate values until Total
            If af.ClassCode = "H" Then
                dfSectionTotals = New clsGXCashFlow
                bAddToTotals = True
            Else
                'Increment Total values
                If af.ClassCode = "D" Or af.ClassCode = "S" Then
                    AddToTotal(af, dfSectionTotals)
                End If
                ' Each T row receives the subtotal of the detail rows accumulated since the last H
                ' row.
                If af.ClassCode = "T" Then
                    af.ResetAmounts()
                    af.CopyAmounts(dfSectionTotals)
                    bAddToTotals = False
                End If
            End If
        Next
        'Keep Running Total of Sections Up to this point.
        af.CopyAmounts(dfTotals)
    End Sub
    Private Shared Function CalcGroupTotals(ByVal al As List(Of clsGXCashFlow), ByVal sGroupHeader As String, ByVal sGroupTotal As String, ByVal iStartPoint As Integer) As Integer
        Dim iStart As Integer
        Dim iEnd As Integer
        Dim af, dfCalc As clsGXCashFlow
        af = Nothing
        dfCalc = Nothing
        For n As Integer = iStartPoint To al.Count - 1
            af = al.Item(n)
            ' The group total is written into the first row of the sGroupTotal section. It sums
            ' only D and S rows between the group header and that row, leaving out section B so
            ' the beginning cash is not counted as a flow.
            If af.Section = sGroupHeader Then
                iStart = n
                Exit For
            End If
        Next
        For n As Integer = iStart To al.Count - 1
            af = al.Item(n)
            If af.Section = sGroupTotal Then
                iEnd = n - 1
                Exit For
            End If
        Next
        'Move Values From Start to End into dfTotals
        af.ResetAmounts()
        For n As Integer = iStart To iEnd
            dfCalc = al.Item(n)
            If (dfCalc.ClassCode = "D" OrElse dfCalc.ClassCode = "S") AndAlso dfCalc.Section <> "B" Then
                AddToTotal(al(n), af)
            End If
        Next
        Return iEnd
    End Function
    Private Shared Sub CalcCashOnHand(ByVal al As List(Of clsGXCashFlow))
        Dim dfBeginningCash As clsGXCashFlow = Nothing
        Dim dfCashInvest As clsGXCashFlow = Nothing
        Dim dfCashFinance As clsGXCashFlow = Nothing
        Dim dfEndingCash As clsGXCashFlow = Nothing
        Dim af As clsGXCashFlow = Nothing
        Dim dteBegin, dteEnd, dteCurr As DateTime
        Dim n As Integer
        Dim iMonth As Integer
        Dim sYearID As String = String.Empty
        For n = 0 To al.Count - 1
            af = al.Item(n)
            sYearID = af.FiscalYearID
            If af.Section = "B" Then
                dfBeginningCash = al.Item(n)
                Exit For
            End If
        Next
        ' Each search resumes where the previous one stopped, so sections B, J, T and V must
        ' appear in that order, which the sorted list gives. sYearID comes from the rows scanned
        ' before the first B row.
        For n = n To al.Count - 1
            af = al.Item(n)
            If af.Section = "J" Then
                dfCashInvest = al.Item(n)
                Exit For
            End If
        Next
        For n = n To al.Count - 1
            af = al.Item(n)
            If af.Section = "T" Then
                dfCashFinance = al.Item(n)
                Exit For
            End If
        Next
        For n = n To al.Count - 1
            af = al.Item(n)
            If af.Section = "V" Then
                dfEndingCash = al.Item(n)
                Exit For
            End If
        Next
        dteBegin = mgrGXFiscalYears.GetFiscalYears(sYearID).FiscalYearBegin
        dteEnd = mgrGXFiscalYears.GetFiscalYears(sYearID).FiscalYearEnd
        dteCurr = dteBegin
        For n = 0 To 11
            Dim dteMonth As DateTime = dteBegin.AddMonths(n)
            iMonth = dteMonth.Month

            dteCurr = dteBegin.AddMonths(n)

            'Calculations
            Dim dBalance As Decimal = dfBeginningCash.Month(iMonth) + dfCashInvest.Month(iMonth) - dfCashFinance.Month(iMonth)

            'Set Values
            dfEndingCash.Month(iMonth) = dBalance

            ' The carry-forward stops at the fiscal year's last month, so the first month's
            ' beginning cash is never overwritten by the year's ending balance.
            If dteCurr.Date < dteEnd.Date Then
                'Don't move total until You get to finish
                If iMonth <> dteEnd.Month Then
                    ' December carries into January. Setting iMonth to 0 makes the next index
                    ' Month(1).
                    If (iMonth + 1) > 12 Then
                        iMonth = 0
                    End If
                    dfBeginningCash.Month(iMonth + 1) = dBalance
                End If
            End If
        Next
    End Sub
    ''' <summary>
    ''' Adds each month of the detail row into the total row in place.
    ''' </summary>
    Private Shared Sub AddToTotal(ByVal cfDtl As clsGXCashFlow, ByVal cfTot As clsGXCashFlow)
        cfTot.Jan = cfTot.Jan + cfDtl.Jan
        cfTot.Feb = cfTot.Feb + cfDtl.Feb
        cfTot.Mar = cfTot.Mar + cfDtl.Mar
        cfTot.Apr = cfTot.Apr + cfDtl.Apr
        cfTot.May = cfTot.May + cfDtl.May
        cfTot.Jun = cfTot.Jun + cfDtl.Jun
        cfTot.Jul = cfTot.Jul + cfDtl.Jul
        cfTot.Aug = cfTot.Aug + cfDtl.Aug
        cfTot.Sep = cfTot.Sep + cfDtl.Sep
        cfTot.Oct = cfTot.Oct + cfDtl.Oct
        cfTot.Nov = cfTot.Nov + cfDtl.Nov
        cfTot.Dec = cfTot.Dec + cfDtl.Dec
    End Sub

End Class
End Namespace
