''' <summary>
''' Static entry points that fill in fiscal-year dates and hand off to prvGXBalances, passing False
''' as the cash flag in plain account queries and True in the cash and budget ones. Account as-at
''' queries start at the beginning of the fiscal year holding the date, while contact queries start
''' at the earliest fiscal year's beginning. Opening balances for the earliest year are zeroed
''' entries keyed by AccountID; later years reuse the previous year's balances after ApplyOpening.
''' Income/expense queries fetch balances, then update totals, then optionally remove zeros.
''' Cash-flow section totals sum CashBalance per section; single lookups use the key
''' "accountId,sectionId" and return 0 when it is absent.
''' </summary>
Friend Class mgrGXBalances

    Public Shared Function GetAccountBalancesAllZero() As Dictionary(Of String, clsGXAccountBalance)
        GetAccountBalancesAllZero = New Dictionary(Of String, clsGXAccountBalance)

        For Each objA As clsGXAccounts In mgrGXAccounts.GetAllAccounts
            Dim objGXBalance As New clsGXAccountBalance

            objGXBalance.AccountID = objA.AccountID
            objGXBalance.ParentAccountID = objA.ParentAccountID
            objGXBalance.AccountNumber = objA.AccountNumber
            objGXBalance.Description = objA.Description
            objGXBalance.ClassCode = objA.ClassCode
            objGXBalance.TypeCode = objA.TypeCode
            objGXBalance.QuantityLabel = objA.QuantityLabel

            GetAccountBalancesAllZero.Add(objGXBalance.AccountID, objGXBalance)
        Next
    End Function

    Public Shared Function GetOpeningBalances(ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXAccountBalance)
        If mgrGXFiscalYears.GetLeastRecentFiscalYear().FiscalYearID = objFiscalYear.FiscalYearID Then Return GetAccountBalancesAllZero()

        Dim dicOpeningBalances As Dictionary(Of String, clsGXAccountBalance) = GetAccountBalances(mgrGXFiscalYears.GetPreviousFiscalYear(objFiscalYear))
        prvGXBalances.ApplyOpening(dicOpeningBalances, objFiscalYear, "")

        Return dicOpeningBalances
    End Function


    Public Shared Function GetAccountBalances() As Dictionary(Of String, clsGXAccountBalance)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear

        Return GetAccountBalances(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
    End Function

    Public Shared Function GetAccountBalances(ByVal dtmAsAt As System.DateTime) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmAsAt).FiscalYearBegin, dtmAsAt, False)
    End Function

    Public Shared Function GetAccountBalances(ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd, False)
    End Function

    Public Shared Function GetAccountBalancesHistoricalsOnly(ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalancesHistoricalsOnly(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
    End Function

    Public Shared Function GetAccountBalances(ByVal dtmMinDate As System.DateTime, ByVal dtmMaxDate As System.DateTime) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, False)
    End Function

    Public Shared Function GetIncomeExpenseBalancesByEnterpriseRemoveZeros(ByVal dtmMinDate As System.DateTime,
                             ByVal dtmMaxDate As System.DateTime, ByVal lstAccountIDsToExcludeFromTotals As List(Of String), ByVal lstEnterprisesIDs As List(Of String), ByVal blnCash As Boolean) As Dictionary(Of String, clsGXAccountBalance)
        GetIncomeExpenseBalancesByEnterpriseRemoveZeros = prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, blnCash)
        prvGXBalances.UpdateIncomeExpenseBalancesByEnterprise(GetIncomeExpenseBalancesByEnterpriseRemoveZeros, lstAccountIDsToExcludeFromTotals, lstEnterprisesIDs)
        prvGXBalances.RemoveZeros(GetIncomeExpenseBalancesByEnterpriseRemoveZeros, blnCash)
    End Function

    Public Shared Function GetIncomeExpenseBalancesByEnterprise(ByVal dtmMinDate As System.DateTime,
                         ByVal dtmMaxDate As System.DateTime,
                         ByVal lstAccountIDsToExcludeFromTotal As System.Collections.Generic.List(Of String), ByVal lstEnterprisesIDs As List(Of String),
                         Optional ByVal blnCash As Boolean = True) As Dictionary(Of String, clsGXAccountBalance)


        GetIncomeExpenseBalancesByEnterprise = prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, blnCash)
        prvGXBalances.UpdateIncomeExpenseBalancesByEnterprise(GetIncomeExpenseBalancesByEnterprise, lstAccountIDsToExcludeFromTotal, lstEnterprisesIDs)
    End Function

    Public Shared Function GetIncomeExpenseBalances(ByVal dtmMinDate As System.DateTime,
                          ByVal dtmMaxDate As System.DateTime,
                          ByVal lstAccountIDsToExcludeFromTotal As System.Collections.Generic.List(Of String), ByVal blnCash As Boolean, Optional ByVal blnRemoveZeros As Boolean = True) As Dictionary(Of String, clsGXAccountBalance)

        GetIncomeExpenseBalances = prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, blnCash)
        prvGXBalances.UpdateIncomeExpenseBalances(GetIncomeExpenseBalances, lstAccountIDsToExcludeFromTotal)
        If blnRemoveZeros Then
            prvGXBalances.RemoveZeros(GetIncomeExpenseBalances, blnCash)
        End If
    End Function

    Public Shared Function GetAccountBalancesCash() As Dictionary(Of String, clsGXAccountBalance)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear

        Return GetAccountBalancesCash(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
    End Function

    Public Shared Function GetAccountBalancesCash(ByVal dtmMinDate As System.DateTime, ByVal dtmMaxDate As System.DateTime) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(dtmMinDate, dtmMaxDate, True)
    End Function

    Public Shared Function GetBankAccountBalance(ByVal strAccountID As String) As clsGXAccountBalance
        Dim dtmAsAt As System.DateTime = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear.FiscalYearEnd
        Return prvGXBalances.GetTransactionTotal(dtmAsAt, strAccountID, "", "")
    End Function


    Public Shared Function GetInventoryAccountBalance(ByVal strAccountID As String, Optional ByVal strTransactionIDToExclude As String = "") As clsGXAccountBalance
        Dim dtmAsAt As System.DateTime = mgrGXFiscalYears.GetMostRecentFiscalYear.FiscalYearEnd
        Return prvGXBalances.GetTransactionTotal(dtmAsAt, strAccountID, strTransactionIDToExclude, "")
    End Function

    Public Shared Function GetAccountBalancesAgristability(ByVal dtmAsAt As System.DateTime) As Dictionary(Of String, clsGXAccountBalanceAgristability)
        GetAccountBalancesAgristability = prvGXBalances.GetAccountBalancesAgristability(dtmAsAt)
    End Function

    Public Shared Function GetTransactionTotal(ByVal objFiscalYear As clsGXFiscalYears, ByVal strAccountID As String) As clsGXAccountBalance
        Dim dtmAsAt As System.DateTime = objFiscalYear.FiscalYearEnd
        Return prvGXBalances.GetTransactionTotal(dtmAsAt, strAccountID, "", "")
    End Function

    Public Shared Function GetTransactionTotalGJ(ByVal objFiscalYear As clsGXFiscalYears, ByVal strAccountID As String) As clsGXAccountBalance
        Dim dtmAsAt As System.DateTime = objFiscalYear.FiscalYearEnd
        Return prvGXBalances.GetTransactionTotal(dtmAsAt, strAccountID, "", "J")
    End Function
    Public Shared Function GetTransactionTotalGJ(ByVal dtmAsAt As System.DateTime, ByVal strAccountID As String) As clsGXAccountBalance
        Return prvGXBalances.GetTransactionTotal(dtmAsAt, strAccountID, "", "J")
    End Function

    'AR/AP
    Public Shared Function GetContactBalances() As Dictionary(Of String, clsGXContactBalance)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear

        Return GetContactBalances(mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd)
    End Function

    Public Shared Function GetContactBalances(ByVal dtmAsAt As System.DateTime) As Dictionary(Of String, clsGXContactBalance)
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dtmAsAt)

        Return prvGXBalances.GetContactBalances(mgrGXFiscalYears.GetLeastRecentFiscalYear.FiscalYearBegin, dtmAsAt, "")
    End Function

    Public Shared Function GetContactBalances(ByVal dtmMinDate As System.DateTime, ByVal dtmMaxDate As System.DateTime) As Dictionary(Of String, clsGXContactBalance)
        Return prvGXBalances.GetContactBalances(dtmMinDate, dtmMaxDate, "")
    End Function

    Public Shared Function GetContactBalance(ByVal strContactID As String) As clsGXContactBalance
        Dim objFiscalYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
        Dim objFiscalYear1st As clsGXFiscalYears = mgrGXFiscalYears.GetLeastRecentFiscalYear

        For Each objBalance As clsGXContactBalance In prvGXBalances.GetContactBalances(objFiscalYear1st.FiscalYearBegin, objFiscalYear.FiscalYearEnd, strContactID).Values
            Return objBalance
        Next

        Return Nothing
    End Function

    Public Shared Sub UpdateContactLastPayments(ByVal obj As clsGXContactBalance)
        prvGXBalances.UpdateContactLastPayments(obj)
    End Sub

    Public Shared Sub UpdateTotals(ByVal dic As Dictionary(Of String, clsGXAccountBalance))
        prvGXBalances.UpdateTotals(dic, Nothing)
    End Sub

    Public Shared Sub RemoveZeros(ByVal dic As Dictionary(Of String, clsGXAccountBalance), ByVal blnCash As Boolean)
        prvGXBalances.RemoveZeros(dic, blnCash)
    End Sub

    'CashFlow
    Public Shared Function GetSectionBalancesCashFlow(ByVal strFiscalYearId As String) As Dictionary(Of String, Decimal)
        Dim dicBalance As New Dictionary(Of String, Decimal)

        For Each objBalance As clsGXAccountBalanceCashFlow In prvGXBalances.GetAccountBalancesCashFlow(strFiscalYearId, True).Values
            If dicBalance.ContainsKey(objBalance.CashFlowSection) Then
                dicBalance(objBalance.CashFlowSection) += objBalance.CashBalance
            Else
                dicBalance.Add(objBalance.CashFlowSection, objBalance.CashBalance)
            End If
        Next

        Return dicBalance
    End Function

    Public Shared Function GetAccountBalancesCashFlow(ByVal strFiscalYearId As String) As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        Return prvGXBalances.GetAccountBalancesCashFlow(strFiscalYearId, True)
    End Function

    Public Shared Function GetAccountBalancesCashFlowLastYear(ByVal strFiscalYearId As String) As Dictionary(Of String, clsGXAccountBalanceCashFlow)
        Dim strFiscalYearIDLast As String = mgrGXFiscalYears.GetPreviousFiscalYear(mgrGXFiscalYears.GetFiscalYears(strFiscalYearId)).FiscalYearID
        Return prvGXBalances.GetAccountBalancesCashFlow(strFiscalYearIDLast, False)
    End Function

    Public Shared Function GetAccountBalancesCashFlowTotal(ByVal strFiscalYearId As String, ByVal strAccountId As String, ByVal strSectionID As String) As Decimal
        Dim dic As Dictionary(Of String, clsGXAccountBalanceCashFlow) = prvGXBalances.GetAccountBalancesCashFlow(strFiscalYearId, False)
        Dim strKeyToFind As String = strAccountId & "," & strSectionID

        If dic.ContainsKey(strKeyToFind) Then Return dic(strKeyToFind).CashBalance
        Return 0
    End Function

    Public Shared Function GetAccountBalancesBudget(ByVal objRange As GARDENIA.AEDateRange) As Dictionary(Of String, clsGXAccountBalance)
        Return prvGXBalances.GetAccountBalances(objRange.StartDate, objRange.EndDate, True)
    End Function

End Class
