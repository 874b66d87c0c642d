' Builds the data behind the AgriStability (CAIS) report screens for a farm ledger: commodity pick
' lists, perishable sales and remaining and dumped lists, receivable and payable start and end
' values grouped by T1163 code, and crop, livestock and input summaries accumulated per inventory
' transaction type. Most methods pull rows through provider and manager classes, filter or merge
' them in memory, and return lists or DataTables/DataViews whose column order must match the
' positional Rows.Add calls that fill them. The receivable/payable path depends on three shared
' dictionaries that RefreshLookupTables fills, so it must be called before GetRecievables,
' GetPayables or GetCAISRecPayNew. The saving methods each delete a fiscal year's stored rows
' before inserting the new set.
Imports System.Collections.Specialized

Friend Class mgrGXAgriStability

#Region "CAIS Variables"

    ''' <summary>
    ''' Transaction details keyed by TransactionID, filled by RefreshLookupTables and read by
    ''' GetCAISRecPayNew; it stays Nothing until the first refresh, and edits made after a refresh
    ''' are not seen until the next one.
    ''' </summary>
    Shared mdicRecPayDetails As Dictionary(Of String, List(Of clsGXTransactionDetails))
    ''' <summary>
    ''' Accounts keyed by AccountID, used by GetCAISRecPayNew to reach an account's T1163CodeID;
    ''' filled together with the other two dictionaries.
    ''' </summary>
    Shared mdicAccounts As Dictionary(Of String, clsGXAccounts)
    ''' <summary>
    ''' T1163 codes keyed by the ID stored in an account's T1163CodeID; supplies Code, Description
    ''' and the ShowOnAgriStabilitySupplementary flag for each receivable/payable group.
    ''' </summary>
    Shared mdicT1163Codes As Dictionary(Of String, clsGXT1163Codes)

#End Region

#Region "Common"

    ''' <summary>
    ''' Returns False only for the four province codes AB, ON, PE and QC; any other value, including
    ''' an empty or unset province, gives True. For example "SK" falls to Case Else and returns
    ''' True.
    ''' </summary>
    Public Shared Function IsFederal() As Boolean

        Select Case mgrGXPreferences.Settings.AgriStabilityProvince
            Case "AB", "ON", "PE", "QC"
                Return False
            Case Else
                Return True
        End Select

    End Function


    ''' <summary>
    ''' Reads the preference on each call with no caching, so a changed setting is seen immediately.
    ''' </summary>
    Public Shared Function GetAgriStabilityProvince() As String

        Return mgrGXPreferences.Settings.AgriStabilityProvince

    End Function


    ''' <summary>
    ''' Each commodity the provider returns for the given type and account becomes a list item
    ''' holding its ID and description, in the provider's order. The blank option is applied after
    ''' the loop, so it is added to the already filled list rather than being overwritten by it.
    ''' </summary>
    Public Shared Function GetCommoditiesAsListItems(intCommodityType As Integer,
                                                     strAccountID As String, Optional blnIncludeNone As Boolean = True) As List(Of GARDENIA.AEListItemString)

        Dim lstReturn As New List(Of GARDENIA.AEListItemString)

        For Each objAgriStabilityCommodities As clsGXAgriStabilityCommodities In prvGXAgriStabilityCommodities.GetListByCommodityTypeOrAccountID(intCommodityType, strAccountID)
            lstReturn.Add(New GARDENIA.AEListItemString(objAgriStabilityCommodities.AgriStabilityCommodityID, objAgriStabilityCommodities.Description))
        Next

        If blnIncludeNone = True Then
            mgrGXStatic.StSLoadComboApplyOptions(lstReturn, mgrGXStatic.genmDropDownOptions.AddBlankTop)
        End If
        Return lstReturn

    End Function


    ''' <summary>
    ''' Returns a ListDictionary keyed by commodity ID with descriptions as values; ListDictionary
    ''' keeps insertion order, so the blank entry added first is enumerated first. Add throws on a
    ''' duplicate key, so the provider returning the same ID twice, or an ID of "" while the blank
    ''' entry is present, raises an exception.
    ''' </summary>
    Public Shared Function GetCommoditiesAsGridList(intCommodityType As Integer, strAccountID As String, Optional blnIncludeNone As Boolean = True) As ListDictionary

        Dim lstReturn As New ListDictionary

        If blnIncludeNone = True Then
            ' The blank entry uses the key "" with a DropDownResult text from the static text
            ' table, so a grid cell left unset maps to this row.
            lstReturn.Add("", mgrGXStatic.StText(mgrGXStatic.genmIStatic.DropDownResult, 0))
        End If

        For Each objAgriStabilityCommodities As clsGXAgriStabilityCommodities In prvGXAgriStabilityCommodities.GetListByCommodityTypeOrAccountID(intCommodityType, strAccountID)
            lstReturn.Add(objAgriStabilityCommodities.AgriStabilityCommodityID, objAgriStabilityCommodities.Description)
        Next

        Return lstReturn

    End Function


    ''' <summary>
    ''' Same shape as the overload above but filters by commodity type alone, with the same
    ''' duplicate-key rule for the ListDictionary.
    ''' </summary>
    Public Shared Function GetCommoditiesAsGridList(intCommodityType As Integer, Optional blnIncludeNone As Boolean = True) As ListDictionary

        Dim lstReturn As New ListDictionary

        If blnIncludeNone = True Then
            lstReturn.Add("", mgrGXStatic.StText(mgrGXStatic.genmIStatic.DropDownResult, 0))
        End If

        For Each objAgriStabilityCommodities As clsGXAgriStabilityCommodities In prvGXAgriStabilityCommodities.GetListByCommodityType(intCommodityType)
            lstReturn.Add(objAgriStabilityCommodities.AgriStabilityCommodityID, objAgriStabilityCommodities.Description)
        Next

        Return lstReturn


    End Function


    ''' <summary>
    ''' Same shape again; the provider narrows the commodities by type together with the supplied
    ''' inventory details.
    ''' </summary>
    Public Shared Function GetCommoditiesAsGridList(intCommodityType As Integer, objDetails As clsGXInventoryDetails, Optional blnIncludeNone As Boolean = True) As ListDictionary

        Dim lstReturn As New ListDictionary

        If blnIncludeNone = True Then
            lstReturn.Add("", mgrGXStatic.StText(mgrGXStatic.genmIStatic.DropDownResult, 0))
        End If

        For Each objAgriStabilityCommodities As clsGXAgriStabilityCommodities In prvGXAgriStabilityCommodities.GetListByCommodityTypeAndList(intCommodityType, objDetails)
            lstReturn.Add(objAgriStabilityCommodities.AgriStabilityCommodityID, objAgriStabilityCommodities.Description)
        Next

        Return lstReturn

    End Function


#End Region

#Region "Nova Scotia PEI Resale Accounts"

    ''' <summary>
    ''' Single quotes in the ID are doubled so the value stays inside one SQL string literal in the
    ''' where clause; the empty second argument passes no ordering text.
    ''' </summary>
    Public Shared Function GetResaleAccounts(strFiscalYearID As String) As List(Of clsGXAgriStabilityPEIResaleAccounts)

        Dim strWhereClause As String = " FiscalYearID = '" & Replace(strFiscalYearID, "'", "''") & "'"

        Return prvGXAgriStabilityPEIResaleAccounts.GetList(strWhereClause, "")

    End Function


    ''' <summary>
    ''' Filters on both fiscal year and account with the same quote doubling; an empty list means
    ''' the account is not marked as a resale account for that year.
    ''' </summary>
    Public Shared Function GetResaleAccountByID(strFiscalYearID As String, strAccountID As String) As List(Of clsGXAgriStabilityPEIResaleAccounts)

        Dim strWhereClause As String = " FiscalYearID = '" & Replace(strFiscalYearID, "'", "''") & "' And AccountID = '" & Replace(strAccountID, "'", "''") & "'"

        Return prvGXAgriStabilityPEIResaleAccounts.GetList(strWhereClause, "")

    End Function

#End Region

