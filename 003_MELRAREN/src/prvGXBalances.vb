' Computes ledger balances by building SQL over Accounts, Transactions and TransactionDetails,
' reading the grouped rows into balance objects and combining them in memory. GetAccountBalances
' is the main path: it loads the chart of accounts, overlays signed period sums, folds income and
' expense into retained and current earnings, replaces the receivable and payable balances, and
' then calls UpdateTotals to fill heading and total rows. Other public methods post-process that
' dictionary or produce contact, cash-flow and commodity figures from their own queries. Three
' shared caches hold period sums and receivable/payable balances keyed by date-range strings. They
' are wiped whole when the connection's file changes, and cleared selectively by the
' CacheEventPre/CacheEvent hooks, which must be called around transaction and detail edits for
' cached sums to stay current.
Imports AEF.Types

Friend Class prvGXBalances

    ''' <summary>
    ''' Cache entry for a whole-ledger period sum with no account filter. Key repeats the dictionary
    ''' key so ClearByDate can remove the entry, MinDate and MaxDate let ClearByDate test whether a
    ''' changed transaction date falls inside the range, and Records is the per-account dictionary
    ''' handed back on a hit.
    ''' </summary>
    Private Class clsAccountBalancesCache
        Public Key As String
        Public MinDate As DateTime
        Public MaxDate As DateTime
        Public Records As Dictionary(Of String, clsGXAccountBalance)
    End Class

    ''' <summary>
    ''' Cache entry for a period sum restricted to one account. AccountID lets CacheEvent for a
    ''' transaction detail drop every entry for that account regardless of dates.
    ''' TransactionIDToExclude is stored on the entry, while the detail-type filter exists only
    ''' inside Key.
    ''' </summary>
    Private Class clsTransactionTotalCache
        Public Key As String
        Public MinDate As DateTime
        Public MaxDate As DateTime
        Public AccountID As String
        Public TransactionIDToExclude As String
        Public Records As Dictionary(Of String, clsGXAccountBalance)
    End Class

    ''' <summary>
    ''' Cache entry for one receivable or payable balance over a date range; the single Decimal is
    ''' what GetARAPBalance returns on a hit.
    ''' </summary>
    Private Class clsARAPBalancesCache
        Public Key As String
        Public MinDate As DateTime
        Public MaxDate As DateTime
        Public AccountID As String
        Public Balance As Decimal
    End Class

    Private Class clsFMVCapitalAssets
        Public BookValueAccountId As String
        Public CapitalAssetID As String
        Public Year As Integer
        Public Month As Integer
        Public TotalValue As Decimal
    End Class

    ''' <summary>
    ''' File name of the connection the caches were filled from. CheckDb compares it with the live
    ''' connection and wipes all three caches when it differs, so sums read from one database file
    ''' are not served for another.
    ''' </summary>
    Private Shared mstrDatabase As String
    ''' <summary>
    ''' Gates both reading and writing of the period-sum and receivable/payable caches; when False
    ''' every request goes to the database.
    ''' </summary>
    Private Shared mblnUseCache As Boolean = True
    ''' <summary>
    ''' Keyed by "min|max|account|excluded transaction|detail type" built with Date.ToString, so the
    ''' key text follows the current culture's date format. Entries here always have an empty
    ''' account segment.
    ''' </summary>
    Private Shared mdicAccountBalanceCache As Dictionary(Of String, clsAccountBalancesCache) = New Dictionary(Of String, clsAccountBalancesCache)
    ''' <summary>
    ''' Same key format as the whole-ledger cache, holding only entries whose account segment is
    ''' filled.
    ''' </summary>
    Private Shared mdicTransactionTotalCache As Dictionary(Of String, clsTransactionTotalCache) = New Dictionary(Of String, clsTransactionTotalCache)
    ''' <summary>
    ''' Keyed by "min|max|account" with no transaction or detail-type segments, since the
    ''' receivable/payable query takes neither.
    ''' </summary>
    Private Shared mdicARAPBalanceCache As Dictionary(Of String, clsARAPBalancesCache) = New Dictionary(Of String, clsARAPBalancesCache)

    ''' <summary>
    ''' Detail-type literals quoted once with utlData.DbString and spliced into several queries. The
    ''' payment queries join on mstrH and mstrY for the payment lines and on mstrG and mstrX for the
    ''' charge lines of the transaction being paid off.
    ''' </summary>
    Private Shared mstrG As String = utlData.DbString("G")
    Private Shared mstrH As String = utlData.DbString("H")
    Private Shared mstrX As String = utlData.DbString("X")
    Private Shared mstrY As String = utlData.DbString("Y")

    Private Enum menmARAP
        Receivables
        Payables
    End Enum

    ''' <summary>
    ''' Further quoted detail types, used only by the contact balance query for the two credit-note
    ''' sums.
    ''' </summary>
    Private Shared mstrCNC As String = utlData.DbString("4")
    Private Shared mstrCNA As String = utlData.DbString("5")

    ''' <summary>
    ''' Replaces the three dictionaries with new ones rather than clearing them, then records the
    ''' current connection's file name; with no connection open the stored name becomes
    ''' String.Empty.
    ''' </summary>
    Public Shared Sub ClearCache()

        mdicAccountBalanceCache = New Dictionary(Of String, clsAccountBalancesCache)
        mdicTransactionTotalCache = New Dictionary(Of String, clsTransactionTotalCache)
        mdicARAPBalanceCache = New Dictionary(Of String, clsARAPBalancesCache)

        If glbConnections.Connection Is Nothing Then
            mstrDatabase = String.Empty
        Else
            mstrDatabase = glbConnections.Connection.FileName
        End If

    End Sub

    ''' <summary>
    ''' Called at the start of every cache read and write. It reads
    ''' glbConnections.Connection.FileName without a Nothing check, so a connection must be open
    ''' before any cached balance is requested.
    ''' </summary>
    Private Shared Sub CheckDb()
        If Not mstrDatabase = glbConnections.Connection.FileName Then ClearCache()
    End Sub

    ''' <summary>
    ''' Looks up the stored copy of the transaction by ID, so it must run while the database still
    ''' holds the previous version; caches covering the old date are then dropped, and CacheEvent
    ''' afterwards drops those covering the new date. A transaction not yet stored yields Nothing
    ''' and nothing is cleared.
    ''' </summary>
    Public Shared Sub CacheEventPre(ByVal objTransaction As clsGXTransactions)

        Dim objTransactionCurrent As clsGXTransactions

        objTransactionCurrent = prvGXTransactions.GetByKey(objTransaction.TransactionID)

        If Not objTransactionCurrent Is Nothing Then
            ClearByDate(objTransactionCurrent.TransactionDate)
        End If

    End Sub

    ''' <summary>
    ''' Clears by the date the transaction carries now; together with CacheEventPre, a date change
    ''' invalidates both the old and the new periods.
    ''' </summary>
    Public Shared Sub CacheEvent(ByVal objTransaction As clsGXTransactions)

        ClearByDate(objTransaction.TransactionDate)

    End Sub


    ''' <summary>
    ''' Removes every whole-ledger cache entry whose inclusive MinDate to MaxDate range contains the
    ''' date; single-account and receivable/payable entries are handled by the detail events. For
    ''' example an entry covering a full fiscal year is dropped by a change dated inside it, while
    ''' an entry ending the day before that change is kept.
    ''' </summary>
    Private Shared Sub ClearByDate(ByVal dtmTransactionDate As Date)

        Dim lstRemoval As List(Of String)
        Dim obje As clsAccountBalancesCache

        ' Keys are gathered first and removed afterwards because removing from a Dictionary while
        ' enumerating its Values throws InvalidOperationException.
        lstRemoval = New List(Of String)

        For Each obje In mdicAccountBalanceCache.Values
            If obje.MinDate <= dtmTransactionDate And
               obje.MaxDate >= dtmTransactionDate Then
                lstRemoval.Add(obje.Key)
            End If

        Next

        For Each strKey In lstRemoval
            mdicAccountBalanceCache.Remove(strKey)
        Next

    End Sub

    Public Shared Sub CacheEventPre(ByVal objTransactionDetail As clsGXTransactionDetails)

        ' Clears by the detail as it is in the database, so a move to another account also drops
        ' the totals of the old account; CacheEvent covers the new one.
        Dim objTransactionDetailCurrent As clsGXTransactionDetails = prvGXTransactionDetails.GetByKey(objTransactionDetail.TransactionDetailID)
        If Not objTransactionDetailCurrent Is Nothing Then CacheEvent(objTransactionDetailCurrent)

    End Sub

    ''' <summary>
    ''' Invalidates caches affected by a detail posted to an account. Single-account period sums for
    ''' the detail's account are dropped whatever their date range, excluded transaction or detail
    ''' type.
    ''' </summary>
    Public Shared Sub CacheEvent(ByVal objTransactionDetail As clsGXTransactionDetails)

        Dim obj As clsTransactionTotalCache
        Dim objARAPBalancesCache As clsARAPBalancesCache
        Dim objTransaction As clsGXTransactions
        Dim lstRemoval As List(Of String)

        lstRemoval = New List(Of String)

        For Each obj In mdicTransactionTotalCache.Values
            If obj.AccountID = objTransactionDetail.AccountID Then
                lstRemoval.Add(obj.Key)
            End If
        Next

        For Each strKey In lstRemoval
            mdicTransactionTotalCache.Remove(strKey)
        Next

        lstRemoval = New List(Of String)

        ' A receivable/payable entry is dropped only when its account is the configured receivable
        ' or payable account, equals the detail's account, and its range contains the parent
        ' transaction's date.
        For Each objARAPBalancesCache In mdicARAPBalanceCache.Values
            If objARAPBalancesCache.AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID And
               objARAPBalancesCache.AccountID <> mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then
                Continue For
            End If

            ' The parent transaction is fetched only after the receivable/payable filter passes,
            ' and again for each remaining cache entry.
            objTransaction = objTransactionDetail.GetTransaction

            If objARAPBalancesCache.MinDate <= objTransaction.TransactionDate And
               objARAPBalancesCache.MaxDate >= objTransaction.TransactionDate And
               objARAPBalancesCache.AccountID = objTransactionDetail.AccountID Then
                lstRemoval.Add(objARAPBalancesCache.Key)
            End If
        Next

        For Each strKey In lstRemoval
            mdicARAPBalanceCache.Remove(strKey)
        Next

    End Sub

    ''' <summary>
    ''' Looks up a cached period sum and on a hit replaces dic with the cached dictionary itself
    ''' rather than a copy, so callers must not change the records they get back. A filled account
    ''' ID selects the single-account cache and an empty one the whole-ledger cache, mirroring
    ''' PutAccountBalanceCache. Returns False on a miss and leaves dic as passed in.
    ''' </summary>
    Private Shared Function GetAccountBalanceCache(ByRef dic As Dictionary(Of String, clsGXAccountBalance), ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal strAccountID As String, ByVal strTransactionIDToExclude As String, ByVal strTransactionDetailType As String) As Boolean

        Dim strKey As String


        CheckDb()

        ' For account "A1" with no exclusion or detail type the key is "<min>|<max>|A1||"; the
        ' separators stay in place, so the same call with a detail type set produces a different
        ' key.
        strKey = dtmMinDate.ToString & "|" &
                 dtmMaxDate.ToString & "|" &
                 strAccountID & "|" &
                 strTransactionIDToExclude & "|" &
                 strTransactionDetailType

        If Not strAccountID = String.Empty Then
            If mdicTransactionTotalCache.ContainsKey(strKey) Then
                dic = mdicTransactionTotalCache(strKey).Records
                Return True
            End If
        ElseIf mdicAccountBalanceCache.ContainsKey(strKey) Then
            dic = mdicAccountBalanceCache(strKey).Records
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' Stores dic by reference under the same key format GetAccountBalanceCache reads.
    ''' Single-account results go to the transaction-total cache with AccountID set so the detail
    ''' CacheEvent can find them; whole-ledger results go to the account-balance cache, where
    ''' ClearByDate finds them by range. An existing entry under the same key is overwritten.
    ''' </summary>
    Private Shared Sub PutAccountBalanceCache(ByRef dic As Dictionary(Of String, clsGXAccountBalance), ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal strAccountID As String, ByVal strTransactionIDToExclude As String, ByVal strTransactionDetailType As String)

        Dim obj As clsTransactionTotalCache
        Dim objTransactionTotalCache As clsAccountBalancesCache
        Dim strKey As String

        CheckDb()

        strKey = dtmMinDate.ToString & "|" &
                 dtmMaxDate.ToString & "|" &
                 strAccountID & "|" &
                 strTransactionIDToExclude & "|" &
                 strTransactionDetailType

        If Not strAccountID = String.Empty Then
            obj = New clsTransactionTotalCache
            obj.Key = strKey
            obj.MinDate = dtmMinDate
            obj.MaxDate = dtmMaxDate
            obj.AccountID = strAccountID
            obj.TransactionIDToExclude = strTransactionIDToExclude
            obj.Records = dic
            mdicTransactionTotalCache(strKey) = obj
            Return
        End If

        objTransactionTotalCache = New clsAccountBalancesCache
        objTransactionTotalCache.Key = strKey
        objTransactionTotalCache.MinDate = dtmMinDate
        objTransactionTotalCache.MaxDate = dtmMaxDate
        objTransactionTotalCache.Records = dic
        mdicAccountBalanceCache(strKey) = objTransactionTotalCache

    End Sub

    ''' <summary>
    ''' Returns per-account signed sums of amount and quantity for transactions dated in the
    ''' inclusive range, optionally for one account, without one transaction, or for one detail
    ''' type. Accounts with no qualifying detail lines are absent from the result, which is why
    ''' callers test ContainsKey. On a cache hit the dictionary created above is discarded in favour
    ''' of the cached one.
    ''' </summary>
    Private Shared Function GetAccountBalancesDictionary(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, Optional ByVal strAccountID As String = "", Optional ByVal strTransactionIDToExclude As String = "", Optional ByVal strTransactionDetailType As String = "") As Dictionary(Of String, clsGXAccountBalance)

        Dim dic As Dictionary(Of String, clsGXAccountBalance)
        Dim obj As clsGXAccountBalance
        Dim rdr As clsDbReader

        dic = New Dictionary(Of String, clsGXAccountBalance)

        If mblnUseCache Then If GetAccountBalanceCache(dic, dtmMinDate, dtmMaxDate, strAccountID, strTransactionIDToExclude, strTransactionDetailType) Then Return dic

        rdr = glbConnections.Connection.GetDataReader(GetAccountsBalancesSql(dtmMinDate, dtmMaxDate, strAccountID, strTransactionIDToExclude, strTransactionDetailType))
        Do While rdr.Read
            obj = MapToObjectAccountsBalances(rdr:=rdr)
            ' dic.Add would throw on a repeated AccountID; the query groups by AccountID, so each
            ' account arrives once.
            dic.Add(obj.AccountID, obj)
        Loop
        rdr.Close()

        If mblnUseCache Then PutAccountBalanceCache(dic, dtmMinDate, dtmMaxDate, strAccountID, strTransactionIDToExclude, strTransactionDetailType)

        Return dic

    End Function

    ''' <summary>
    ''' Each detail line is signed by its account number: accounts numbered 200000 to 499999 count
    ''' credits as positive, all others count debits as positive. For example a credit of 100 and a
    ''' debit of 30 on account 250000 sum to 70, while the same two lines on account 150000 sum to
    ''' -70. The NOT clause drops transactions flagged IsOpeningBalance unless their type is "O";
    ''' that excluded set is what GetHistoricalBalancesDictionary reads.
    ''' </summary>
    Private Shared Function GetAccountsBalancesSql(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, Optional ByVal strAccountID As String = "", Optional ByVal strTransactionIDToExclude As String = "", Optional ByVal strTransactionDetailType As String = "") As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount, "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts], "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
        strSQL = strSQL & "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
        strSQL = strSQL & "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & ") AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "

        ' The filter applies before grouping, so every detail line of that transaction is left out
        ' of every account's sum.
        If Not strTransactionIDToExclude = String.Empty Then
            strSQL = strSQL & " AND [Transactions].[TransactionID] <> " & utlData.DbString(strTransactionIDToExclude) & " "
        End If

        If Not strTransactionDetailType = String.Empty Then
            strSQL = strSQL & " AND [TransactionDetails].[TransactionDetailType] = " & utlData.DbString(strTransactionDetailType) & " "
        End If

        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [Accounts].[AccountID] "
        ' HAVING filters the groups rather than the detail rows; the result is still at most one
        ' row, for the requested account.
        If Not strAccountID = String.Empty Then
            strSQL = strSQL & "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
        End If

        Return strSQL

    End Function

    ''' <summary>
    ''' Copies a cached receivable/payable balance into decBalance on a hit; on a miss returns False
    ''' and leaves decBalance unchanged.
    ''' </summary>
    Private Shared Function GetARAPBalanceCache(ByRef decBalance As Decimal, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal strAccountID As String) As Boolean

        Dim strKey As String

        CheckDb()

        strKey = dtmMinDate.ToString & "|" &
                 dtmMaxDate.ToString & "|" &
                 strAccountID


        If mdicARAPBalanceCache.ContainsKey(strKey) Then
            decBalance = mdicARAPBalanceCache(strKey).Balance
            Return True
        End If

        Return False

    End Function

    ''' <summary>
    ''' The balance is copied into a new entry, overwriting any entry with the same key.
    ''' </summary>
    Private Shared Sub PutARAPBalanceCache(ByRef decBalance As Decimal, ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal strAccountID As String)

        Dim objARAPBalancesCache As clsARAPBalancesCache
        Dim strKey As String

        CheckDb()

        strKey = dtmMinDate.ToString & "|" &
                 dtmMaxDate.ToString & "|" &
                 strAccountID


        objARAPBalancesCache = New clsARAPBalancesCache
        objARAPBalancesCache.Key = strKey
        objARAPBalancesCache.MinDate = dtmMinDate
        objARAPBalancesCache.MaxDate = dtmMaxDate
        objARAPBalancesCache.AccountID = strAccountID
        objARAPBalancesCache.Balance = decBalance
        mdicARAPBalanceCache(strKey) = objARAPBalancesCache

    End Sub

    ''' <summary>
    ''' Resolves the configured receivable or payable account, then returns its signed balance for
    ''' the range, from cache when possible. The result is cached even when it is zero, so a repeat
    ''' call for the same range skips the query.
    ''' </summary>
    Private Shared Function GetARAPBalance(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal intARAP As menmARAP) As Decimal


        Dim curBalance As Decimal
        Dim strAccountID As String

        strAccountID = String.Empty
        Select Case intARAP
            Case menmARAP.Receivables
                strAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID
            Case menmARAP.Payables
                strAccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID
        End Select

        If mblnUseCache Then If GetARAPBalanceCache(curBalance, dtmMinDate, dtmMaxDate, strAccountID) Then Return curBalance

        curBalance = glbConnections.Connection.GetItemDecimal(GetARAPSql(dtmMinDate, dtmMaxDate, intARAP, strAccountID))

        If mblnUseCache Then PutARAPBalanceCache(curBalance, dtmMinDate, dtmMaxDate, strAccountID)

        Return curBalance

    End Function

    ''' <summary>
    ''' Receivables count debits as positive and payables count credits as positive, regardless of
    ''' account number. The exclusion is narrower than in GetAccountsBalancesSql: a non-"O"
    ''' transaction flagged IsOpeningBalance is dropped only when dated on or after the start of the
    ''' first valid fiscal year, so such transactions dated earlier still count here.
    ''' </summary>
    Private Shared Function GetARAPSql(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal intARAP As menmARAP, ByVal strAccountID As String) As String

        Dim strSQL As String
        Dim dtmCutoverDate As Date

        dtmCutoverDate = mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin

        strSQL = "SELECT  "
        Select Case intARAP
            Case menmARAP.Receivables
                strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END) * [TransactionDetails].[Amount]) AS SumAmount "
            Case Else
                strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END) * [TransactionDetails].[Amount]) AS SumAmount "
        End Select
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts], "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
        strSQL = strSQL & "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
        strSQL = strSQL & "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & " AND "
        strSQL = strSQL & "         [Transactions].[TransactionDate] >= " & utlData.DbString(dtmCutoverDate) & ") AND "
        strSQL = strSQL & "    [Accounts].[AccountID] = " & utlData.DbString(strAccountID)
        strSQL = strSQL & " GROUP BY "
        strSQL = strSQL & "    [Accounts].[AccountID] "

        Return strSQL

    End Function

    ''' <summary>
    ''' Returns an account's cumulative balance and quantity as at dtmAsAt as the sum of two period
    ''' sums: from the least recent fiscal year's start to the day before the as-at fiscal year
    ''' starts, and from that start to dtmAsAt. The first span's key does not depend on the day
    ''' within the year, so it is cached once and reused for every as-at date in the same fiscal
    ''' year.
    ''' </summary>
    Public Shared Function GetTransactionTotal(ByVal dtmAsAt As Date,
                                               ByVal strAccountID As String,
                                               Optional ByVal strTransactionIDToExclude As String = "",
                                               Optional ByVal strTransactionDetailType As String = "") As clsGXAccountBalance

        Dim dicFree As Dictionary(Of String, clsGXAccountBalance)
        Dim dicCurrentFiscal As Dictionary(Of String, clsGXAccountBalance)
        Dim objAccount As clsGXAccountBalance = Nothing
        Dim objFiscalYearCurrent As clsGXFiscalYears
        Dim objFiscalYearLeastRecent As clsGXFiscalYears

        objFiscalYearCurrent = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmAsAt)
        objFiscalYearLeastRecent = mgrGXFiscalYears.GetLeastRecentFiscalYear()

        ' Indexes the result directly, so an account ID missing from Accounts throws
        ' KeyNotFoundException.
        objAccount = GetAccountsDictionary(strAccountID)(strAccountID)
        ' When dtmAsAt falls in the least recent fiscal year, this range ends the day before it
        ' starts, so BETWEEN matches nothing and only the current-year sum counts.
        dicFree = GetAccountBalancesDictionary(objFiscalYearLeastRecent.FiscalYearBegin, DateAdd(DateInterval.Day, -1, objFiscalYearCurrent.FiscalYearBegin), strAccountID, strTransactionIDToExclude, strTransactionDetailType)
        dicCurrentFiscal = GetAccountBalancesDictionary(objFiscalYearCurrent.FiscalYearBegin, dtmAsAt, strAccountID, strTransactionIDToExclude, strTransactionDetailType)

        ' Balance, NetWorthBalance and Quantity start from the earlier span and the current year
        ' is added on top; an account with no details in either span keeps the values it was
        ' mapped with.
        If dicFree.ContainsKey(strAccountID) Then
            objAccount.Balance = dicFree(strAccountID).Balance
            objAccount.NetWorthBalance = dicFree(strAccountID).Balance
            objAccount.Quantity = dicFree(strAccountID).Quantity
        End If

        If dicCurrentFiscal.ContainsKey(strAccountID) Then
            objAccount.Balance += dicCurrentFiscal(strAccountID).Balance
            objAccount.NetWorthBalance += dicCurrentFiscal(strAccountID).Balance
            objAccount.Quantity += dicCurrentFiscal(strAccountID).Quantity
        End If

        Return objAccount

    End Function

    ''' <summary>
    ''' Builds the full chart of accounts with balances as at dtmMaxDate. Income, expense and, for
    ''' non-personal businesses, type P and D accounts show only the dtmMinDate to dtmMaxDate
    ''' activity; all other accounts show a cumulative balance. Earlier-year income and expense are
    ''' folded into retained earnings, selected-range income and expense into current earnings, and
    ''' historical opening amounts into retained earnings. Receivable and payable balances are then
    ''' recomputed by their own query before UpdateTotals fills headings and totals.
    ''' </summary>
    Public Shared Function GetAccountBalances(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, Optional blnIncludeCash As Boolean = False) As Dictionary(Of String, clsGXAccountBalance)

        Dim dic As Dictionary(Of String, clsGXAccountBalance)
        Dim dicFreeDates As Dictionary(Of String, clsGXAccountBalance)
        Dim dicCurrentFiscal As Dictionary(Of String, clsGXAccountBalance)
        Dim dicSelectedDates As Dictionary(Of String, clsGXAccountBalance)
        Dim dicHistoricals As Dictionary(Of String, clsGXAccountBalance)
        Dim dicCharges As Dictionary(Of String, Decimal) = Nothing
        Dim dicPayments As Dictionary(Of String, Decimal) = Nothing
        Dim dicFMVAssets As Dictionary(Of String, Decimal)
        Dim dicFMVCapitalAssets As Dictionary(Of String, Decimal)
        Dim objAccount As clsGXAccountBalance = Nothing
        Dim objFiscalYearCurrent As clsGXFiscalYears
        Dim objFiscalYearLeastRecent As clsGXFiscalYears
        Dim blnPersonal As Boolean

        ' Only business type "C" counts as personal; for it, type P and D accounts take the
        ' cumulative branch below instead of the period branch.
        blnPersonal = mgrGXBusinessInformation.Settings.TypeOfBusiness = "C"

        objFiscalYearCurrent = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmMaxDate)
        objFiscalYearLeastRecent = mgrGXFiscalYears.GetLeastRecentFiscalYear()

        dic = GetAccountsDictionary()
        ' The first two sums split time at the as-at fiscal year and add up to a cumulative
        ' balance; the third is the activity for the caller's range.
        dicFreeDates = GetAccountBalancesDictionary(objFiscalYearLeastRecent.FiscalYearBegin, DateAdd(DateInterval.Day, -1, objFiscalYearCurrent.FiscalYearBegin))
        dicCurrentFiscal = GetAccountBalancesDictionary(objFiscalYearCurrent.FiscalYearBegin, dtmMaxDate)
        dicSelectedDates = GetAccountBalancesDictionary(dtmMinDate, dtmMaxDate)
        dicHistoricals = GetHistoricalBalancesDictionary()

        If blnIncludeCash Then
            dicCharges = GetChargesDictionary(dtmMinDate, dtmMaxDate)
            dicPayments = GetPaymentsDictionary(dtmMinDate, dtmMaxDate)
        End If

        ' Only fair market values recorded for the same year and month as dtmMaxDate are
        ' considered.
        dicFMVAssets = GetFMVAssetsDictionary(dtmMaxDate)
        dicFMVCapitalAssets = prvGXCapitalAssets.GetFairMarketValues(dtmMaxDate)

        ' Each objAccount is the same object that dic(objAccount.AccountID) returns, so the
        ' assignments below update it in place.
        For Each objAccount In dic.Values

            If objAccount.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
               objAccount.AccountCategory = mgrGXStatic.genmAccountCategory.Expense Or
               (objAccount.TypeCode = "P" And Not blnPersonal) Or
               (objAccount.TypeCode = "D" And Not blnPersonal) Then

                ' Period accounts take only the selected-range sums and leave NetWorthBalance as
                ' mapped.
                If dicSelectedDates.ContainsKey(objAccount.AccountID) Then
                    dic(objAccount.AccountID).Balance = dicSelectedDates(objAccount.AccountID).Balance
                    dic(objAccount.AccountID).Quantity = dicSelectedDates(objAccount.AccountID).Quantity
                End If

            Else
                If dicFreeDates.ContainsKey(objAccount.AccountID) Then
                    dic(objAccount.AccountID).Balance = dicFreeDates(objAccount.AccountID).Balance
                    dic(objAccount.AccountID).NetWorthBalance = dicFreeDates(objAccount.AccountID).Balance
                    dic(objAccount.AccountID).Quantity = dicFreeDates(objAccount.AccountID).Quantity
                End If

                If dicCurrentFiscal.ContainsKey(objAccount.AccountID) Then
                    dic(objAccount.AccountID).Balance += dicCurrentFiscal(objAccount.AccountID).Balance
                    dic(objAccount.AccountID).NetWorthBalance += dicCurrentFiscal(objAccount.AccountID).Balance
                    dic(objAccount.AccountID).Quantity += dicCurrentFiscal(objAccount.AccountID).Quantity
                End If
            End If

            ' A recorded fair market value replaces NetWorthBalance but not Balance, so net-worth
            ' figures use the market value while the book balance stays ledger-based.
            If dicFMVAssets.ContainsKey(objAccount.AccountID) Then
                dic(objAccount.AccountID).FairMarketValue = dicFMVAssets(objAccount.AccountID)
                dic(objAccount.AccountID).NetWorthBalance = dicFMVAssets(objAccount.AccountID)
            End If

            ' Type "C" accounts never keep a ledger-based net worth: without a capital-asset value
            ' for the month both fields are set to 0.
            If objAccount.TypeCode = "C" Then
                If dicFMVCapitalAssets.ContainsKey(objAccount.AccountID) Then
                    dic(objAccount.AccountID).FairMarketValue = dicFMVCapitalAssets.Item(objAccount.AccountID)
                    dic(objAccount.AccountID).NetWorthBalance = dicFMVCapitalAssets.Item(objAccount.AccountID)
                Else
                    dic(objAccount.AccountID).FairMarketValue = 0
                    dic(objAccount.AccountID).NetWorthBalance = 0
                End If
            End If

            If blnIncludeCash And
               (objAccount.TypeCode = "P" Or
                objAccount.TypeCode = "D" Or
                objAccount.TypeCode = "I" Or
                objAccount.TypeCode = "E") Then

                If dicCharges.ContainsKey(objAccount.AccountID) Then
                    dic(objAccount.AccountID).Charges = dicCharges(objAccount.AccountID)
                End If

                If dicPayments.ContainsKey(objAccount.AccountID) Then
                    dic(objAccount.AccountID).Payments = dicPayments(objAccount.AccountID)
                End If

                dic(objAccount.AccountID).CashBalance = dic(objAccount.AccountID).Balance - dic(objAccount.AccountID).Charges + dic(objAccount.AccountID).Payments

            End If

        Next


        ' Rolls earlier-year activity of period accounts into retained earnings: income, and P and
        ' D accounts for non-personal businesses, add, while expense subtracts. For example
        ' earlier income of 1000 and expense of 400 raise retained earnings by 600. Every account
        ' in the sums and the retained earnings account must be present in dic, or the indexer
        ' throws.
        For Each objAccount In dicFreeDates.Values
            If dic(objAccount.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
               (dic(objAccount.AccountID).TypeCode = "P" And Not blnPersonal) Or
               (dic(objAccount.AccountID).TypeCode = "D" And Not blnPersonal) Then

                dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance += objAccount.Balance
            End If

            If dic(objAccount.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Expense Then
                dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance -= objAccount.Balance
            End If
        Next

        ' Same roll-up for the selected range into current earnings; here only income and expense
        ' accounts take part, not P or D accounts.
        For Each objAccount In dicSelectedDates.Values
            If dic(objAccount.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Income Then
                dic(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID).Balance += objAccount.Balance
            End If
            If dic(objAccount.AccountID).AccountCategory = mgrGXStatic.genmAccountCategory.Expense Then
                dic(mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID).Balance -= objAccount.Balance
            End If
        Next

        ' Historical amounts are added to retained earnings when the account's DefaultColumn
        ' matches that of the retained earnings account, and subtracted otherwise. Receivable and
        ' payable accounts are skipped because their balances are overwritten below.
        For Each objAccount In dicHistoricals.Values
            If objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Or
               objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then

                Continue For
            End If

            If dic(objAccount.AccountID).DefaultColumn = dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).DefaultColumn Then
                dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance += objAccount.Balance
            Else
                dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance -= objAccount.Balance
            End If
        Next

        ' Receivable and payable balances are replaced outright, not adjusted, using the same two
        ' spans as the cumulative accounts but GetARAPSql's sign and exclusion rules;
        ' NetWorthBalance is set to match.
        dic(mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID).Balance = (GetARAPBalance(objFiscalYearLeastRecent.FiscalYearBegin, DateAdd(DateInterval.Day, -1, objFiscalYearCurrent.FiscalYearBegin), menmARAP.Receivables) +
                                                                                           GetARAPBalance(objFiscalYearCurrent.FiscalYearBegin, dtmMaxDate, menmARAP.Receivables))
        dic(mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID).NetWorthBalance = dic(mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID).Balance
        dic(mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID).Balance = (GetARAPBalance(objFiscalYearLeastRecent.FiscalYearBegin, DateAdd(DateInterval.Day, -1, objFiscalYearCurrent.FiscalYearBegin), menmARAP.Payables) +
                                                                                        GetARAPBalance(objFiscalYearCurrent.FiscalYearBegin, dtmMaxDate, menmARAP.Payables))
        dic(mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID).NetWorthBalance = dic(mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID).Balance

        ' Runs last, after every detail balance is final, because it reads the detail rows to fill
        ' headings and totals.
        UpdateTotals(dic)

        Return dic

    End Function

    ''' <summary>
    ''' Returns the chart of accounts with no ledger activity except the historical opening amounts
    ''' folded into retained earnings, using the same DefaultColumn rule as GetAccountBalances.
    ''' UpdateTotals is not run, so heading and total rows stay as mapped.
    ''' </summary>
    Public Shared Function GetAccountBalancesHistoricalsOnly(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Dictionary(Of String, clsGXAccountBalance)

        Dim dic As Dictionary(Of String, clsGXAccountBalance)
        Dim dicHistoricals As Dictionary(Of String, clsGXAccountBalance)
        Dim objAccount As clsGXAccountBalance = Nothing
        Dim objFiscalYearLeastRecent As clsGXFiscalYears

        objFiscalYearLeastRecent = mgrGXFiscalYears.GetLeastRecentFiscalYear()

        dic = GetAccountsDictionary()
        dicHistoricals = GetHistoricalBalancesDictionary()

        For Each objAccount In dicHistoricals.Values
            If objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID Or
               objAccount.AccountID = mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID Then

                Continue For
            End If

            If dic(objAccount.AccountID).DefaultColumn = dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).DefaultColumn Then
                dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance += objAccount.Balance
            Else
                dic(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance -= objAccount.Balance
            End If
        Next

        Return dic

    End Function

    ''' <summary>
    ''' Fills heading and total rows in one pass over the sorted list, so the sort must place each
    ''' section's rows between its "H" and "T" rows. "H" resets the running sums, "D" and "S" add to
    ''' them, and "T" takes them. A "P" row becomes the current parent, is zeroed, and then collects
    ''' every later row whose ParentAccountID equals its AccountID. For example H, D 100, S 50, T
    ''' leaves the T row at 150.
    ''' </summary>
    Public Shared Sub UpdateTotals(ByVal dicBalances As Dictionary(Of String, clsGXAccountBalance),
                                   Optional ByVal lstAccountIDsToExcludeFromTotals As List(Of String) = Nothing)

        Dim objAccountBalanceHeading As clsGXAccountBalance
        Dim curTotalBalance As Decimal
        Dim curTotalNetWorthBalance As Decimal
        Dim curTotalFairMarketValue As Decimal
        Dim curTotalCharges As Decimal
        Dim curTotalPayments As Decimal
        Dim curTotalCashBalance As Decimal
        Dim lst As List(Of clsGXAccountBalance)

        ' Starts as a fresh object that the first "P" row replaces; rows with an empty
        ' ParentAccountID never add to it.
        objAccountBalanceHeading = New clsGXAccountBalance()

        lst = New List(Of clsGXAccountBalance)
        lst.AddRange(dicBalances.Values)
        lst.Sort()

        For Each objAccountBalance In lst

            ' Excluded rows are skipped entirely: they add nothing, and an excluded "H", "T" or
            ' "P" row neither resets, receives nor is zeroed.
            If lstAccountIDsToExcludeFromTotals IsNot Nothing Then
                If lstAccountIDsToExcludeFromTotals.Contains(objAccountBalance.AccountID) Then
                    Continue For
                End If
            End If

            ' Runs before the class-code step, so each row adds to the current parent the values
            ' it holds on arrival.
            If Not objAccountBalance.ParentAccountID = String.Empty And objAccountBalance.ParentAccountID = objAccountBalanceHeading.AccountID Then
                objAccountBalanceHeading.Balance += objAccountBalance.Balance
                objAccountBalanceHeading.NetWorthBalance += objAccountBalance.NetWorthBalance
                objAccountBalanceHeading.FairMarketValue += objAccountBalance.FairMarketValue
                objAccountBalanceHeading.Charges += objAccountBalance.Charges
                objAccountBalanceHeading.Payments += objAccountBalance.Payments
                objAccountBalanceHeading.CashBalance += objAccountBalance.CashBalance
            End If

            Select Case objAccountBalance.ClassCode
                Case "H"

                    curTotalBalance = 0
                    curTotalNetWorthBalance = 0
                    curTotalFairMarketValue = 0
                    curTotalCharges = 0
                    curTotalPayments = 0
                    curTotalCashBalance = 0

                Case "T"

                    objAccountBalance.Balance = curTotalBalance
                    objAccountBalance.NetWorthBalance = curTotalNetWorthBalance
                    objAccountBalance.FairMarketValue = curTotalFairMarketValue
                    objAccountBalance.Charges = curTotalCharges
                    objAccountBalance.Payments = curTotalPayments
                    objAccountBalance.CashBalance = curTotalCashBalance

                Case "P"

                    objAccountBalanceHeading = objAccountBalance
                    objAccountBalance.Balance = 0
                    objAccountBalance.NetWorthBalance = 0
                    objAccountBalance.FairMarketValue = 0
                    objAccountBalance.Charges = 0
                    objAccountBalance.Payments = 0
                    objAccountBalance.CashBalance = 0

                Case "D", "S"

                    curTotalBalance += objAccountBalance.Balance
                    curTotalNetWorthBalance += objAccountBalance.NetWorthBalance
                    curTotalFairMarketValue += objAccountBalance.FairMarketValue
                    curTotalCharges += objAccountBalance.Charges
                    curTotalPayments += objAccountBalance.Payments
                    curTotalCashBalance += objAccountBalance.CashBalance

            End Select

        Next

    End Sub

    ''' <summary>
    ''' Restricts a balance dictionary to income and expense rows and scales each by the combined
    ''' split percentage for the chosen enterprises; rows with no split are zeroed but kept. For
    ''' example a balance of 1234.56 with a split of 25 becomes 308.64. Totals are then recomputed
    ''' from the scaled rows.
    ''' </summary>
    Public Shared Sub UpdateIncomeExpenseBalancesByEnterprise(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), ByVal lstAccountIDsToExcludeFromTotals As List(Of String), ByVal lstEnterpriseIDs As List(Of String))

        Dim lst As List(Of clsGXAccountBalance)
        Dim dicEnterpriseSplits As Dictionary(Of String, Decimal)

        dicEnterpriseSplits = prvGXEnterpriseSplits.GetAccountsSplitsSummaryDictionary(lstEnterpriseIDs)

        ' Iterates a copy because rows are removed from dicBalances inside the loop.
        lst = New List(Of clsGXAccountBalance)
        lst.AddRange(dicBalances.Values)

        For Each objAccountBalance In lst

            If Not (objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
                    objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Expense) Then

                dicBalances.Remove(objAccountBalance.AccountID)

            ElseIf dicEnterpriseSplits.ContainsKey(objAccountBalance.AccountID) Then

                ' Each field is rounded to two places on its own, so a scaled total can differ by
                ' a cent from scaling the unrounded sum; UpdateTotals below re-adds the rounded
                ' rows.
                objAccountBalance.Balance = utlCmn.Round(objAccountBalance.Balance * (dicEnterpriseSplits(objAccountBalance.AccountID) / 100), 2)
                objAccountBalance.NetWorthBalance = utlCmn.Round(objAccountBalance.NetWorthBalance * (dicEnterpriseSplits(objAccountBalance.AccountID) / 100), 2)
                objAccountBalance.Charges = utlCmn.Round(objAccountBalance.Charges * (dicEnterpriseSplits(objAccountBalance.AccountID) / 100), 2)
                objAccountBalance.Payments = utlCmn.Round(objAccountBalance.Payments * (dicEnterpriseSplits(objAccountBalance.AccountID) / 100), 2)
                objAccountBalance.CashBalance = utlCmn.Round(objAccountBalance.CashBalance * (dicEnterpriseSplits(objAccountBalance.AccountID) / 100), 2)
                objAccountBalance.FairMarketValue = utlCmn.Round(objAccountBalance.FairMarketValue * (dicEnterpriseSplits(objAccountBalance.AccountID) / 100), 2)

            Else
                objAccountBalance.Balance = 0
                objAccountBalance.NetWorthBalance = 0
                objAccountBalance.Charges = 0
                objAccountBalance.Payments = 0
                objAccountBalance.CashBalance = 0
                objAccountBalance.FairMarketValue = 0
            End If

        Next

        UpdateTotals(dicBalances, lstAccountIDsToExcludeFromTotals)

    End Sub

    ''' <summary>
    ''' Same restriction to income and expense rows as the enterprise version, without scaling,
    ''' followed by a totals pass that honours the exclusion list.
    ''' </summary>
    Public Shared Sub UpdateIncomeExpenseBalances(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), ByVal lstAccountIDsToExcludeFromTotals As List(Of String))

        Dim lst As List(Of clsGXAccountBalance)

        lst = New List(Of clsGXAccountBalance)
        lst.AddRange(dicBalances.Values)

        For Each objAccountBalance In lst
            If Not (objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or
                    objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Expense) Then

                dicBalances.Remove(objAccountBalance.AccountID)

            End If
        Next

        UpdateTotals(dicBalances, lstAccountIDsToExcludeFromTotals)

    End Sub

    ''' <summary>
    ''' Drops P, D and S rows whose balance is zero, testing CashBalance when blnCash is True and
    ''' Balance otherwise, then drops each heading whose total now follows it directly. Totals are
    ''' not recomputed, so figures already set on remaining rows stay as they were.
    ''' </summary>
    Public Shared Sub RemoveZeros(ByRef dicBalances As Dictionary(Of String, clsGXAccountBalance), ByVal blnCash As Boolean)

        Dim lst As List(Of clsGXAccountBalance)

        lst = New List(Of clsGXAccountBalance)
        lst.AddRange(dicBalances.Values)


        For Each objAccountBalance In lst
            Select Case objAccountBalance.ClassCode
                Case "P",
                     "D",
                     "S"

                    If blnCash Then
                        If objAccountBalance.CashBalance = 0 Then dicBalances.Remove(key:=objAccountBalance.AccountID)
                    Else
                        If objAccountBalance.Balance = 0 Then dicBalances.Remove(key:=objAccountBalance.AccountID)
                    End If

            End Select
        Next

        ' The second pass works on a sorted snapshot of the remaining rows; rows it removes from
        ' dicBalances stay in lst, so IndexOf positions are stable and a heading is dropped only
        ' when its "T" row is next in that snapshot.
        lst.Clear()
        lst.AddRange(dicBalances.Values)
        lst.Sort()

        For Each objAccountBalance In lst
            If objAccountBalance.ClassCode = "H" Then
                If Not lst.IndexOf(objAccountBalance) = lst.Count - 1 Then
                    If lst.Item(lst.IndexOf(objAccountBalance) + 1).ClassCode = "T" Then
                        dicBalances.Remove(objAccountBalance.AccountID)
                        dicBalances.Remove(lst.Item(lst.IndexOf(objAccountBalance) + 1).AccountID)
                    End If
                Else
                    ' A heading that is the last row has no following total, and it is also the
                    ' end of the list, so the loop stops.
                    Exit For
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Loads every account, or only the given one, as new balance objects filled by
    ''' MapToObjectAccounts; nothing here is cached, so callers may change the objects freely.
    ''' dic.Add throws if an AccountID repeats.
    ''' </summary>
    Public Shared Function GetAccountsDictionary(Optional ByVal strAccountID As String = "") As Dictionary(Of String, clsGXAccountBalance)

        Dim dic As Dictionary(Of String, clsGXAccountBalance)
        Dim obj As clsGXAccountBalance
        Dim rdr As clsDbReader

        dic = New Dictionary(Of String, clsGXAccountBalance)

        rdr = glbConnections.Connection.GetDataReader(GetAccountsSql(strAccountID))
        Do While rdr.Read
            obj = MapToObjectAccounts(rdr:=rdr)
            dic.Add(obj.AccountID, obj)
        Loop
        rdr.Close()

        Return dic

    End Function

    ''' <summary>
    ''' Sums only opening-balance transactions of type "O" within the range; ApplyOpening uses it to
    ''' start a fiscal year.
    ''' </summary>
    Private Shared Function GetOpeningBalancesDictionary(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, Optional ByVal strAccountID As String = "") As Dictionary(Of String, clsGXAccountBalance)

        Dim dic As Dictionary(Of String, clsGXAccountBalance)
        Dim obj As clsGXAccountBalance
        Dim rdr As clsDbReader

        dic = New Dictionary(Of String, clsGXAccountBalance)

        rdr = glbConnections.Connection.GetDataReader(GetOpeningBalancesSql(dtmMinDate, dtmMaxDate, strAccountID))
        Do While rdr.Read
            obj = MapToObjectAccountsBalances(rdr:=rdr)
            dic.Add(obj.AccountID, obj)
        Loop
        rdr.Close()

        Return dic

    End Function

    ''' <summary>
    ''' Reads the opening-balance-flagged transactions of types other than "O" within the least
    ''' recent fiscal year, exactly the set the period-sum queries leave out, with the same
    ''' account-number sign rule.
    ''' </summary>
    Private Shared Function GetHistoricalBalancesDictionary() As Dictionary(Of String, clsGXAccountBalance)

        Dim dic As Dictionary(Of String, clsGXAccountBalance)
        Dim obj As clsGXAccountBalance
        Dim objFiscalYearLeastRecent As clsGXFiscalYears
        Dim rdr As clsDbReader

        objFiscalYearLeastRecent = mgrGXFiscalYears.GetLeastRecentFiscalYear()

        dic = New Dictionary(Of String, clsGXAccountBalance)

        rdr = glbConnections.Connection.GetDataReader(GetHistoricalBalancesSql(objFiscalYearLeastRecent.FiscalYearBegin, objFiscalYearLeastRecent.FiscalYearEnd))
        Do While rdr.Read
            obj = MapToObjectAccountsBalances(rdr:=rdr)
            dic.Add(obj.AccountID, obj)
        Loop
        rdr.Close()

        Return dic

    End Function

    ''' <summary>
    ''' Column positions 0 to 2 must match the SELECT order of every query read through it:
    ''' AccountID, SumAmount, SumQuantity.
    ''' </summary>
    Private Shared Function MapToObjectAccountsBalances(ByRef rdr As clsDbReader) As clsGXAccountBalance

        Dim obj As clsGXAccountBalance

        obj = New clsGXAccountBalance
        rdr.MapValue(obj.AccountID, 0)
        rdr.MapValue(obj.Balance, 1)
        rdr.MapValue(obj.Quantity, 2)

        Return obj

    End Function

    Private Shared Function MapToObjectAccounts(ByRef rdr As clsDbReader) As clsGXAccountBalance

        Dim obj As clsGXAccountBalance

        obj = New clsGXAccountBalance
        rdr.MapValue(obj.AccountID, 0)
        rdr.MapValue(obj.ParentAccountID, 1)
        rdr.MapValue(obj.AccountNumber, 2)
        rdr.MapValue(obj.Description, 3)
        rdr.MapValue(obj.ClassCode, 4)
        rdr.MapValue(obj.TypeCode, 5)
        rdr.MapValue(obj.QuantityLabel, 6)

        Return obj

    End Function

    ''' <summary>
    ''' For each account, the first value from GetListAllSortMostRecent dated in the same year and
    ''' month as dtmMaxDate wins and later matches are ignored. The value is UnitValue times
    ''' Quantity rounded by utlCmn.Round, for example 12.5 times 40 gives 500. Values from earlier
    ''' months are not carried forward.
    ''' </summary>
    Private Shared Function GetFMVAssetsDictionary(ByVal dtmMaxDate As Date) As Dictionary(Of String, Decimal)

        Dim dic As Dictionary(Of String, Decimal)

        dic = New Dictionary(Of String, Decimal)

        For Each obj As clsGXAccountFairMarketValues In prvGXAccountFairMarketValues.GetListAllSortMostRecent
            If Not dic.ContainsKey(obj.AccountID) Then
                If obj.Year = dtmMaxDate.Year And obj.Month = dtmMaxDate.Month Then
                    dic.Add(obj.AccountID, utlCmn.Round(obj.UnitValue * obj.Quantity))
                End If
            End If
        Next

        Return dic

    End Function

    ''' <summary>
    ''' Sums charges per account: detail types I, E, S and D on transactions of type P or R within
    ''' the range, signed by the account-number rule. The query groups by AccountID, so dic.Add sees
    ''' each account once.
    ''' </summary>
    Private Shared Function GetChargesDictionary(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Dictionary(Of String, Decimal)

        Dim dic As Dictionary(Of String, Decimal)
        Dim strAccountID As String
        Dim decAmount As Decimal

        dic = New Dictionary(Of String, Decimal)
        strAccountID = String.Empty

        With glbConnections.Connection.GetDataReader(GetChargesSql(dtmMinDate, dtmMaxDate, ""))
            Do While .Read
                .MapValue(strAccountID, 0)
                .MapValue(decAmount, 1)
                dic.Add(strAccountID, decAmount)
            Loop
            .Close()
        End With

        Return dic


    End Function

    ''' <summary>
    ''' Reads the prorated payment amount per account from GetPaymentsSql, with the same
    ''' one-row-per-account shape as the charges.
    ''' </summary>
    Private Shared Function GetPaymentsDictionary(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Dictionary(Of String, Decimal)

        Dim dic As Dictionary(Of String, Decimal)
        Dim strAccountID As String
        Dim decAmount As Decimal

        dic = New Dictionary(Of String, Decimal)
        strAccountID = String.Empty

        With glbConnections.Connection.GetDataReader(GetPaymentsSql(dtmMinDate, dtmMaxDate, ""))
            Do While .Read
                .MapValue(strAccountID, 0)
                .MapValue(decAmount, 1)
                dic.Add(strAccountID, decAmount)
            Loop
            .Close()
        End With

        Return dic

    End Function

    ''' <summary>
    ''' ORDER BY AccountNumber sets only the read order; UpdateTotals and RemoveZeros sort again
    ''' with the list's own comparer.
    ''' </summary>
    Private Shared Function GetAccountsSql(ByVal strAccountID As String) As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    [Accounts].[ParentAccountID], "
        strSQL = strSQL & "    [Accounts].[AccountNumber], "
        strSQL = strSQL & "    [Accounts].[Description], "
        strSQL = strSQL & "    [Accounts].[ClassCode], "
        strSQL = strSQL & "    [Accounts].[TypeCode], "
        strSQL = strSQL & "    [Accounts].[QuantityLabel] "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts] "

        If Not strAccountID = String.Empty Then
            strSQL = strSQL & "WHERE [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
        End If

        strSQL = strSQL & "ORDER BY "
        strSQL = strSQL & "    [Accounts].[AccountNumber] "

        Return strSQL

    End Function

    Private Shared Function GetOpeningBalancesSql(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, Optional ByVal strAccountID As String = "") As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount, "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts], "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
        strSQL = strSQL & "    [Transactions].[TransactionType] = " & utlData.DbString("O") & " AND "
        strSQL = strSQL & "    [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & " AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [Accounts].[AccountID] "
        If Not strAccountID = String.Empty Then
            strSQL = strSQL & "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
        End If

        Return strSQL

    End Function

    Private Shared Function GetHistoricalBalancesSql(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount, "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts], "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
        strSQL = strSQL & "    [Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
        strSQL = strSQL & "    [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & " AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [Accounts].[AccountID] "

        Return strSQL

    End Function

    ''' <summary>
    ''' Same signed amount sum as GetAccountsBalancesSql, restricted to transaction types P and R
    ''' and detail types I, E, S and D.
    ''' </summary>
    Private Shared Function GetChargesSql(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal strAccountID As String) As String
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts], "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
        strSQL = strSQL & "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
        strSQL = strSQL & "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & ") AND "
        strSQL = strSQL & "    [Transactions].[TransactionType]             IN (" & utlData.DbString("P") & "," & utlData.DbString("R") & ") AND "
        strSQL = strSQL & "    [TransactionDetails].[TransactionDetailType] IN (" & utlData.DbString("I") & "," & utlData.DbString("E") & "," & utlData.DbString("S") & "," & utlData.DbString("D") & ") AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [Accounts].[AccountID] "
        If Not strAccountID = String.Empty Then
            strSQL = strSQL & "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
        End If

        Return strSQL


    End Function

    ''' <summary>
    ''' Spreads each payment over the lines of the transaction it pays off. A payment line joins
    ''' through TransactionIDBeingPaidOff to the charge line of that transaction, which gives the
    ''' total owed, and each other line of it receives payment divided by charge times its own
    ''' amount. For example a payment of 250 against a charge of 1000 whose other lines are 600 and
    ''' 400 gives 150 and 100 to those two accounts. Sums are grouped by the prorated account.
    ''' </summary>
    Private Shared Function GetPaymentsSql(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal strAccountID As String) As String
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL += "    [AProrate].[AccountID], "
        strSQL += "    Convert(Money, SUM( "
        ' The payment is signed opposite to the usual rule (debits positive for 200000 to 499999)
        ' and the charge by the usual rule, both using the payment account's number; the prorated
        ' line uses its own account's number. Arithmetic is done in FLOAT and the sum converted
        ' back to MONEY.
        strSQL += "        (Convert(FLOAT, (CASE WHEN [APayments].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL += "            CASE WHEN [TPayments].[Column] = 'D' THEN 1 ELSE -1 END ELSE "
        strSQL += "            CASE WHEN [TPayments].[Column] = 'C' THEN 1 ELSE -1 END END) * [TPayments].[Amount]) / "
        strSQL += "        Convert(FLOAT, (CASE WHEN [APayments].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL += "            CASE WHEN [TCharges].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL += "            CASE WHEN [TCharges].[Column] = 'D' THEN 1 ELSE -1 END END) * [TCharges].[Amount])) * "
        strSQL += "        Convert(FLOAT, (CASE WHEN [AProrate].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL += "            CASE WHEN [TProrate].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL += "            CASE WHEN [TProrate].[Column] = 'D' THEN 1 ELSE -1 END END) * [TProrate].[Amount]) "
        strSQL += "     )) As CashAmount "
        strSQL += "FROM "
        strSQL += "    [Transactions], "
        strSQL += "    [TransactionDetails] AS [TPayments], "
        strSQL += "    [Accounts] AS [APayments], "
        strSQL += "    [TransactionDetails] AS [TCharges], "
        strSQL += "    [TransactionDetails] AS [TProrate], "
        strSQL += "    [Accounts] AS [AProrate] "
        strSQL += "WHERE "
        strSQL += "    [TPayments].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL += "    [TCharges].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
        strSQL += "    [TProrate].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
        strSQL += "    [TPayments].[AccountID]     = [APayments].[AccountID] AND "
        strSQL += "    [TProrate].[AccountID]      = [AProrate].[AccountID] AND "
        strSQL += "    NOT ([Transactions].[TransactionType] <> 'O' AND "
        strSQL += "         [Transactions].[IsOpeningBalance] = 1) AND "
        strSQL += "    [TPayments].[TransactionDetailType] IN (" & mstrH & "," & mstrY & ") AND "
        strSQL += "    [TCharges].[TransactionDetailType]  IN (" & mstrG & "," & mstrX & ") AND "
        strSQL += "    [TProrate].[TransactionDetailType]  NOT IN (" & mstrG & "," & mstrX & ") AND "
        strSQL += "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " "
        strSQL += "GROUP BY "
        strSQL += "    [AProrate].[AccountID], "
        strSQL += "    [AProrate].[AccountNumber] "
        If Not strAccountID = String.Empty Then
            strSQL += "HAVING [Accounts].[AccountID] = " & utlData.DbString(strAccountID) & " "
        End If

        Return strSQL


    End Function

    ''' <summary>
    ''' Returns every contact, or the one requested, with receivable and payable charge, payment and
    ''' credit-note sums for the range; contacts with no activity keep the values they were created
    ''' with. Sums are read for all contacts and matched by ContactID.
    ''' </summary>
    Public Shared Function GetContactBalances(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, Optional ByVal strContactID As String = "") As Dictionary(Of String, clsGXContactBalance)

        Dim dic As Dictionary(Of String, clsGXContactBalance)
        Dim dicSelectedDates As Dictionary(Of String, clsGXContactBalance)
        Dim objContact As clsGXContactBalance = Nothing

        dic = GetContactsDictionary(strContactID)
        dicSelectedDates = GetContactsBalancesDictionary(dtmMinDate, dtmMaxDate)

        For Each objContact In dic.Values
            If dicSelectedDates.ContainsKey(objContact.ContactID) Then
                dic(objContact.ContactID).ReceivableCharges = dicSelectedDates(objContact.ContactID).ReceivableCharges
                dic(objContact.ContactID).ReceivablePayments = dicSelectedDates(objContact.ContactID).ReceivablePayments
                dic(objContact.ContactID).PayableCharges = dicSelectedDates(objContact.ContactID).PayableCharges
                dic(objContact.ContactID).PayablePayments = dicSelectedDates(objContact.ContactID).PayablePayments
                dic(objContact.ContactID).PayableCreditNotes = dicSelectedDates(objContact.ContactID).PayableCreditNotes

            End If
        Next

        Return dic

    End Function

    ''' <summary>
    ''' Names are mapped into a clsGXContacts so its ListName and ReportName supply the display
    ''' names.
    ''' </summary>
    Private Shared Function GetContactsDictionary(Optional ByVal strContactID As String = "") As Dictionary(Of String, clsGXContactBalance)

        Dim dic As Dictionary(Of String, clsGXContactBalance)
        Dim obj As clsGXContacts
        Dim objBalance As clsGXContactBalance

        dic = New Dictionary(Of String, clsGXContactBalance)

        With glbConnections.Connection.GetDataReader(GetContactsSql(strContactID))
            Do While .Read
                obj = New clsGXContacts
                objBalance = New clsGXContactBalance

                .MapValue(objBalance.ContactID, 0)

                .MapValue(obj.CompanyName, 1)
                .MapValue(obj.FirstName, 2)
                .MapValue(obj.LastName, 3)

                objBalance.ListName = obj.ListName
                objBalance.ReportName = obj.ReportName

                dic.Add(objBalance.ContactID, objBalance)
            Loop
            .Close()
        End With

        Return dic

    End Function

    ''' <summary>
    ''' Fills the last receivable and payable payment date and amount on obj from the most recent
    ''' matching detail of each kind; ties on date go to the higher AuditNumber. When a contact has
    ''' no such payment those fields keep their current values.
    ''' </summary>
    Public Shared Sub UpdateContactLastPayments(ByVal obj As clsGXContactBalance)
        With glbConnections.Connection.GetDataReader(GetContactLastPaymentSql(obj.ContactID, menmARAP.Receivables))
            Do While .Read
                .MapValue(obj.LastReceivablePaymentDate, 0)
                .MapValue(obj.LastReceivablePaymentAmount, 1)
            Loop
            .Close()
        End With

        With glbConnections.Connection.GetDataReader(GetContactLastPaymentSql(obj.ContactID, menmARAP.Payables))
            Do While .Read
                .MapValue(obj.LastPayablePaymentDate, 0)
                .MapValue(obj.LastPayablePaymentAmount, 1)
            Loop
            .Close()
        End With
    End Sub

    Private Shared Function GetContactsBalancesDictionary(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, Optional ByVal strContactID As String = "") As Dictionary(Of String, clsGXContactBalance)

        Dim dic As Dictionary(Of String, clsGXContactBalance)
        Dim obj As clsGXContactBalance
        Dim rdr As clsDbReader

        dic = New Dictionary(Of String, clsGXContactBalance)

        rdr = glbConnections.Connection.GetDataReader(GetContactsBalancesSql(dtmMinDate, dtmMaxDate, strContactID))
        Do While rdr.Read
            obj = MapToObjectContactsBalances(rdr:=rdr)
            dic.Add(obj.ContactID, obj)
        Loop
        rdr.Close()

        Return dic

    End Function

    ''' <summary>
    ''' Column order 0 to 6 follows GetContactsBalancesSql. PayableCreditNotes is created minus
    ''' applied; for example 300 created and 120 applied leave 180.
    ''' </summary>
    Private Shared Function MapToObjectContactsBalances(ByRef rdr As clsDbReader) As clsGXContactBalance

        Dim obj As clsGXContactBalance
        Dim decPayableCreditNotesApply As Decimal = 0
        Dim decPayableCreditNotesCreate As Decimal = 0


        obj = New clsGXContactBalance

        rdr.MapValue(obj.ContactID, 0)
        rdr.MapValue(obj.ReceivableCharges, 1)
        rdr.MapValue(obj.ReceivablePayments, 2)
        rdr.MapValue(obj.PayableCharges, 3)
        rdr.MapValue(obj.PayablePayments, 4)

        rdr.MapValue(decPayableCreditNotesCreate, 5)
        rdr.MapValue(decPayableCreditNotesApply, 6)
        obj.PayableCreditNotes = decPayableCreditNotesCreate - decPayableCreditNotesApply

        Return obj

    End Function

    Private Shared Function GetContactsSql(ByVal strContactID As String) As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Contacts].[ContactID], "
        strSQL = strSQL & "    [Contacts].[CompanyName], "
        strSQL = strSQL & "    [Contacts].[FirstName], "
        strSQL = strSQL & "    [Contacts].[LastName] "

        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Contacts] "

        If Not strContactID = String.Empty Then
            strSQL = strSQL & "WHERE [Contacts].[ContactID] = " & utlData.DbString(strContactID) & " "
        End If

        Return strSQL

    End Function

    ''' <summary>
    ''' One grouped pass yields six sums per contact: each SUM multiplies a column sign by the
    ''' amount only when the detail type matches that sum's type, and by 0 otherwise. Receivable
    ''' charges, payable payments and created credit notes count debits as positive; receivable
    ''' payments, payable charges and applied credit notes count credits as positive. No
    ''' account-number or opening-balance rule applies here.
    ''' </summary>
    Private Shared Function GetContactsBalancesSql(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal strContactID As String) As String

        Dim strSQL As String
        strSQL = "SELECT "
        strSQL = strSQL & "    [TransactionDetails].[ContactID], "
        strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END) * "
        strSQL = strSQL & "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrG & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumReceivableCharges, "
        strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END) * "
        strSQL = strSQL & "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrH & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumReceivablePayments, "
        strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END) * "
        strSQL = strSQL & "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrX & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumPayableCharges, "
        strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END) * "
        strSQL = strSQL & "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrY & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumPayablePayments, "
        strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END) * "
        strSQL = strSQL & "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrCNC & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumPayableCreditNotesCreate, "
        strSQL = strSQL & "    SUM((CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END) * "
        strSQL = strSQL & "        (CASE WHEN [TransactionDetails].[TransactionDetailType] = " & mstrCNA & " THEN [TransactionDetails].[Amount] ELSE 0 END)) AS SumPayableCreditNotesApply "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
        strSQL = strSQL & "    [TransactionDetails].[TransactionDetailType] IN (" & mstrG & ", " & mstrH & ", " & mstrX & ", " & mstrY & ", " & mstrCNC & ", " & mstrCNA & ") "
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [TransactionDetails].[ContactID] "
        If Not strContactID = String.Empty Then
            strSQL = strSQL & " AND [TransactionDetails].[ContactID] = " & utlData.DbString(strContactID) & " "
        End If

        Return strSQL

    End Function

    ''' <summary>
    ''' Builds a TOP(1) query for the contact's most recent payment line, of type mstrH for
    ''' receivables and mstrY otherwise.
    ''' </summary>
    Private Shared Function GetContactLastPaymentSql(ByVal strContactID As String, intARAP As menmARAP) As String

        Dim strSQL As String
        strSQL = "SELECT "
        strSQL = strSQL & "    Top(1) "
        strSQL = strSQL & "    [Transactions].[TransactionDate], "
        strSQL = strSQL & "    [TransactionDetails].[Amount] "

        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        Select Case intARAP
            Case menmARAP.Receivables
                strSQL = strSQL & "    [TransactionDetails].[TransactionDetailType] = " & mstrH & " AND "
            Case Else
                strSQL = strSQL & "    [TransactionDetails].[TransactionDetailType] = " & mstrY & " AND "
        End Select
        strSQL = strSQL & "    [TransactionDetails].[ContactID] = " & utlData.DbString(strContactID) & " "
        strSQL = strSQL & "ORDER BY "
        strSQL = strSQL & "    [Transactions].[TransactionDate] DESC, [Transactions].[AuditNumber] DESC "

        Return strSQL


    End Function

    ''' <summary>
    ''' Prepares balances for a fiscal year's opening position: adds that year's type "O" opening
    ''' amounts to each detail row, then moves income rows, and P and D rows for non-personal
    ''' businesses, into retained earnings and subtracts expense rows, zeroing each moved row.
    ''' Current earnings is then set to 0 and totals recomputed. For example income 800 and expense
    ''' 300 raise retained earnings by 500 and leave both rows at 0.
    ''' </summary>
    Public Shared Sub ApplyOpening(ByVal dicBalances As Dictionary(Of String, clsGXAccountBalance), ByVal objFiscalYear As clsGXFiscalYears, Optional ByVal strAccountID As String = "")

        Dim dicOpeningBalances As Dictionary(Of String, clsGXAccountBalance)
        Dim strRetainedEarningsAccountID As String
        Dim strCurrentEarningsAccountID As String
        Dim blnPersonal As Boolean

        strRetainedEarningsAccountID = mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID
        strCurrentEarningsAccountID = mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID
        blnPersonal = mgrGXBusinessInformation.Settings.TypeOfBusiness = "C"

        dicOpeningBalances = GetOpeningBalancesDictionary(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd, strAccountID)

        ' Parent, heading and total rows are skipped because UpdateTotals rebuilds them at the
        ' end.
        For Each objAccountBalance In dicBalances.Values
            If Not (objAccountBalance.ClassCode = "P" Or
                    objAccountBalance.ClassCode = "H" Or
                    objAccountBalance.ClassCode = "T") Then

                ' The opening amount is added before the roll-up check, so it moves into retained
                ' earnings together with the row's own balance.
                If dicOpeningBalances.ContainsKey(objAccountBalance.AccountID) Then
                    objAccountBalance.Quantity += dicOpeningBalances(objAccountBalance.AccountID).Quantity
                    objAccountBalance.Balance += dicOpeningBalances(objAccountBalance.AccountID).Balance
                End If

                If objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Income _
                Or (objAccountBalance.TypeCode = "P" And Not blnPersonal) _
                Or (objAccountBalance.TypeCode = "D" And Not blnPersonal) Then
                    dicBalances(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance += objAccountBalance.Balance
                    objAccountBalance.Balance = 0
                    objAccountBalance.Quantity = 0
                End If

                If objAccountBalance.AccountCategory = mgrGXStatic.genmAccountCategory.Expense Then
                    dicBalances(mgrGXMandatoryAccountSettings.Settings.RetainedEarningsAccountID).Balance -= objAccountBalance.Balance
                    objAccountBalance.Balance = 0
                    objAccountBalance.Quantity = 0
                End If
            End If

        Next

        dicBalances(strCurrentEarningsAccountID).Balance = 0

        UpdateTotals(dicBalances)

    End Sub

    ''' <summary>
    ''' Builds cash-flow rows for one fiscal year, by month or by year. Non-payment activity and
    ''' prorated payments are read separately and matched by GetKey when by month or GetYearKey
    ''' otherwise; a matched row takes the payment row's Balance as Payments, and CashBalance =
    ''' Balance + Payments. Payment keys with no matching balance row are added as rows of their
    ''' own.
    ''' </summary>
    Public Shared Function GetAccountBalancesCashFlow(ByVal strFiscalYearId As String, ByVal blnByMonth As Boolean) As Dictionary(Of String, clsGXAccountBalanceCashFlow)

        Dim dic As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        Dim dicPayments As Dictionary(Of String, clsGXAccountBalanceCashFlow)

        Dim objFiscalYear As clsGXFiscalYears
        Dim dtmFYEnd As Date
        Dim dtmFYStart As Date

        objFiscalYear = mgrGXFiscalYears.GetFiscalYears(strFiscalYearId)
        dtmFYStart = objFiscalYear.FiscalYearBegin
        dtmFYEnd = objFiscalYear.FiscalYearEnd

        dic = GetAccountBalancesDictionaryCashFlow(dtmFYStart, dtmFYEnd, blnByMonth)
        dicPayments = GetPaymentsDictionaryCashFlow(dtmFYStart, dtmFYEnd, blnByMonth)

        For Each objAccount In dic.Values
            If blnByMonth Then
                If dicPayments.ContainsKey(objAccount.GetKey) Then
                    objAccount.Payments = dicPayments(objAccount.GetKey).Balance
                End If
            Else
                If dicPayments.ContainsKey(objAccount.GetYearKey) Then
                    objAccount.Payments = dicPayments(objAccount.GetYearKey).Balance
                End If
            End If
            objAccount.CashBalance = objAccount.Balance + objAccount.Payments
        Next

        ' Payment rows whose key already exists in dic are not added; CashBalance is still
        ' recomputed on them, but they are not returned.
        For Each objAccount In dicPayments.Values
            If blnByMonth Then
                If Not dic.ContainsKey(objAccount.GetKey) Then
                    dic.Add(objAccount.GetKey, objAccount)
                End If
            Else
                If Not dic.ContainsKey(objAccount.GetYearKey) Then
                    dic.Add(objAccount.GetYearKey, objAccount)
                End If
            End If
            objAccount.CashBalance = objAccount.Balance + objAccount.Payments
        Next

        Return dic

    End Function

    ''' <summary>
    ''' The query returns debit and credit rows separately; after
    ''' MapToObjectAccountsBalancesCashFlow signs them, rows sharing a key are summed. For example a
    ''' debit of 500 and a credit of 200 in a section whose DbCr is "D-C" merge to 300.
    ''' </summary>
    Private Shared Function GetAccountBalancesDictionaryCashFlow(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnByMonth As Boolean) As Dictionary(Of String, clsGXAccountBalanceCashFlow)

        Dim dic As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        Dim obj As clsGXAccountBalanceCashFlow
        Dim rdr As clsDbReader

        dic = New Dictionary(Of String, clsGXAccountBalanceCashFlow)

        rdr = glbConnections.Connection.GetDataReader(GetAccountsBalancesSqlCashFlow(dtmMinDate, dtmMaxDate, blnByMonth))
        Do While rdr.Read
            obj = MapToObjectAccountsBalancesCashFlow(rdr:=rdr)
            If blnByMonth Then
                If dic.ContainsKey(obj.GetKey) Then
                    dic(obj.GetKey).Balance += obj.Balance
                    dic(obj.GetKey).Quantity += obj.Quantity
                Else
                    dic.Add(obj.GetKey, obj)
                End If
            Else
                If dic.ContainsKey(obj.GetYearKey) Then
                    dic(obj.GetYearKey).Balance += obj.Balance
                    dic(obj.GetYearKey).Quantity += obj.Quantity
                Else
                    dic.Add(obj.GetYearKey, obj)
                End If
            End If
        Loop
        rdr.Close()

        Return dic

    End Function

    ''' <summary>
    ''' Same merging as the balance reader, applied to the prorated payment rows.
    ''' </summary>
    Private Shared Function GetPaymentsDictionaryCashFlow(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnByMonth As Boolean) As Dictionary(Of String, clsGXAccountBalanceCashFlow)

        Dim dic As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        Dim obj As clsGXAccountBalanceCashFlow
        Dim rdr As clsDbReader

        dic = New Dictionary(Of String, clsGXAccountBalanceCashFlow)

        rdr = glbConnections.Connection.GetDataReader(GetPaymentsSqlCashFlow(dtmMinDate, dtmMaxDate, blnByMonth))
        Do While rdr.Read
            obj = MapToObjectAccountsBalancesCashFlow(rdr:=rdr)
            If blnByMonth Then
                If dic.ContainsKey(obj.GetKey) Then
                    dic(obj.GetKey).Balance += obj.Balance
                    dic(obj.GetKey).Quantity += obj.Quantity
                Else
                    dic.Add(obj.GetKey, obj)
                End If
            Else
                If dic.ContainsKey(obj.GetYearKey) Then
                    dic(obj.GetYearKey).Balance += obj.Balance
                    dic(obj.GetYearKey).Quantity += obj.Quantity
                Else
                    dic.Add(obj.GetYearKey, obj)
                End If
            End If
        Loop
        rdr.Close()

        Return dic

    End Function

    ''' <summary>
    ''' Excludes transaction types P and R, detail type "O", transactions with a
    ''' TransactionIDBeingReversed, and accounts with no cash-flow section. Rows are grouped by
    ''' account, month and column; when not by month a constant 0 month column keeps the column
    ''' positions the same for the mapper.
    ''' </summary>
    Private Shared Function GetAccountsBalancesSqlCashFlow(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnByMonth As Boolean) As String
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    [Accounts].[AccountNumber], "
        strSQL = strSQL & "    [Accounts].[CashFlowSections], "
        If blnByMonth Then
            strSQL = strSQL & "    DATEPART(m, [Transactions].[TransactionDate]), "
        Else
            strSQL = strSQL & "    Convert(INT, 0) As Month, "
        End If
        strSQL = strSQL & "    [TransactionDetails].[Column], "
        strSQL = strSQL & "    SUM([TransactionDetails].[Amount]) AS SumAmount, "
        strSQL = strSQL & "    SUM([TransactionDetails].[Quantity]) AS SumQuantity "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts], "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID]     = [Accounts].[AccountID] AND "
        strSQL = strSQL & "    [Transactions].[TransactionType] <> " & utlData.DbString("P") & " AND "
        strSQL = strSQL & "    [Transactions].[TransactionType] <> " & utlData.DbString("R") & " AND "
        strSQL = strSQL & "    [TransactionDetails].[TransactionDetailType] <> " & utlData.DbString("O") & " AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
        strSQL = strSQL & "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSQL = strSQL & "    [Accounts].[CashFlowSections] <> '' "
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    [Accounts].[AccountNumber], "
        strSQL = strSQL & "    [Accounts].[CashFlowSections], "
        If blnByMonth Then
            strSQL = strSQL & "    DATEPART(m, [Transactions].[TransactionDate]), "
        End If
        strSQL = strSQL & "    [TransactionDetails].[Column] "

        Return strSQL

    End Function

    ''' <summary>
    ''' Same prorating as GetPaymentsSql but with no signs, grouped also by the prorated line's
    ''' column and optionally by month, so signs come later from the section's DbCr; quantity is
    ''' always 0.
    ''' </summary>
    Private Shared Function GetPaymentsSqlCashFlow(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, ByVal blnByMonth As Boolean) As String

        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [AProrate].[AccountID], "
        strSQL = strSQL & "    [AProrate].[AccountNumber], "
        strSQL = strSQL & "    [AProrate].[CashFlowSections], "
        If blnByMonth Then
            strSQL = strSQL & "    DATEPART(m, [Transactions].[TransactionDate]), "
        Else
            strSQL = strSQL & "    Convert(INT, 0) As Month, "
        End If
        strSQL = strSQL & "    [TProrate].[Column], "
        strSQL = strSQL & "    Convert(MONEY, SUM((Convert(FLOAT, [TPayments].[Amount]) / Convert(FLOAT,  [TCharges].[Amount])) * "
        strSQL = strSQL & "    Convert(FLOAT, [TProrate].[Amount]))) As CashAmount, "
        strSQL = strSQL & "    Convert(NUMERIC(12,3), 0) As CashQuantity "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] AS [TPayments], "
        strSQL = strSQL & "    [Accounts] AS [APayments], "
        strSQL = strSQL & "    [TransactionDetails] AS [TCharges], "
        strSQL = strSQL & "    [TransactionDetails] AS [TProrate], "
        strSQL = strSQL & "    [Accounts] AS [AProrate] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TPayments].[TransactionID] = [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TCharges].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
        strSQL = strSQL & "    [TProrate].[TransactionID]  = [TPayments].[TransactionIDBeingPaidOff] AND "
        strSQL = strSQL & "    [TPayments].[AccountID]     = [APayments].[AccountID] AND "
        strSQL = strSQL & "    [TProrate].[AccountID]      = [AProrate].[AccountID] AND "
        strSQL = strSQL & "    NOT ([Transactions].[TransactionType] <> 'O' AND "
        strSQL = strSQL & "         [Transactions].[IsOpeningBalance] = 1) AND "
        strSQL = strSQL & "    [TPayments].[TransactionDetailType] IN (" & mstrH & "," & mstrY & ") AND "
        strSQL = strSQL & "    [TCharges].[TransactionDetailType]  IN (" & mstrG & "," & mstrX & ") AND "
        strSQL = strSQL & "    [TProrate].[TransactionDetailType]  NOT IN (" & mstrG & "," & mstrX & ") AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] BETWEEN " & utlData.DbString(dtmMinDate) & " AND " & utlData.DbString(dtmMaxDate) & " AND "
        strSQL = strSQL & "    [Transactions].[TransactionIDBeingReversed] IS NULL AND "
        strSQL = strSQL & "    [AProrate].[CashFlowSections] <> '' "
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [AProrate].[AccountID], "
        strSQL = strSQL & "    [AProrate].[AccountNumber], "
        strSQL = strSQL & "    [AProrate].[CashFlowSections], "
        If blnByMonth Then
            strSQL = strSQL & "    DATEPART(m, [Transactions].[TransactionDate]), "
        End If
        strSQL = strSQL & "    [TProrate].[Column] "

        Return strSQL

    End Function

    ''' <summary>
    ''' Reads a cash-flow row in the column order both queries share, resolves the row's cash-flow
    ''' section, and signs amount and quantity from that section's DbCr setting.
    ''' </summary>
    Private Shared Function MapToObjectAccountsBalancesCashFlow(ByRef rdr As clsDbReader) As clsGXAccountBalanceCashFlow

        Dim obj As clsGXAccountBalanceCashFlow
        Dim strCashFlowSection As String = String.Empty
        Dim strDecCr As String = String.Empty

        obj = New clsGXAccountBalanceCashFlow
        rdr.MapValue(obj.AccountID, 0)
        rdr.MapValue(obj.AccountNumber, 1)
        rdr.MapValue(strCashFlowSection, 2)
        rdr.MapValue(obj.Month, 3)
        rdr.MapValue(strDecCr, 4)
        rdr.MapValue(obj.Balance, 5)
        rdr.MapValue(obj.Quantity, 6)

        ' An account with several section letters is narrowed by the row's column: credit rows
        ' take the first of D, E, F, G, H present, tested in that order, and other rows the first
        ' of N, O, P, Q, R. For example sections "DN" give D for credits and N for debits. If none
        ' of the listed letters is present the full string is kept.
        If strCashFlowSection.Length <> 1 Then
            If strDecCr = "C" Then
                Select Case True
                    Case strCashFlowSection.Contains("D")
                        strCashFlowSection = "D"
                    Case strCashFlowSection.Contains("E")
                        strCashFlowSection = "E"
                    Case strCashFlowSection.Contains("F")
                        strCashFlowSection = "F"
                    Case strCashFlowSection.Contains("G")
                        strCashFlowSection = "G"
                    Case strCashFlowSection.Contains("H")
                        strCashFlowSection = "H"
                End Select
            Else
                Select Case True
                    Case strCashFlowSection.Contains("N")
                        strCashFlowSection = "N"
                    Case strCashFlowSection.Contains("O")
                        strCashFlowSection = "O"
                    Case strCashFlowSection.Contains("P")
                        strCashFlowSection = "P"
                    Case strCashFlowSection.Contains("Q")
                        strCashFlowSection = "Q"
                    Case strCashFlowSection.Contains("R")
                        strCashFlowSection = "R"
                End Select
            End If
        End If

        ' In a "C-D" section debit rows are negated and in a "D-C" section credit rows are; any
        ' other DbCr leaves the sign as read.
        Select Case mgrGXStatic.StCashflowSection(strCashFlowSection).DbCr
            Case "C-D"
                If strDecCr = "D" Then
                    obj.Balance = obj.Balance * -1
                    obj.Quantity = obj.Quantity * -1
                End If

            Case "D-C"
                If strDecCr = "C" Then
                    obj.Balance = obj.Balance * -1
                    obj.Quantity = obj.Quantity * -1
                End If

        End Select

        obj.CashFlowSection = strCashFlowSection
        Return obj

    End Function

    ''' <summary>
    ''' Public entry point that returns the commodity balances unchanged from the private reader.
    ''' </summary>
    Public Shared Function GetAccountBalancesAgristability(ByVal dtmAsAtDate As Date) As Dictionary(Of String, clsGXAccountBalanceAgristability)
        Return GetAccountBalancesDictionaryAgristability(dtmAsAtDate)

    End Function

    ''' <summary>
    ''' dic.Add throws if two rows produce the same GetKey.
    ''' </summary>
    Private Shared Function GetAccountBalancesDictionaryAgristability(ByVal dtmAsAtDate As Date) As Dictionary(Of String, clsGXAccountBalanceAgristability)

        Dim dic As Dictionary(Of String, clsGXAccountBalanceAgristability)
        Dim obj As clsGXAccountBalanceAgristability
        Dim rdr As clsDbReader

        dic = New Dictionary(Of String, clsGXAccountBalanceAgristability)

        rdr = glbConnections.Connection.GetDataReader(GetAgristabilityBalancesSql(dtmAsAtDate))
        Do While rdr.Read
            obj = MapToObjectAgristabilityBalances(rdr:=rdr)
            dic.Add(obj.GetKey, obj)
        Loop
        rdr.Close()

        Return dic

    End Function

    Private Shared Function MapToObjectAgristabilityBalances(ByRef rdr As clsDbReader) As clsGXAccountBalanceAgristability

        Dim obj As clsGXAccountBalanceAgristability

        obj = New clsGXAccountBalanceAgristability
        rdr.MapValue(obj.AccountID, 0)
        rdr.MapValue(obj.AgriStabilityCommodityID, 1)
        rdr.MapValue(obj.Balance, 2)
        rdr.MapValue(obj.Quantity, 3)
        Return obj

    End Function

    ''' <summary>
    ''' Cumulative signed sums from the start of the ledger to dtmAsAtDate inclusive, per account
    ''' and AgristabilityCommodityID, for detail lines that carry a commodity; the account-number
    ''' sign rule and opening-balance exclusion match GetAccountsBalancesSql.
    ''' </summary>
    Private Shared Function GetAgristabilityBalancesSql(ByVal dtmAsAtDate As Date) As String
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    [TransactionDetails].[AgristabilityCommodityID], "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Amount]) AS SumAmount, "
        strSQL = strSQL & "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL = strSQL & "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
        strSQL = strSQL & "FROM "
        strSQL = strSQL & "    [Accounts], "
        strSQL = strSQL & "    [Transactions], "
        strSQL = strSQL & "    [TransactionDetails] "
        strSQL = strSQL & "WHERE "
        strSQL = strSQL & "    [TransactionDetails].[TransactionID] =  [Transactions].[TransactionID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AccountID]     =  [Accounts].[AccountID] AND "
        strSQL = strSQL & "    [TransactionDetails].[AgristabilityCommodityID] IS NOT NULL AND "
        strSQL = strSQL & "    NOT ([Transactions].[TransactionType] <> " & utlData.DbString("O") & " AND "
        strSQL = strSQL & "         [Transactions].[IsOpeningBalance] = " & utlData.DbString(True) & ") AND "
        strSQL = strSQL & "    [Transactions].[TransactionDate] <= " & utlData.DbString(dtmAsAtDate) & " "
        strSQL = strSQL & "GROUP BY "
        strSQL = strSQL & "    [Accounts].[AccountID], "
        strSQL = strSQL & "    [TransactionDetails].[AgristabilityCommodityID] "

        Return strSQL


    End Function
End Class
