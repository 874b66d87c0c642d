Imports System.Data.Linq

Partial Friend Class utlRptLinq

#Region " CCA Depreciation query "

    ''' <summary>
    ''' One row per CCA schedule that has a year record for strFiscalYearID: the year's opening
    ''' UCC and rates, and the purchases and sales of the schedule's assets dated inside that
    ''' fiscal year. Class 10.1 rows also carry their vehicle's description, purchase date, cost
    ''' and the audit number of its purchase. The rows are built while dc is open and handed back
    ''' as a query, so callers can filter them further.
    ''' </summary>
    Private Shared Function QueryCCADepreciation(ByVal dc As clsDbDataContext, ByVal strFiscalYearID As String) As IQueryable(Of clsLinqCCADepreciation)
        Dim lst As New List(Of clsLinqCCADepreciation)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)

        If objFiscalYear Is Nothing Then Return lst.AsQueryable

        Dim dteBegin As Date = objFiscalYear.FiscalYearBegin
        Dim dteEnd As Date = objFiscalYear.FiscalYearEnd

        Dim lstYears = (From y In dc.CCAScheduleYears
                        Join s In dc.CCASchedule On y.CCAScheduleID Equals s.CCAScheduleID
                        Where y.FiscalYearID = strFiscalYearID
                        Select y, s).ToList

        For Each row In lstYears
            Dim obj As New clsLinqCCADepreciation
            With obj
                .CCAScheduleID = row.s.CCAScheduleID
                .FiscalYearID = row.y.FiscalYearID
                .ClassNumber = row.s.ClassNumber
                .BookValueAccountID = row.s.BookValueAccountID
                .AccumulatedDepreciationAccountID = row.s.AccumulatedDepreciationAccountID
                .BeginningBalance = row.y.BeginningBalance
                .UserDepreciationRate = row.y.UserDepreciationRate
                .MaximumCCADepreciationRate = row.y.MaximumCCADepreciationRate
                ' Purchases holds every purchase, AIIP ones included; the other columns pick out parts of it.
                .Purchases = GetCCASchedulePurchases(dc, .CCAScheduleID, .ClassNumber, menmCCASchedulePurchases.Standard, dteBegin, dteEnd)
                .PurchasesAIIP = GetCCASchedulePurchases(dc, .CCAScheduleID, .ClassNumber, menmCCASchedulePurchases.AIIPFull, dteBegin, dteEnd)
                .PurchasesAIIPPhaseOut = GetCCASchedulePurchases(dc, .CCAScheduleID, .ClassNumber, menmCCASchedulePurchases.AIIPPhaseOut, dteBegin, dteEnd)
                .PurchasesDIEP = GetCCASchedulePurchases(dc, .CCAScheduleID, .ClassNumber, menmCCASchedulePurchases.DIEPFull, dteBegin, dteEnd)
                .Disposals = GetCCAScheduleDisposals(dc, .CCAScheduleID, False, dteBegin, dteEnd)
                .DispositionsDIEP = GetCCAScheduleDisposals(dc, .CCAScheduleID, True, dteBegin, dteEnd)

                If .ClassNumber = "10.1" Then
                    Dim strScheduleID As String = .CCAScheduleID
                    Dim objAsset As clsGXCapitalAssets = (From ca In dc.CapitalAssets Where ca.CCAScheduleID = strScheduleID).FirstOrDefault
                    If objAsset IsNot Nothing Then
                        Dim strAssetID As String = objAsset.CapitalAssetID
                        .AssetDescription = objAsset.Description
                        .PurchaseDate = objAsset.PurchaseDate
                        .VehicleCost = objAsset.OriginalCost
                        .AuditNumber = (From td In dc.TransactionDetails
                                        Join t In dc.Transactions On td.TransactionID Equals t.TransactionID
                                        Where td.CapitalAssetID = strAssetID And td.TransactionDetailType = "C" And td.TransactionDetailIDBeingReversed Is Nothing
                                        Order By t.AuditNumber
                                        Select CType(t.AuditNumber, Integer?)).FirstOrDefault
                    End If
                End If
            End With
            lst.Add(obj)
        Next

        Return lst.AsQueryable
    End Function

    ''' <summary>
    ''' Sum of the sale amounts (detail type F) of the schedule's assets dated inside the range,
    ''' reversing details left out. With blnDIEPOnly only assets marked as designated immediate
    ''' expensing property and bought in the DIEP window (the one GetCCASchedulePurchases uses) count.
    ''' </summary>
    Private Shared Function GetCCAScheduleDisposals(ByVal dc As clsDbDataContext, ByVal strCCAScheduleID As String, ByVal blnDIEPOnly As Boolean, ByVal dteFiscalYearBegin As Date, ByVal dteFiscalYearEnd As Date) As Decimal
        Dim qrySales = From td In dc.TransactionDetails
                       Join ca In dc.CapitalAssets On td.CapitalAssetID Equals ca.CapitalAssetID
                       Join t In dc.Transactions On td.TransactionID Equals t.TransactionID
                       Where ca.CCAScheduleID = strCCAScheduleID _
                             And td.TransactionDetailIDBeingReversed Is Nothing _
                             And td.TransactionDetailType = "F" _
                             And (t.TransactionDate >= dteFiscalYearBegin _
                             And t.TransactionDate <= dteFiscalYearEnd)

        If blnDIEPOnly Then
            qrySales = qrySales.Where(Function(x) x.ca.UseDesignatedImmediateExpensingProperties And x.ca.PurchaseDate >= New Date(2025, 11, 5))
        End If

        Return qrySales.Sum(Function(X) CType(X.td.Amount, Decimal?)).GetValueOrDefault(0)
    End Function