#Region "Nova Scotia PEI Perishable"

    ''' <summary>
    ''' For each active perishable account, the account's inventory balance supplies amount and
    ''' quantity, while the first transaction detail inside the fiscal year dates that carries a
    ''' commodity ID supplies the commodity and unit label. Accounts with no such detail, or with a
    ''' zero balance quantity, produce no row. Rows with the same commodity ID and description are
    ''' merged by adding quantity only: two accounts of commodity C described "Potatoes" with
    ''' quantities 100 and 50 give one row of 150 whose Amount and Units come from the first
    ''' account.
    ''' </summary>
    Public Shared Function GetPerishableRemainingList(objFiscalYearID As clsGXFiscalYears) As List(Of clsGXAgristabilityReportPerishSale)

        Dim lstReport As New List(Of clsGXAgristabilityReportPerishSale)

        Dim objAgristabilityReportPerishSaleRemaining As clsGXAgristabilityReportPerishSale
        Dim accounts As List(Of clsGXAccounts) = mgrGXAccounts.GetActiveAccountsCommodity(mgrGXStatic.genmAgriStabilityCommodityType.Perishable)

        For Each account As clsGXAccounts In accounts

            ' The balance is fetched before the detail search, and its Quantity decides further
            ' down whether any row is built for this account.
            Dim objAccountBalance = mgrGXBalances.GetInventoryAccountBalance(account.AccountID, "")
            Dim detail As New clsGXTransactionDetails

            ' Only details whose AgriStabilityCommodityID is not "" are considered, and
            ' FirstOrDefault yields Nothing when none fall inside the fiscal year, which skips the
            ' account.
            detail = (From x As clsGXTransactionDetails In mgrGXTransactions.GetDetailsListByAccountIDAndDate(account.AccountID, objFiscalYearID.FiscalYearBegin, objFiscalYearID.FiscalYearEnd, True)
                      Where x.AgriStabilityCommodityID <> "").FirstOrDefault

            'MD 25(.25a) contains the data for the Perishable sale
            If detail Is Nothing = False Then

                ' The commodity is looked up by the ID found on the detail; its description
                ' decides the grouping below.
                Dim commodity As clsGXAgriStabilityCommodities = mgrGXAgriStabilityCommodities.GetByKey(detail.AgriStabilityCommodityID)

                If objAccountBalance.Quantity <> 0 Then
                    objAgristabilityReportPerishSaleRemaining = New clsGXAgristabilityReportPerishSale

                    With objAgristabilityReportPerishSaleRemaining

                        .AgristabilityCommodityId = commodity.AgriStabilityCommodityID

                        ' "Other, N/A" is a catch-all commodity, so such rows take the account's
                        ' description and AccountID as grouping to keep different accounts apart
                        ' in the view; any other commodity groups by its own ID.
                        If commodity.Description = "Other, N/A" Then

                            .Description = account.Description
                            .GroupingId = account.AccountID

                        Else
                            .Description = commodity.Description
                            .GroupingId = commodity.AgriStabilityCommodityID
                        End If

                        ' The object is new, so += starts from the default value and the row
                        ' simply carries this account's balance.
                        .Amount += objAccountBalance.Balance
                        .Quantity += objAccountBalance.Quantity

                        ' The detail's label is preferred; an empty label falls back to the label
                        ' on the balance.
                        If detail.QuantityLabel = "" Then
                            .Units = objAccountBalance.QuantityLabel
                        Else
                            .Units = detail.QuantityLabel
                        End If


                        'are we paid or not
                        If objAccountBalance.Quantity = 0 Then
                            .PaymentDate = prvGXChargesAndPayments.GetLastPaymentDate(detail.TransactionID)
                            .PaymentReceived = "Y"
                        Else
                            .PaymentDate = glbConstants.cndtEmptyDate
                            .PaymentReceived = "N"
                        End If

                    End With

                    ' The merge key is commodity ID plus description; for "Other, N/A" rows the
                    ' description is the account's, so two such accounts merge only when their
                    ' descriptions are equal.
                    If lstReport.Exists(Function(x) x.AgristabilityCommodityId = objAgristabilityReportPerishSaleRemaining.AgristabilityCommodityId And x.Description = objAgristabilityReportPerishSaleRemaining.Description) = False Then
                        lstReport.Add(objAgristabilityReportPerishSaleRemaining)
                    Else
                        'Add to the Quantity
                        Dim iPos As Integer = lstReport.FindIndex(Function(x) x.AgristabilityCommodityId = objAgristabilityReportPerishSaleRemaining.AgristabilityCommodityId And x.Description = objAgristabilityReportPerishSaleRemaining.Description)
                        lstReport(iPos).Quantity += objAgristabilityReportPerishSaleRemaining.Quantity
                    End If

                End If

            End If

        Next

        Return lstReport

    End Function


    ''' <summary>
    ''' Runs two passes over the fiscal year. The first walks receivables: the first AgriStability
    ''' sale detail names the account and commodity, receivables on PEI resale accounts or with
    ''' non-perishable commodities are skipped, and each income detail's signed amount and quantity
    ''' are summed per commodity ID. The second walks deposits, pairing each detail of type "I" with
    ''' a detail of type "V" on the customer's inventory account to find the commodity, and merges
    ''' or creates rows for perishable inventory accounts. Both passes add into the same lstReports
    ''' list.
    ''' </summary>
    Public Shared Function GetPerishablesList(objFiscalYear As clsGXFiscalYears) As List(Of clsGXAgristabilityReportPerishSale)

        Dim lstReports As New List(Of clsGXAgristabilityReportPerishSale)

        Dim objAgristabilityReportPerishSale As New clsGXAgristabilityReportPerishSale
        Dim objAgriStabilityCommodity As New clsGXAgriStabilityCommodities
        Dim objTransactionDetail As New clsGXTransactionDetails

        ' Receivables and resale accounts are loaded once and reused by both passes.
        Dim lstSoldRec As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetReceivablesForFiscalYear(objFiscalYear.FiscalYearID)
        Dim lstPEIResaleAccounts As List(Of clsGXAgriStabilityPEIResaleAccounts) = GetResaleAccounts(objFiscalYear.FiscalYearID)

        For Each objRec As clsGXChargesAndPayments In lstSoldRec

            ' Income details give the amounts and quantities to sum; the sale details are read
            ' only to find the account and commodity.
            Dim lstRecIncomeDetails As List(Of clsGXTransactionDetails) = objRec.GetIncomeDetails
            Dim lstRecASCropDetails As List(Of clsGXTransactionDetails) = objRec.GetAgristabilitySaleDetails

            'only loads one, but need a non-empty object
            objTransactionDetail = lstRecASCropDetails.FirstOrDefault

            ' Every income line of a receivable is filed under the commodity of its first sale
            ' detail. Example: income lines of 300 and 200 for commodity C create a row with 300
            ' on the first line, then find that row and add 200, giving 500.
            For Each objDetail As clsGXTransactionDetails In lstRecIncomeDetails

                ' Receivables that have no AgriStability sale detail contribute nothing.
                If objTransactionDetail Is Nothing = False Then

                    ' Sales booked to an account on the resale list for this year are excluded
                    ' from the perishable report.
                    If lstPEIResaleAccounts.Exists(Function(x) x.AccountID = objTransactionDetail.AccountID) = False Then

                        objAgristabilityReportPerishSale = New clsGXAgristabilityReportPerishSale
                        objAgriStabilityCommodity = New clsGXAgriStabilityCommodities

                        If objTransactionDetail Is Nothing = False Then
                            objAgriStabilityCommodity = mgrGXAgriStabilityCommodities.GetByKey(objTransactionDetail.AgriStabilityCommodityID)
                        End If

                        ' GetByKey may return Nothing for an unknown ID, so the check guards the
                        ' CommodityType test; only perishable commodities pass.
                        If objAgriStabilityCommodity Is Nothing = False AndAlso objAgriStabilityCommodity.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Perishable Then

                            Dim iPos As Integer

                            ' Merging here matches on commodity ID alone, so for "Other, N/A" the
                            ' first receivable's description, grouping, dates and payment status
                            ' stay on the row and later receivables only add amount and quantity.
                            If lstReports.Exists(Function(l) l.AgristabilityCommodityId = objAgriStabilityCommodity.AgriStabilityCommodityID) Then
                                iPos = lstReports.FindIndex(Function(l) l.AgristabilityCommodityId = objAgriStabilityCommodity.AgriStabilityCommodityID)
                                lstReports.Item(iPos).Amount += objDetail.AmountSigned
                                lstReports.Item(iPos).Quantity += objDetail.QuantitySigned
                            Else
                                With objAgristabilityReportPerishSale
                                    .AgristabilityCommodityId = objAgriStabilityCommodity.AgriStabilityCommodityID

                                    ' As in GetPerishableRemainingList, the catch-all commodity
                                    ' groups by account; here the description comes from the
                                    ' receivable instead of the account.
                                    If objAgriStabilityCommodity.Description = "Other, N/A" Then
                                        .GroupingId = objTransactionDetail.AccountID
                                        .Description = objRec.Description
                                    Else
                                        .GroupingId = objAgriStabilityCommodity.AgriStabilityCommodityID
                                        .Description = objAgriStabilityCommodity.Description
                                    End If

                                    .Amount += objDetail.AmountSigned
                                    .Quantity += objDetail.QuantitySigned
                                    .InventoryTransactionType = objDetail.InventoryTransactionType
                                    .TransactionID = objDetail.TransactionID
                                    .TransactionDetailID = objDetail.TransactionDetailID
                                    .Units = objDetail.QuantityLabel
                                    .SaleDate = objRec.TransactionDate

                                    ' A receivable with a zero balance counts as paid on its last
                                    ' payment date; otherwise the row carries the empty-date
                                    ' constant and "N".
                                    If objRec.Balance = 0 Then
                                        .PaymentDate = objRec.GetLastPaymentDate
                                        .PaymentReceived = "Y"
                                    Else
                                        .PaymentDate = glbConstants.cndtEmptyDate
                                        .PaymentReceived = "N"
                                    End If

                                End With

                                ' A new row is added only in this branch; the merge branch above
                                ' changes an existing row in place.
                                lstReports.Add(objAgristabilityReportPerishSale)

                            End If

                        End If

                    End If

                End If

            Next

        Next

        'Other transactions, no receivables.
        'Direct Sale/checks stuff.  Virtual Cheques and Deposits to Bank
        'Uniform receipts and deposits

        Dim lstDeposits As List(Of clsGXTransactions) = prvGXTransactions.GetDeposits(objFiscalYear)

        ' Deposits are direct sales with no receivable, so every row created in this pass is
        ' marked paid on the deposit's own date.
        For Each objDeposit As clsGXTransactions In lstDeposits
            Dim objTo As clsGXTransactionDetails
            ' The detail types are passed as single-element arrays: "V" details act as the source
            ' side used to find the commodity, "I" details as the side whose amounts and
            ' quantities are reported.
            Dim lstFromDeposit As List(Of clsGXTransactionDetails) = prvGXTransactionDetails.GetListByTransactionIDAndTransactionDetailTypes(objDeposit.TransactionID, New String() {"V"})
            Dim lstToDeposit As List(Of clsGXTransactionDetails) = prvGXTransactionDetails.GetListByTransactionIDAndTransactionDetailTypes(objDeposit.TransactionID, New String() {"I"})
            ' Starts as Nothing for each deposit and is set only when a new row is created, so the
            ' first "I" detail of a deposit always creates a row and later ones can merge using
            ' the previous pairing's inventory transaction type.
            Dim objFromDetail As clsGXTransactionDetails = Nothing

            For Each objTo In lstToDeposit

                ' The AccountID is copied to a local so the Find lambda below uses this
                ' iteration's value.
                Dim customerAccountID As String = objTo.AccountID
                Dim objResaleAccount As New clsGXAgriStabilityPEIResaleAccounts

                ' Find returns Nothing when the account is not on the resale list; the Count test
                ' that follows covers an empty list the same way.
                objResaleAccount = lstPEIResaleAccounts.Find(Function(z) z.AccountID = customerAccountID)

                'Is not on the Resale List
                If lstPEIResaleAccounts.Count = 0 OrElse objResaleAccount Is Nothing Then

                    ' The customer account's InventoryAccountID leads to the inventory account
                    ' whose commodity type decides whether this detail belongs in the perishable
                    ' report.
                    Dim account As clsGXAccounts = mgrGXAccounts.GetAccount(objTo.AccountID)

                    'Get the Inventory Account of the customer.
                    Dim inventoryAccount As clsGXAccounts = mgrGXAccounts.GetAccount(account.InventoryAccountID)

                    'Perishables
                    If inventoryAccount Is Nothing = False AndAlso inventoryAccount.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Perishable Then

                        ' Prepared before the merge checks but added to the list only when neither
                        ' merge finds a match.
                        objAgristabilityReportPerishSale = New clsGXAgristabilityReportPerishSale

                        'Search Report for existing Record.
                        If objFromDetail Is Nothing = False AndAlso lstReports.Exists(Function(x) x.GroupingId = objTo.AgriStabilityCommodityID And x.InventoryTransactionType = objFromDetail.InventoryTransactionType) Then
                            ' First merge: an existing row grouped under this detail's commodity
                            ' ID with the same inventory transaction type as the previous pairing.
                            Dim iPos As Integer = lstReports.FindIndex(Function(x) x.GroupingId = objTo.AgriStabilityCommodityID And x.InventoryTransactionType = objFromDetail.InventoryTransactionType)
                            lstReports.Item(iPos).Amount += objTo.AmountSigned
                            lstReports.Item(iPos).Quantity += objTo.QuantitySigned

                        Else

                            'Search REPORT for another record of the same account
                            If objFromDetail Is Nothing = False AndAlso lstReports.Exists(Function(x) x.GroupingId = objTo.AccountID And x.InventoryTransactionType = objFromDetail.InventoryTransactionType) Then
                                ' Second merge: an existing row grouped under this detail's
                                ' AccountID, the grouping used when no source detail was paired
                                ' for a row.
                                Dim iPos As Integer = lstReports.FindIndex(Function(x) x.GroupingId = objTo.AccountID And x.InventoryTransactionType = objFromDetail.InventoryTransactionType)
                                lstReports.Item(iPos).Amount += objTo.AmountSigned
                                lstReports.Item(iPos).Quantity += objTo.QuantitySigned

                            Else

                                ' No existing row matched, so a row is built from this detail and
                                ' then given a commodity through the paired source detail.
                                With objAgristabilityReportPerishSale
                                    ' Left empty until a source detail with a commodity is found
                                    ' below.
                                    .AgristabilityCommodityId = ""
                                    .Amount += objTo.AmountSigned
                                    .Quantity += objTo.QuantitySigned
                                    .InventoryTransactionType = objTo.InventoryTransactionType
                                    .TransactionID = objTo.TransactionID
                                    .TransactionDetailID = objTo.TransactionDetailID
                                    .Units = objTo.QuantityLabel
                                    .SaleDate = objDeposit.TransactionDate
                                    'All paid, no receivable.
                                    .PaymentDate = objDeposit.TransactionDate
                                    ' Sale and payment share the deposit's date because no
                                    ' receivable stands between them.
                                    .PaymentReceived = "Y"

                                    'Find the Commodity for matching from Detail.

                                    objFromDetail = (From x As clsGXTransactionDetails In lstFromDeposit
                                                     Where x.AccountID = inventoryAccount.AccountID And x.Quantity = objTo.Quantity
                                                     Select x).FirstOrDefault

                                    ' The query above pairs this detail with a "V" detail on the
                                    ' customer's inventory account whose unsigned Quantity is
                                    ' equal; for example an "I" detail of 20 pairs with a "V"
                                    ' detail of 20 on that account. The pairing is kept in
                                    ' objFromDetail for the merge checks on the deposit's next
                                    ' detail.
                                    If objFromDetail Is Nothing = False AndAlso objFromDetail.AgriStabilityCommodityID <> "" Then
                                        objAgriStabilityCommodity = mgrGXAgriStabilityCommodities.GetByKey(objFromDetail.AgriStabilityCommodityID)

                                        ' An unknown commodity ID or the catch-all commodity
                                        ' groups by the inventory account, taking description and
                                        ' units from that account.
                                        If objAgriStabilityCommodity Is Nothing OrElse objAgriStabilityCommodity.Description = "Other, N/A" Then
                                            .GroupingId = objFromDetail.AccountID
                                            .InventoryTransactionType = objFromDetail.InventoryTransactionType
                                            .Description = mgrGXAccounts.GetAccount(objFromDetail.AccountID).Description
                                            .Units = mgrGXAccounts.GetAccount(objFromDetail.AccountID).QuantityLabel
                                            .AgristabilityCommodityId = If(objAgriStabilityCommodity Is Nothing, "", objAgriStabilityCommodity.AgriStabilityCommodityID)
                                        Else
                                            ' A known commodity groups by its ID, so deposits of
                                            ' that commodity from different customers add into one
                                            ' row.
                                            .Description = objAgriStabilityCommodity.Description
                                            .GroupingId = objAgriStabilityCommodity.AgriStabilityCommodityID
                                            .InventoryTransactionType = objFromDetail.InventoryTransactionType
                                            .AgristabilityCommodityId = objAgriStabilityCommodity.AgriStabilityCommodityID
                                        End If
                                    Else
                                        ' No source detail paired, or it had no commodity: the row
                                        ' keeps a placeholder description and groups by the
                                        ' customer account, and objFromDetail left as Nothing
                                        ' stops the next detail of this deposit from merging.
                                        .Description = "No Description ?!?"
                                        .GroupingId = objTo.AccountID
                                    End If
                                End With

                                ' Each unmatched "I" detail of a perishable inventory account
                                ' becomes its own row here.
                                lstReports.Add(objAgristabilityReportPerishSale)

                            End If
                        End If


                    End If

                End If

            Next

        Next

        Return lstReports

    End Function

    ''' <summary>
    ''' Lists every detail of inventory detail type "U" that does not reverse another detail and
    ''' sits on a perishable account, one row per detail with no merging. The fiscal year is passed
    ''' only to the resale lookup; the detail lookup is called with the type code alone.
    ''' </summary>
    Public Shared Function GetPerishableDumpedList(objFiscalYear As clsGXFiscalYears) As List(Of clsGXAgristabilityReportCropDumped)

        Dim lstReports As New List(Of clsGXAgristabilityReportCropDumped)
        Dim objAgristabilityReportCropDumped As clsGXAgristabilityReportCropDumped
        Dim objAccount As New clsGXAccounts

        Dim lstTransactionsDeposits As New List(Of clsGXTransactions)

        'Get all Negative Perishable Inventory
        Dim lstDumped As List(Of clsGXTransactionDetails) = prvGXTransactionDetails.GetListByInventoryDetailType("U")

        For Each objDetail As clsGXTransactionDetails In lstDumped

            ' Only details whose TransactionDetailIDBeingReversed is empty are taken, so reversing
            ' entries are not listed as separate dumps.
            If objDetail.TransactionDetailIDBeingReversed = String.Empty Then

                ' Accounts that cannot be found are skipped by the Nothing check that follows.
                objAccount = mgrGXAccounts.GetAccount(objDetail.AccountID)

                'Is the Account a perishable
                If objAccount Is Nothing = False AndAlso objAccount.AgriStabilityCommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Perishable Then

                    Dim objPEIResaleAccounts As List(Of clsGXAgriStabilityPEIResaleAccounts) = mgrGXAgriStability.GetResaleAccountByID(objFiscalYear.FiscalYearID, objDetail.AccountID)

                    objAgristabilityReportCropDumped = New clsGXAgristabilityReportCropDumped

                    With objAgristabilityReportCropDumped
                        .TransactionDetailID = objDetail.TransactionDetailID
                        ' The dumped date is the parent transaction's date, since the detail
                        ' itself is not read for a date here.
                        .DumpedDate = mgrGXTransactions.GetByKey(objDetail.TransactionID).TransactionDate
                        .Quantity = objDetail.Quantity
                        .Units = objAccount.QuantityLabel

                        ' Without a commodity on the detail, the AccountID stands in as the
                        ' commodity ID and the account description is shown, matching how other
                        ' lists group uncoded perishables by account.
                        If objDetail.AgriStabilityCommodityID <> String.Empty Then
                            .AgristabilityCommodityId = objDetail.AgriStabilityCommodityID
                            .Description = mgrGXAgriStabilityCommodities.GetByKey(objDetail.AgriStabilityCommodityID).Description
                        Else
                            .AgristabilityCommodityId = objAccount.AccountID
                            .Description = objAccount.Description
                        End If

                    End With

                    lstReports.Add(objAgristabilityReportCropDumped)


                End If

            End If

        Next

        Return lstReports

    End Function

#End Region

#Region "Payables Receivables"

    ''' <summary>
    ''' Loads the three shared dictionaries used by GetCAISRecPayNew, which reads them without
    ''' Nothing checks; call this first, and again after data changes, or the report reflects stale
    ''' or missing lookups.
    ''' </summary>
    Public Shared Sub RefreshLookupTables()
        mdicRecPayDetails = prvGXTransactionDetails.GetDictionaryAgristabilityPayablesReceivablesDetails
        mdicAccounts = mgrGXAccounts.GetAccountsDictionary
        mdicT1163Codes = mgrGXT1163Codes.GetDictionaryAll
    End Sub


    ''' <summary>
    ''' Starting values come from the previous fiscal year's receivables and payables (bStart True),
    ''' ending values from the current year's (bStart False), all filtered to detail type "I". With
    ''' no previous year the Starting amounts stay zero. Rows are sorted by Code, and no zero rows
    ''' are removed here, unlike GetPayables.
    ''' </summary>
    Public Shared Function GetRecievables(objFiscalYear As clsGXFiscalYears, bShowVendors As Boolean) As List(Of clsGXAgristabilityReportRecPay)

        Dim lstReturn As New List(Of clsGXAgristabilityReportRecPay)

        'last years amounts (if using quantity for beginning values)

        Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(objFiscalYear)

        If objFY Is Nothing = False Then

            Dim lstRec As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetReceivablesForFiscalYear(objFY.FiscalYearID)

            ' The same "I" filter is applied to payables as well, so income lines that appear on
            ' payables also land in the receivable groups.
            GetCAISRecPayNew(lstReturn, lstRec, "I", True, bShowVendors)

            'get payables backwards (original)
            lstRec = mgrGXChargesAndPayments.GetPayablesForFiscalYear(objFY.FiscalYearID)
            GetCAISRecPayNew(lstReturn, lstRec, "I", True, bShowVendors)

        End If

        ' Current-year rows go to Ending; groups first created here have no Starting amount.
        Dim lstRecNow As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetReceivablesForFiscalYear(objFiscalYear.FiscalYearID)

        GetCAISRecPayNew(lstReturn, lstRecNow, "I", False, bShowVendors)

        'get payables backwards (original)
        lstRecNow = mgrGXChargesAndPayments.GetPayablesForFiscalYear(objFiscalYear.FiscalYearID)
        GetCAISRecPayNew(lstReturn, lstRecNow, "I", False, bShowVendors)

        ' LINQ Order By is stable, so groups sharing a Code, such as one code split by vendor,
        ' keep the order in which they were created.
        lstReturn = (From x As clsGXAgristabilityReportRecPay In lstReturn
                     Order By x.Code
                     Select x).ToList
        Return lstReturn

    End Function


    ''' <summary>
    ''' Mirrors GetRecievables with detail type "E": previous-year payables and receivables feed
    ''' Starting, current-year ones feed Ending. Groups whose Starting and Ending are both zero are
    ''' dropped; for example a group built from +150 and -150 in the same year is removed.
    ''' </summary>
    Public Shared Function GetPayables(objFiscalYear As clsGXFiscalYears, bShowVendors As Boolean) As List(Of clsGXAgristabilityReportRecPay)

        Dim lstReturn As New List(Of clsGXAgristabilityReportRecPay)

        'old years
        Dim objFY As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(objFiscalYear)

        If objFY Is Nothing = False Then
            'get payables backwards (original)
            Dim lstPay As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetPayablesForFiscalYear(objFY.FiscalYearID)
            GetCAISRecPayNew(lstReturn, lstPay, "E", True, bShowVendors)

            'get later receivables
            lstPay = mgrGXChargesAndPayments.GetReceivablesForFiscalYear(objFY.FiscalYearID)
            GetCAISRecPayNew(lstReturn, lstPay, "E", True, bShowVendors)
        End If

        'This year
        Dim lstPayNow As List(Of clsGXChargesAndPayments) = mgrGXChargesAndPayments.GetPayablesForFiscalYear(objFiscalYear.FiscalYearID)
        GetCAISRecPayNew(lstReturn, lstPayNow, "E", False, bShowVendors)

        'get later receivables
        lstPayNow = mgrGXChargesAndPayments.GetReceivablesForFiscalYear(objFiscalYear.FiscalYearID)
        GetCAISRecPayNew(lstReturn, lstPayNow, "E", False, bShowVendors)

        ' Or evaluates both comparisons; a row is kept when either total is non-zero.
        lstReturn = (From x As clsGXAgristabilityReportRecPay In lstReturn
                     Where x.Starting <> 0 Or x.Ending <> 0
                     Order By x.Code).ToList

        Return lstReturn

    End Function

    ''' <summary>
    ''' Adds the details of each charge or payment into report rows grouped by T1163 code, or by
    ''' code and vendor when bShowVendors is set. A detail counts only when its transaction is
    ''' cached, its type equals sType, its account and that account's T1163 code are cached, and the
    ''' code is flagged for the supplementary report. The amount is scaled by the charge's
    ''' ProRatedFactorAmountLeft and added to Starting or Ending depending on bStart, and every
    ''' contributing detail is recorded with its factor. Relies on RefreshLookupTables having run.
    ''' </summary>
    Public Shared Sub GetCAISRecPayNew(ByRef lstRecPay As List(Of clsGXAgristabilityReportRecPay),
                                      ByRef lstChargesPayments As List(Of clsGXChargesAndPayments),
                                      sType As String, bStart As Boolean, bShowVendors As Boolean,
                                      Optional alVendors As ArrayList = Nothing)

        'There is an entry for all from 2014 going forward

        Dim bFound As Boolean
        Dim objAgristabilityReportRecPay As clsGXAgristabilityReportRecPay
        Dim strGroupingID As String = String.Empty
        Dim objT1163Codes As clsGXT1163Codes
        Dim objAccount As clsGXAccounts
        Dim strVendor As String = String.Empty
        Dim objContact As clsGXContacts

        For Each chargesPayment As clsGXChargesAndPayments In lstChargesPayments

            'we will need to be able to look the title of the payable up so we know which cais section this goes on

            If mdicRecPayDetails.ContainsKey(chargesPayment.TransactionID) = True Then

                ' Charges or payments whose transaction is missing from the cached dictionary are
                ' skipped without notice.
                For Each objDetail As clsGXTransactionDetails In mdicRecPayDetails.Item(chargesPayment.TransactionID)

                    ' sType chooses which side of the transaction is read: GetRecievables passes
                    ' "I" and GetPayables passes "E".
                    If objDetail.TransactionDetailType = sType Then

                        'We need to get the t1163 code

                        If mdicAccounts.ContainsKey(objDetail.AccountID) = True Then

                            ' Details on accounts absent from the cache are ignored, as are
                            ' accounts whose T1163CodeID is not in the code dictionary.
                            objAccount = mdicAccounts.Item(objDetail.AccountID)

                            If mdicT1163Codes.ContainsKey(objAccount.T1163CodeID) Then

                                objT1163Codes = mdicT1163Codes.Item(objAccount.T1163CodeID)

                                If bShowVendors = True Then

                                    ' The vendor lookup runs for each qualifying detail before the
                                    ' supplementary flag is checked, so it also runs for codes
                                    ' that are then excluded.
                                    objContact = mgrGXTransactions.GetVendorForRecPay(chargesPayment.TransactionID)

                                    ' The grouping key joins code and contact with "~"; code X and
                                    ' contact C1 give "X~C1", so each vendor gets its own row
                                    ' under the same code.
                                    strGroupingID = objT1163Codes.Code & "~" & objContact.ContactID
                                    strVendor = objContact.FullName


                                Else
                                    ' Without vendors the key is the bare code, so all vendors of
                                    ' a code add into one row.
                                    strGroupingID = objT1163Codes.Code
                                End If

                                ' Codes not flagged ShowOnAgriStabilitySupplementary are dropped
                                ' here, after grouping has been worked out.
                                If objT1163Codes.ShowOnAgriStabilitySupplementary = True Then

                                    Dim decAmountSigned As Decimal = objDetail.AmountSigned

                                    bFound = False

                                    ' Linear search over the rows built so far; the first row with
                                    ' the same GroupingId takes the amount and the loop stops.
                                    For Each rp As clsGXAgristabilityReportRecPay In lstRecPay
                                        If rp.GroupingId = strGroupingID Then
                                            If bStart Then
                                                ' Worked example: a signed amount of 1000 with a
                                                ' factor of 0.25 adds 250 to Starting; the detail
                                                ' and its factor are stored together so the figure
                                                ' can be retraced.
                                                rp.Starting += decAmountSigned * chargesPayment.ProRatedFactorAmountLeft
                                                rp.OriginalDetailsStarting.Add(New Tuple(Of clsGXTransactionDetails, Decimal)(objDetail, chargesPayment.ProRatedFactorAmountLeft))
                                            Else
                                                ' An empty label never overwrites an existing one;
                                                ' the last non-empty label seen wins.
                                                If objDetail.QuantityLabel <> String.Empty Then
                                                    rp.QuantityLabel = objDetail.QuantityLabel
                                                End If
                                                ' Quantity is summed unscaled while the amount is
                                                ' multiplied by the factor; the Starting side keeps
                                                ' no quantity at all.
                                                rp.EndingQuantity += objDetail.QuantitySigned
                                                rp.Ending += decAmountSigned * chargesPayment.ProRatedFactorAmountLeft
                                                rp.OriginalDetailsEnding.Add(New Tuple(Of clsGXTransactionDetails, Decimal)(objDetail, chargesPayment.ProRatedFactorAmountLeft))
                                            End If

                                            bFound = True
                                            Exit For
                                        End If
                                    Next

                                    If bFound = False Then
                                        ' No row had this key yet, so one is created; Code holds
                                        ' the bare code even when GroupingId carries a vendor
                                        ' suffix, which is what the callers sort on.
                                        objAgristabilityReportRecPay = New clsGXAgristabilityReportRecPay
                                        With objAgristabilityReportRecPay
                                            .Code = objT1163Codes.Code
                                            .GroupingId = strGroupingID
                                            ' Taken from the first contributing detail even if
                                            ' empty; later details can fill it in through the
                                            ' Ending branch above.
                                            .QuantityLabel = objDetail.QuantityLabel

                                            If bShowVendors = True Then
                                                .Vendor = strVendor
                                            End If

                                            .Description = objT1163Codes.Description
                                            If bStart Then
                                                ' Plain assignment is enough because the row is new;
                                                ' later details with the same key go through the +=
                                                ' branch.
                                                .Starting = decAmountSigned * chargesPayment.ProRatedFactorAmountLeft
                                                .OriginalDetailsStarting.Add(New Tuple(Of clsGXTransactionDetails, Decimal)(objDetail, chargesPayment.ProRatedFactorAmountLeft))
                                            Else

                                                .EndingQuantity = objDetail.QuantitySigned
                                                .Ending = decAmountSigned * chargesPayment.ProRatedFactorAmountLeft
                                                .OriginalDetailsEnding.Add(New Tuple(Of clsGXTransactionDetails, Decimal)(objDetail, chargesPayment.ProRatedFactorAmountLeft))
                                            End If

                                        End With
                                        lstRecPay.Add(objAgristabilityReportRecPay)
                                    End If

                                End If

                            End If

                        End If


                    End If

                Next

            End If

        Next


    End Sub

#End Region

#Region "Crop"

    ''' <summary>
    ''' Acres are stored under either a commodity ID or an account ID, matching how UpdateCAISCrop
    ''' saves them, so the commodity lookup is tried first and the account lookup second; Nothing is
    ''' returned when neither has a record for the year.
    ''' </summary>
    Public Shared Function GetCAISCrop(strID As String, strFiscalYearID As String) As clsGXAgriStabilityAcresPlanted

        'Try for a commodity first, otherwise try for an account like sorghum
        Dim objAgriStabilityAcres As clsGXAgriStabilityAcresPlanted = prvGXAgriStabilityAcresPlanted.GetByAgriStabilityCommodityIDFiscalYearID(strID, strFiscalYearID)

        If objAgriStabilityAcres Is Nothing = True Then
            objAgriStabilityAcres = prvGXAgriStabilityAcresPlanted.GetByAccountIDFiscalYearID(strID, strFiscalYearID)
        End If

        Return objAgriStabilityAcres

    End Function


    ''' <summary>
    ''' Lets the provider fill a fresh list, then appends to the caller's list without clearing it,
    ''' so calling twice with the same list adds the rows twice. Rows of type "V" pass only when
    ''' their commodity type is Inputs; every other row passes unchanged.
    ''' </summary>
    Public Shared Sub LoadAgrstabilityReportList(ByRef lstData As List(Of clsGXAgristabilityReport), _
                                                 objFiscalYears As clsGXFiscalYears)


        Dim objAgristability As New prvGXAgristability
        Dim data As New List(Of clsGXAgristabilityReport)

        objAgristability.LoadListAgristability(data, objFiscalYears)

        For Each row As clsGXAgristabilityReport In data

            If row.InventoryTransactionType = "V" Then
                'need to see if we are a grain or purchased feed
                'Not using uniform receipts/deposits for these commodities.
                'Uniform is KR and konsignment is KC.  Therefore only those grain/purchased feed will use uniform for crop.
                'from LoadListAgristability I used commodties.CommodityType so 1=livestock, 2=grain/purchased feed, 3=Cull Livestock and 4=perishable for both active and inactive accounts
                'Also from LoadListAgristability virtual cheques have the bank as the from account.  For a bank account commodities.CommodityType =1 for livestock
                'By using this we should only get real virtual cheques and deposits not just the deposit to bank.  Therefore why we only get the virtual KR and KC
                If row.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Inputs Then
                    'its a grain using uniform add it
                    lstData.Add(row)
                End If
            Else
                lstData.Add(row)
            End If
        Next


    End Sub


    ''' <summary>
    ''' Same "V" filter and append behaviour as LoadAgrstabilityReportList, applied to the
    ''' provider's LoadListOther overload that takes no resale flag.
    ''' </summary>
    Public Shared Sub LoadAgristabilityReportListOther(ByRef lstData As List(Of clsGXAgristabilityReport), objFiscalYears As clsGXFiscalYears)


        Dim objAgristability As New prvGXAgristability
        Dim data As New List(Of clsGXAgristabilityReport)

        objAgristability.LoadListOther(data, objFiscalYears)

        For Each row As clsGXAgristabilityReport In data

            If row.InventoryTransactionType = "V" Then
                'need to see if we are a grain or purchased feed
                'Not using uniform receipts/deposits for these commodities.
                'Uniform is KR and konsignment is KC.  Therefore only those grain/purchased feed will use uniform for crop.
                'from LoadListAgristability I used commodties.CommodityType so 1=livestock, 2=grain/purchased feed, 3=Cull Livestock and 4=perishable for both active and inactive accounts
                'Also from LoadListAgristability virtual cheques have the bank as the from account.  For a bank account commodities.CommodityType =1 for livestock
                'By using this we should only get real virtual cheques and deposits not just the deposit to bank.  Therefore why we only get the virtual KR and KC
                If row.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Inputs Then
                    'its a grain using uniform add it
                    lstData.Add(row)
                End If
            Else
                lstData.Add(row)
            End If
        Next


    End Sub


    ''' <summary>
    ''' Same append and "V" filter, over the provider's CAIS load; bResale is passed through
    ''' unchanged to the provider.
    ''' </summary>
    Public Shared Sub LoadCAISReportArrayListCAIS(ByRef lst As List(Of clsGXAgristabilityReport),
                                                  bResale As Boolean, objFiscalYears As clsGXFiscalYears)

        Dim objAgristability As New prvGXAgristability
        Dim data As New List(Of clsGXAgristabilityReport)

        objAgristability.LoadListCAIS(data, bResale, objFiscalYears)

        For Each row As clsGXAgristabilityReport In data

            If row.InventoryTransactionType = "V" Then
                'need to see if we are a grain or purchased feed
                'Not using uniform receipts/deposits for these commodities.
                'Uniform is KR and konsignment is KC.  Therefore only those grain/purchased feed will use uniform for crop.
                'from LoadListAgristability I used commodties.CommodityType so 1=livestock, 2=grain/purchased feed, 3=Cull Livestock and 4=perishable for both active and inactive accounts
                'Also from LoadListAgristability virtual cheques have the bank as the from account.  For a bank account commodities.CommodityType =1 for livestock
                'By using this we should only get real virtual cheques and deposits not just the deposit to bank.  Therefore why we only get the virtual KR and KC
                If row.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Inputs Then
                    'its a grain using uniform add it
                    lst.Add(row)
                End If
            Else
                lst.Add(row)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Same append and "V" filter over the LoadListOther overload that also takes the resale flag.
    ''' </summary>
    Public Shared Sub LoadCAISReportArrayListOther(ByRef lst As List(Of clsGXAgristabilityReport),
                                               bResale As Boolean, objFiscalYears As clsGXFiscalYears)

        Dim objAgristability As New prvGXAgristability
        Dim data As New List(Of clsGXAgristabilityReport)

        objAgristability.LoadListOther(data, bResale, objFiscalYears)

        For Each row As clsGXAgristabilityReport In data

            If row.InventoryTransactionType = "V" Then
                'need to see if we are a grain or purchased feed
                'Not using uniform receipts/deposits for these commodities.
                'Uniform is KR and konsignment is KC.  Therefore only those grain/purchased feed will use uniform for crop.
                'from LoadListAgristability I used commodties.CommodityType so 1=livestock, 2=grain/purchased feed, 3=Cull Livestock and 4=perishable for both active and inactive accounts
                'Also from LoadListAgristability virtual cheques have the bank as the from account.  For a bank account commodities.CommodityType =1 for livestock
                'By using this we should only get real virtual cheques and deposits not just the deposit to bank.  Therefore why we only get the virtual KR and KC
                If row.CommodityType = mgrGXStatic.genmAgriStabilityCommodityType.Inputs Then
                    'its a grain using uniform add it
                    lst.Add(row)
                End If
            Else
                lst.Add(row)
            End If
        Next

    End Sub


