Partial Friend Class utlRptLinq

#Region " Accounts Payable / Receivable "

    ''' <summary>
    ''' Thin entry point for the payables report; all filtering, signing and balance work happens in
    ''' GetReportData_ARAP.
    ''' </summary>
    Friend Shared Function GetReportData_AccountsPayable(ByVal objDateRange As GARDENIA.AEDateRange, ByVal strContactID As String, ByVal blnShowZeroBalances As Boolean,
                                                         ByVal blnShowOutstandingOnly As Boolean, ByVal blnReconciliation As Boolean, ByVal blnSummary As Boolean) As List(Of clsLinqAccountsPayableReceivable)
        Return GetReportData_ARAP(mgrGXStatic.genmARAPType.AP, objDateRange, strContactID, blnShowZeroBalances, blnShowOutstandingOnly, blnReconciliation, blnSummary)
    End Function

    ''' <summary>
    ''' Receivables counterpart of GetReportData_AccountsPayable, differing only in the type passed
    ''' on.
    ''' </summary>
    Friend Shared Function GetReportData_AccountsReceivable(ByVal objDateRange As GARDENIA.AEDateRange, ByVal strContactID As String, ByVal blnShowZeroBalances As Boolean,
                                                            ByVal blnShowOutstandingOnly As Boolean, ByVal blnReconciliation As Boolean, ByVal blnSummary As Boolean) As List(Of clsLinqAccountsPayableReceivable)
        Return GetReportData_ARAP(mgrGXStatic.genmARAPType.AR, objDateRange, strContactID, blnShowZeroBalances, blnShowOutstandingOnly, blnReconciliation, blnSummary)
    End Function

    ''' <summary>
    ''' One row per receivable (G charge, H payment) or payable (X charge, Y payment, 4/5 credit
    ''' note) line dated in the range, for one contact or all (empty ID), signed as the contact
    ''' balances sign them. Each row carries its contact's opening balance (the day before the
    ''' range) and closing balance (its end), and the audit number of the invoice it belongs to
    ''' (its own for a charge, the paid-off transaction's for a payment). Contacts with a closing
    ''' balance and no line get a balance-only row. blnShowOutstandingOnly keeps the invoices still
    ''' open in the range; without blnShowZeroBalances contacts closing at 0 go. The summary ends
    ''' with the journal adjustments to the control account.
    ''' </summary>
    Private Shared Function GetReportData_ARAP(ByVal intType As mgrGXStatic.genmARAPType, ByVal objDateRange As GARDENIA.AEDateRange, ByVal strContactID As String,
                                               ByVal blnShowZeroBalances As Boolean, ByVal blnShowOutstandingOnly As Boolean,
                                               ByVal blnReconciliation As Boolean, ByVal blnSummary As Boolean) As List(Of clsLinqAccountsPayableReceivable)
        ' Nothing is treated as empty, which means all contacts; the Length checks on the filter
        ' and the journal adjustments depend on it.
        If strContactID Is Nothing Then strContactID = String.Empty
        ' Only the start is cut to its date; the end is used as given, both in the line query and
        ' for the closing balances.
        Dim dteStart As Date = objDateRange.StartDate.Date
        Dim dteEnd As Date = objDateRange.EndDate
        ' Opening balances are taken as at the day before the start, so a line dated on the start
        ' day counts in the range and not in the opening balance.
        Dim dicOpening As Dictionary(Of String, clsGXContactBalance) = mgrGXBalances.GetContactBalances(dteStart.AddDays(-1))
        Dim dicClosing As Dictionary(Of String, clsGXContactBalance) = mgrGXBalances.GetContactBalances(dteEnd)

        Dim strCharge, strPayment As String
        Dim astrTypes() As String
        ' Receivables use two detail types; payables add credit note create and apply, so credit
        ' note lines only ever appear on the payables report.
        If intType = mgrGXStatic.genmARAPType.AR Then
            strCharge = mgrGXStatic.genmTransactionDetailType.ReceivableCharge
            strPayment = mgrGXStatic.genmTransactionDetailType.ReceivablePayment
            astrTypes = {strCharge, strPayment}
        Else
            strCharge = mgrGXStatic.genmTransactionDetailType.PayableCharge
            strPayment = mgrGXStatic.genmTransactionDetailType.PayablePayment
            astrTypes = {strCharge, strPayment, mgrGXStatic.genmTransactionDetailType.CreditNoteCreate, mgrGXStatic.genmTransactionDetailType.CreditNoteApply}
        End If

        Dim lst As New List(Of clsLinqAccountsPayableReceivable)
        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            Dim qry = From t In dc.Transactions
                      Join td In dc.TransactionDetails On t.TransactionID Equals td.TransactionID
                      Where astrTypes.Contains(td.TransactionDetailType) And td.ContactID IsNot Nothing _
                            And t.TransactionDate >= dteStart And t.TransactionDate <= dteEnd
                      Select t, td
            ' The contact filter is applied to qry before the paid-off lookup is built from it, so
            ' both use the same set of lines.
            If strContactID.Length > 0 Then qry = qry.Where(Function(x) x.td.ContactID = strContactID)

            ' The audit number of the transaction each line pays off, by line.
            Dim dicPaidOff As Dictionary(Of String, Integer) = (From x In qry
                                                               Join p In dc.Transactions On x.td.TransactionIDBeingPaidOff Equals p.TransactionID
                                                               Select x.td.TransactionDetailID, p.AuditNumber).ToList _
                                                              .ToDictionary(Function(x) x.TransactionDetailID, Function(x) x.AuditNumber)

            ' qry is deferred, so this runs it as a second query against the open context,
            ' separate from the paid-off lookup.
            For Each row In qry.ToList
                Dim obj As New clsLinqAccountsPayableReceivable
                With obj
                    .ContactID = row.td.ContactID
                    ' A contact with no closing balance entry gets an empty name, so its rows sort
                    ' first.
                    .ReportName = If(dicClosing.ContainsKey(.ContactID), dicClosing(.ContactID).ReportName, String.Empty)
                    .TransactionDate = row.t.TransactionDate
                    .Reference = row.t.Reference
                    .AuditNumber = row.t.AuditNumber
                    .Description = If(String.IsNullOrEmpty(row.td.Description), row.t.Description, row.td.Description)
                    .TransactionDetailType = row.td.TransactionDetailType
                    .Column = row.td.Column
                    ' Lines that pay off nothing drop out of the lookup's inner join and fall back
                    ' to their own audit number. A charge and its payments then share one key.
                    .AuditNumberBeingPaidOff = If(dicPaidOff.ContainsKey(row.td.TransactionDetailID), dicPaidOff(row.td.TransactionDetailID), row.t.AuditNumber)
                    .Amount = row.td.Amount
                    .DetailRowOrder = row.td.DetailRowOrder
                    ' Signed as the contact balances sign them (prvGXBalances).
                    Select Case .TransactionDetailType
                        ' Each case sets only its own amount column. Example: a receivable charge
                        ' of 100 in column "D" gives Charge 100, and in "C" gives -100; payable
                        ' charges use the opposite column.
                        Case mgrGXStatic.genmTransactionDetailType.ReceivableCharge
                            .Charge = If(.Column = "D", .Amount, -.Amount)
                        Case mgrGXStatic.genmTransactionDetailType.ReceivablePayment
                            .Payment = If(.Column = "C", .Amount, -.Amount)
                        Case mgrGXStatic.genmTransactionDetailType.PayableCharge
                            .Charge = If(.Column = "C", .Amount, -.Amount)
                        Case mgrGXStatic.genmTransactionDetailType.PayablePayment
                            .Payment = If(.Column = "D", .Amount, -.Amount)
                        Case mgrGXStatic.genmTransactionDetailType.CreditNoteCreate
                            .CreditNoteCreate = If(.Column = "D", .Amount, -.Amount)
                        Case mgrGXStatic.genmTransactionDetailType.CreditNoteApply
                            .CreditNoteApply = If(.Column = "C", .Amount, -.Amount)
                    End Select
                    ' Every line row of a contact gets the same opening and closing balances from
                    ' the two dictionaries.
                    SetARAPBalances(obj, intType, blnReconciliation, dicOpening, dicClosing)
                End With
                lst.Add(obj)
            Next
        End Using

        If blnShowOutstandingOnly Then
            ' Totals are built only from lines inside the range. Example: invoice 120 charged 500
            ' and paid 500 in the range totals 0, so all its rows go; paid 300 leaves 200 and they
            ' stay.
            Dim lstOpen As List(Of Integer) = (From x In lst
                                               Group By x.AuditNumberBeingPaidOff Into Total = Sum(x.Charge - x.Payment - x.CreditNote)
                                               Where Total <> 0D
                                               Select AuditNumberBeingPaidOff).ToList
            lst.RemoveAll(Function(x) Not lstOpen.Contains(x.AuditNumberBeingPaidOff))
        End If

        ' Balance-only rows are added after the outstanding filter, so that filter never removes
        ' them, but before the zero filter, which still applies to them.
        lst.AddRange(AddContactsWithBalances(intType, strContactID, lst, blnReconciliation, dicOpening, dicClosing))

        ' Every line row of a contact carries the same closing balance, so that contact's lines
        ' are kept or dropped together.
        If Not blnShowZeroBalances Then
            lst.RemoveAll(Function(x) x.ClosingBalance = 0D)
        End If

        ' Sorting by ReportName then ContactID keeps contacts with equal names apart and their
        ' lines in date, audit and row order.
        lst = (From x In lst Order By x.ReportName, x.ContactID, x.TransactionDate, x.AuditNumber, x.DetailRowOrder).ToList

        ' Journal adjustments are added only for an all-contact summary, and after the sort, so
        ' they stay at the end of the list.
        If blnSummary AndAlso strContactID.Length = 0 Then
            AppendARAPJournalAdjustments(lst, dteEnd, intType)
        End If

        Return lst
    End Function

    ''' <summary>
    ''' The contact's opening and closing balances of the given kind, as AddContactsWithBalances
    ''' sets them (payables on reconciliation leave credit notes out).
    ''' </summary>
    Private Shared Sub SetARAPBalances(ByVal obj As clsLinqAccountsPayableReceivable, ByVal intType As mgrGXStatic.genmARAPType, ByVal blnReconciliation As Boolean,
                                       ByVal dicOpening As Dictionary(Of String, clsGXContactBalance), ByVal dicClosing As Dictionary(Of String, clsGXContactBalance))
        ' The selector is chosen once, then applied to both dictionaries; receivables ignore
        ' blnReconciliation.
        Dim fnc As Func(Of clsGXContactBalance, Decimal)
        If intType = mgrGXStatic.genmARAPType.AR Then
            fnc = Function(b) b.ReceivableBalance
        ElseIf blnReconciliation Then
            fnc = Function(b) b.PayableBalance
        Else
            fnc = Function(b) b.PayableBalanceIncludingCredits
        End If
        ' A contact missing from either dictionary gets 0 for that balance rather than an error.
        obj.OpeningBalance = If(dicOpening.ContainsKey(obj.ContactID), fnc(dicOpening(obj.ContactID)), 0D)
        obj.ClosingBalance = If(dicClosing.ContainsKey(obj.ContactID), fnc(dicClosing(obj.ContactID)), 0D)
    End Sub

#End Region

End Class
