Option Strict On
Option Explicit On
Imports System.Text
Partial Friend Class utlRptLinq

#Region "Retained Earnings Report"

    ''' <summary>
    ''' Get Retained Earnings Report data
    ''' </summary>
    ''' <param name="blnIsNotCorp">Flag to indicate if Personal Advance and Drawing accounts are to be used - ignored for Corporate.</param>
    ''' <returns>List of clsLinqRetainedEarnings object</returns>
    Friend Shared Function GetReportData_RetainedEarnings(ByVal blnIsNotCorp As Boolean) As List(Of clsLinqRetainedEarnings)
        'Personal Advance Accounts
        Dim lstAccountsAdvances As List(Of clsGXAccounts) = Nothing
        'Personal Drawing Accounts
        Dim lstAccountsDrawings As List(Of clsGXAccounts) = Nothing

        ' Transactions dated after the end of the current fiscal year are left out of the report.
        Dim dteEndOfCurrentYear As Date = mgrGXFiscalYears.GetCurrentFiscalYear.FiscalYearEnd
        Dim mgrFiscalYears As List(Of clsGXFiscalYears) = mgrGXFiscalYears.GetFiscalYears
        Dim mandatoryAccounts As clsGXMandatoryAccountSettings = mgrGXMandatoryAccountSettings.Settings

        Dim lstBalances As Dictionary(Of String, clsGXAccountBalance)

        'Get the Personal Advance and Drawing accounts to allow their values to be included in anyone year
        If blnIsNotCorp Then
            lstAccountsAdvances = mgrGXAccounts.GetAccountsByType("P", True)
            lstAccountsDrawings = mgrGXAccounts.GetAccountsByType("D", True)
        End If

        ' read the database to list each of the income statement and balance sheet transactions that make up the balance
        ' amounts up to this point in time
        Dim lst As List(Of clsLinqRetainedEarnings)
        Using db As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Debit amounts are negated so credits come out positive, for example a debit of 100
            ' becomes -100. GetRetainedEarningYearString and utlMsg.GetString are local methods in
            ' the final projection, so they run once per row on the client.
            lst = (From q In db.Transactions
                   Join td In db.TransactionDetails
                           On q.TransactionID Equals td.TransactionID
                   Where td.AccountID = mandatoryAccounts.RetainedEarningsAccountID And _
                       q.TransactionDate <= dteEndOfCurrentYear
                           Select New clsLinqRetainedEarnings With {.Amount = If(td.Column = "D", td.Amount * -1, td.Amount),
                           .Description = td.Description,
                           .Audit = CInt(q.AuditNumber),
                           .Type = utlMsg.GetString(-478886264, "", "", ""),
                           .TransactionId = q.TransactionID,
                           .TransactionDate = q.TransactionDate,
                           .FiscalYear = GetRetainedEarningYearString(q.TransactionDate),
                           .CurrentEarnings = 0D,
                           .PersonalAdvance = 0D,
                           .PersonalDrawings = 0D}).ToList
        End Using

        ' for each fiscal year loop round and look up the balances in that fiscal year
        ' and enter those final amounts into the retained earnings report
        ' the first year will show that year's balance and all other years will be a difference between their balance
        ' and the earlier balance
        mgrFiscalYears.RemoveAt(mgrFiscalYears.Count - 1)

        ' The list has already lost its final entry. If GetFiscalYears returned an empty list,
        ' that RemoveAt would throw.
        For i As Integer = 0 To mgrFiscalYears.Count - 1
            'There is only balance for this historical year (as at the start of this year), and so no profit or loss transaction
            If mgrFiscalYears(i).FiscalYearBegin <= dteEndOfCurrentYear Then
                Dim rets As New clsLinqRetainedEarnings
                With rets
                    .Type = utlMsg.GetString(-668988202, "", "", "")
                    .FiscalYear = mgrFiscalYears(i).RetainEarningsString
                    .Description = utlMsg.GetString(-665309030, "", "", "")
                    .TransactionDate = mgrFiscalYears(i).FiscalYearBegin
                    .Audit = Nothing
                    .TransactionId = [String].Empty
                    .PersonalAdvance = Nothing
                    .PersonalDrawings = Nothing

                    ' The final remaining year has no following year to compare with. It reads the
                    ' historical balance of the retained earnings account rather than current
                    ' earnings.
                    If i = mgrFiscalYears.Count - 1 Then
                        lstBalances = mgrGXBalances.GetAccountBalancesHistoricalsOnly(mgrFiscalYears(i))
                        ' Dictionary Item throws if the account ID is missing from the balances,
                        ' and so do the lookups below.
                        .CurrentEarnings = lstBalances.Item(mandatoryAccounts.RetainedEarningsAccountID).Balance
                        'keep out personal advance and drawings of last year with no current earnings
                        .PersonalAdvance = Nothing
                        .PersonalDrawings = Nothing
                    Else
                        ' This reads the balances of the next fiscal year in the list, so index i
                        ' + 1 must exist. The last index takes the other branch instead.
                        lstBalances = mgrGXBalances.GetAccountBalances(mgrFiscalYears(i + 1))
                        'add to the list and change the amount, if the amount is missing, to the difference between the balances
                        .CurrentEarnings = lstBalances.Item(mandatoryAccounts.CurrentEarningsAccountID).Balance
                        If blnIsNotCorp Then
                            ' The advance and drawing lists are only filled when blnIsNotCorp is
                            ' set, which this guard relies on. Every one of those accounts must
                            ' have a balance entry.
                            .PersonalAdvance = lstAccountsAdvances.Sum(Function(X) lstBalances.Item(X.AccountID).Balance)
                            .PersonalDrawings = lstAccountsDrawings.Sum(Function(X) lstBalances.Item(X.AccountID).Balance)
                        End If
                    End If
                    ' For corporate businesses, and for the final year, the advance and drawing
                    ' parts keep the values set above, so the amount comes from earnings alone.
                    .Amount = .CurrentEarnings + .PersonalAdvance + .PersonalDrawings
                End With
                lst.Add(rets)
            End If
        Next i

        ' sort the entries so that the later years come first
        Return (From x In lst Order By x.FiscalYear Descending, x.TransactionDate Descending).ToList

    End Function

    ''' <summary>
    ''' Get the Retained Earning year for a given date
    ''' </summary>
    ''' <param name="dteTransactionDate">Date to find the Retained Earning year for.</param>
    ''' <returns>Year (as a string) of the Retained Earning</returns>
    Private Shared Function GetRetainedEarningYearString(ByVal dteTransactionDate As Date) As String

        Dim FiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dteTransactionDate)

        Return FiscalYear.RetainEarningsString

    End Function

