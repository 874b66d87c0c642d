' Builds in-memory row lists for the balance sheet, bank reconciliation history, employee listing,
' inventory and cash reconciliation reports, mostly by projecting account balances from
' mgrGXBalances into report row objects with LINQ. Both balance sheet builders follow the same
' path. They fetch balances, and unless the depreciation rate is "N" they lower accumulated
' depreciation accounts through Merge with a callback, lower the current earnings balance and call
' UpdateTotals. They then call RemoveZeros and keep only asset, liability and equity accounts. The
' class code of each row (H, T, D, P, S) and the summary flag decide which column an amount lands
' in.
Imports AECollectionUtilities
Imports AECollectionUtilities.DictionaryExtensions

Partial Friend Class utlRptLinq


#Region " ----------- BALANCE SHEET ----------- "
    ''' <summary>
    ''' Returns balance sheet rows for the fiscal year containing dteAsAt, one per asset, liability
    ''' or equity balance, sorted by account number. Each amount starts in Col1 and the class-code
    ''' pass below may move it to Col2. A strDepRate of "N" skips every depreciation adjustment; any
    ''' other value is passed on to the depreciation calculations.
    ''' </summary>
    Friend Shared Function GetReportData_BalanceSheetSingleYear(ByVal blnSummary As Boolean, ByVal strDepRate As String, ByVal dteAsAt As Date) As List(Of clsLinqBalanceSheet)

        Dim dicBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(dteAsAt)

        Dim objCurFY As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dteAsAt)

        ' Depreciation Merge
        If strDepRate <> "N" Then

            ' The context serves only the depreciation query and is disposed once Merge returns.
            Using data As clsDbDataContext = glbConnections.Connection.CreateDataContext

                ' Each depreciation row and strDepRate go to MergeAccountBalanceDepreciation,
                ' which only lowers accumulated depreciation accounts of type C already present in
                ' dicBalances.
                dicBalances.Merge(QueryCCADepreciation(data, objCurFY.FiscalYearID).AsEnumerable,
                                  strDepRate,
                                  AddressOf MergeAccountBalanceDepreciation)

            End Using


            ' Indexing throws KeyNotFoundException if the current earnings account is not in
            ' dicBalances.
            Dim objEarningsBalance As clsGXAccountBalance = dicBalances(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID)

            With objEarningsBalance
                ' The expense total for the same rate and fiscal year comes off current earnings,
                ' so both accumulated depreciation (via the merge) and current earnings reflect
                ' depreciation at strDepRate.
                .Balance -= GetDepreciationExpenseTotal(strDepRate, objCurFY.FiscalYearID)
            End With

            ' Called after both adjustments so it works from the adjusted balances.
            mgrGXBalances.UpdateTotals(dicBalances)

        End If

        ' Runs whether or not depreciation was merged, and before the category filter.
        mgrGXBalances.RemoveZeros(dicBalances, False)

        ' ======================= LINQ: FILTER AND TRANSFORM
        Dim q = From objBalance In dicBalances.Values
                Where objBalance.AccountCategory = genmAccountCategory.Assets Or
                      objBalance.AccountCategory = genmAccountCategory.Liabilities Or
                      objBalance.AccountCategory = genmAccountCategory.Equity
                Select New clsLinqBalanceSheet() With {.AccountID = objBalance.AccountID,
                                                       .AccountNumber = objBalance.AccountNumber,
                                                       .Col1 = objBalance.Balance,
                                                       .ClassCode = objBalance.ClassCode,
                                                       .Description = objBalance.Description,
                                                       .Category = objBalance.AccountCategory}

        ' ======================= SORT
        If blnSummary = True Then
            ' Summary mode drops S rows entirely, so the S case in the loop below only matters for
            ' the detailed report.
            q = From obj In q
                Where obj.ClassCode <> "S"
                Order By obj.AccountNumber

        Else
            q = From obj In q
                Order By obj.AccountNumber

        End If

        ' The query is deferred and its Select creates new row objects on each enumeration, so it
        ' is materialised once here. The loop below must change these list items rather than
        ' enumerate q again.
        Dim lstFinal As List(Of clsLinqBalanceSheet) = q.ToList

        ' ======================= Adjust Values Depending On Class
        Dim strClass As String = String.Empty
        ' Set by an H row and cleared by the next T row. Because rows are sorted by account
        ' number, D, P and S rows numbered between an H and its T count as inside that group and
        ' keep their amount in Col1.
        Dim blnBetweenTotAndDetail As Boolean = False

        ' Example: rows H 1000, D 1010 with 500, T 1090 with 800 and D 2000 with 300 give 1010
        ' Col1 500; 1090 Col2 800 and Col1 0; 2000 Col2 300 and Col1 0, because 2000 comes after
        ' the T that cleared the flag.
        For Each objBal As clsLinqBalanceSheet In lstFinal

            strClass = objBal.ClassCode

            ' "H" rows only switch the flag; a "T" row switches it back and, like a row outside a
            ' group, takes its total to Col2, which the group and report totals add. Any other class
            ' code is left as is.
            Select Case strClass
                Case "H"
                    blnBetweenTotAndDetail = True
                    Continue For

                Case "T"
                    blnBetweenTotAndDetail = False
                    objBal.Col2 = objBal.Col1
                    objBal.Col1 = 0
                    Continue For

                Case "D"
                    ' Total detail
                    If blnBetweenTotAndDetail = True Then
                        ' Detail inside a group stays in Col1.
                        Continue For

                    Else
                        objBal.Col2 = objBal.Col1
                        objBal.Col1 = 0
                    End If

                Case "P"
                    ' Total Total
                    If blnBetweenTotAndDetail = False And blnSummary Then
                        objBal.Col2 = objBal.Col1
                        objBal.Col1 = 0
                    End If

                Case "S"
                    ' Reached only in the detailed report, since summary mode has already filtered
                    ' S rows out; outside a group the amount moves to Col2.
                    If blnBetweenTotAndDetail = False And blnSummary = False Then
                        objBal.Col2 = objBal.Col1
                        objBal.Col1 = 0
                    End If

            End Select

        Next

        Return lstFinal

    End Function

    ''' <summary>
    ''' Given a class code, this will of the amount specified will go to column 2
    ''' </summary>
    ''' <param name="amount"></param>
    ''' <param name="classCode"></param>
    ''' <returns></returns>
    ''' <remarks>This is only for BS report</remarks>
    Private Shared Function GetCol2ValueFromClass(ByVal amount As Decimal, ByVal classCode As String) As Decimal

        ' H and T return the amount; every other class code, including an unknown one, returns 0.
        Select Case classCode
            Case "H", "T"
                Return amount

        End Select

        Return 0

    End Function

    ''' <summary>
    ''' Given a class code, will the amount specified will go to column 1 (depending on if report is summary or not)
    ''' </summary>
    ''' <param name="amount"></param>
    ''' <param name="classCode"></param>
    ''' <param name="blnSummary"></param>
    ''' <returns></returns>
    ''' <remarks>No need to worry about H and T since their amount will always be zero</remarks>
    Private Shared Function GetCol1ValueFromClass(ByVal amount As Decimal, ByVal classCode As String, ByVal blnSummary As Boolean) As Decimal

        ' P keeps its amount only in summary mode, while D, S and any other code always keep it.
        Select Case classCode
            Case "H", "T"
                Return 0
            Case "P"
                If blnSummary = True Then
                    Return amount
                End If
                Return 0
            Case Else
                ' D & S
                Return amount

        End Select

    End Function

    ''' <summary>
    ''' This converts depending on whether it's default, summary, or not.
    ''' </summary>
    ''' <param name="amount"></param>
    ''' <param name="classCode"></param>
    ''' <param name="blnSummary"></param>
    ''' <returns></returns>
    ''' <remarks>Because default does not have any P tots, it will return 0. and since it only checks for P tots, H and T totals will not get affected.</remarks>
    Private Shared Function GetBalanceFromClass(ByVal amount As Decimal, ByVal classCode As String, ByVal blnSummary As Boolean) As Decimal

        ' Unlike GetCol1ValueFromClass, T rows keep their amount here; only H rows, and P rows
        ' outside summary mode, become 0. Example: amount 800 with class P gives 800 when
        ' blnSummary is True, else 0.
        Select Case classCode
            Case "H"
                Return 0
            Case "P"
                If blnSummary = True Then
                    Return amount
                End If
                Return 0
            Case Else
                ' D & S goes through
                Return amount

        End Select

    End Function

    ''' <summary>
    ''' Used for account balance dictionary, merges account balance with cca depreciation
    ''' </summary>
    ''' <param name="dicDest"></param>
    ''' <param name="objCCADep"></param>
    ''' <param name="strDepRate"></param>
    ''' <remarks></remarks>
    Private Shared Sub MergeAccountBalanceDepreciation(ByVal dicDest As IDictionary(Of String, clsGXAccountBalance), ByVal objCCADep As clsLinqCCADepreciation, ByVal strDepRate As String)

        ' A depreciation row whose accumulated depreciation account is absent from the balances,
        ' or is not of type C, leaves the dictionary unchanged.
        If dicDest.ContainsKey(objCCADep.AccumulatedDepreciationAccountID) Then

            If dicDest(objCCADep.AccumulatedDepreciationAccountID).TypeCode = "C" Then

                With dicDest(objCCADep.AccumulatedDepreciationAccountID)

                    ' The Col19_ClaimCCA value is taken off the balance, computed with the row's
                    ' own FiscalYearID and the caller's rate. Several rows naming the same account
                    ' each subtract their own claim.
                    .Balance -= mgrGXCapitalAssets.GetDepreciationForClass(objCCADep, objCCADep.FiscalYearID, strDepRate).Col19_ClaimCCA

                End With

            End If

        End If

    End Sub

    ''' <summary>
    ''' Returns one row per asset, liability or equity account seen in any of up to five fiscal
    ''' years, with each year's balance in its own column, sorted by account number; summary mode
    ''' drops S rows.
    ''' </summary>
    Friend Shared Function GetReportData_BalanceSheetFiveYear(ByVal blnSummary As Boolean, ByVal strDepRate As String) As List(Of clsLinqBalanceSheet)

        ' One context serves the depreciation query for every year and is disposed after the
        ' result list is built, even though Return sits inside the Using.
        Using data As clsDbDataContext = glbConnections.Connection.CreateDataContext

            ' Get last 5 fiscal years
            Dim lstFYs As List(Of clsGXFiscalYears) = mgrGXFiscalYears.GetFiscalYearsUpToCurrent.Take(5).ToList

            Dim dicBalances As Dictionary(Of String, clsGXAccountBalance)

            Dim dic As New Dictionary(Of String, clsLinqBalanceSheet)

            ' The first fiscal year in lstFYs fills Col5 and the fifth fills Col1. With fewer than
            ' five years, the remaining columns keep whatever value a new clsLinqBalanceSheet
            ' starts with.
            For iYear As Integer = 0 To lstFYs.Count - 1

                ' dicBalances is fetched again for each year, so depreciation adjustments never
                ' carry from one year into the next.
                dicBalances = mgrGXBalances.GetAccountBalances(lstFYs(iYear))

                ' Depreciation merge
                If strDepRate <> "N" Then

                    dicBalances.Merge(QueryCCADepreciation(data, lstFYs(iYear).FiscalYearID).AsEnumerable,
                                     strDepRate,
                                     AddressOf MergeAccountBalanceDepreciation)

                    ' Throws KeyNotFoundException if that year's balances lack the current
                    ' earnings account.
                    Dim objEarningsBalance As clsGXAccountBalance = dicBalances(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID)

                    With objEarningsBalance
                        .Balance -= GetDepreciationExpenseTotal(strDepRate, lstFYs(iYear).FiscalYearID)
                    End With

                    mgrGXBalances.UpdateTotals(dicBalances)


                End If

                mgrGXBalances.RemoveZeros(dicBalances, False)

                ' Filter and transform by A/L/E
                Dim q = From objBalance In dicBalances.Values
                        Where objBalance.AccountCategory = genmAccountCategory.Assets Or
                              objBalance.AccountCategory = genmAccountCategory.Liabilities Or
                              objBalance.AccountCategory = genmAccountCategory.Equity

                ' Merge into a new collection
                dic.Merge(q.AsEnumerable,
                          iYear,
                          blnSummary,
                          AddressOf MergeBalanceSheetFiveYear)

            Next

            ' Unlike the single-year report, no H/T pass follows; GetBalanceFromClass has already
            ' zeroed H rows and, outside summary mode, P rows.
            If blnSummary = True Then

                Return (From q In dic.Values.AsQueryable
                        Where q.ClassCode <> "S"
                        Order By q.AccountNumber).ToList

            Else

                Return (From q In dic.Values.AsQueryable
                        Order By q.AccountNumber).ToList

            End If


        End Using


    End Function

    ''' <summary>
    ''' Account number, description, category and class code come from the first year in which the
    ''' account appears. Later years only fill their own column, and an account missing in a year
    ''' leaves that column untouched.
    ''' </summary>
    Private Shared Sub MergeBalanceSheetFiveYear(ByVal dicDest As IDictionary(Of String, clsLinqBalanceSheet), ByVal objBalance As clsGXAccountBalance, ByVal intFiscal As Integer, ByVal blnSummary As Boolean)

        If dicDest.ContainsKey(objBalance.AccountID) = False Then
            ' Add new object
            dicDest.Add(objBalance.AccountID,
                        New clsLinqBalanceSheet() With {.AccountID = objBalance.AccountID,
                                                        .AccountNumber = objBalance.AccountNumber,
                                                        .Category = objBalance.AccountCategory,
                                                        .ClassCode = objBalance.ClassCode,
                                                        .Description = objBalance.Description})

        End If

        ' intFiscal is the loop index from GetReportData_BalanceSheetFiveYear; values outside 0 to
        ' 4 set no column.
        Select Case intFiscal
            Case 0
                dicDest(objBalance.AccountID).Col5 = GetBalanceFromClass(objBalance.Balance, objBalance.ClassCode, blnSummary)
            Case 1
                dicDest(objBalance.AccountID).Col4 = GetBalanceFromClass(objBalance.Balance, objBalance.ClassCode, blnSummary)
            Case 2
                dicDest(objBalance.AccountID).Col3 = GetBalanceFromClass(objBalance.Balance, objBalance.ClassCode, blnSummary)
            Case 3
                dicDest(objBalance.AccountID).Col2 = GetBalanceFromClass(objBalance.Balance, objBalance.ClassCode, blnSummary)
            Case 4
                dicDest(objBalance.AccountID).Col1 = GetBalanceFromClass(objBalance.Balance, objBalance.ClassCode, blnSummary)
        End Select

    End Sub
