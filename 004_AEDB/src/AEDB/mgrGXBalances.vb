' Answers balance queries by choosing a date range or fiscal year and passing it to prvGXBalances,
' which computes the balances. Account queries turn a fiscal year, the current fiscal year from
' settings, or an as-at date into begin and end dates. The income and expense variants then change
' the returned dictionary in place, updating totals and sometimes dropping zero rows. Contact
' lookups, except the explicit date-range overload, start at the beginning of the earliest fiscal
' year, so their balances run across years. Account dictionaries are keyed by AccountID; cash-flow
' dictionaries are looked up by an "account,section" key.
Namespace AEDB
Friend Class mgrGXBalances

    ''' <summary>
    ''' Builds one balance row per account returned by mgrGXAccounts, copying only identity and
    ''' classification fields; no amount field is set here. Because dic.Add requires unique keys,
    ''' two accounts with the same AccountID would make this throw.
    ''' </summary>
    Public Shared Function GetAccountBalancesAllZero() As Dictionary(Of String, clsGXAccountBalance)
        Dim dic As New Dictionary(Of String, clsGXAccountBalance)
        Dim lstAccounts As List(Of clsGXAccounts) = mgrGXAccounts.GetAllAccounts()
        For Each objAccount As clsGXAccounts In lstAccounts
            Dim BalItem As New clsGXAccountBalance
            BalItem.AccountID = objAccount.AccountID
            BalItem.ParentAccountID = objAccount.ParentAccountID
            BalItem.AccountNumber = objAccount.AccountNumber
            BalItem.Description = objAccount.Description
            BalItem.ClassCode = objAccount.ClassCode
            BalItem.TypeCode = objAccount.TypeCode
            BalItem.QuantityLabel = objAccount.QuantityLabel
            dic.Add(BalItem.AccountID, BalItem)
        Next
        Return dic
    End Function


    ''' <summary>
    ''' The earliest fiscal year opens from fresh rows built by GetAccountBalancesAllZero. A later
    ''' year takes the previous year's full-year balances, passes that dictionary to ApplyOpening to
    ''' be adjusted in place, and returns the same dictionary object.
    ''' </summary>
    Public Shared Function GetOpeningBalances(ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXAccountBalance)

        ' Years are matched by FiscalYearID rather than by reference, so a separately loaded copy
        ' of the earliest year still takes this branch.
        If mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearID = objFiscalYear.FiscalYearID Then
            Return GetAccountBalancesAllZero()
        End If

        'Get Previous Year Balances
        Dim prevBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(mgrGXFiscalYears.GetPreviousFiscalYear(objFiscalYear))

        Call prvGXBalances.ApplyOpening(prevBalances, objFiscalYear, "")

        Return prevBalances

    End Function

    ''' <summary>
    ''' Uses the current fiscal year from business settings and delegates to the date-range
    ''' overload, which asks for non-cash balances.
    ''' </summary>
    Public Shared Function GetAccountBalances() As Dictionary(Of String, clsGXAccountBalance)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
        Return GetAccountBalances(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
    End Function

    ''' <summary>
    ''' The range runs from the start of the fiscal year that contains dtmAsAt up to dtmAsAt itself.
    ''' For example, an as-at date halfway through a year gives year-to-date balances, not full-year
    ''' ones.
    ''' </summary>
    Public Shared Function GetAccountBalances(ByVal dtmAsAt As Date) As Dictionary(Of String, clsGXAccountBalance)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmAsAt)
        Return prvGXBalances.GetAccountBalances(objFiscalYear.FiscalYearBegin, dtmAsAt, False)
    End Function

    ''' <summary>
    ''' Covers the whole given year on the non-cash basis, the same range GetOpeningBalances reads
    ''' for the previous year.
    ''' </summary>
    Public Shared Function GetAccountBalances(ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd, False)
    End Function

    ''' <summary>
    ''' Passes the year's begin and end dates to the prvGXBalances historicals-only query.
    ''' </summary>
    Public Shared Function GetAccountBalancesHistoricalsOnly(ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalancesHistoricalsOnly(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
    End Function


    Public Shared Function GetAccountBalances(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, False)
    End Function


    ''' <summary>
    ''' The steps run in a fixed order: fetch the balances, apply the enterprise and exclusion
    ''' update, then run RemoveZeros. RemoveZeros therefore judges the dictionary after the update.
    ''' Here blnCash is required and is passed to both the fetch and the zero removal.
    ''' </summary>
    Public Shared Function GetIncomeExpenseBalancesByEnterpriseRemoveZeros(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, _
                                                                      ByVal lstAccountIDsToExcludeFromTotals As List(Of String), _
                                                                      ByVal lstEnterprisesIDs As List(Of String), _
                                                                      ByVal blnCash As Boolean) As Dictionary(Of String, clsGXAccountBalance)
        Dim dic As Dictionary(Of String, clsGXAccountBalance) = prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, blnCash)
        Call prvGXBalances.UpdateIncomeExpenseBalancesByEnterprise(dic, lstAccountIDsToExcludeFromTotals, lstEnterprisesIDs)
        Call prvGXBalances.RemoveZeros(dic, blnCash)
        Return dic
    End Function


    ''' <summary>
    ''' Works like the RemoveZeros variant above but keeps zero rows. Here blnCash is optional and
    ''' defaults to True, so callers get cash basis unless they ask otherwise.
    ''' </summary>
    Public Shared Function GetIncomeExpenseBalancesByEnterprise(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, _
                                                                      ByVal lstAccountIDsToExcludeFromTotal As List(Of String), _
                                                                      ByVal lstEnterprisesIDs As List(Of String), _
                                                                      Optional ByVal blnCash As Boolean = True) As Dictionary(Of String, clsGXAccountBalance)
        Dim dic As Dictionary(Of String, clsGXAccountBalance) = prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, blnCash)
        prvGXBalances.UpdateIncomeExpenseBalancesByEnterprise(dic, lstAccountIDsToExcludeFromTotal, lstEnterprisesIDs)
        Return dic
    End Function


    ''' <summary>
    ''' Applies the non-enterprise income and expense update. Zero rows are removed by default; pass
    ''' blnRemoveZeros False to keep every row.
    ''' </summary>
    Public Shared Function GetIncomeExpenseBalances(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date, _
                                                    ByVal lstAccountIDsToExcludeFromTotal As List(Of String), _
                                                    ByVal blnCash As Boolean, _
                                                    Optional ByVal blnRemoveZeros As Boolean = True) As Dictionary(Of String, clsGXAccountBalance)
        Dim dic As Dictionary(Of String, clsGXAccountBalance) = prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, blnCash)

        Call prvGXBalances.UpdateIncomeExpenseBalances(dic, lstAccountIDsToExcludeFromTotal)

        If blnRemoveZeros Then
            Call prvGXBalances.RemoveZeros(dic, blnCash)
        End If

        Return dic
    End Function


    ''' <summary>
    ''' Cash-basis counterpart of the parameterless GetAccountBalances, covering the current fiscal
    ''' year from settings.
    ''' </summary>
    Public Shared Function GetAccountBalancesCash() As Dictionary(Of String, clsGXAccountBalance)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
        Return GetAccountBalancesCash(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
    End Function


    ''' <summary>
    ''' Only the cash flag differs from the plain date-range GetAccountBalances.
    ''' </summary>
    Public Shared Function GetAccountBalancesCash(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, True)
    End Function


    ''' <summary>
    ''' Returns one account's transaction total up to the end of the current settings fiscal year.
    ''' The empty string fills the transaction-to-exclude slot, the same default
    ''' GetInventoryAccountBalance uses.
    ''' </summary>
    Public Shared Function GetBankAccountBalance(ByVal strAccountID As String) As clsGXAccountBalance
        Dim objFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
        Return prvGXBalances.GetTransactionTotal(objFiscalYear.FiscalYearEnd, strAccountID, "")
    End Function


    ''' <summary>
    ''' Ends at the most recent fiscal year rather than the current settings year, so transactions
    ''' in later years are counted too. A caller can name one transaction to leave out of the total.
    ''' </summary>
    Public Shared Function GetInventoryAccountBalance(ByVal strAccountID As String, Optional ByVal strTransactionIDToExclude As String = "") As clsGXAccountBalance
        Return prvGXBalances.GetTransactionTotal(mgrGXFiscalYears.GetMostRecentFiscalYear().FiscalYearEnd, strAccountID, strTransactionIDToExclude)
    End Function


    ''' <summary>
    ''' Totals transactions up to the end of the given year, with no transaction excluded.
    ''' </summary>
    Public Shared Function GetTransactionTotal(ByVal objFiscalYear As clsGXFiscalYears, ByVal strAccountID As String) As clsGXAccountBalance
        Return prvGXBalances.GetTransactionTotal(objFiscalYear.FiscalYearEnd, strAccountID, "")
    End Function

    ''' <summary>
    ''' The range runs from the first day of the earliest fiscal year to the end of the current
    ''' settings year.
    ''' </summary>
    Public Shared Function GetContactBalances() As Dictionary(Of String, clsGXContactBalance)
        Dim objCurrentFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
        Dim objFirstFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear()
        Return GetContactBalances(objFirstFiscalYear.FiscalYearBegin, objCurrentFiscalYear.FiscalYearEnd)
    End Function

    ''' <summary>
    ''' The range runs from the first day of the earliest fiscal year up to dtmAsAt.
    ''' </summary>
    Public Shared Function GetContactBalances(dtmAsAt As DateTime) As Dictionary(Of String, clsGXContactBalance)
        Dim objAsAtFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmAsAt)
        Dim objFirstFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear()
        Return prvGXBalances.GetContactBalances(objFirstFiscalYear.FiscalYearBegin, dtmAsAt, "")
    End Function

    ''' <summary>
    ''' Uses the caller's range as given, with no contact filter, so nothing before dtmMinDate is
    ''' counted.
    ''' </summary>
    Public Shared Function GetContactBalances(ByVal dtmMinDate As Date, ByVal dtmMaxDate As Date) As Dictionary(Of String, clsGXContactBalance)
        Return prvGXBalances.GetContactBalances(dtmMinDate, dtmMaxDate, "")
    End Function


    ''' <summary>
    ''' Passes the contact ID as a filter and returns the first value in the resulting dictionary,
    ''' or Nothing when that dictionary is empty. The loop's immediate Return is what makes it take
    ''' only the first entry.
    ''' </summary>
    Public Shared Function GetContactBalance(ByVal strContactID As String) As clsGXContactBalance
        Dim objCurrentFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear
        Dim objFirstFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear
        For Each obj As clsGXContactBalance In prvGXBalances.GetContactBalances(objFirstFiscalYear.FiscalYearBegin, objCurrentFiscalYear.FiscalYearEnd, strContactID).Values
            Return obj
        Next
        Return Nothing
    End Function


    ''' <summary>
    ''' Same first-entry lookup as GetContactBalance, but it ends at dtmAsAtDate instead of the
    ''' current year's end.
    ''' </summary>
    Public Shared Function GetContactBalanceAsAtDate(ByVal strContactId As String, ByVal dtmAsAtDate As Date) As clsGXContactBalance
        Dim objFirstFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear
        For Each obj As clsGXContactBalance In prvGXBalances.GetContactBalances(objFirstFiscalYear.FiscalYearBegin, dtmAsAtDate, strContactId).Values
            Return obj
        Next
        Return Nothing
    End Function

    Public Shared Sub UpdateContactLastPayments(obj As clsGXContactBalance)
        prvGXBalances.UpdateContactLastPayments(obj)
    End Sub

    ''' <summary>
    ''' Updates the totals of the given dictionary in place, passing Nothing as the second argument.
    ''' </summary>
    Public Shared Sub UpdateTotals(ByVal dic As Dictionary(Of String, clsGXAccountBalance))
        prvGXBalances.UpdateTotals(dic, Nothing)
    End Sub

    Public Shared Sub RemoveZeros(ByVal dic As Dictionary(Of String, clsGXAccountBalance), ByVal blnCash As Boolean)
        Call prvGXBalances.RemoveZeros(dic, blnCash)
    End Sub

    ''' <summary>
    ''' Requests the given year's cash flow with the flag set True. Both the last-year query and the
    ''' total query pass False.
    ''' </summary>
    Public Shared Function GetAccountBalancesCashFlow(ByVal strFiscalYearId As String) As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        Return prvGXBalances.GetAccountBalancesCashFlow(strFiscalYearId, True)
    End Function

    Public Shared Function GetAccountBalancesCashFlowLastYear(ByVal strFiscalYearId As String) As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        ' Looks up the year by ID, then gets the year before it, and requests that year's cash
        ' flow with the flag set False.
        Dim objPreviousFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXFiscalYears.GetFiscalYears(strFiscalYearId))
        Return prvGXBalances.GetAccountBalancesCashFlow(objPreviousFiscalYear.FiscalYearID, False)
    End Function

    Public Shared Function GetAccountBalancesCashFlowTotal(ByVal strFiscalYearId As String, strAccountId As String, strSectionID As String) As Decimal
        Dim dicTotals As Dictionary(Of String, clsGXAccountBalanceCashFlow) = prvGXBalances.GetAccountBalancesCashFlow(strFiscalYearId, False)
        ' The key joins the account ID and section ID with a comma, so account "A1" in section
        ' "S2" is found under "A1,S2". A missing key returns 0 rather than throwing.
        Dim strKey As String = strAccountId + "," + strSectionID
        If dicTotals.ContainsKey(strKey) Then
            Return dicTotals(strKey).CashBalance
        End If
        Return 0
    End Function


End Class
End Namespace