#End Region


#Region "Trial Balance Report with Zeros"
    ''' <summary>
    ''' Get the Trial Balance Report data with Zeros 
    ''' </summary>
    ''' <param name="asAtDate">As at date.</param>
    ''' <param name="showZeros">Flag to indicate to show values with zeros.</param>
    ''' <returns>List of clsGXAccountBalance object</returns>
    Friend Shared Function GetReportData_TrialBalance(ByVal asAtDate As Date, ByVal showZeros As Boolean) As List(Of clsGXAccountBalance)
        Dim lst = mgrGXBalances.GetAccountBalances(asAtDate)
        Dim lstBalances = lst.Values.ToList

        Dim strCurrentEarningsAccountID As String = mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID

        Dim lstQ As IQueryable(Of clsGXAccountBalance)
        If showZeros = False Then
            ' With zeros hidden, only non-zero accounts are kept. Class T, class H and the current
            ' earnings account are always excluded.
            lstQ = (From q In lstBalances.AsQueryable Where q.Balance <> 0 And q.ClassCode <> "T" And q.ClassCode <> "H" And q.AccountID <> strCurrentEarningsAccountID Order By q.AccountNumber)
        Else
            ' With zeros shown, class H accounts are dropped entirely.
            lstQ = (From q In lstBalances.AsQueryable Where q.ClassCode <> "T" And q.ClassCode <> "H" And q.AccountID <> strCurrentEarningsAccountID Order By q.AccountNumber)
        End If
        Return lstQ.ToList
    End Function

#End Region

#Region "Payroll Details By EmployeeID Report"
    ''' <summary>
    ''' Get payroll details by EmployeeID report data
    ''' </summary>
    ''' <param name="strEmployeeID">EmployeeID to retrieve for</param>
    ''' <param name="intYear">Year to retreive data for.</param>
    ''' <returns>List of clsLinqPayrollBalance object</returns>
    Friend Shared Function GetReportData_PayrollDetailsByEmployeeID(ByVal strEmployeeID As String, ByVal intYear As Integer) As List(Of clsLinqPayrollBalance)
        ' The single employee is wrapped in a one-item list and handed to the multi-employee
        ' version.
        Return GetReportData_PayrollDetailsByEmployeeIDs(New List(Of String) From {strEmployeeID}, intYear)

    End Function


#End Region
End Class