#End Region

#Region "CAIS PEI Input"


    ''' <summary>
    ''' Unlike the loaders above, every row of type "V" is dropped whatever its commodity type; all
    ''' other rows are appended to lst.
    ''' </summary>
    Public Shared Sub LoadCAISReportArrayListCAISPEIInputs(ByRef lst As List(Of clsGXAgristabilityReport), objFiscalYears As clsGXFiscalYears)

        Dim objAgristability As New prvGXAgristability
        Dim data As New List(Of clsGXAgristabilityReport)

        objAgristability.LoadListCAISPEIInputs(data, objFiscalYears)

        For Each row As clsGXAgristabilityReport In data

            If row.InventoryTransactionType <> "V" Then
                lst.Add(row)
            End If

        Next

    End Sub


    ''' <summary>
    ''' Same rule as LoadCAISReportArrayListCAISPEIInputs: "V" rows dropped, the rest appended
    ''' without clearing lst.
    ''' </summary>
    Public Shared Sub LoadCAISReportArrayListOtherPEIInputs(ByRef lst As List(Of clsGXAgristabilityReport),
                                                            objFiscalYears As clsGXFiscalYears)

        Dim objAgristability As New prvGXAgristability
        Dim data As New List(Of clsGXAgristabilityReport)

        objAgristability.LoadListOtherPEIInputs(data, objFiscalYears)

        For Each row As clsGXAgristabilityReport In data

            If row.InventoryTransactionType <> "V" Then
                lst.Add(row)
            End If
        Next

    End Sub