#End Region

#Region " General Ledger query "

    ''' <summary>
    ''' The ledger lines of the given accounts dated from dteStart to dteEnd, both inclusive.
    ''' Opening-balance transactions (other than type O) come in only when blnIncludeOpeningBalance
    ''' is set. On the cash basis (blnAccrual False) the income, expense and personal lines of
    ''' charges (types P and R) are left out, and each payment of a charge dated in the range adds
    ''' its share to the charge's lines instead: line amount times payment over amount owed, dated,
    ''' numbered and referenced as the payment.
    ''' </summary>
    Private Shared Function QueryGeneralLedger(ByVal dc As clsDbDataContext,
                                               ByVal dteStart As Date,
                                               ByVal dteEnd As Date,
                                               ByVal qryAccounts As IQueryable(Of clsGXAccounts),
                                               ByVal blnAccrual As Boolean,
                                               ByVal blnIncludeOpeningBalance As Boolean) As IEnumerable(Of clsLinqGeneralLedger)

        Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = qryAccounts.ToList.ToDictionary(Function(a) a.AccountID)
        Dim dicContacts As Dictionary(Of String, clsGXContacts) = dc.Contacts.ToList.ToDictionary(Function(c) c.ContactID)
        Dim strChargeDetailTypes() As String = {"I", "E", "S", "D"}
        Dim strChargeTypes() As String = {"P", "R"}
        Dim lst As New List(Of clsLinqGeneralLedger)

        Dim lstDetails = (From t In dc.Transactions
                          Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                          Where t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd
                          Select t, td).ToList

        For Each row In lstDetails
            If row.td.AccountID Is Nothing OrElse Not dicAccounts.ContainsKey(row.td.AccountID) Then Continue For
            If row.t.IsOpeningBalance And row.t.TransactionType <> "O" And Not blnIncludeOpeningBalance Then Continue For
            If Not blnAccrual AndAlso strChargeTypes.Contains(row.t.TransactionType) AndAlso strChargeDetailTypes.Contains(row.td.TransactionDetailType) Then Continue For
            lst.Add(NewGeneralLedgerLine(row.t, row.td, row.td.Amount, dicAccounts(row.td.AccountID), dicContacts))
        Next

        If Not blnAccrual Then
            ' Payments in the range, and the charges they settle.
            Dim lstPayments = (From t In dc.Transactions
                               Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                               Where t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd _
                                     And (td.TransactionDetailType = "H" Or td.TransactionDetailType = "Y") _
                                     And td.TransactionIDBeingPaidOff IsNot Nothing
                               Select t, td).ToList

            For Each pay In lstPayments
                If pay.t.IsOpeningBalance And pay.t.TransactionType <> "O" Then Continue For
                Dim strPaidOffID As String = pay.td.TransactionIDBeingPaidOff
                If String.IsNullOrEmpty(strPaidOffID) Then Continue For

                Dim lstCharge = (From td In dc.TransactionDetails Where td.TransactionID = strPaidOffID).ToList
                Dim decOwed As Decimal = lstCharge.Where(Function(d) d.TransactionDetailType = "G" Or d.TransactionDetailType = "X").Sum(Function(d) d.Amount)
                If decOwed = 0D Then Continue For

                For Each tdLine In lstCharge
                    If Not strChargeDetailTypes.Contains(tdLine.TransactionDetailType) Then Continue For
                    If tdLine.AccountID Is Nothing OrElse Not dicAccounts.ContainsKey(tdLine.AccountID) Then Continue For
                    Dim decShare As Decimal = utlCmn.Round(tdLine.Amount * pay.td.Amount / decOwed)
                    lst.Add(NewGeneralLedgerLine(pay.t, tdLine, decShare, dicAccounts(tdLine.AccountID), dicContacts))
                Next
            Next
        End If

        Return lst
    End Function

    ''' <summary>
    ''' A ledger line for detail td of transaction t with the given amount. The contact name comes
    ''' from the detail's contact, else the transaction's point-of-sale contact, else stays empty.
    ''' </summary>
    Private Shared Function NewGeneralLedgerLine(ByVal t As clsGXTransactions, ByVal td As clsGXTransactionDetails, ByVal decAmount As Decimal,
                                                 ByVal objAccount As clsGXAccounts, ByVal dicContacts As Dictionary(Of String, clsGXContacts)) As clsLinqGeneralLedger
        Dim objContact As clsGXContacts = Nothing
        If Not String.IsNullOrEmpty(td.ContactID) AndAlso dicContacts.ContainsKey(td.ContactID) Then
            objContact = dicContacts(td.ContactID)
        ElseIf Not String.IsNullOrEmpty(t.PSAContactID) AndAlso dicContacts.ContainsKey(t.PSAContactID) Then
            objContact = dicContacts(t.PSAContactID)
        End If

        Return New clsLinqGeneralLedger With {.AccountID = objAccount.AccountID,
                                              .AccountNumber = objAccount.AccountNumber,
                                              .AccountDescription = objAccount.Description,
                                              .Amount = decAmount,
                                              .Quantity = td.Quantity,
                                              .QuantityLabel = If(td.QuantityLabel, String.Empty),
                                              .Column = td.Column,
                                              .AuditNumber = t.AuditNumber,
                                              .Reference = If(t.Reference, String.Empty),
                                              .TransactionDescription = If(td.Description, String.Empty),
                                              .TransactionDate = t.TransactionDate,
                                              .TransactionID = t.TransactionID,
                                              .CompanyName = If(objContact Is Nothing, String.Empty, If(objContact.CompanyName, String.Empty)),
                                              .FirstName = If(objContact Is Nothing, String.Empty, If(objContact.FirstName, String.Empty)),
                                              .LastName = If(objContact Is Nothing, String.Empty, If(objContact.LastName, String.Empty))}
    End Function

