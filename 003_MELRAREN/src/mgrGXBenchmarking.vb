''' <summary>
''' The settings behind the benchmarking tools: the one BenchmarkingSettings row, the account and
''' enterprise lists each tool works on (kept in ReportFilterAccounts and ReportFilterEnterprises
''' under their list type) and the expense category of each account (kept on the account).
''' </summary>
Friend Class mgrGXBenchmarking

#Region " Setup Object "

    ''' <summary>
    ''' True while no settings row has been saved, so the tools start from the defaults.
    ''' </summary>
    Public Shared Function IsFirstTime() As Boolean
        Return prvGXBenchmarkingSettings.GetRecord() Is Nothing
    End Function

    Public Shared Function GetSetupObject() As clsGXBenchmarkingSettings
        Return prvGXBenchmarkingSettings.GetRecord()
    End Function

    ''' <summary>
    ''' Settings that pass validation as they stand: cash method, book value, summary report of one
    ''' unit, every date and year taken from the given fiscal year.
    ''' </summary>
    Public Shared Function GetBenchmarkingDefaultObject(ByVal objFiscalYear As clsGXFiscalYears) As clsGXBenchmarkingSettings
        Dim obj As New clsGXBenchmarkingSettings

        With obj
            .FinancialRatiosAccountingMethod = "C"
            .FinancialRatiosBalanceSource = "B"
            .FinancialRatiosEndDate = objFiscalYear.FiscalYearEnd
            .FinancialRatiosShowFiveYear = False
            .ProductionUnitCostingReportType = "S"
            .ProductionUnitCostingMethod = "C"
            .ProductionUnitCostingQuantity = 1D
            .ProductionUnitCostingQuantityLabel = String.Empty
            .ProductionUnitCostingShowFiveYear = False
            .ProductionUnitCostingFiscalYearID = objFiscalYear.FiscalYearID
            .AverageSalePriceStartDate = objFiscalYear.FiscalYearBegin
            .AverageSalePriceEndDate = objFiscalYear.FiscalYearEnd
            .AverageSalePriceShowZero = False
            .AverageSalePriceShowFiveYear = False
            .EfficiencyMeasuresShowFiveYear = False
            .EfficiencyMeasuresAccountingMethod = "C"
            .EfficiencyMeasuresShowChart = True
            .CostOfProductionCommodityID = String.Empty
            .CostOfProductionQuantity = 1
            ' The crop year is the calendar year the fiscal year ends in, as in the crop year lists.
            .CostOfProductionCropYear = objFiscalYear.FiscalYearEnd.Year
        End With

        Return obj
    End Function

    ''' <summary>
    ''' Saves the first settings row with all its lists in one transaction. Errors are left in
    ''' glbError.
    ''' </summary>
    Public Shared Function InsertSetupObject(ByVal obj As clsGXBenchmarkingSettings,
                                             ByVal lstIncomePUC As List(Of clsGXAccounts), ByVal lstExpensesPUC As List(Of clsGXAccounts), ByVal lstEnterprisePUC As List(Of clsGXEnterprises),
                                             ByVal lstIncomeASP As List(Of clsGXAccounts), ByVal lstExpenseCategoryAccountsEM As List(Of clsGXAccounts), ByVal lstEnterpriseEM As List(Of clsGXEnterprises),
                                             ByVal lstCurrentAssetsFR As List(Of clsGXAccounts), ByVal lstCurrentLiabilitiesFR As List(Of clsGXAccounts), ByVal lstCashEquivalentsFR As List(Of clsGXAccounts)) As Boolean
        Return SaveSetupObject(True, obj, lstIncomePUC, lstExpensesPUC, lstEnterprisePUC, lstIncomeASP, lstExpenseCategoryAccountsEM, lstEnterpriseEM,
                               lstCurrentAssetsFR, lstCurrentLiabilitiesFR, lstCashEquivalentsFR)
    End Function

    Public Shared Function UpdateSetupObject(ByVal obj As clsGXBenchmarkingSettings,
                                             ByVal lstIncomePUC As List(Of clsGXAccounts), ByVal lstExpensesPUC As List(Of clsGXAccounts), ByVal lstEnterprisePUC As List(Of clsGXEnterprises),
                                             ByVal lstIncomeASP As List(Of clsGXAccounts), ByVal lstExpenseCategoryAccountsEM As List(Of clsGXAccounts), ByVal lstEnterpriseEM As List(Of clsGXEnterprises),
                                             ByVal lstCurrentAssetsFR As List(Of clsGXAccounts), ByVal lstCurrentLiabilitiesFR As List(Of clsGXAccounts), ByVal lstCashEquivalentsFR As List(Of clsGXAccounts)) As Boolean
        Return SaveSetupObject(False, obj, lstIncomePUC, lstExpensesPUC, lstEnterprisePUC, lstIncomeASP, lstExpenseCategoryAccountsEM, lstEnterpriseEM,
                               lstCurrentAssetsFR, lstCurrentLiabilitiesFR, lstCashEquivalentsFR)
    End Function

    ''' <summary>
    ''' The settings row, then each list replaced whole under its list type, then the expense
    ''' categories. Nothing is committed unless every part passes its validation.
    ''' </summary>
    Private Shared Function SaveSetupObject(ByVal blnInsert As Boolean, ByVal obj As clsGXBenchmarkingSettings,
                                            ByVal lstIncomePUC As List(Of clsGXAccounts), ByVal lstExpensesPUC As List(Of clsGXAccounts), ByVal lstEnterprisePUC As List(Of clsGXEnterprises),
                                            ByVal lstIncomeASP As List(Of clsGXAccounts), ByVal lstExpenseCategoryAccountsEM As List(Of clsGXAccounts), ByVal lstEnterpriseEM As List(Of clsGXEnterprises),
                                            ByVal lstCurrentAssetsFR As List(Of clsGXAccounts), ByVal lstCurrentLiabilitiesFR As List(Of clsGXAccounts), ByVal lstCashEquivalentsFR As List(Of clsGXAccounts)) As Boolean
        Try
            Using conn As clsDbTransaction = glbConnections.Connection.CreateTransaction

                If blnInsert Then
                    If Not obj.IsValidForInsert() Then Return False
                    prvGXBenchmarkingSettings.Insert(obj)
                Else
                    If Not obj.IsValidForUpdate() Then Return False
                    prvGXBenchmarkingSettings.Update(obj)
                End If

                If Not SaveAccountList(genmAccountListType.ProductionUnitCostingIncome, lstIncomePUC) Then Return False
                If Not SaveAccountList(genmAccountListType.ProductionUnitCostingExpense, lstExpensesPUC) Then Return False
                If Not SaveAccountList(genmAccountListType.AverageSalePriceIncome, lstIncomeASP) Then Return False
                If Not SaveAccountList(genmAccountListType.FinancialRatiosCurrentAssets, lstCurrentAssetsFR) Then Return False
                If Not SaveAccountList(genmAccountListType.FinancialRatiosCurrentLiabilities, lstCurrentLiabilitiesFR) Then Return False
                If Not SaveAccountList(genmAccountListType.FinancialRatiosCashEquivalents, lstCashEquivalentsFR) Then Return False
                If Not SaveEnterpriseList(genmEnterpriseListType.ProductionUnitCosting, lstEnterprisePUC) Then Return False
                If Not SaveEnterpriseList(genmEnterpriseListType.EfficiencyMeasures, lstEnterpriseEM) Then Return False
                If Not SaveExpenseCategories(lstExpenseCategoryAccountsEM) Then Return False

                conn.Commit()
            End Using

            ' The cached row is dropped so the next GetSetupObject reads what was saved.
            prvGXBenchmarkingSettings.ResetRecord()
            mgrGXObserver.BroadCast(mgrGXObserver.enmObserverMessages.iAccountsChanged)

        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Private Shared Function SaveAccountList(ByVal intListType As genmAccountListType, ByVal lst As List(Of clsGXAccounts)) As Boolean
        prvGXReportFilterAccounts.DeleteByFilter(intListType)
        If lst Is Nothing Then Return True

        Dim lstDone As New List(Of String)
        For Each objAccount As clsGXAccounts In lst
            ' An account picked twice is stored once, as the filter and account pair is the key.
            If Not lstDone.Contains(objAccount.AccountID) Then
                Dim objFilter As New clsGXReportFilterAccounts(intListType, objAccount.AccountID)
                If Not objFilter.IsValidForInsert() Then Return False
                prvGXReportFilterAccounts.Insert(objFilter)
                lstDone.Add(objAccount.AccountID)
            End If
        Next
        Return True
    End Function

    Private Shared Function SaveEnterpriseList(ByVal intListType As genmEnterpriseListType, ByVal lst As List(Of clsGXEnterprises)) As Boolean
        prvGXReportFilterEnterprises.DeleteByFilter(intListType)
        If lst Is Nothing Then Return True

        Dim lstDone As New List(Of String)
        For Each objEnterprise As clsGXEnterprises In lst
            If Not lstDone.Contains(objEnterprise.EnterpriseID) Then
                Dim objFilter As New clsGXReportFilterEnterprises(intListType, objEnterprise.EnterpriseID)
                If Not objFilter.IsValidForInsert() Then Return False
                prvGXReportFilterEnterprises.Insert(objFilter)
                lstDone.Add(objEnterprise.EnterpriseID)
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' The list holds every account that has a category. Accounts that had one and are not in the
    ''' list lose it; the others take the category the list gives. Each account is reread so only
    ''' its category changes.
    ''' </summary>
    Private Shared Function SaveExpenseCategories(ByVal lst As List(Of clsGXAccounts)) As Boolean
        Dim dicCategories As New Dictionary(Of String, String)
        If lst IsNot Nothing Then
            For Each objAccount As clsGXAccounts In lst
                dicCategories(objAccount.AccountID) = objAccount.ExpenseCategory
            Next
        End If

        For Each objAccount As clsGXAccounts In mgrGXAccounts.GetAccountListByExpenseCategories()
            If Not dicCategories.ContainsKey(objAccount.AccountID) Then
                objAccount.ExpenseCategory = String.Empty
                If Not objAccount.IsValidForUpdate() Then Return False
                prvGXAccounts.Update(objAccount)
            End If
        Next

        For Each kvp As KeyValuePair(Of String, String) In dicCategories
            Dim objAccount As clsGXAccounts = prvGXAccounts.GetByKey(kvp.Key)
            If objAccount IsNot Nothing AndAlso objAccount.ExpenseCategory <> kvp.Value Then
                objAccount.ExpenseCategory = kvp.Value
                If Not objAccount.IsValidForUpdate() Then Return False
                prvGXAccounts.Update(objAccount)
            End If
        Next
        Return True
    End Function

#End Region

#Region " Saved Lists "

    Public Shared Function GetReportFilter_IncomeAccountsPUC() As List(Of clsGXAccounts)
        Return GetAccountList(genmAccountListType.ProductionUnitCostingIncome)
    End Function

    Public Shared Function GetReportFilter_ExpensePUC() As List(Of clsGXAccounts)
        Return GetAccountList(genmAccountListType.ProductionUnitCostingExpense)
    End Function

    Public Shared Function GetIncomeASP() As List(Of clsGXAccounts)
        Return GetAccountList(genmAccountListType.AverageSalePriceIncome)
    End Function

    Public Shared Function GetCurrentAssets() As List(Of clsGXAccounts)
        Return GetAccountList(genmAccountListType.FinancialRatiosCurrentAssets)
    End Function

    Public Shared Function GetCurrentLiabilities() As List(Of clsGXAccounts)
        Return GetAccountList(genmAccountListType.FinancialRatiosCurrentLiabilities)
    End Function

    Public Shared Function GetCashEquivalents() As List(Of clsGXAccounts)
        Return GetAccountList(genmAccountListType.FinancialRatiosCashEquivalents)
    End Function

    Public Shared Function GetEnterprisesPUC() As List(Of clsGXEnterprises)
        Return GetEnterpriseList(genmEnterpriseListType.ProductionUnitCosting)
    End Function

    Public Shared Function GetEnterprisesEM() As List(Of clsGXEnterprises)
        Return GetEnterpriseList(genmEnterpriseListType.EfficiencyMeasures)
    End Function

    ''' <summary>
    ''' The accounts of the efficiency measures, each carrying its expense category.
    ''' </summary>
    Public Shared Function GetExpenseCategoryAccountsEM() As List(Of clsGXAccounts)
        Return mgrGXAccounts.GetAccountListByExpenseCategories()
    End Function

    ''' <summary>
    ''' Inventory adjustment accounts stay out of the unit costing totals, as they do on the income
    ''' statement.
    ''' </summary>
    Public Shared Function GetAccountsToExcludePUC() As List(Of String)
        Return mgrGXAccounts.GetInventoryAdjustmentAccountIDs()
    End Function

    Private Shared Function GetAccountList(ByVal intListType As genmAccountListType) As List(Of clsGXAccounts)
        Return mgrGXAccounts.GetAccountListByAccountIDs(prvGXReportFilterAccounts.GetAccountNumberListByFilterId(intListType))
    End Function

    ''' <summary>
    ''' An enterprise deleted since the list was saved is left out.
    ''' </summary>
    Private Shared Function GetEnterpriseList(ByVal intListType As genmEnterpriseListType) As List(Of clsGXEnterprises)
        Dim lst As New List(Of clsGXEnterprises)
        For Each strEnterpriseID As String In prvGXReportFilterEnterprises.GetEnterpriseNumberListByFilterId(intListType)
            Dim objEnterprise As clsGXEnterprises = prvGXEnterprises.GetByKey(strEnterpriseID)
            If objEnterprise IsNot Nothing Then lst.Add(objEnterprise)
        Next
        Return lst
    End Function

#End Region

#Region " Default Lists "

    ''' <summary>
    ''' Every postable account the income pickers offer.
    ''' </summary>
    Public Shared Function CreateNewIncome() As List(Of clsGXAccounts)
        Return mgrGXAccounts.GetRptAcctNoListIncome().FindAll(Function(x) x.IsPostable)
    End Function

    Public Shared Function CreateNewExpense() As List(Of clsGXAccounts)
        Return mgrGXAccounts.GetRptAcctNoListExpense().FindAll(Function(x) x.IsPostable)
    End Function

    ''' <summary>
    ''' Every active enterprise, so the enterprise reports start with the whole farm.
    ''' </summary>
    Public Shared Function CreateNewEnterprises() As List(Of clsGXEnterprises)
        Return prvGXEnterprises.GetListActive()
    End Function

    ''' <summary>
    ''' Postable asset accounts other than capital assets.
    ''' </summary>
    Public Shared Function CreateNewCurrentAssets() As List(Of clsGXAccounts)
        Return mgrGXAccounts.GetAccountsByCategory(genmAccountCategory.Assets).FindAll(Function(x) x.IsPostable And x.TypeCode <> "C")
    End Function

    ''' <summary>
    ''' Postable liabilities other than loans.
    ''' </summary>
    Public Shared Function CreateNewCurrentLiabilities() As List(Of clsGXAccounts)
        Return mgrGXAccounts.GetAccountsByCategory(genmAccountCategory.Liabilities).FindAll(Function(x) x.IsPostable And x.TypeCode <> "N")
    End Function

    ''' <summary>
    ''' Postable bank accounts.
    ''' </summary>
    Public Shared Function CreateNewCashEquivalents() As List(Of clsGXAccounts)
        Return mgrGXAccounts.GetAccountsByCategory(genmAccountCategory.Assets).FindAll(Function(x) x.IsPostable And x.TypeCode = "B")
    End Function

#End Region

End Class