#End Region

#Region "CAIS Field Crop Unsalvageable"

    ''' <summary>
    ''' Returns the provider's sum of unharvested acres for the year without further processing.
    ''' </summary>
    Public Shared Function GetCAISCropUnsalvageableSumAcres(strFiscalYearID As String) As Decimal

        Return prvGXAgriStabilityAcresUnharvested.GetSumAcres(strFiscalYearID)

    End Function

#End Region

#Region "Saving Data"

    ''' <summary>
    ''' Replaces the year's planted acres: all rows for the year are deleted, then one row per crop
    ''' is inserted. The crop's ID goes into the commodity column when a commodity with that ID
    ''' exists, otherwise into the account column, the same order GetCAISCrop reads them back. The
    ''' first crop failing IsValidForInsert ends the method, so crops before it stay inserted and
    ''' those after it are not saved; the delete and inserts run as separate calls with no enclosing
    ''' transaction in this method.
    ''' </summary>
    Public Shared Sub UpdateCAISCrop(lst As List(Of clsGXAgristabilityReportCrop),
                                     objFiscalYear As clsGXFiscalYears)

        prvGXAgriStabilityAcresPlanted.DeleteByFiscalYearID(objFiscalYear.FiscalYearID)

        For Each objCrop As clsGXAgristabilityReportCrop In lst

            Dim strGroupingID As String = objCrop.AgristabilityCommodityId

            Dim objAgriStabilityAcresPlanted As New clsGXAgriStabilityAcresPlanted

            ' The Exists check is what lets account-based crops, which have no commodity record,
            ' share this table with commodity crops.
            If prvGXAgriStabilityCommodities.Exists(strGroupingID) = True Then
                objAgriStabilityAcresPlanted.AgriStabilityCommodityID = strGroupingID
            Else
                objAgriStabilityAcresPlanted.AccountID = strGroupingID
            End If

            objAgriStabilityAcresPlanted.FiscalYearID = objFiscalYear.FiscalYearID
            objAgriStabilityAcresPlanted.Acres = objCrop.Acres

            If objAgriStabilityAcresPlanted.IsValidForInsert = False Then
                Exit Sub
            End If

            prvGXAgriStabilityAcresPlanted.Insert(objAgriStabilityAcresPlanted)

        Next


    End Sub


    ''' <summary>
    ''' Replaces the year's unharvested acres, merging duplicates: the lookup finds a row already
    ''' inserted earlier in this loop, and its acres are added and updated. Example: two entries for
    ''' commodity C with 10 and 5 acres insert 10, then update that row to 15. The lookup uses each
    ''' item's own FiscalYearID.
    ''' </summary>
    Public Shared Sub UpdateCAISCropUnsalvageable(lst As List(Of clsGXAgriStabilityAcresUnharvested),
                                                  objFiscalYear As clsGXFiscalYears)

        prvGXAgriStabilityAcresUnharvested.DeleteByFiscalYearID(objFiscalYear.FiscalYearID)

        For Each objAcresUnharvested As clsGXAgriStabilityAcresUnharvested In lst

            Dim objAcresUnharvestedTest As clsGXAgriStabilityAcresUnharvested = prvGXAgriStabilityAcresUnharvested.GetByKey(objAcresUnharvested.AgriStabilityCommodityID, objAcresUnharvested.FiscalYearID)

            If objAcresUnharvestedTest Is Nothing Then
                prvGXAgriStabilityAcresUnharvested.Insert(objAcresUnharvested)
            Else
                objAcresUnharvestedTest.Acres += objAcresUnharvested.Acres
                prvGXAgriStabilityAcresUnharvested.Update(objAcresUnharvestedTest)
            End If

        Next

    End Sub


    ''' <summary>
    ''' Deletes the year's stored perishable sales and inserts one row for each item still unpaid
    ''' ("N") whose PaymentDate differs from Nothing, the default Date value; only the fiscal year,
    ''' detail ID and payment date are stored. And evaluates both conditions, which has no side
    ''' effect here.
    ''' </summary>
    Public Shared Sub UpdateCAISPerishable(lst As List(Of clsGXAgristabilityReportPerishSale),
                                           objFiscalYear As clsGXFiscalYears)

        prvGXAgriStabilityPEIPerishableSales.DeleteByFiscalYearID(objFiscalYear.FiscalYearID)

        Dim objPEIPerishSale As clsGXAgriStabilityPEIPerishableSales

        For Each objPerish As clsGXAgristabilityReportPerishSale In lst
            If objPerish.PaymentReceived = "N" And objPerish.PaymentDate <> Nothing Then

                objPEIPerishSale = New clsGXAgriStabilityPEIPerishableSales

                objPEIPerishSale.FiscalYearID = objFiscalYear.FiscalYearID
                objPEIPerishSale.TransactionDetailID = objPerish.TransactionDetailID
                objPEIPerishSale.PaymentDate = objPerish.PaymentDate
                prvGXAgriStabilityPEIPerishableSales.Insert(objPEIPerishSale)

            End If
        Next

    End Sub


    ''' <summary>
    ''' Called once per raw report row to accumulate into one crop summary. The first call, detected
    ''' by an empty commodity ID, copies the identity fields and loads acres once through
    ''' GetCAISCrop. Each call then adds AdjustedQuantity to the bucket for its transaction type,
    ''' negating outflows so they show as positive; a sales row of -120 adds 120 to Sold. Types not
    ''' listed are ignored.
    ''' </summary>
    Public Shared Sub FillReportFromCrop(obj As clsGXAgristabilityReport, objCrop As clsGXAgristabilityReportCrop,
                                  objFiscalYear As clsGXFiscalYears)

        With objCrop
            Dim objAgriStabilityAcres As clsGXAgriStabilityAcresPlanted

            If .AgristabilityCommodityId = "" Then
                'First
                .AgristabilityCommodityId = obj.GroupingId
                .Code = obj.AgristabilityCode
                .CropGrade = obj.Description
                .Units = obj.QuantityLabel

                ' Acres are read only on the first call for this crop, so later rows do not add to
                ' them.
                objAgriStabilityAcres = mgrGXAgriStability.GetCAISCrop(obj.GroupingId, objFiscalYear.FiscalYearID)
                If objAgriStabilityAcres Is Nothing = False Then
                    .Acres = objAgriStabilityAcres.Acres
                End If
            End If

            Select Case obj.InventoryTransactionType

                Case mgrGXStatic.genmInventoryTransactionType.OpeningInventory
                    .Starting += obj.AdjustedQuantity
                Case mgrGXStatic.genmInventoryTransactionType.CropShare
                    ' Crop share is an outflow to the landlord, so it is negated like the other
                    ' outflows.
                    .Landlord += obj.AdjustedQuantity * -1
                Case mgrGXStatic.genmInventoryTransactionType.Production
                    .Produced += obj.AdjustedQuantity
                Case mgrGXStatic.genmInventoryTransactionType.Purchases
                    .Purchased += obj.AdjustedQuantity
                ' Past-year sales rows are counted together with sales.
                Case mgrGXStatic.genmInventoryTransactionType.Sales, mgrGXStatic.genmInventoryTransactionType.PastYearSales
                    .Sold += obj.AdjustedQuantity * -1
                Case mgrGXStatic.genmInventoryTransactionType.Feed
                    .Feed += obj.AdjustedQuantity * -1
                Case mgrGXStatic.genmInventoryTransactionType.Seed
                    .Seed += obj.AdjustedQuantity * -1
                Case mgrGXStatic.genmInventoryTransactionType.Dumped
                    .Dumped += obj.AdjustedQuantity * -1
            End Select

        End With

    End Sub

    ''' <summary>
    ''' Builds a table whose column order must match the positional arguments in
    ''' AppendDataTableCropRow; adding, removing or reordering a column here means changing that
    ''' Rows.Add call too. Crop rows are appended first, then the year's unharvested acres, and the
    ''' view is sorted on the Code column.
    ''' </summary>
    Public Shared Function GetDataViewCrop(ByRef lst As List(Of clsGXAgristabilityReportCrop), strFiscalYearID As String) As DataView

        Dim dt As New DataTable

        'Add Columns
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.AgristabilityCommodityId.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Code.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.CropGrade.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Units.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Acres.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Yield.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Starting.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Produced.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Landlord.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Purchased.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Sold.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Feed.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Seed.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Dumped.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.Ending.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportCrop.menmReportCrop.ChangeQuantity.ToString, Type.GetType("System.Double"))

        'Add Data
        For Each obj As clsGXAgristabilityReportCrop In lst
            AppendDataTableCropRow(dt, obj)
        Next
        'Add Unharvested
        AppendDataTableUnharvested(dt, strFiscalYearID)


        Dim dv As New DataView(dt)
        ' The sort string must match the column name produced by the enum's ToString above.
        dv.Sort = "Code"
        Return dv


    End Function

    ''' <summary>
    ''' Adds one row per unharvested record for the year, carrying the commodity code, a prefixed
    ''' description and the acres; the other numeric columns hold whatever a new
    ''' clsGXAgristabilityReportCrop defaults to. The commodity is used without a Nothing check, so
    ''' each record must refer to an existing commodity.
    ''' </summary>
    Public Shared Sub AppendDataTableUnharvested(ByRef dt As DataTable, strFiscalYearID As String)

        Dim objUnharvestedCrops As New prvGXAgriStabilityAcresUnharvested
        Dim lstUnharvested As List(Of clsGXAgriStabilityAcresUnharvested) =
        prvGXAgriStabilityAcresUnharvested.GetListByFiscalYearID(strFiscalYearID)

        For Each objUnharvested As clsGXAgriStabilityAcresUnharvested In lstUnharvested

            Dim objCommodity As clsGXAgriStabilityCommodities = mgrGXAgriStabilityCommodities.GetByKey(objUnharvested.AgriStabilityCommodityID)
            Dim objAddCrop As New clsGXAgristabilityReportCrop
            objAddCrop.Code = objCommodity.AgriStabilityCode
            ' The prefix comes from the message table through utlMsg and is joined to the
            ' commodity description with " - ".
            objAddCrop.CropGrade = utlMsg.GetString(313683740, "", "", "") & " - " & objCommodity.Description
            objAddCrop.Acres = objUnharvested.Acres
            AppendDataTableCropRow(dt, objAddCrop)

        Next

    End Sub

    ''' <summary>
    ''' Arguments are positional and must follow the column order set in GetDataViewCrop.
    ''' </summary>
    Public Shared Sub AppendDataTableCropRow(ByRef dt As DataTable, obj As clsGXAgristabilityReportCrop)
        'Add Data
        dt.Rows.Add(obj.AgristabilityCommodityId, obj.Code, obj.CropGrade, obj.Units, obj.Acres, obj.Yield, obj.Starting,
                  obj.Produced, obj.Landlord, obj.Purchased, obj.Sold, obj.Feed, obj.Seed, obj.Dumped, obj.Ending, obj.ChangeQuantity)

    End Sub

    ''' <summary>
    ''' Livestock counterpart of FillReportFromCrop: the first call, detected by an empty commodity
    ''' ID, copies the identity fields, then each call adds AdjustedQuantity to the head bucket for
    ''' its type, negating sales, deaths and transfers out. Only the listed types count; a
    ''' PastYearSales row, which the crop version counts as sold, adds nothing here.
    ''' </summary>
    Public Shared Sub FillReportFromLivestock(objRaw As clsGXAgristabilityReport, obj As clsGXAgristabilityReportLive)

        With obj
            If .AgristabilityCommodityId = "" Then
                ' first
                .AgristabilityCommodityId = objRaw.AgristabilityCommodityID
                .Code = objRaw.AgristabilityCode
                .Description = objRaw.Description
                .Units = objRaw.QuantityLabel
            End If

            Select Case objRaw.InventoryTransactionType
                Case mgrGXStatic.genmInventoryTransactionType.OpeningInventory
                    .StartingHead += objRaw.AdjustedQuantity
                Case mgrGXStatic.genmInventoryTransactionType.Births
                    .Births += objRaw.AdjustedQuantity
                Case mgrGXStatic.genmInventoryTransactionType.Purchases
                    .PurchasesHead += objRaw.AdjustedQuantity
                Case mgrGXStatic.genmInventoryTransactionType.Sales
                    .SalesHead += objRaw.AdjustedQuantity * -1
                Case mgrGXStatic.genmInventoryTransactionType.Deaths
                    .Deaths += objRaw.AdjustedQuantity * -1
                Case mgrGXStatic.genmInventoryTransactionType.TransferIn
                    .TransfersIn += objRaw.AdjustedQuantity
                Case mgrGXStatic.genmInventoryTransactionType.TransferOut
                    .TransfersOut += objRaw.AdjustedQuantity * -1
            End Select

        End With

    End Sub


    ''' <summary>
    ''' Column order here must match the positional Rows.Add in the loop below; the view is sorted
    ''' on the Code column, as with crops.
    ''' </summary>
    Public Shared Function GetDataViewLive(ByRef lst As List(Of clsGXAgristabilityReportLive)) As DataView

        Dim dt As New DataTable

        'Add Columns
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.AgristabilityCommodityId.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.Code.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.Description.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.Units.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.StartingHead.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.Births.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.PurchasesHead.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.SalesHead.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.Deaths.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.TransfersIn.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.TransfersOut.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.EndingHead.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportLive.menmReportLive.ChangeQuantity.ToString, Type.GetType("System.Double"))

        'Add Data
        For Each obj As clsGXAgristabilityReportLive In lst

            dt.Rows.Add(obj.AgristabilityCommodityId, obj.Code, obj.Description, obj.Units, obj.StartingHead,
                      obj.Births, obj.PurchasesHead, obj.SalesHead, obj.Deaths, obj.TransfersIn, obj.TransfersOut,
                      obj.EndingHead, obj.ChangeQuantity)

        Next

        Dim dv As New DataView(dt)
        dv.Sort = "Code"
        Return dv


    End Function

#End Region

#Region "Input"


    ''' <summary>
    ''' Accumulates one input line from raw rows, tracking both quantity and amount. Identity fields
    ''' are copied when Description is still empty, so a raw row with an empty description lets the
    ''' next row overwrite them. ValueChange moves only the amount; sales and use are negated so
    ''' they read as positive.
    ''' </summary>
    Public Shared Sub FillReportFromInput(obj As clsGXAgristabilityReport, objInput As clsGXAgristabilityReportInput)

        With objInput

            If .Description = "" Then
                .AgristabilityCommodityId = obj.AgristabilityCommodityID
                .Code = obj.AgristabilityCode
                .Description = obj.Description
                .Units = obj.QuantityLabel
            End If

            Select Case obj.InventoryTransactionType

                Case mgrGXStatic.genmInventoryTransactionType.OpeningInventory
                    .Starting += obj.AdjustedQuantity
                    .StartingAmount += obj.AdjustedAmount
                Case mgrGXStatic.genmInventoryTransactionType.ValueChange
                    .ValueChange += obj.AdjustedAmount
                Case mgrGXStatic.genmInventoryTransactionType.Purchases
                    .Purchases += obj.AdjustedQuantity
                    .PurchasesAmount += obj.AdjustedAmount
                Case mgrGXStatic.genmInventoryTransactionType.Sales
                    .Sales += obj.AdjustedQuantity * -1
                    .SalesAmount += obj.AdjustedAmount * -1
                Case mgrGXStatic.genmInventoryTransactionType.InputUse
                    .Used += obj.AdjustedQuantity * -1
                    .UsedAmount += obj.AdjustedAmount * -1

            End Select

        End With

    End Sub


    ''' <summary>
    ''' Differs from FillReportFromInput in that the identity fields are overwritten on every call,
    ''' with description and units taken from the PEI-specific getters, so the last row applied
    ''' decides them.
    ''' </summary>
    Public Shared Sub FillReportFromInputPEIInputs(obj As clsGXAgristabilityReport, objInput As clsGXAgristabilityReportInput)

        With objInput
            .AgristabilityCommodityId = obj.AgristabilityCommodityID
            .Code = obj.AgristabilityCode
            .Description = obj.GetCommodityDescriptionPEIInputs
            .Units = obj.GetPEIQuantityLabelInputs

            Select Case obj.InventoryTransactionType

                Case mgrGXStatic.genmInventoryTransactionType.OpeningInventory
                    .Starting += obj.AdjustedQuantity
                    .StartingAmount += obj.AdjustedAmount
                Case mgrGXStatic.genmInventoryTransactionType.ValueChange
                    .ValueChange += obj.AdjustedAmount
                Case mgrGXStatic.genmInventoryTransactionType.Purchases
                    .Purchases += obj.AdjustedQuantity
                    .PurchasesAmount += obj.AdjustedAmount
                Case mgrGXStatic.genmInventoryTransactionType.Sales
                    .Sales += obj.AdjustedQuantity * -1
                    .SalesAmount += obj.AdjustedAmount * -1
                Case mgrGXStatic.genmInventoryTransactionType.InputUse
                    .Used += obj.AdjustedQuantity * -1
                    .UsedAmount += obj.AdjustedAmount * -1

            End Select

        End With

    End Sub

