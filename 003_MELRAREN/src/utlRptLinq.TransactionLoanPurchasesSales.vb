Partial Friend Class utlRptLinq

#Region " Transaction Report "

    ''' <summary>
    ''' Every detail line of the transactions the filter lets through, with the header repeated on
    ''' each line. Dates, reference (a '*'/'?' pattern), one audit number, an audit number list or
    ''' range, this session's entries (audit numbers from the session start on), GST (transactions
    ''' carrying GST) and capital assets (transactions with a line of the given type for one of
    ''' the assets) each narrow it when set. Sorted by date then audit number, or by audit number.
    ''' </summary>
    Friend Shared Function GetReportData_Transaction(ByVal objFilter As clsReportTransactionFilter, ByVal blnSortByDate As Boolean) As List(Of clsLinqTransaction)
        Dim lst As New List(Of clsLinqTransaction)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Each filter below wraps another Where around this query, so all the filters that are
            ' set must hold at once, and nothing is sent to the database until the join further
            ' down is listed. Every filter value is copied into a local first, and the lambda
            ' reads that local rather than the filter object.
            Dim qryT As IQueryable(Of clsGXTransactions) = dc.Transactions
            If objFilter.IsFilteredByDate Then
                Dim dteStart As Date = objFilter.StartDate
                Dim dteEnd As Date = objFilter.EndDate
                ' Both ends are inclusive, so a one-day report has equal start and end dates.
                qryT = qryT.Where(Function(t) t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd)
            End If
            If objFilter.IsFilteredByAuditNumber Then
                Dim intAudit As Integer = objFilter.AuditNumber
                ' If the single-audit and audit-range filters are both set, a transaction must
                ' pass both. For example, audit 50 with a range of 60 to 90 gives no rows.
                qryT = qryT.Where(Function(t) t.AuditNumber = intAudit)
            End If
            If objFilter.IsFilteredByAuditNumberRange Then
                Dim intMin As Integer = objFilter.AuditNumberMin
                Dim intMax As Integer = objFilter.AuditNumberMax
                qryT = qryT.Where(Function(t) t.AuditNumber >= intMin And t.AuditNumber <= intMax)
            End If
            If objFilter.IsFilteredByAuditNumberList Then
                Dim lstAudits As List(Of Integer) = objFilter.AuditNumbers
                ' Contains on a local list is turned into an IN test by LINQ to SQL, so an empty
                ' list lets no transaction through.
                qryT = qryT.Where(Function(t) lstAudits.Contains(t.AuditNumber))
            End If
            If objFilter.IsFilteredBySession Then
                ' The session audit number is read once. With a value of 120, audits 120, 121 and
                ' up are kept.
                Dim intSession As Integer = mgrGXSystemSettings.GetSessionAuditNumber
                qryT = qryT.Where(Function(t) t.AuditNumber >= intSession)
            End If
            If objFilter.IsFilteredByGST Then
                ' A transaction qualifies if any one of its lines has non-zero GST or is of detail
                ' type "T" or "U". The join below then brings back all of its lines, not just
                ' those.
                qryT = qryT.Where(Function(t) (From d In dc.TransactionDetails
                                               Where d.TransactionID = t.TransactionID And (d.GSTAmount <> 0 Or d.TransactionDetailType = "T" Or d.TransactionDetailType = "U")).Any)
            End If
            If objFilter.IsFilteredByCCASchedule Then
                Dim lstAssets As List(Of String) = objFilter.CapitalAssetIds
                Dim strType As String = objFilter.TransactionDetailType
                ' An empty strType accepts any detail type on lines tied to the listed assets. A
                ' qualifying transaction still reports its lines for other assets as well.
                qryT = qryT.Where(Function(t) (From d In dc.TransactionDetails
                                               Where d.TransactionID = t.TransactionID And lstAssets.Contains(d.CapitalAssetID) And (strType = "" Or d.TransactionDetailType = strType)).Any)
            End If

            ' This is an inner join, so a transaction with no detail lines gives no row. ToList
            ' runs the query here, so the reference filter and all lookups after it work in
            ' memory.
            Dim lstRows = (From t In qryT
                           Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                           Select t, td).ToList

            If objFilter.IsFilteredByReference Then
                Dim strPattern As String = objFilter.ReferencePattern
                ' VB Like matches the pattern's '*' and '?' against the header reference. A
                ' Nothing reference is tested as an empty string, so a pattern of "*" still keeps
                ' it.
                lstRows = lstRows.Where(Function(x) If(x.t.Reference, String.Empty) Like strPattern).ToList
            End If

            ' The accounts, contacts and tax remittances are loaded once before the loop, so rows
            ' resolve without further queries. ToDictionary throws if a ContactID or
            ' TaxRemittanceID repeats.
            Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary
            Dim dicContacts As Dictionary(Of String, clsGXContacts) = dc.Contacts.ToList.ToDictionary(Function(c) c.ContactID)
            Dim dicRemits As Dictionary(Of String, clsGXTaxRemittances) = dc.TaxRemittances.ToList.ToDictionary(Function(r) r.TaxRemittanceID)

            For Each row In lstRows
                Dim objAccount As clsGXAccounts = Nothing
                Dim objContact As clsGXContacts = Nothing
                ' An ID with no match leaves the object Nothing. The row then shows account number
                ' 0 and blank account and contact names.
                If row.td.AccountID IsNot Nothing Then dicAccounts.TryGetValue(row.td.AccountID, objAccount)
                If Not String.IsNullOrEmpty(row.t.PSAContactID) Then dicContacts.TryGetValue(row.t.PSAContactID, objContact)

                Dim obj As New clsLinqTransaction
                With obj
                    .AuditNumber = row.t.AuditNumber
                    .TransactionDate = row.t.TransactionDate
                    .TransactionType = row.t.TransactionType
                    .TransactionId = row.t.TransactionID
                    .Reference = row.t.Reference
                    .Description = row.t.Description
                    .DetailRowOrder = row.td.DetailRowOrder
                    .DetailDescription = row.td.Description
                    .TransactionDetailType = row.td.TransactionDetailType
                    .Column = row.td.Column
                    .Amount = row.td.Amount
                    .Quantity = row.td.Quantity
                    .QuantityLabel = row.td.QuantityLabel
                    .GSTAmount = row.td.GSTAmount
                    .PSTAmount = row.td.PSTAmount
                    .GSTUsed = row.td.GSTUsed
                    .PSTUsed = row.td.PSTUsed
                    .GSTRemittanceID = row.td.GSTRemittanceID
                    ' The number is blank when the line has no GST remittance ID or the ID is not
                    ' among the loaded remittances. The PST number below follows the same rule.
                    .GSTRemittanceNo = If(Not String.IsNullOrEmpty(row.td.GSTRemittanceID) AndAlso dicRemits.ContainsKey(row.td.GSTRemittanceID), CStr(dicRemits(row.td.GSTRemittanceID).TaxRemittanceNumber), String.Empty)
                    .PSTRemittanceID = row.td.PSTRemittanceID
                    .PSTRemittanceNo = If(Not String.IsNullOrEmpty(row.td.PSTRemittanceID) AndAlso dicRemits.ContainsKey(row.td.PSTRemittanceID), CStr(dicRemits(row.td.PSTRemittanceID).TaxRemittanceNumber), String.Empty)
                    .AccountNumber = If(objAccount Is Nothing, 0, objAccount.AccountNumber)
                    .AccountName = If(objAccount Is Nothing, String.Empty, objAccount.Description)
                    .PSAContactID = row.t.PSAContactID
                    .PSAContact = If(objContact Is Nothing, String.Empty, objContact.ListName)
                    .InternalNote = row.t.InternalNotes
                    .ExternalNote = row.t.ExternalNotes
                    .CapitalAssetID = row.td.CapitalAssetID
                    .EntryDate = row.t.DateCreated
                End With
                lst.Add(obj)
            Next
        End Using

        ' The date sort puts audit 7 dated Mar 2 ahead of audit 5 dated Mar 3. The audit sort
        ' reverses them. In both sorts, DetailRowOrder keeps each transaction's lines in order.
        If blnSortByDate Then
            Return (From x In lst Order By x.TransactionDate, x.AuditNumber, x.DetailRowOrder).ToList
        End If
        Return (From x In lst Order By x.AuditNumber, x.DetailRowOrder).ToList
    End Function

#End Region

#Region " Loan Report "

    ''' <summary>
    ''' The loan accounts (type N) the filter picks. Each gets an opening-balance row (its balance
    ''' on the filter's beginning balance date) and one row per line in the period, credits as
    ''' additions and debits as payments; the summary gives one row per account with the period's
    ''' totals. Without ShowZero an account with no opening balance and no line is left out.
    ''' </summary>
    Friend Shared Function GetReportData_Loan(ByVal objFilter As clsReportLoanFilter) As List(Of clsLinqLoan)
        Dim lst As New List(Of clsLinqLoan)
        ' Balances are taken as at the beginning balance date. An account missing from this
        ' dictionary opens at 0.
        Dim dicBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(objFilter.BeginningBalanceDate)
        ' A period starting on the first fiscal day takes that day's balance as its opening, so its lines start the day after.
        Dim dteFrom As Date = If(objFilter.BeginningBalanceDate < objFilter.StartDate, objFilter.StartDate, objFilter.StartDate.AddDays(1))
        ' The end date is inclusive, as is dteFrom.
        Dim dteEnd As Date = objFilter.EndDate

        Dim lstAccounts As List(Of clsGXAccounts) = mgrGXAccounts.GetAccountsByType(mgrGXStatic.genmAccountType.Loan, True)
        Select Case objFilter.FilterBy
            Case clsReportLoanFilter.enmFilterBy.AccountNumber, clsReportLoanFilter.enmFilterBy.AccountRange
                ' The single-number and range choices share the same inclusive Start to End test.
                ' Any other FilterBy keeps every loan account.
                lstAccounts = lstAccounts.Where(Function(a) a.AccountNumber >= objFilter.AccountNumberStart And a.AccountNumber <= objFilter.AccountNumberEnd).ToList
            Case clsReportLoanFilter.enmFilterBy.AccountList
                lstAccounts = lstAccounts.Where(Function(a) objFilter.AccountNumberList.Contains(a.AccountNumber)).ToList
        End Select

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Accounts are handled in number order, so the output runs account by account, with
            ' the opening row ahead of that account's lines.
            For Each objAccount As clsGXAccounts In lstAccounts.OrderBy(Function(a) a.AccountNumber)
                Dim strAccountID As String = objAccount.AccountID
                Dim decOpening As Decimal = If(dicBalances.ContainsKey(strAccountID), dicBalances(strAccountID).Balance, 0D)
                ' One query runs per account. Its lines come back ordered by date, then by audit
                ' number.
                Dim lstLines = (From t In dc.Transactions
                                Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                                Where td.AccountID = strAccountID And t.TransactionDate >= dteFrom And t.TransactionDate <= dteEnd
                                Order By t.TransactionDate, t.AuditNumber
                                Select t, td).ToList

                ' Without ShowZero, an account with opening 0 and no lines in the period is
                ' skipped. An account with opening 0 and a single line is kept.
                If Not objFilter.ShowZero AndAlso decOpening = 0D AndAlso lstLines.Count = 0 Then Continue For

                Dim objOpening As New clsLinqLoan With {.AccountNumber = objAccount.AccountNumber,
                                                        .AccountDescription = objAccount.Description,
                                                        .AccountNumberString = objAccount.AccountNumberString,
                                                        .Description = utlMsg.GetString(utlMsgBase.Reports.RptOpeningBalance),
                                                        .Date = objFilter.BeginningBalanceDate,
                                                        .OpeningBalance = decOpening,
                                                        .GroupSort = clsLinqLoan.enmGroupSort.OpeningBalance,
                                                        .TransactionId = String.Empty}
                ' In summary mode only the opening row is added, carrying the period totals. For
                ' example, credits of 500 and 200 and a debit of 150 give Additions 700 and
                ' Payments 150. With no lines, both totals are 0.
                If objFilter.Summary Then
                    objOpening.Additions = lstLines.Where(Function(x) x.td.Column = "C").Sum(Function(x) x.td.Amount)
                    objOpening.Payments = lstLines.Where(Function(x) x.td.Column = "D").Sum(Function(x) x.td.Amount)
                    lst.Add(objOpening)
                    Continue For
                End If
                lst.Add(objOpening)

                For Each row In lstLines
                    ' Each line gets an Additions or a Payments amount according to its column. A
                    ' column other than "C" or "D" leaves both at 0. A blank line description
                    ' falls back to the transaction's description.
                    lst.Add(New clsLinqLoan With {.AccountNumber = objAccount.AccountNumber,
                                                  .AccountDescription = objAccount.Description,
                                                  .AccountNumberString = objAccount.AccountNumberString,
                                                  .AuditNumber = row.t.AuditNumber,
                                                  .Description = If(String.IsNullOrEmpty(row.td.Description), row.t.Description, row.td.Description),
                                                  .Date = row.t.TransactionDate,
                                                  .Additions = If(row.td.Column = "C", row.td.Amount, 0D),
                                                  .Payments = If(row.td.Column = "D", row.td.Amount, 0D),
                                                  .GroupSort = clsLinqLoan.enmGroupSort.Other,
                                                  .TransactionId = row.t.TransactionID})
                Next
            Next
        End Using

        ' Rows are returned in the order they were built, with no further sort.
        Return lst
    End Function

#End Region

#Region " Purchases / Sales Report "

    ''' <summary>
    ''' The expense and capital asset purchase lines (purchases) or income and capital asset sale
    ''' lines (sales) dated in the range, each with its transaction's contact (the contact of its
    ''' payable/receivable or point-of-sale entry); one contact only when strContactID is given.
    ''' </summary>
    Friend Shared Function GetReportData_PurchasesSales(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnPurchases As Boolean, ByVal strContactID As String) As List(Of clsLinqPurchasesSales)
        Dim astrTypes() As String = If(blnPurchases, {"E", "C"}, {"I", "F"})
        ' Lines of these types only supply the contact of their transaction. They never appear as
        ' rows themselves.
        Dim astrContactTypes() As String = {"G", "H", "X", "Y"}
        Dim lst As New List(Of clsLinqPurchasesSales)
        ' Nothing is treated as an empty ID, which means no contact filter further down.
        If strContactID Is Nothing Then strContactID = String.Empty

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Both date ends are inclusive.
            Dim lstRows = (From t In dc.Transactions
                           Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                           Where astrTypes.Contains(td.TransactionDetailType) And t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd
                           Select t, td).ToList

            ' The contact of each transaction's payable/receivable entry, by transaction.
            Dim dicTransactionContacts As New Dictionary(Of String, String)
            ' The same date range is used so that every transaction in lstRows can find its
            ' contact. When a transaction has several such lines, only the first one listed is
            ' kept, and the query has no Order By to fix which one that is.
            For Each c In (From t In dc.Transactions
                           Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                           Where astrContactTypes.Contains(td.TransactionDetailType) And td.ContactID IsNot Nothing _
                                 And t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd
                           Select td.TransactionID, td.ContactID).ToList
                If Not dicTransactionContacts.ContainsKey(c.TransactionID) Then dicTransactionContacts.Add(c.TransactionID, c.ContactID)
            Next

            Dim dicAccounts As Dictionary(Of String, clsGXAccounts) = mgrGXAccounts.GetAccountsDictionary
            Dim dicContacts As Dictionary(Of String, clsGXContacts) = dc.Contacts.ToList.ToDictionary(Function(c) c.ContactID)

            For Each row In lstRows
                ' A transaction with no payable/receivable contact falls back to its header
                ' PSAContactID, which may itself be empty.
                Dim strContact As String = If(dicTransactionContacts.ContainsKey(row.t.TransactionID), dicTransactionContacts(row.t.TransactionID), row.t.PSAContactID)
                If strContact Is Nothing Then strContact = String.Empty
                ' The contact filter is applied in memory, after the contact has been resolved.
                ' With an ID given, rows whose contact is empty are dropped.
                If strContactID.Length > 0 AndAlso strContact <> strContactID Then Continue For

                Dim objAccount As clsGXAccounts = Nothing
                If row.td.AccountID IsNot Nothing Then dicAccounts.TryGetValue(row.td.AccountID, objAccount)
                lst.Add(New clsLinqPurchasesSales With {
                        .TransactionDetailType = row.td.TransactionDetailType,
                        .ContactID = strContact,
                        .FullName = If(dicContacts.ContainsKey(strContact), dicContacts(strContact).ListName, String.Empty),
                        .Column = row.td.Column,
                        .Amount = row.td.Amount,
                        .Quantity = row.td.Quantity,
                        .AccountNumberString = If(objAccount Is Nothing, String.Empty, objAccount.AccountNumberString),
                        .QuantityLabel = row.td.QuantityLabel,
                        .AuditNumber = row.t.AuditNumber,
                        .Reference = row.t.Reference,
                        .Description = If(String.IsNullOrEmpty(row.td.Description), row.t.Description, row.td.Description),
                        .TransactionDate = row.t.TransactionDate,
                        .GroupID = CStr(row.td.DetailRowGroup),
                        .DetailRoworder = row.td.DetailRowOrder})
            Next
        End Using

        ' Rows group by contact name, then run by date, audit number and line order within each
        ' transaction.
        Return (From x In lst Order By x.FullName, x.TransactionDate, x.AuditNumber, x.DetailRoworder).ToList
    End Function

#End Region

End Class
