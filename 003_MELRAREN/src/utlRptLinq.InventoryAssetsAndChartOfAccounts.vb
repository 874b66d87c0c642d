Partial Friend Class utlRptLinq

#Region " Inventory Detail Report "

    ''' <summary>
    ''' For each postable inventory account (type V) the filter picks: an opening row with its
    ''' balance and quantity on the beginning balance date, then one row per line in the period
    ''' (signed to the account's default column), each carrying the running ending quantity and
    ''' balance. Without ShowZero accounts with nothing at the start and no line are left out.
    ''' </summary>
    Friend Shared Function GetReportData_Inventory(ByVal objFilter As clsReportInventoryFilter) As List(Of clsLinqInventory)
        ' Rows are appended account by account in account-number order; each account contributes
        ' its opening row first and then its period lines, so the list comes back already in
        ' report order.
        Dim lst As New List(Of clsLinqInventory)
        ' Balances are taken as of the beginning balance date. Each entry's Balance and Quantity
        ' become the opening row's EndBal and EndQty, and they seed the running totals further
        ' down.
        Dim dicBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(objFilter.BeginningBalanceDate)
        ' A period starting on the first fiscal day takes that day's balance as its opening, so its lines start the day after.
        Dim dteFrom As Date = If(objFilter.BeginningBalanceDate < objFilter.StartDate, objFilter.StartDate, objFilter.StartDate.AddDays(1))
        ' Both ends of the period are inclusive in the transaction query below.
        Dim dteEnd As Date = objFilter.EndDate

        ' The query is deferred and builds fresh clsLinqInventory objects each time it is
        ' enumerated. It is enumerated only once, at the ToList in the loop header, so the objects
        ' changed in the loop are the same ones added to lst.
        Dim qryAccounts = From bal In dicBalances.Values
                          Where bal.TypeCode = "V" And bal.IsPostable
                          Select New clsLinqInventory With {.AccountID = bal.AccountID,
                                                            .AccountNumber = bal.AccountNumber,
                                                            .AccountDescription = bal.Description,
                                                            .QuantityLabel = bal.QuantityLabel,
                                                            .EndBal = bal.Balance,
                                                            .EndQty = bal.Quantity}
        ' Any other FilterBy value adds no extra predicate, so every postable type V account is
        ' kept.
        Select Case objFilter.FilterBy
            Case clsReportInventoryFilter.enmFilterBy.AccountNumber
                ' The filter object's own predicate method is applied to each projected row, so it
                ' sees the account number copied from the balance.
                qryAccounts = qryAccounts.Where(AddressOf objFilter.AccountNumber_Predicate)
            Case clsReportInventoryFilter.enmFilterBy.AccountRange
                qryAccounts = qryAccounts.Where(AddressOf objFilter.AccountRange_Predicate)
        End Select

        ' One data context serves every account, but the loop still runs a separate transaction
        ' query for each account that passes the filter.
        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Materialising here fixes the row objects. The opening rows are mutated and added to
            ' lst, which would not stick if qryAccounts were enumerated again.
            For Each objOpening As clsLinqInventory In qryAccounts.OrderBy(Function(x) x.AccountNumber).ToList
                Dim strAccountID As String = objOpening.AccountID
                ' The account record is needed only for its DefaultColumn, which decides the sign
                ' of each line.
                Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAccount(strAccountID)
                ' Lines are ordered by date, then audit number, then detail row order. This makes
                ' the running balance deterministic when several lines share a date or a
                ' transaction.
                Dim lstLines = (From t In dc.Transactions
                                Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                                Where td.AccountID = strAccountID And t.TransactionDate >= dteFrom And t.TransactionDate <= dteEnd
                                Order By t.TransactionDate, t.AuditNumber, td.DetailRowOrder
                                Select t, td).ToList

                ' All three conditions must hold before an account is skipped. For example, an
                ' account with a zero balance but a quantity of 5 on hand is still shown.
                If Not objFilter.ShowZero AndAlso objOpening.EndBal = 0D AndAlso objOpening.EndQty = 0D AndAlso lstLines.Count = 0 Then Continue For

                objOpening.Description = utlMsg.GetString(utlMsgBase.Reports.RptOpeningBalance)
                objOpening.TransactionDate = objFilter.BeginningBalanceDate
                ' The opening row's change equals its balance, so the change column added up from
                ' the opening row reproduces each ending balance.
                objOpening.ChgBal = objOpening.EndBal
                objOpening.ChgQty = objOpening.EndQty
                ' Average unit value is balance divided by quantity, with a zero quantity giving 0
                ' instead of a division error. For example, 1200 over 300 units gives 4.
                objOpening.AverageUnitValue = If(objOpening.EndQty = 0D, 0D, objOpening.EndBal / objOpening.EndQty)
                lst.Add(objOpening)

                ' The running totals start from the opening balance and quantity, and every line
                ' adds its signed change.
                Dim decBal As Decimal = objOpening.EndBal
                Dim decQty As Decimal = objOpening.EndQty
                For Each row In lstLines
                    ' A line in the account's default column increases the account and any other
                    ' column decreases it. Example: opening 1000 / 100 units, then a
                    ' default-column line of 250 / 20 gives 1250 / 120, then an other-column line
                    ' of 500 / 40 gives 750 / 80, with average 9.375.
                    Dim decSign As Decimal = If(row.td.Column = objAccount.DefaultColumn, 1D, -1D)
                    decBal += decSign * row.td.Amount
                    decQty += decSign * row.td.Quantity
                    ' The description falls back to the transaction's own description when the
                    ' detail's description is null or empty.
                    lst.Add(New clsLinqInventory With {.AccountID = strAccountID,
                                                       .AccountNumber = objOpening.AccountNumber,
                                                       .AccountDescription = objOpening.AccountDescription,
                                                       .QuantityLabel = objOpening.QuantityLabel,
                                                       .TransactionID = row.t.TransactionID,
                                                       .TransactionDetailID = row.td.TransactionDetailID,
                                                       .TransactionDate = row.t.TransactionDate,
                                                       .AuditNumber = row.t.AuditNumber,
                                                       .Description = If(String.IsNullOrEmpty(row.td.Description), row.t.Description, row.td.Description),
                                                       .ChgBal = decSign * row.td.Amount,
                                                       .ChgQty = decSign * row.td.Quantity,
                                                       .EndBal = decBal,
                                                       .EndQty = decQty,
                                                       .AverageUnitValue = If(decQty = 0D, 0D, decBal / decQty)})
                Next
            Next
        End Using

        Return lst
    End Function

#End Region

#Region " Advanced Inventory Report "

    ''' <summary>
    ''' The AgriStability commodity lines of the inventory accounts with the given numbers dated
    ''' from dteStart to dteEnd, each account's opening quantities by commodity first.
    ''' </summary>
    Friend Shared Function GetReportData_AdvancedInventory(ByVal lstAccountNumbers As List(Of Integer), ByVal dteStart As Date, ByVal dteEnd As Date) As List(Of clsLinqAdvancedInventory)
        ' The accounts are keyed by account ID. The lookups below rely on that for both opening
        ' balances and lines.
        Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary
        ' Account numbers that match no account are dropped silently. An empty or unmatched list
        ' yields no IDs, so the report has no openings and no lines.
        Dim lstAccountIDs As List(Of String) = dicAccounts.Values.Where(Function(a) lstAccountNumbers.Contains(a.AccountNumber)).Select(Function(a) a.AccountID).ToList
        Dim lst As New List(Of clsLinqAdvancedInventory)

        ' Opening rows are built only when the range starts after the first valid fiscal year
        ' begins. Otherwise the running totals in SortAdvancedInventory start from zero.
        If dteStart > mgrGXFiscalYears.GetFirstValidFiscalYear.FiscalYearBegin Then
            ' Balances are taken as of the day before the start, so lines dated on dteStart are
            ' counted by the query below and not also inside the opening.
            Dim dteDayBefore As Date = dteStart.AddDays(-1)
            ' The opening description is a message filled with the formatted day-before date.
            Dim strDescription As String = utlMsg.GetString(915488197, dteDayBefore.ToShortDateString, "", "")
            For Each objBal As clsGXAccountBalanceAgristability In mgrGXBalances.GetAccountBalancesAgristability(dteDayBefore).Values
                ' Commodity balances with zero quantity are skipped even when their amount is not
                ' zero.
                If lstAccountIDs.Contains(objBal.AccountID) AndAlso objBal.Quantity <> 0 Then
                    ' The indexer is safe to use here because lstAccountIDs was built from
                    ' dicAccounts, so every matching AccountID is a key in it.
                    lst.Add(NewAdvancedInventoryOpening(objBal, dicAccounts(objBal.AccountID), strDescription))
                End If
            Next
        End If

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Only details that carry a commodity ID are read, with both dates inclusive. No
            ' ordering is applied here because SortAdvancedInventory orders the combined list.
            Dim lstRows = (From t In dc.Transactions
                           Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                           Where lstAccountIDs.Contains(td.AccountID) And td.AgriStabilityCommodityID IsNot Nothing _
                                 And t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd
                           Select t, td).ToList
            ' Every detail here passed the lstAccountIDs filter, so its AccountID is a key of
            ' dicAccounts.
            lst.AddRange(lstRows.Select(Function(x) NewAdvancedInventoryLine(x.t, x.td, dicAccounts(x.td.AccountID))))
        End Using

        ' Sorting also fills EndQty and EndBal, which the opening and line builders leave to this
        ' step.
        Return SortAdvancedInventory(lst)
    End Function

    ''' <summary>
    ''' The lines of one AgriStability commodity dated inside the range, after its opening
    ''' quantities (GetReportData_AdvancedInventoryOpeningBalance).
    ''' </summary>
    Friend Shared Function GetReportData_AdvancedInventory(ByVal strAgristabilityCommodityID As String, ByVal objRange As GARDENIA.AEDateRange) As List(Of clsLinqAdvancedInventory)
        Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary
        Dim dteStart As Date = objRange.StartDate
        Dim dteEnd As Date = objRange.EndDate
        ' The list starts with the commodity's opening rows from
        ' GetReportData_AdvancedInventoryOpeningBalance. The period lines are appended after them,
        ' and SortAdvancedInventory puts everything in place.
        Dim lst As List(Of clsLinqAdvancedInventory) = GetReportData_AdvancedInventoryOpeningBalance(strAgristabilityCommodityID, dteStart)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Unlike the overload that takes account numbers, this query is limited by commodity
            ' only, so lines from any account carrying the commodity are read.
            Dim lstRows = (From t In dc.Transactions
                           Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                           Where td.AgriStabilityCommodityID = strAgristabilityCommodityID _
                                 And t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd
                           Select t, td).ToList
            ' Lines whose AccountID is null or not a known account are dropped, because
            ' NewAdvancedInventoryLine needs the account record for its number and default column.
            lst.AddRange(lstRows.Where(Function(x) x.td.AccountID IsNot Nothing AndAlso dicAccounts.ContainsKey(x.td.AccountID)).Select(Function(x) NewAdvancedInventoryLine(x.t, x.td, dicAccounts(x.td.AccountID))))
        End Using

        Return SortAdvancedInventory(lst)
    End Function

    ''' <summary>
    ''' An opening row's change equals its ending values, so the running totals in
    ''' SortAdvancedInventory start from this balance. Leaving TransactionDate as Nothing makes it
    ''' sort ahead of dated lines.
    ''' </summary>
    Private Shared Function NewAdvancedInventoryOpening(ByVal objBal As clsGXAccountBalanceAgristability, ByVal objAccount As clsGXAccounts, ByVal strDescription As String) As clsLinqAdvancedInventory
        Return New clsLinqAdvancedInventory With {.AccountID = objBal.AccountID,
                                                  .AccountNumber = objAccount.AccountNumber,
                                                  .AgriStabilityCommodityID = objBal.AgriStabilityCommodityID,
                                                  .ChgBal = objBal.Balance,
                                                  .ChgQty = objBal.Quantity,
                                                  .Description = strDescription,
                                                  .EndBal = objBal.Balance,
                                                  .EndQty = objBal.Quantity,
                                                  .GradeText = GetAgriStabilityCommodityText(objBal.AgriStabilityCommodityID),
                                                  .InventoryTransactionType = Nothing,
                                                  .TransactionDate = Nothing,
                                                  .TransactionDetailID = String.Empty,
                                                  .TransactionID = String.Empty,
                                                  .AuditNumber = Nothing}
    End Function

    ''' <summary>
    ''' One commodity line, quantity and amount signed to the account's default column.
    ''' </summary>
    Private Shared Function NewAdvancedInventoryLine(ByVal t As clsGXTransactions, ByVal td As clsGXTransactionDetails, ByVal objAccount As clsGXAccounts) As clsLinqAdvancedInventory
        ' This uses the same sign rule as the inventory detail report: a line in the default
        ' column is positive and any other column is negative.
        Dim decSign As Decimal = If(td.Column = objAccount.DefaultColumn, 1D, -1D)
        ' EndQty and EndBal are left unset here; SortAdvancedInventory computes them after
        ' ordering.
        Return New clsLinqAdvancedInventory With {.AccountID = td.AccountID,
                                                  .AccountNumber = objAccount.AccountNumber,
                                                  .TransactionID = t.TransactionID,
                                                  .AuditNumber = t.AuditNumber,
                                                  .TransactionDetailID = td.TransactionDetailID,
                                                  .TransactionDate = t.TransactionDate,
                                                  .Description = If(String.IsNullOrEmpty(td.Description), t.Description, td.Description),
                                                  .ChgQty = decSign * td.Quantity,
                                                  .ChgBal = decSign * td.Amount,
                                                  .AgriStabilityCommodityID = td.AgriStabilityCommodityID,
                                                  .InventoryTransactionType = td.InventoryTransactionType,
                                                  .GradeText = GetAgriStabilityCommodityText(td.AgriStabilityCommodityID)}
    End Function

    Private Shared Function GetAgriStabilityCommodityText(ByVal strAgriStabilityCommodityID As String) As String
        ' The lookup runs once per row built. An unknown or missing commodity gives an empty grade
        ' text instead of an error.
        Dim objCommodity = mgrGXAgriStabilityCommodities.GetByKey(strAgriStabilityCommodityID)
        Return If(objCommodity Is Nothing, String.Empty, objCommodity.Description)
    End Function

    ''' <summary>
    ''' By account, commodity, then date (openings, which have none, first) and audit number; the
    ''' ending quantity and balance run within each account and commodity.
    ''' </summary>
    Private Shared Function SortAdvancedInventory(ByVal lst As List(Of clsLinqAdvancedInventory)) As List(Of clsLinqAdvancedInventory)
        ' Ordering on TransactionDate.HasValue puts False before True, so the undated opening rows
        ' come first within each account and commodity. OrderBy is stable, so rows tied on every
        ' key keep their order from lst.
        Dim lstSorted = (From x In lst
                         Order By x.AccountNumber, x.AgriStabilityCommodityID, x.TransactionDate.HasValue, x.TransactionDate, x.AuditNumber).ToList
        ' The key starts as Nothing, and a built key always contains at least the separator, so
        ' the first row always starts a new group.
        Dim strKey As String = Nothing
        Dim decQty, decBal As Decimal
        For Each obj In lstSorted
            ' Totals restart whenever the account and commodity pair changes. Example: opening 50
            ' units, then +20, then -30 gives ending quantities 50, 70 and 40.
            If obj.AccountID & "|" & obj.AgriStabilityCommodityID <> strKey Then
                strKey = obj.AccountID & "|" & obj.AgriStabilityCommodityID
                decQty = 0D
                decBal = 0D
            End If
            decQty += obj.ChgQty
            decBal += obj.ChgBal
            obj.EndQty = decQty
            obj.EndBal = decBal
        Next
        Return lstSorted
    End Function

#End Region

#Region " Bank Reconciliation History "

    ''' <summary>
    ''' The lines saved with the bank reconciliation, each with the audit number of its
    ''' transaction, in the order GetReportData_TempBankRecHistory gives.
    ''' </summary>
    Friend Shared Function GetReportData_BankRecHistory(ByVal strBankRecID As String) As List(Of clsLinqBankRecHistory)
        Dim lstDetails As List(Of clsGXBankRecDetails)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Every detail saved with this reconciliation is loaded, whether or not its
            ' transaction detail still exists.
            lstDetails = (From brd In dc.BankRecDetails Where brd.BankRecID = strBankRecID).ToList
            ' The audit number of each line's transaction, by bank reconciliation line.
            Dim dicAudits As Dictionary(Of String, Integer) = (From brd In dc.BankRecDetails
                                                               Join td In dc.TransactionDetails On brd.TransactionDetailID Equals td.TransactionDetailID
                                                               Join t In dc.Transactions On td.TransactionID Equals t.TransactionID
                                                               Where brd.BankRecID = strBankRecID
                                                               Select brd.BankRecDetailID, t.AuditNumber).ToList _
                                                              .ToDictionary(Function(x) x.BankRecDetailID, Function(x) x.AuditNumber)
            ' Only lines found through both joins get an audit number. Any other line keeps the
            ' AuditNumber it was loaded with.
            For Each objDetail As clsGXBankRecDetails In lstDetails
                If dicAudits.ContainsKey(objDetail.BankRecDetailID) Then objDetail.AuditNumber = dicAudits(objDetail.BankRecDetailID)
            Next
        End Using

        ' The loaded details, now carrying audit numbers, go through the same shaping used for the
        ' temporary reconciliation history.
        Return GetReportData_TempBankRecHistory(lstDetails)
    End Function

#End Region

#Region " Capital Assets Report "

    ''' <summary>
    ''' The capital assets of a CCA class (all when empty) with their purchase and sale. All lists
    ''' every asset, Current those still held at dteEnd, Purchases those bought and Sales those sold
    ''' from dteStart to dteEnd. Business and personal portions split the adjusted cost by the
    ''' business percent; the gain or loss is the sale amount less the net book value.
    ''' </summary>
    Friend Shared Function GetReportData_CapitalAssets(ByVal intShowAssets As mgrGXStatic.genmCapitalAssetReportType, ByVal dteStart As Date, ByVal dteEnd As Date, ByVal strClassNumber As String) As List(Of clsLinqCapitalAsset)
        Dim lst As New List(Of clsLinqCapitalAsset)
        ' Year and month become one comparable number (Year*100+Month), so month 12 of one year
        ' sorts below month 1 of the next year.
        Dim intYearMonth As Integer = dteEnd.Year * 100 + dteEnd.Month

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' All assets are loaded with their CCA class number. The inner join drops any asset
            ' whose schedule has no match.
            Dim lstAssets = (From ca In dc.CapitalAssets
                             Join s In dc.CCASchedule On ca.CCAScheduleID Equals s.CCAScheduleID
                             Select ca, s.ClassNumber).ToList
            ' The class filter runs in memory, and a null or empty class number keeps every asset.
            If Not String.IsNullOrEmpty(strClassNumber) Then lstAssets = lstAssets.Where(Function(x) x.ClassNumber = strClassNumber).ToList

            For Each row In lstAssets
                Dim strAssetID As String = row.ca.CapitalAssetID
                ' Reversal lines (those pointing at a detail being reversed) are excluded. Only
                ' type C and type F lines are read, oldest first.
                Dim lstLines = (From td In dc.TransactionDetails
                                Join t In dc.Transactions On td.TransactionID Equals t.TransactionID
                                Where td.CapitalAssetID = strAssetID And td.TransactionDetailIDBeingReversed Is Nothing _
                                      And (td.TransactionDetailType = "C" Or td.TransactionDetailType = "F")
                                Order By t.TransactionDate, t.AuditNumber
                                Select t, td).ToList
                ' Because of the ordering, the earliest C line counts as the purchase and the
                ' earliest F line counts as the sale.
                Dim objPurchase = lstLines.FirstOrDefault(Function(x) x.td.TransactionDetailType = "C")
                Dim objSale = lstLines.FirstOrDefault(Function(x) x.td.TransactionDetailType = "F")

                ' The All report type matches no case, so every asset is kept.
                Select Case intShowAssets
                    Case mgrGXStatic.genmCapitalAssetReportType.Current
                        ' Current drops an asset sold on or before dteEnd. An asset sold after
                        ' dteEnd still counts as held.
                        If objSale IsNot Nothing AndAlso objSale.t.TransactionDate <= dteEnd Then Continue For
                    Case mgrGXStatic.genmCapitalAssetReportType.Purchases
                        ' Purchases requires a purchase line dated inside the range, with both
                        ' ends inclusive.
                        If objPurchase Is Nothing OrElse objPurchase.t.TransactionDate < dteStart OrElse objPurchase.t.TransactionDate > dteEnd Then Continue For
                    Case mgrGXStatic.genmCapitalAssetReportType.Sales
                        If objSale Is Nothing OrElse objSale.t.TransactionDate < dteStart OrElse objSale.t.TransactionDate > dteEnd Then Continue For
                End Select

                ' This reads the latest fair market value entered for a month at or before the end
                ' month. Casting to Decimal? makes an asset with no entries give Nothing and then
                ' 0.
                Dim decFMV As Decimal = (From fmv In dc.CapitalAssetFairMarketValues
                                         Where fmv.CapitalAssetID = strAssetID And fmv.Year * 100 + fmv.Month <= intYearMonth
                                         Order By fmv.Year Descending, fmv.Month Descending
                                         Select CType(fmv.TotalValue, Decimal?)).FirstOrDefault.GetValueOrDefault

                Dim obj As New clsLinqCapitalAsset
                With obj
                    .CapitalAssetID = strAssetID
                    .AssetID = strAssetID
                    .Description = row.ca.Description
                    .SerialNumber = row.ca.SerialNumber
                    .CCAClassNumber = row.ClassNumber
                    .Tag = row.ca.Tag
                    .Notes = row.ca.Notes
                    .OriginalCost = row.ca.OriginalCost
                    .AdjustedCost = row.ca.AdjustedCost
                    .GSTPaid = row.ca.GSTPaid
                    .ScreenPSTAmount = row.ca.ScreenPSTAmount
                    .NetBookValue = row.ca.NetBookValue
                    .BusinessPercent = row.ca.BusinessPercent
                    ' The business portion is rounded, and the personal portion is whatever
                    ' remains, so the two always add up to the adjusted cost. Example: 10000 at 75
                    ' percent gives 7500 business and 2500 personal.
                    .BusinessPortion = utlCmn.Round(row.ca.AdjustedCost * row.ca.BusinessPercent / 100)
                    .PersonalPortion = row.ca.AdjustedCost - .BusinessPortion
                    .UseAcceleratedInvestmentIncentive = row.ca.UseAcceleratedInvestmentIncentive
                    .UseDesignatedImmediateExpensingProperties = row.ca.UseDesignatedImmediateExpensingProperties
                    .PurchaseDate = row.ca.PurchaseDate
                    If objPurchase IsNot Nothing Then
                        .PurchaseAuditNumber = objPurchase.t.AuditNumber
                        .TransactionID = objPurchase.t.TransactionID
                    End If
                    If objSale IsNot Nothing Then
                        .SaleDate = objSale.t.TransactionDate
                        .SaleAuditNumber = objSale.t.AuditNumber
                        .SaleAmount = objSale.td.Amount
                        ' The gain or loss is positive for a gain and negative for a loss.
                        ' Example: a sale of 6000 with a net book value of 4500 gives 1500. Unsold
                        ' assets keep the default sale and gain values.
                        .GainOrLoss = .SaleAmount - .NetBookValue
                    End If
                    ' An asset is in possession at dteEnd when it has no sale line or its sale is
                    ' dated later.
                    .InPossession = objSale Is Nothing OrElse objSale.t.TransactionDate > dteEnd
                    .LastEnteredFairMarketValue = decFMV
                End With
                lst.Add(obj)
            Next
        End Using

        ' The final order is by class number, then description, regardless of the order in which
        ' assets were read.
        Return (From x In lst Order By x.CCAClassNumber, x.Description).ToList
    End Function

#End Region

#Region " Chart of Accounts Report "

    ''' <summary>
    ''' The accounts in number order, narrowed to the checked categories or types when that option
    ''' is chosen, active ones only when blnActiveOnly. Each row carries the account's settings as
    ''' codes (the grid turns them into text), the numbers of its personal, inventory and
    ''' adjustment accounts, the T2042/T1163 codes, its current balance and enterprise splits.
    ''' </summary>
    Friend Shared Function GetReportData_ChartOfAccounts(ByVal blnByCategory As Boolean, ByVal lstCategories As List(Of Integer),
                                                         ByVal blnByType As Boolean, ByVal lstTypes As List(Of String),
                                                         ByVal blnActiveOnly As Boolean) As List(Of clsLinqChartOfAccounts)
        Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary
        ' Called with no date, so each row shows the account's current balance.
        Dim dicBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances()
        Dim lst As New List(Of clsLinqChartOfAccounts)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Both code tables are loaded whole and keyed by ID, so the per-account lookups below
            ' run in memory.
            Dim dicT2042 As Dictionary(Of String, clsGXT2042Codes) = dc.T2042Codes.ToList.ToDictionary(Function(x) x.T2042CodeID)
            Dim dicT1163 As Dictionary(Of String, clsGXT1163Codes) = dc.T1163Codes.ToList.ToDictionary(Function(x) x.T1163CodeID)
            ' All enterprise splits are read once and filtered per account in memory.
            Dim lstSplits As List(Of clsGXEnterpriseSplits) = dc.EnterpriseSplits.ToList

            For Each objAccount As clsGXAccounts In dicAccounts.Values.OrderBy(Function(a) a.AccountNumber)
                If blnActiveOnly AndAlso Not objAccount.IsActive Then Continue For
                ' Category and type filters stack with the active filter. Turning on a filter with
                ' an empty list excludes every account.
                If blnByCategory AndAlso Not lstCategories.Contains(CInt(objAccount.AccountCategory)) Then Continue For
                If blnByType AndAlso Not lstTypes.Contains(objAccount.TypeCode) Then Continue For

                Dim obj As New clsLinqChartOfAccounts
                With obj
                    .AccountNumber = objAccount.AccountNumber
                    .Description = objAccount.Description
                    .Type = objAccount.TypeCode
                    .Unit = objAccount.QuantityLabel
                    .Commodity = objAccount.AgriStabilityCommodityTypeNullable
                    .GSTUsed = objAccount.GSTUsed
                    .PSTUsed = objAccount.PSTUsed
                    ' A missing code ID, or one not in the table, gives an empty code instead of
                    ' an error.
                    .T2042 = If(Not String.IsNullOrEmpty(objAccount.T2042CodeID) AndAlso dicT2042.ContainsKey(objAccount.T2042CodeID), dicT2042(objAccount.T2042CodeID).Code, String.Empty)
                    .T1163 = If(Not String.IsNullOrEmpty(objAccount.T1163CodeID) AndAlso dicT1163.ContainsKey(objAccount.T1163CodeID), dicT1163(objAccount.T1163CodeID).Code, String.Empty)
                    .PercentBus = objAccount.PercentBusiness
                    .PersAccount = GetAccountNumberText(objAccount.PersonalAccountID, dicAccounts)
                    .InvAccount = GetAccountNumberText(objAccount.InventoryAccountID, dicAccounts)
                    .InvAdjAccount = GetAccountNumberText(objAccount.InventoryAdjustmentAccountID, dicAccounts)
                    ' An account with no balance entry shows 0.
                    .Balance = If(dicBalances.ContainsKey(objAccount.AccountID), dicBalances(objAccount.AccountID).Balance, 0D)
                    .IsActive = objAccount.IsActive
                    ' Splits are stored by enterprise ID, so if an account has two splits for the
                    ' same enterprise, the later one overwrites the earlier one.
                    For Each objSplit In lstSplits.Where(Function(x) x.AccountID = objAccount.AccountID)
                        .EnterpriseSplits(objSplit.EnterpriseID) = objSplit.Percent
                    Next
                End With
                lst.Add(obj)
            Next
        End Using

        Return lst
    End Function

    Private Shared Function GetAccountNumberText(ByVal strAccountID As String, ByVal dicAccounts As Dictionary(Of String, clsGXAccounts)) As String
        ' An unset or unknown linked account gives empty text. Otherwise the linked account's
        ' number is returned in its formatted display form.
        If String.IsNullOrEmpty(strAccountID) OrElse Not dicAccounts.ContainsKey(strAccountID) Then Return String.Empty
        Return mgrGXAccounts.GetFormattedAccountNumber(dicAccounts(strAccountID).AccountNumber)
    End Function

#End Region

End Class