#End Region

#Region "PEI Resale Accounts"

    ''' <summary>
    ''' Replaces the year's resale accounts inside a transaction created on the shared connection:
    ''' delete, insert a copy of each entry, then commit. Any exception shows its message, rolls
    ''' back and returns False; Finally disposes the transaction on both paths, including after the
    ''' Return in Catch. True is returned only when the Try block finished.
    ''' </summary>
    Public Shared Function UpdateResaleAccounts(ByRef lstResale As List(Of clsGXAgriStabilityPEIResaleAccounts),
                                                objFiscalYear As clsGXFiscalYears) As Boolean


        Dim objPEIResale As New prvGXAgriStabilityPEIResaleAccounts

        Dim dbT As clsDbTransaction = glbConnections.Connection.CreateTransaction
        Dim objPEIResaleAccounts As clsGXAgriStabilityPEIResaleAccounts

        Try

            prvGXAgriStabilityPEIResaleAccounts.DeleteByFiscalYearID(objFiscalYear.FiscalYearID)

            For Each objResale As clsGXAgriStabilityPEIResaleAccounts In lstResale
                objPEIResaleAccounts = New clsGXAgriStabilityPEIResaleAccounts

                ' Only AccountID and the entry's own FiscalYearID are copied into a new object, so
                ' other fields on the caller's objects are not saved.
                objPEIResaleAccounts.AccountID = objResale.AccountID
                objPEIResaleAccounts.FiscalYearID = objResale.FiscalYearID
                prvGXAgriStabilityPEIResaleAccounts.Insert(objPEIResaleAccounts)

            Next

            dbT.Commit()

        Catch ex As Exception

            MsgBox(ex.Message)
            dbT.Rollback()
            Return False

        Finally
            If (dbT IsNot Nothing) Then dbT.Dispose()
        End Try

        Return True

    End Function