#End Region

#Region " ----------- BANK RECONCILIATION "

    Friend Shared Function GetReportData_TempBankRecHistory(ByVal lstBankRecDetails As List(Of clsGXBankRecDetails)) As List(Of clsLinqBankRecHistory)

        Using db As clsDbDataContext = glbConnections.Connection.CreateDataContext

            ' Copies each reconciliation detail into a history row, then orders by ItemCleared
            ' descending, transaction date and audit number; the source list itself is not
            ' reordered.
            Return (From objBankRec In lstBankRecDetails.ConvertAll(Of clsLinqBankRecHistory)(
                        Function(X)
                            Return New clsLinqBankRecHistory() With {.Amount = X.Amount,
                                                                     .Audit = X.AuditNumber,
                                                                     .Column = X.Column,
                                                                     .Description = X.Description,
                                                                     .ItemCleared = X.ItemCleared,
                                                                     .Reference = X.Reference,
                                                                     .TransactionDate = X.TransactionDate}
                        End Function).AsQueryable
                    Order By objBankRec.ItemCleared Descending, objBankRec.TransactionDate, objBankRec.Audit).ToList

        End Using

    End Function

#End Region

#Region " ------------- EMPLOYEES -------------- "
    Friend Shared Function GetReportData_EmployeeListingSummary(ByVal lstEmpIDs As List(Of String)) As List(Of clsGXEmployees)

        Using con As clsDbDataContext = glbConnections.Connection.CreateDataContext

            ' An empty lstEmpIDs matches no employee and yields an empty list. ToList runs inside
            ' the Using, so the query executes before the context is disposed.
            Return (From objEmployee As clsGXEmployees In con.Employees
                    Where lstEmpIDs.Contains(objEmployee.EmployeeID)
                    Order By objEmployee.LastName, objEmployee.FirstName, objEmployee.EmployeeNumber).ToList

        End Using
    End Function
