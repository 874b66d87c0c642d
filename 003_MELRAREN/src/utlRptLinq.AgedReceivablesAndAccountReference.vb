' Builds report rows for the receivables aging report, adds supplementary rows to receivable and
' payable lists, and assembles account reference lists. The aging function takes the rows from
' GetReportData_AccountsReceivable and groups them twice, first by the audit number being paid off
' and then by contact. AddContactsWithBalances returns only new rows and leaves the list it is
' given unchanged. AppendARAPJournalAdjustments changes the caller's list in place by appending
' general journal adjustment lines. GetReportData_AccountReference passes one shared list through
' a fixed sequence of helper calls, and each helper appends to it.
Imports System.Data.Linq
Imports System.Data.Linq.Mapping
Imports MELRARENXml
Partial Friend Class utlRptLinq

    ''' <summary>
    ''' Returns one row per contact and report name, sorted by report name, with the outstanding
    ''' amount split into age buckets measured from the end date of the range.
    ''' </summary>
    Friend Shared Function GetReportData_AccountsReceivableAged(ByVal objDateRange As GARDENIA.AEDateRange, ByVal strContactID As String, ByVal blnShowZeroBalances As Boolean) As List(Of clsLinqAccountsPayableReceivableAged)
        Dim lstOutput As List(Of clsLinqAccountsPayableReceivableAged)
        Dim lst As List(Of clsLinqAccountsPayableReceivable)
        lst = GetReportData_AccountsReceivable(objDateRange, strContactID, blnShowZeroBalances, False, False, False)

        ' Rows that share an audit number being paid off are treated as one item. Its age starts
        ' from the earliest transaction date, and its outstanding amount is total charges minus
        ' total payments. For example, an end date of March 31 and an earliest date of January 15
        ' give 75 days, so the amount goes into Days90 (over 60, up to 90). Exactly 30 days, or
        ' any date after the end date (negative days), falls into Days30. Because TotalDays can be
        ' fractional, 30.5 days falls into Days60. Contact ID and report name come from the first
        ' row of each group.
        Dim matrix = lst.GroupBy(Function(obj As clsLinqAccountsPayableReceivable) obj.AuditNumberBeingPaidOff,
                                 Function(AuditNumberBeingPaidOff As Integer, g As IEnumerable(Of clsLinqAccountsPayableReceivable)) New With {AuditNumberBeingPaidOff, .OutDate = g.Min(Function(obj As clsLinqAccountsPayableReceivable) obj.TransactionDate), .OutCharge = g.Sum(Function(obj As clsLinqAccountsPayableReceivable) obj.Charge), .OutPayment = g.Sum(Function(obj As clsLinqAccountsPayableReceivable) obj.Payment), .grp = g}) _
                                .Select(Function(key) New With {.Totals = key, .OutDays = (objDateRange.EndDate - key.OutDate).TotalDays}) _
                                .Select(Function(key) New With {.Aging = key, .OutAmount = key.Totals.OutCharge - key.Totals.OutPayment}) _
                                .Select(Function(key) New With {.OutContactID = key.Aging.Totals.grp.First.ContactID, .OutReportName = key.Aging.Totals.grp.First.ReportName, .OutAmount = key.OutAmount, .OutOver = If(key.Aging.OutDays > 90, key.OutAmount, 0D), .Out90 = If(key.Aging.OutDays > 60 And key.Aging.OutDays <= 90, key.OutAmount, 0D), .Out60 = If(key.Aging.OutDays > 30 And key.Aging.OutDays <= 60, key.OutAmount, 0D), .Out30 = If(key.Aging.OutDays <= 30, key.OutAmount, 0D)}) _
                                .GroupBy(Function(key) New With {Key .OutContactID = key.OutContactID, Key .OutReportName = key.OutReportName},
                                         Function(key, g) New With {.key = key, .CurrentAmount = g.Sum(Function(row) row.OutAmount),
                                                                    .Days30 = g.Sum(Function(row) row.Out30),
                                                                    .Days60 = g.Sum(Function(row) row.Out60),
                                                                    .Days90 = g.Sum(Function(row) row.Out90),
                                                                    .Over90 = g.Sum(Function(row) row.OutOver)}) _
                                .OrderBy(Function(key) key.key.OutReportName)

        ' Copies each grouped total into the output class. CurrentAmount holds the total
        ' outstanding across all buckets, not only the Days30 portion.
        lstOutput = matrix.Select(Function(key) New clsLinqAccountsPayableReceivableAged With {
                                      .ContactID = key.key.OutContactID,
                                      .ReportName = key.key.OutReportName,
                                      .CurrentAmount = key.CurrentAmount,
                                      .Days30 = key.Days30,
                                      .Days60 = key.Days60,
                                      .Days90 = key.Days90,
                                      .Over90 = key.Over90}).ToList()

        Return lstOutput
    End Function


    ''' <summary>
    ''' For each closing balance with a non-zero amount of the requested type, this returns a new
    ''' row if the contact is not already in lst. An empty strContactID matches every contact.
    ''' </summary>
    Private Shared Function AddContactsWithBalances(ByVal intARAPType As mgrGXStatic.genmARAPType,
                                                    ByVal strContactID As String,
                                                    ByVal lst As List(Of clsLinqAccountsPayableReceivable),
                                                    ByVal blnReconciliation As Boolean,
                                                    ByVal dicOpening As Dictionary(Of String, clsGXContactBalance),
                                                    ByVal dicClosing As Dictionary(Of String, clsGXContactBalance)) As List(Of clsLinqAccountsPayableReceivable)

        Dim lstOutput As New List(Of clsLinqAccountsPayableReceivable)
        For Each newContactBalance In dicClosing.Values
            ' A contact is skipped unless strContactID is empty or matches exactly.
            If strContactID = String.Empty OrElse strContactID = newContactBalance.ContactID Then
                ' Indexes the balance object by the AR/AP type, so only contacts with a non-zero
                ' balance of that type go on.
                If newContactBalance(intARAPType) <> 0D Then
                    ' Exists is a linear scan, so the cost grows with the size of lst multiplied
                    ' by the number of closing balances.
                    If Not lst.Exists(Function(obj As clsLinqAccountsPayableReceivable) obj.ContactID = newContactBalance.ContactID) Then 'Is it in the list already?
                        'No, so we need to add it
                        Dim obj As New clsLinqAccountsPayableReceivable With {.ContactID = newContactBalance.ContactID, .ReportName = newContactBalance.ReportName}
                        'Calculate opening and closing balance
                        If intARAPType = mgrGXStatic.genmARAPType.AR Then
                            ' A contact missing from dicOpening gets an opening balance of 0.
                            obj.OpeningBalance = If(dicOpening.ContainsKey(obj.ContactID), dicOpening(obj.ContactID).ReceivableBalance, 0D)
                            obj.ClosingBalance = If(dicClosing.ContainsKey(obj.ContactID), dicClosing(obj.ContactID).ReceivableBalance, 0D)
                        Else
                            ' Any type other than AR takes the payable branch. Reconciliation uses
                            ' the plain payable balance, while other reports use the payable
                            ' balance including credits.
                            If blnReconciliation Then
                                obj.OpeningBalance = If(dicOpening.ContainsKey(obj.ContactID), dicOpening(obj.ContactID).PayableBalance, 0D)
                                obj.ClosingBalance = If(dicClosing.ContainsKey(obj.ContactID), dicClosing(obj.ContactID).PayableBalance, 0D)
                            Else
                                obj.OpeningBalance = If(dicOpening.ContainsKey(obj.ContactID), dicOpening(obj.ContactID).PayableBalanceIncludingCredits, 0D)
                                obj.ClosingBalance = If(dicClosing.ContainsKey(obj.ContactID), dicClosing(obj.ContactID).PayableBalanceIncludingCredits, 0D)
                            End If
                        End If
                        lstOutput.Add(obj)
                    End If
                End If
            End If
        Next
        Return lstOutput
    End Function
    ''' <summary>
    ''' Appends journal adjustment lines for the receivable or payable control account to the end of
    ''' lst, in this order: an optional spacer, a title, the past adjustments line and the current
    ''' adjustments line.
    ''' </summary>
    Public Shared Sub AppendARAPJournalAdjustments(ByVal lst As List(Of clsLinqAccountsPayableReceivable), ByVal dtmAsAtDate As Date, ByVal intType As mgrGXStatic.genmARAPType)
        Dim strAccountCode As String =
            If(intType = mgrGXStatic.genmARAPType.AR,
               mgrGXMandatoryAccountSettings.Settings.AccountsReceivableAccountID,
               mgrGXMandatoryAccountSettings.Settings.AccountsPayableAccountID)
        ' The past total is taken as at the day before the fiscal year that contains dtmAsAtDate
        ' begins.
        Dim dtmDayBeforeFiscalYear As Date = mgrGXFiscalYears.GetDayBeforeFiscalYearBegin(dtmAsAtDate)
        Dim dcmPast As Decimal = 0D  'First year will show 0 for past adjustments.
        ' If that day falls in no valid fiscal year, including historical years, the past total
        ' stays 0.
        If mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dtmDayBeforeFiscalYear, False) Then
            dcmPast = mgrGXBalances.GetTransactionTotalGJ(dtmDayBeforeFiscalYear, strAccountCode).Balance
        End If

        Dim dcmCurrent As Decimal = 0D
        ' Subtracting the past total leaves only this fiscal year's movement. For example, 350 as
        ' at the date minus 200 in the past gives 150.
        dcmCurrent = mgrGXBalances.GetTransactionTotalGJ(dtmAsAtDate, strAccountCode).Balance
        dcmCurrent -= dcmPast

        Dim lstJournal As New List(Of clsLinqAccountsPayableReceivable)
        ' The past line appears only when the past total is non-zero.
        If dcmPast <> 0D Then
            lstJournal.Add(New clsLinqAccountsPayableReceivable With {.SpecialLine = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsPast,
                                                                      .ContactID = "",
                                                                      .ReportName = utlMsg.GetStringAddColon(1913366369, ""),
                                                                      .ClosingBalance = dcmPast})
        End If

        ' The current line appears when either total is non-zero, so it can show 0 beside a
        ' non-zero past line.
        If dcmPast <> 0D Or dcmCurrent <> 0D Then
            lstJournal.Add(New clsLinqAccountsPayableReceivable With {.SpecialLine = clsLinqAccountsPayableReceivable.enmSpecialLines.AdjustmentsCurrent,
                                                                      .ContactID = "",
                                                                      .ReportName = utlMsg.GetStringAddColon(180186197, ""),
                                                                      .ClosingBalance = dcmCurrent})
        End If

        ' The title goes in at index 0, ahead of the adjustment lines, and only when at least one
        ' adjustment line exists.
        If lstJournal.Count > 0 Then lstJournal.Insert(0, New clsLinqAccountsPayableReceivable With {.SpecialLine = clsLinqAccountsPayableReceivable.enmSpecialLines.Title,
                                                                                                    .ContactID = "",
                                                                                                    .ReportName = utlMsg.GetString(-228738713, "", "", "")})
        ' Inserted at index 0 after the title, the spacer ends up first. It is added only when lst
        ' already has rows, so a report made only of adjustments does not start with a blank line.
        If lst.Count > 0 And lstJournal.Count > 0 Then lstJournal.Insert(0, New clsLinqAccountsPayableReceivable With {.SpecialLine = clsLinqAccountsPayableReceivable.enmSpecialLines.Space,
                                                                                                                       .ContactID = "",
                                                                                                                       .ReportName = ""})
        lst.AddRange(lstJournal)

    End Sub


#Region "clsLinqAccountReference"
    ''' <summary>
    ''' Appends reference rows for each enabled section to one list. Sections always appear in this
    ''' fixed order, which differs from the parameter order (cash flow comes last). intT1163LineCode
    ''' is used only by the T1163 section.
    ''' </summary>
    Friend Shared Function GetReportData_AccountReference(ByVal blnUseT2042 As Boolean,
                                                          ByVal blnUseT1163 As Boolean,
                                                          ByVal blnUseCashflow As Boolean,
                                                          ByVal blnUseInventory As Boolean,
                                                          ByVal blnUseInvAdj As Boolean,
                                                          ByVal blnUseMandatory As Boolean,
                                                          ByVal blnUseCCA As Boolean,
                                                          ByVal intT1163LineCode As Integer) As List(Of clsLinqAccountReference)


        Dim lst As New List(Of clsLinqAccountReference)

        'Move through switches appending to list
        If blnUseT2042 Then
            GetReportDataAccountReferenceT2042(lst)
        End If
        If blnUseT1163 Then
            GetReportDataAccountReferenceT1163(lst, intT1163LineCode)
        End If
        If blnUseMandatory Then
            GetReportDataAccountReferenceMandatory(lst)
        End If
        If blnUseCCA Then
            GetReportDataAccountReferenceCCA(lst)
        End If
        If blnUseInventory Then
            GetReportDataAccountReferenceInventory(lst)
        End If
        If blnUseInvAdj Then
            GetReportDataAccountReferenceInvAdj(lst)
        End If
        If blnUseCashflow Then
            GetReportDataAccountReferenceCashFlow(lst)
        End If

        Return lst
    End Function



#End Region


End Class