#End Region

#Region " Net Worth helpers "

    ''' <summary>
    ''' The balance of the account in dicBalances, 0 when it has no entry.
    ''' </summary>
    Private Shared Function GetBalanceForAccount(ByVal strAccountID As String, ByVal dicBalances As Dictionary(Of String, clsGXAccountBalance)) As Decimal
        If dicBalances.ContainsKey(strAccountID) Then Return dicBalances(strAccountID).Balance
        Return 0D
    End Function

    ''' <summary>
    ''' The net worth rows of the capital assets as at dteAsAt: one detail row per book value
    ''' account, valued at the latest fair market values of its available assets up to that month
    ''' (prvGXCapitalAssets.GetFairMarketValues), in account number order.
    ''' </summary>
    Private Shared Function GetCapitalAssetBalances(ByVal dteAsAt As Date) As List(Of clsLinqNetWorth)
        Dim dicValues As Dictionary(Of String, Decimal) = prvGXCapitalAssets.GetFairMarketValues(dteAsAt)
        Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary
        Dim dicSchedules As Dictionary(Of String, clsGXCCASchedule) = mgrGXCCASchedule.GetDictionaryCCASchedulesAll

        Return (From kv In dicValues
                Where dicAccounts.ContainsKey(kv.Key)
                Let acct = dicAccounts(kv.Key)
                Order By acct.AccountNumber
                Select New clsLinqNetWorth With {.AccountID = acct.AccountID,
                                                 .AccountNumber = acct.AccountNumber,
                                                 .ClassCode = "D",
                                                 .ClassNumber = dicSchedules.Values.Where(Function(s) s.BookValueAccountID = acct.AccountID).Select(Function(s) s.ClassNumber).FirstOrDefault,
                                                 .TypeCode = "C",
                                                 .Category = mgrGXStatic.genmAccountCategory.Assets,
                                                 .Description = acct.Description,
                                                 .Col1 = kv.Value,
                                                 .Col2 = 0D}).ToList
    End Function

#End Region

End Class
