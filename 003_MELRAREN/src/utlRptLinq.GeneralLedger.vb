' Builds the rows of the general ledger report for the accounts chosen by a report filter.
' Accounts are filtered in the database, and the matching balances are filtered in memory using
' the same rule. Each balance is then joined to its account and to that account's detail lines.
' Accounts with no detail lines still get one row if they have a nonzero, postable, visible
' beginning balance. A brought-forward row for the retained earnings account is added for each
' fiscal year that starts inside the period, and the rows are then sorted.
Imports System.Text
Imports System.Data.Linq
Imports System.Data.Linq.SqlClient

Partial Friend Class utlRptLinq

#Region " General Ledger "

#Region " General Ledger Report function "

    ''' <summary>
    ''' Returns a fully materialised list, so no query outlives the data context disposed at the end
    ''' of the Using block.
    ''' </summary>
    Friend Shared Function GetReportData_GeneralLedger(ByVal objFilter As clsReportGeneralLedgerFilter) As List(Of clsLinqGeneralLedger)
        ' Every database query that uses this context must run inside this block; the detail query
        ' is turned into a List here for that reason.
        Using conn As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Account query.

            Dim qryAccounts As IQueryable(Of clsGXAccounts) = conn.Accounts.AsQueryable
            ' If FilterBy matches none of these cases, no Where is added and every account is
            ' included.
            Select Case objFilter.FilterBy
                Case clsReportGeneralLedgerFilter.enmFilterBy.AccountNumber
                    qryAccounts = qryAccounts.Where(Function(A) A.AccountNumber = objFilter.AccountNumberStart)
                Case clsReportGeneralLedgerFilter.enmFilterBy.AccountRange
                    ' Both bounds are inclusive, so a start of 1000 and an end of 1999 keeps 1000
                    ' and 1999 as well as everything between them.
                    qryAccounts = qryAccounts.Where(Function(A) A.AccountNumber >= objFilter.AccountNumberStart And A.AccountNumber <= objFilter.AccountNumberEnd)
                Case clsReportGeneralLedgerFilter.enmFilterBy.AccountList
                    ' Contains on the list is translated into the SQL query, so AccountNumberList
                    ' must be set whenever this filter mode is chosen.
                    qryAccounts = qryAccounts.Where(Function(A) objFilter.AccountNumberList.Contains(A.AccountNumber))
            End Select

            ' GL Detail query.
            Dim qryGLDetail As List(Of clsLinqGeneralLedger) = QueryGeneralLedger(conn, objFilter.StartDate, objFilter.EndDate, qryAccounts, objFilter.IsAccrual, objFilter.IsOpeningBalanceOnly).ToList

            ' Account Balance query.
            Dim dicBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(objFilter.BeginningBalanceDate)
            ' This filter repeats the account filter but runs over the in-memory balance
            ' dictionary, so the balance rows and the detail rows cover the same accounts.
            Dim qryAccountBalances As IQueryable(Of clsGXAccountBalance) = dicBalances.Values.AsQueryable
            Select Case objFilter.FilterBy
                Case clsReportGeneralLedgerFilter.enmFilterBy.AccountNumber
                    qryAccountBalances = qryAccountBalances.Where(Function(B) B.AccountNumber = objFilter.AccountNumberStart)
                Case clsReportGeneralLedgerFilter.enmFilterBy.AccountRange
                    qryAccountBalances = qryAccountBalances.Where(Function(B) B.AccountNumber >= objFilter.AccountNumberStart And B.AccountNumber <= objFilter.AccountNumberEnd)
                Case clsReportGeneralLedgerFilter.enmFilterBy.AccountList
                    qryAccountBalances = qryAccountBalances.Where(Function(B) objFilter.AccountNumberList.Contains(B.AccountNumber))
            End Select

            ' Run the queries
            ' Note that we have to run the qryGLDetails query first and convert it to a List to prevent 

            ' Need to step back a fiscal?
            Dim prevFiscal As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(objFilter.StartDate)
            ' When the period starts exactly on a fiscal year start, the query below hides the
            ' balances of income and expense accounts, and on trading businesses also of type "P"
            ' and "D" accounts. The current earnings account is hidden in every case. A hidden
            ' balance with no detail lines produces no row at all.
            Dim isBeginningOfYear As Boolean = objFilter.StartDate = prevFiscal.FiscalYearBegin

            ' Is it a Trading business?
            Dim blnTrading As Boolean = (mgrGXBusinessInformation.Settings.TypeOfBusiness <> "C")

            ' Specified the Inner Join for match Account ID condition
            Dim qryResults = _
            (From bal As clsGXAccountBalance In qryAccountBalances _
             Join a As clsGXAccounts In mgrGXAccounts.GetAccountsDictionary.Values On bal.AccountID Equals a.AccountID _
             From detail As clsLinqGeneralLedger In qryGLDetail.Where(Function(D) D.AccountID = bal.AccountID).DefaultIfEmpty _
             Select bal, a, detail, _
                    blnHideBalance = (isBeginningOfYear AndAlso ((bal.AccountCategory = mgrGXStatic.genmAccountCategory.Income Or bal.AccountCategory = mgrGXStatic.genmAccountCategory.Expense) _
                                        Or (blnTrading AndAlso (a.TypeCode = "P" Or a.TypeCode = "D")))) _
                                     Or (a.AccountID = mgrGXMandatoryAccountSettings.Settings.CurrentEarningsAccountID) _
             ).Where(Function(q) q.detail IsNot Nothing OrElse (q.bal.Balance <> Decimal.Zero And q.bal.IsPostable = True And Not q.blnHideBalance) _
             ).Select(Function(q) New clsLinqGeneralLedger() With _
             {.AccountID = q.bal.AccountID, _
              .AccountNumber = q.bal.AccountNumber, _
              .AccountDescription = q.bal.Description, _
              .Amount = If(q.detail IsNot Nothing, q.detail.Amount, Decimal.Zero), _
              .Quantity = If(q.detail IsNot Nothing, q.detail.Quantity, Decimal.Zero), _
              .QuantityLabel = If(q.detail IsNot Nothing, q.detail.QuantityLabel, String.Empty), _
              .Column = If(q.detail IsNot Nothing, q.detail.Column, String.Empty), _
              .AuditNumber = If(q.detail IsNot Nothing, q.detail.AuditNumber, 0), _
              .Reference = If(q.detail IsNot Nothing, q.detail.Reference, String.Empty), _
              .TransactionDescription = If(q.detail IsNot Nothing, q.detail.GetReportDescription, String.Empty), _
              .TransactionDate = If(q.detail IsNot Nothing, q.detail.TransactionDate, Nothing), _
              .TransactionID = If(q.detail IsNot Nothing, q.detail.TransactionID, String.Empty), _
              .BeginningBalanceAsAt = objFilter.BeginningBalanceDate, _
              .BeginningBalance = q.bal.Balance, _
              .BeginningBalanceDefaultColumn = q.bal.DefaultColumn, _
              .HideBalance = q.blnHideBalance, _
              .BeginningQty = q.bal.Quantity, _
              .BeginningQtyLabel = q.bal.QuantityLabel}).ToList

            ' Add the opening balance entry for the start of the financial year, as long as the period starts after the beginning of the balance.
            Dim objRE As clsGXAccounts = mgrGXMandatoryAccountSettings.Settings.GetRetainedEarningsAccount

            ' Each fiscal year whose start date falls inside this report period gets its own
            ' brought-forward row below.
            Dim perBalance As New GARDENIA.AEDateRange(objFilter.StartDate, objFilter.EndDate)
            ' If we have RE and GL as at dates in the range, then we need to add a B/F entry

            If (qryAccountBalances.Any(Function(q) q.AccountID = objRE.AccountID)) Then
                ' The RE account's balance must be among the filtered balances, so a filter that
                ' excludes the RE account never adds these rows.
                For Each debt As clsGXFiscalYears In mgrGXFiscalYears.GetFiscalYearsByStartEndDates(objFilter.StartDate, objFilter.EndDate)
                    If perBalance.RangeIncludes(debt.FiscalYearBegin) Then
                        Dim objTrx As New clsLinqGeneralLedger
                        ' A year whose brought-forward amount is zero adds no row.
                        Dim amt As Decimal = GetVirtualTransactionAmount(debt)
                        If amt <> 0 Then
                            With objTrx
                                .AccountID = objRE.AccountID
                                .AccountNumber = objRE.AccountNumber
                                .AccountDescription = objRE.Description
                                .Quantity = Decimal.Zero
                                .QuantityLabel = String.Empty

                                ' Set the amount, but also set the default column - we want the balance to show up in the default column.
                                If amt < 0 Then
                                    ' A negative amount is posted to the column opposite the RE
                                    ' default. For example, with default "C" and amt -500, the row
                                    ' gets column "D" and amount 500. With a positive amount of
                                    ' 500, it gets column "C" and amount 500.
                                    If objRE.DefaultColumn = "C" Then .Column = "D" Else .Column = "C"
                                    .Amount = -amt
                                Else
                                    .Column = objRE.DefaultColumn
                                    .Amount = amt
                                End If
                                ' Both branches already leave Amount positive, and Abs gives the
                                ' same value.
                                .Amount = Math.Abs(amt)

                                ' Audit number 0 sorts this row ahead of rows with positive audit
                                ' numbers in the audit-number sort.
                                .AuditNumber = 0
                                .Reference = String.Empty
                                ' The description text comes from the message table under a fixed
                                ' message id.
                                .TransactionDescription = utlMsg.GetString(-665309030, "", "", "")
                                ' Dating the row at the fiscal year start places it at that point
                                ' when sorting by date.
                                .TransactionDate = debt.FiscalYearBegin
                                .TransactionID = String.Empty
                                .BeginningBalanceAsAt = objFilter.BeginningBalanceDate
                                ' The beginning balance repeats the RE account's balance so this
                                ' row shows the same header figures as the RE account's other
                                ' rows; the lookup throws if the dictionary has no entry under
                                ' this key.
                                .BeginningBalance = dicBalances(objRE.AccountID).Balance
                                .BeginningBalanceDefaultColumn = dicBalances(objRE.AccountID).DefaultColumn
                                .HideBalance = False
                            End With

                            ' The row is added to the already materialised results, which is why
                            ' qryResults was built with ToList.
                            qryResults.Add(objTrx)

                            ' We need to add BF entries for each year.

                        End If
                    End If
                Next
            End If

            ' Rows are grouped by account number, then ordered by transaction date, with audit
            ' number breaking ties between rows on the same date.
            If objFilter.IsSortedByDate = True Then
                Return qryResults.OrderBy(Function(q) q.AccountNumber).ThenBy(Function(q) q.TransactionDate).ThenBy(Function(q) q.AuditNumber).ToList
            Else
                ' Without date sorting, rows within an account follow audit number only, so
                ' balance-only rows and brought-forward rows, both with audit number 0, come
                ' first.
                Return qryResults.OrderBy(Function(q) q.AccountNumber).ThenBy(Function(q) q.AuditNumber).ToList
            End If

        End Using
    End Function

#End Region

#End Region

End Class