#End Region

#Region "Perishables"

    ''' <summary>
    ''' Merges sales, remaining stock and dumped rows into one table, each row tagged with a section
    ''' number of 1, 2 or 3 in both SortId and SectionId. Sorting by GroupingId, then SectionId,
    ''' then SortId places a grouping's sales before its remaining row. Dumped rows have an empty
    ''' GroupingId and so sort ahead of every named grouping.
    ''' </summary>
    Public Shared Function GetDataViewPerishSales(ByRef lstSales As List(Of clsGXAgristabilityReportPerishSale),
                                                  ByRef lstRem As List(Of clsGXAgristabilityReportPerishSale),
                                                  ByRef lstDumped As List(Of clsGXAgristabilityReportCropDumped)) As DataView

        Dim dt As New DataTable

        'Add Columns
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.TransactionDetailID.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.AgristabilityCommodityId.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.SortId.ToString, Type.GetType("System.Int32"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Description.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Units.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.SaleDate.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Quantity.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.Amount.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.PaymentDate.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.GroupingId.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.SectionId.ToString, Type.GetType("System.Int32"))

        'Add Data
        For Each obj As clsGXAgristabilityReportPerishSale In lstSales

            ' Dates are formatted with the "d" short-date pattern of the current culture, and all
            ' quantity, amount and date columns are strings, so the view sorts them as text.
            dt.Rows.Add(obj.TransactionDetailID, obj.AgristabilityCommodityId, 1, obj.Description, obj.Units, obj.SaleDate.ToString("d"), obj.Quantity, obj.Amount, obj.PaymentDate.ToString("d"), obj.GroupingId, 1)

        Next

        For Each obj As clsGXAgristabilityReportPerishSale In lstRem
            ' Remaining rows have no date, amount or payment; the Units column holds a message
            ' text from utlMsg instead of units.
            dt.Rows.Add("", obj.AgristabilityCommodityId, 2, obj.Description, utlMsg.GetString(-379474135, "", "", ""), "", obj.Quantity.ToString, "", "", obj.GroupingId, 2)
        Next

        For Each obj As clsGXAgristabilityReportCropDumped In lstDumped
            ' Dumped rows carry no amount and no grouping, only their date and quantity.
            dt.Rows.Add("", obj.AgristabilityCommodityId, 3, obj.Description, utlMsg.GetString(-1164452028, "", "", ""), obj.DumpedDate.ToString("d"), obj.Quantity, "", "", "", 3)
        Next


        Dim dv As New DataView(dt)
        dv.Sort = clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.GroupingId.ToString & "," & clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.SectionId.ToString & "," & clsGXAgristabilityReportPerishSale.menmReportPerishSaleView.SortId.ToString
        Return dv

    End Function