#End Region

#Region " ------------ INVENTORY -------------- "
    Friend Shared Function GetReportData_InventorySummary(ByVal objFilter As clsReportInventoryFilter) As List(Of clsLinqInventory)

        Dim objBalances As ICollection(Of clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(objFilter.EndDate).Values

        ' Only postable accounts of type V are reported, with values as of the filter's end date.
        Dim q = From bal In objBalances
                Where bal.TypeCode = "V" And bal.IsPostable
                Select New clsLinqInventory() With {.AccountID = bal.AccountID,
                                                        .AccountNumber = bal.AccountNumber,
                                                        .AccountDescription = bal.Description,
                                                        .QuantityLabel = bal.QuantityLabel,
                                                        .AverageUnitValue = bal.AvgUnitValue,
                                                        .EndBal = bal.Balance,
                                                        .EndQty = bal.Quantity}

        ' Hide Zeros
        If objFilter.ShowZero = False Then

            ' Rows are dropped on a zero balance even if their quantity is non-zero.
            q = From X In q
                Where X.EndBal <> 0

        End If

        ' >> Filter from here

        Select Case objFilter.FilterBy

            Case clsReportInventoryFilter.enmFilterBy.AccountNumber
                ' Each predicate is called per row during ToList; any FilterBy value other than
                ' these two leaves the rows unfiltered.
                q = q.Where(AddressOf objFilter.AccountNumber_Predicate)

            Case clsReportInventoryFilter.enmFilterBy.AccountRange
                q = q.Where(AddressOf objFilter.AccountRange_Predicate)

        End Select

        Return q.ToList


    End Function

    ''' <summary>
    ''' Returns one opening row per account whose balance for strAgristabilityCommodityID has a
    ''' non-zero quantity, valued at the end of the day before dtmStartDate. A start date on or
    ''' before the beginning of the first valid fiscal year returns an empty list.
    ''' </summary>
    Private Shared Function GetReportData_AdvancedInventoryOpeningBalance(ByVal strAgristabilityCommodityID As String, ByVal dtmStartDate As DateTime) As List(Of clsLinqAdvancedInventory)
        Dim lstAdvInv As New List(Of clsLinqAdvancedInventory)

        If dtmStartDate > mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin Then
            Dim dtmDayBeforeStartDate As Date = DateAdd(DateInterval.Day, -1, dtmStartDate)
            'Account balances ending day before start date adjusted to start date

            'Get all accounts
            Dim dicAccts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary
            Dim dicAcctBals As Dictionary(Of String, clsGXAccountBalanceAgristability) = mgrGXBalances.GetAccountBalancesAgristability(dtmDayBeforeStartDate)
            ' The same description, built from the day-before date, is shared by every opening
            ' row.
            Dim strDescription As String = utlMsg.GetString(915488197, dtmDayBeforeStartDate.ToShortDateString, "", "")

            ' Change and ending amounts are both set to the day-before balance and quantity, and
            ' the transaction fields are left empty or Nothing.
            For Each objAcctBalAgr As clsGXAccountBalanceAgristability In dicAcctBals.Values
                ' Looked up before the commodity test, so every balance's account must exist in
                ' dicAccts or Item throws KeyNotFoundException.
                Dim objAcct As clsGXAccounts = dicAccts.Item(objAcctBalAgr.AccountID)

                'Only add account if current selected commodity is the same as the account for the current balance
                If objAcctBalAgr.AgriStabilityCommodityID = strAgristabilityCommodityID AndAlso objAcctBalAgr.Quantity <> 0 Then
                    'Add as starting account balance if there are quantities
                    lstAdvInv.Add(New clsLinqAdvancedInventory() With {.AccountID = objAcctBalAgr.AccountID,
                                                                .AccountNumber = objAcct.AccountNumber,
                                                                .AgriStabilityCommodityID = objAcctBalAgr.AgriStabilityCommodityID,
                                                                .ChgBal = objAcctBalAgr.Balance,
                                                                .ChgQty = objAcctBalAgr.Quantity,
                                                                .Description = strDescription,
                                                                .EndBal = objAcctBalAgr.Balance,
                                                                .EndQty = objAcctBalAgr.Quantity,
                                                                .GradeText = mgrGXAgriStabilityCommodities.GetByKey(objAcctBalAgr.AgriStabilityCommodityID).Description,
                                                                .InventoryTransactionType = Nothing,
                                                                .TransactionDate = Nothing,
                                                                .TransactionDetailID = String.Empty,
                                                                .TransactionID = String.Empty,
                                                                .AuditNumber = Nothing})
                End If
            Next
        End If
        Return lstAdvInv


    End Function

#End Region

#Region " --------------- FORECAST FINANCIAL --------------- "

    ''' <summary>
    ''' Both account bounds are inclusive, so a start account above the end account returns an empty
    ''' list. Balances come from GetAccountBalancesCash for the period from dteStartDate to
    ''' dteEndDate.
    ''' </summary>
    Friend Shared Function GetReportData_CashReconcilliation(ByVal dteStartDate As Date, ByVal dteEndDate As Date, ByVal intStartAccount As Integer, ByVal intEndAccount As Integer) As List(Of clsLinqCashReconciliation)

        Dim objBalances As ICollection(Of clsGXAccountBalance) = mgrGXBalances.GetAccountBalancesCash(dteStartDate, dteEndDate).Values

        Return (From objBalance In objBalances
                Where objBalance.AccountNumber >= intStartAccount And objBalance.AccountNumber <= intEndAccount
                Select New clsLinqCashReconciliation() With {.AccountNumber = objBalance.AccountNumber,
                                                             .AccountType = objBalance.AccountTypeDescription,
                                                             .Description = objBalance.Description,
                                                             .Accrual = objBalance.Balance,
                                                             .Charges = objBalance.Charges,
                                                             .Payments = objBalance.Payments,
                                                             .Cash = objBalance.CashBalance}).ToList

    End Function

#End Region

End Class