#End Region

#Region "Inputs PEI RecPay View"

    ''' <summary>
    ''' Returns an empty table whose column order both append methods below rely on for their
    ''' positional Rows.Add calls.
    ''' </summary>
    Public Shared Function GetDataViewInputsRecPay() As DataTable

        Dim dt As New DataTable

        'Add Columns
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.AgristabilityCommodityId.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.GroupingId.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Section.ToString, Type.GetType("System.Int16"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Code.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Description.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Vendor.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Units.ToString, Type.GetType("System.String"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Beginning.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Purchases.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Sales.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.EndingQuantity.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Ending.ToString, Type.GetType("System.Double"))
        dt.Columns.Add(clsGXAgristabilityReportInputRecPayView.menmReportInputRecPay.Change.ToString, Type.GetType("System.Double"))

        Return dt

    End Function

    ''' <summary>
    ''' Appends input lines with empty grouping and vendor; the Sales column holds used plus sold
    ''' amounts, for example 400 used and 100 sold give 500. The quantity Ending fills the
    ''' EndingQuantity column and EndingAmount fills Ending. The same table passed in is returned.
    ''' </summary>
    Public Shared Function GetDataViewInputsAppend(ByRef dt As DataTable, ByRef lst As List(Of clsGXAgristabilityReportInput), iSection As Integer) As DataTable

        For Each obj As clsGXAgristabilityReportInput In lst
            dt.Rows.Add(obj.AgristabilityCommodityId, "", iSection, obj.Code, obj.Description, "", obj.Units, obj.StartingAmount, obj.PurchasesAmount, obj.UsedAmount + obj.SalesAmount, obj.Ending, obj.EndingAmount, obj.ChangeInValue)
        Next

        Return dt

    End Function

    ''' <summary>
    ''' Appends receivable or payable rows with no commodity ID and zero purchases and sales, since
    ''' GetCAISRecPayNew tracks only starting and ending values.
    ''' </summary>
    Public Shared Sub GetDataViewRecPayAppend(ByRef dt As DataTable, ByRef lst As List(Of clsGXAgristabilityReportRecPay), iSection As Integer)

        For Each obj As clsGXAgristabilityReportRecPay In lst

            dt.Rows.Add("", obj.GroupingId, iSection, obj.Code, obj.Description, obj.Vendor, obj.QuantityLabel, obj.Starting, 0, 0, obj.EndingQuantity, obj.Ending, obj.ChangeValue)

        Next

    End Sub


#End Region

End Class
