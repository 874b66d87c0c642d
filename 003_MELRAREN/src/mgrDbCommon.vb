' Holds shared database helpers built around a fixed table enumeration. genmTable gives each table
' a numeric id, and GetTableNameDescription turns an id into a display label through
' utlCmn.Translate. CanMakeAccountNonUserPostable reuses those labels to report which table still
' refers to an account. ResetSettings and AdvanceYear change stored data directly: the first
' through six settings provider classes, the second through a fixed series of UPDATE statements on
' the shared glbConnections connection. The class has no fields of its own, so every change it
' makes goes through those providers or that connection.
Imports System.IO.Compression
Imports System.Data.SqlServerCe
Imports System.Xml.Serialization
Imports System.Runtime.Serialization.Formatters.Binary


''' <summary>
''' Handles data processes
''' </summary>
''' <remarks></remarks>
Friend Class mgrDbCommon
    ''' <summary>
    ''' Members are listed alphabetically but carry explicit, non-sequential numbers, so each table
    ''' is identified by its number, not its position. A new member needs a number not already used.
    ''' A duplicate would make two members equal, and a Select Case would then match only the first
    ''' of their cases.
    ''' </summary>
    Public Enum genmTable
        AccountFairMarketValues = 90
        Accounts = 8
        AgriStabilityAcresPlanted = 79
        AgriStabilityAcresUnharvested = 80
        AgriStabilityCommodities = 92
        AgriStabilityPEIPerishableSales = 91
        AgriStabilityPEIResaleAccounts = 82
        AppTransactions = 98
        BankRecDetails = 77
        BankRecs = 76
        BankRecSettings = 65
        BenchmarkingSettings = 60
        Benefits = 38
        Budget = 67
        BusinessInformation = 43
        CapitalAssetFairMarketValues = 89
        CapitalAssets = 55
        CashFlow = 66
        CashFlowBeginningCash = 97
        CCASchedule = 49
        CCAScheduleYears = 88
        ChequeTemplates = 59
        Commodities = 12
        Contacts = 40
        Deductions = 21
        EmployeeBenefits = 22
        EmployeeDeductions = 23
        EmployeeManualAdjustmentsRL1 = 106
        EmployeeManualAdjustmentsT4 = 105
        EmployeePayTypes = 24
        EmployeeRL1Numbers = 107
        Employees = 25
        Enterprises = 9
        EnterpriseSplits = 10
        FiscalYears = 87
        FMPROImportAccountSettings = 71
        FMPROImportRecords = 73
        FMPROImportSaleSettings = 72
        MandatoryAccountSettings = 57
        MemorizedTransactionDetails = 75
        MemorizedTransactions = 74
        OldBankRecTransactionDetails = 94
        OldBankRecTransactions = 93
        OptionalMandatoryInventoryAdjustments = 70
        PayChequeDetails = 69
        PayCheques = 68
        PayrollRemittances = 96
        PayrollSettings = 37
        PayTypes = 39
        Preferences = 56
        RepairLog = 45
        ReportColumnSettings = 46
        ReportFilterAccounts = 62
        ReportFilterEnterprises = 6
        ReportOptions = 99
        RL1Settings = 16
        SynchronizationLog = 84
        SynchronizationReports = 86
        SystemSettings = 64
        T1163Codes = 50
        T2042Codes = 51
        T4Settings = 11
        TaxRemittances = 95
        TransactionCommoditiesExpense = 14
        TransactionCommoditiesProduction = 100
        TransactionDetails = 13
        Transactions = 41
    End Enum

    ''' <summary>
    ''' Passes each member's English text and a second text, which is French where filled in and
    ''' empty for many entries, to utlCmn.Translate and returns its result. Some members share a
    ''' label: CashFlow and CashFlowBeginningCash both give "Cash Flow", and CCASchedule and
    ''' CCAScheduleYears both give "CCA Schedule". A member added to genmTable without a Case here
    ''' falls to Case Else.
    ''' </summary>
    Public Shared Function GetTableNameDescription(ByVal iTableId As genmTable) As String
        Select Case iTableId
            Case genmTable.AccountFairMarketValues : Return utlCmn.Translate("Account Fair Market Values", "")
            Case genmTable.Accounts : Return utlCmn.Translate("Accounts", "Comptes")
            Case genmTable.AgriStabilityAcresPlanted : Return utlCmn.Translate("AgriStability Acres Planted", "Agri-stabilité")
            Case genmTable.AgriStabilityAcresUnharvested : Return utlCmn.Translate("AgriStability Acres Unharvested", "Agri-stabilité")
            Case genmTable.AgriStabilityCommodities : Return utlCmn.Translate("AgriStability Commodities", "Produits Agri-stabilité")
            Case genmTable.AgriStabilityPEIPerishableSales : Return utlCmn.Translate("AgriStability PEI Perishable Sales", "Agri-stabilité")
            Case genmTable.AgriStabilityPEIResaleAccounts : Return utlCmn.Translate("AgriStability PEI Resale Accounts", "Agri-stabilité")
            Case genmTable.AppTransactions : Return utlCmn.Translate("App Transactions", "")
            Case genmTable.BankRecDetails : Return utlCmn.Translate("Bank Rec Details", "")
            Case genmTable.BankRecs : Return utlCmn.Translate("Bank Recs", "")
            Case genmTable.BankRecSettings : Return utlCmn.Translate("Bank Rec Settings", "")
            Case genmTable.BenchmarkingSettings : Return utlCmn.Translate("Benchmarking Settings", "")
            Case genmTable.Benefits : Return utlCmn.Translate("Benefits", "")
            Case genmTable.Budget : Return utlCmn.Translate("Budget", "")
            Case genmTable.BusinessInformation : Return utlCmn.Translate("Business Information", "")
            Case genmTable.CapitalAssetFairMarketValues : Return utlCmn.Translate("Capital Asset Fair Market Values", "")
            Case genmTable.CapitalAssets : Return utlCmn.Translate("Capital Assets", "Immobilisations")
            Case genmTable.CashFlow : Return utlCmn.Translate("Cash Flow", "")
            ' Same text as CashFlow, so a message built from this label cannot tell the two tables
            ' apart.
            Case genmTable.CashFlowBeginningCash : Return utlCmn.Translate("Cash Flow", "")
            Case genmTable.CCASchedule : Return utlCmn.Translate("CCA Schedule", "Tableau de DPA")
            Case genmTable.CCAScheduleYears : Return utlCmn.Translate("CCA Schedule", "Tableau de DPA")
            Case genmTable.ChequeTemplates : Return utlCmn.Translate("Cheque Templates", "")
            Case genmTable.Commodities : Return utlCmn.Translate("Commodities", "")
            Case genmTable.Contacts : Return utlCmn.Translate("Contacts", "Contacts")
            Case genmTable.Deductions : Return utlCmn.Translate("Deductions", "")
            Case genmTable.EmployeeBenefits : Return utlCmn.Translate("Employee Benefits", "")
            Case genmTable.EmployeeDeductions : Return utlCmn.Translate("Employee Deductions", "")
            Case genmTable.EmployeeManualAdjustmentsRL1 : Return utlCmn.Translate("", "")
            Case genmTable.EmployeeManualAdjustmentsT4 : Return utlCmn.Translate("", "")
            Case genmTable.EmployeePayTypes : Return utlCmn.Translate("Employee Pay Types", "")
            Case genmTable.EmployeeRL1Numbers : Return utlCmn.Translate("Employee RL-1 Numbers", "")
            Case genmTable.Employees : Return utlCmn.Translate("Employees", "")
            Case genmTable.Enterprises : Return utlCmn.Translate("Enterprises", "")
            Case genmTable.EnterpriseSplits : Return utlCmn.Translate("Enterprise Splits", "")
            Case genmTable.FiscalYears : Return utlCmn.Translate("Fiscal Years", "")
            Case genmTable.FMPROImportAccountSettings : Return utlCmn.Translate("FMPRO Import Account Settings", "")
            Case genmTable.FMPROImportRecords : Return utlCmn.Translate("FMPRO Import Records", "")
            Case genmTable.FMPROImportSaleSettings : Return utlCmn.Translate("FMPRO Import Sale Settings", "")
            Case genmTable.MandatoryAccountSettings : Return utlCmn.Translate("Mandatory Account Settings", "")
            Case genmTable.MemorizedTransactionDetails : Return utlCmn.Translate("Memorized Transaction Details", "")
            Case genmTable.MemorizedTransactions : Return utlCmn.Translate("Memorized Transactions", "Transactions mémorisée")
            Case genmTable.OldBankRecTransactionDetails : Return utlCmn.Translate("Old Bank Rec Transaction Details", "")
            Case genmTable.OldBankRecTransactions : Return utlCmn.Translate("Old Bank Rec Transactions", "")
            Case genmTable.OptionalMandatoryInventoryAdjustments : Return utlCmn.Translate("Optional Mandatory Inventory Adjustments", "Rajustement facultatif et obligatoire des stocks")
            Case genmTable.PayChequeDetails : Return utlCmn.Translate("Pay Cheque Details", "")
            Case genmTable.PayCheques : Return utlCmn.Translate("Pay Cheques", "")
            Case genmTable.PayrollRemittances : Return utlCmn.Translate("Payroll Remittances", "")
            Case genmTable.PayrollSettings : Return utlCmn.Translate("Payroll Settings", "")
            Case genmTable.PayTypes : Return utlCmn.Translate("Pay Types", "")
            Case genmTable.Preferences : Return utlCmn.Translate("Preferences", "")
            Case genmTable.RepairLog : Return utlCmn.Translate("Repair Log", "")
            Case genmTable.ReportColumnSettings : Return utlCmn.Translate("Report Column Settings", "")
            Case genmTable.ReportFilterAccounts : Return utlCmn.Translate("Report Filter Accounts", "")
            Case genmTable.ReportFilterEnterprises : Return utlCmn.Translate("Report Filter Enterprises", "")
            Case genmTable.ReportOptions : Return utlCmn.Translate("", "")
            Case genmTable.RL1Settings : Return utlCmn.Translate("RL1 Settings", "")
            Case genmTable.SynchronizationLog : Return utlCmn.Translate("Synchronization Log", "")
            Case genmTable.SynchronizationReports : Return utlCmn.Translate("Synchronization Reports", "")
            Case genmTable.SystemSettings : Return utlCmn.Translate("System Settings", "")
            Case genmTable.T1163Codes : Return utlCmn.Translate("T1163 Codes", "")
            Case genmTable.T2042Codes : Return utlCmn.Translate("T2042 Codes", "")
            Case genmTable.T4Settings : Return utlCmn.Translate("T4 Settings", "")
            Case genmTable.TaxRemittances : Return utlCmn.Translate("Tax Remittances", "")
            ' The expense member's English label omits "Expense", while the production member's
            ' label includes "Production".
            Case genmTable.TransactionCommoditiesExpense : Return utlCmn.Translate("Transaction Commodities", "")
            Case genmTable.TransactionCommoditiesProduction : Return utlCmn.Translate("Transaction Commodities Production", "")
            Case genmTable.TransactionDetails : Return utlCmn.Translate("Transaction Details", "")
            Case genmTable.Transactions : Return utlCmn.Translate("Transactions", "Transactions")
            ' Reached for any number that is not a listed member, for example CType(1, genmTable),
            ' and yields an empty label rather than an error.
            Case Else : Return String.Empty
        End Select
    End Function

    ''' <summary>
    ''' Resets the six settings records, from benchmarking through system settings, by calling each
    ''' provider's ResetRecord in turn.
    ''' </summary>
    Public Shared Function ResetSettings() As Boolean

        ' Each call is independent of the others. If one throws, the exception propagates and the
        ' records after it in this list are not reset.
        prvGXBenchmarkingSettings.ResetRecord()
        prvGXBusinessInformation.ResetRecord()
        prvGXMandatoryAccountSettings.ResetRecord()
        prvGXPayrollSettings.ResetRecord()
        prvGXPreferences.ResetRecord()
        prvGXSystemSettings.ResetRecord()

        ' The result is True whenever the method finishes. A failure surfaces only as an exception
        ' from a ResetRecord call.
        Return True

    End Function

    ''' <summary>
    ''' Moves every listed date and year value forward by one year, so the stored data reads as one
    ''' year later while the spacing between its dates is kept. Date columns go through SQL
    ''' DateAdd(yyyy,1,...), and integer year columns get +1. No statement has a WHERE clause, so
    ''' every row of each table moves. Calling the method twice moves the data two years.
    ''' </summary>
    Public Shared Function AdvanceYear() As Boolean

        Dim strSQL As String

        ' Integer year column: 2023 becomes 2024. A NULL stays NULL, because NULL + 1 is NULL in
        ' SQL.
        strSQL = "UPDATE [AccountFairMarketValues] SET [AccountFairMarketValues].[Year] = [Year] + 1;"
        ' Each Execute runs its statement on its own, and this method opens no transaction around
        ' the series. An exception partway stops the method with the earlier tables already moved
        ' and the later ones untouched.
        glbConnections.Connection.Execute(strSQL)

        ' DateAdd keeps the day of the month where it can. 2024-02-29 has no match in 2025 and
        ' becomes 2025-02-28, and a second run then gives 2026-02-28, so a leap day is not
        ' restored. NULL dates remain NULL.
        strSQL = "UPDATE [AgriStabilityPEIPerishableSales] SET [AgriStabilityPEIPerishableSales].[PaymentDate] = DateAdd(yyyy,1,[PaymentDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [AppTransactions] SET [AppTransactions].[TransactionDate] = DateAdd(yyyy,1,[TransactionDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [BankRecDetails] SET [BankRecDetails].[TransactionDate] = DateAdd(yyyy,1,[TransactionDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [BankRecs] SET [BankRecs].[BankDate] = DateAdd(yyyy,1,[BankDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [BankRecSettings] SET [BankRecSettings].[BankDate] = DateAdd(yyyy,1,[BankDate]);"
        glbConnections.Connection.Execute(strSQL)

        ' BenchmarkingSettings takes four separate statements, one per column. Any date or year
        ' column added to a table needs its own statement here, or it stays a year behind the rest
        ' of the data.
        strSQL = "UPDATE [BenchmarkingSettings] SET [BenchmarkingSettings].[FinancialRatiosEndDate] = DateAdd(yyyy,1,[FinancialRatiosEndDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [BenchmarkingSettings] SET [BenchmarkingSettings].[AverageSalePriceStartDate] = DateAdd(yyyy,1,[AverageSalePriceStartDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [BenchmarkingSettings] SET [BenchmarkingSettings].[AverageSalePriceEndDate] = DateAdd(yyyy,1,[AverageSalePriceEndDate]);"
        glbConnections.Connection.Execute(strSQL)

        ' Crop year here is an integer, so it is incremented rather than passed to DateAdd.
        strSQL = "UPDATE [BenchmarkingSettings] SET [BenchmarkingSettings].[CostOfProductionCropYear] = [CostOfProductionCropYear] + 1;"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [BusinessInformation] SET [BusinessInformation].[StartupDate] = DateAdd(yyyy,1,[StartupDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [CapitalAssetFairMarketValues] SET [CapitalAssetFairMarketValues].[Year] = [Year] + 1;"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [CapitalAssets] SET [CapitalAssets].[PurchaseDate] = DateAdd(yyyy,1,[PurchaseDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [Contacts] SET [Contacts].[LastReceivablesStatementDate] = DateAdd(yyyy,1,[LastReceivablesStatementDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [EmployeeManualAdjustmentsRL1] SET [EmployeeManualAdjustmentsRL1].[TaxYear] = [TaxYear] + 1;"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [EmployeeManualAdjustmentsT4] SET [EmployeeManualAdjustmentsT4].[TaxYear] = [TaxYear] + 1;"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [Employees] SET [Employees].[SINExpiryDate] = DateAdd(yyyy,1,[SINExpiryDate]);"
        glbConnections.Connection.Execute(strSQL)

        ' Birth, hire, termination and SIN expiry dates move with everything else, which keeps
        ' their distance from the shifted transaction and pay dates the same.
        strSQL = "UPDATE [Employees] SET [Employees].[DateOfBirth] = DateAdd(yyyy,1,[DateOfBirth]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [Employees] SET [Employees].[DateHired] = DateAdd(yyyy,1,[DateHired]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [Employees] SET [Employees].[DateTerminated] = DateAdd(yyyy,1,[DateTerminated]);"
        glbConnections.Connection.Execute(strSQL)

        ' Both ends of each fiscal year move, so a year's span keeps its length, apart from the 29
        ' February case described above.
        strSQL = "UPDATE [FiscalYears] SET [FiscalYears].[FiscalYearBegin] = DateAdd(yyyy,1,[FiscalYearBegin]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [FiscalYears] SET [FiscalYears].[FiscalYearEnd] = DateAdd(yyyy,1,[FiscalYearEnd]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [OldBankRecTransactions] SET [OldBankRecTransactions].[TransactionDate] = DateAdd(yyyy,1,[TransactionDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [PayCheques] SET [PayCheques].[PayPeriodEndDate] = DateAdd(yyyy,1,[PayPeriodEndDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [PayCheques] SET [PayCheques].[ChequeDate] = DateAdd(yyyy,1,[ChequeDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [PayrollRemittances] SET [PayrollRemittances].[StartDate] = DateAdd(yyyy,1,[StartDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [PayrollRemittances] SET [PayrollRemittances].[StopDate] = DateAdd(yyyy,1,[StopDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [PayrollSettings] SET [PayrollSettings].[LastTD1IndexDate] = DateAdd(yyyy,1,[LastTD1IndexDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [RepairLog] SET [RepairLog].[RepairedDate] = DateAdd(yyyy,1,[RepairedDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [SynchronizationReports] SET [SynchronizationReports].[DateCreated] = DateAdd(yyyy,1,[DateCreated]);"
        glbConnections.Connection.Execute(strSQL)

        ' Bookkeeping timestamps such as the last backup time, the divider date and report
        ' creation dates move too, so they stay in step with the shifted data.
        strSQL = "UPDATE [SystemSettings] SET [SystemSettings].[LastBackedUpTime] = DateAdd(yyyy,1,[LastBackedUpTime]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [SystemSettings] SET [SystemSettings].[DividerDate] = DateAdd(yyyy,1,[DividerDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [TaxRemittances] SET [TaxRemittances].[StartDate] = DateAdd(yyyy,1,[StartDate]);"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [TaxRemittances] SET [TaxRemittances].[StopDate] = DateAdd(yyyy,1,[StopDate]);"
        glbConnections.Connection.Execute(strSQL)

        ' Both commodity tables store CropYear as an integer, so each is incremented by one.
        strSQL = "UPDATE [TransactionCommoditiesExpense] SET [TransactionCommoditiesExpense].[CropYear] = [CropYear] + 1;"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [TransactionCommoditiesProduction] SET [TransactionCommoditiesProduction].[CropYear] = [CropYear] + 1;"
        glbConnections.Connection.Execute(strSQL)

        strSQL = "UPDATE [Transactions] SET [Transactions].[TransactionDate] = DateAdd(yyyy,1,[TransactionDate]);"
        glbConnections.Connection.Execute(strSQL)

        ' The result is True whenever all statements complete; a failed statement surfaces as an
        ' exception instead.
        Return True

    End Function

    ''' <summary>
    ''' Checks four references to the account in a fixed order: deduction liability accounts,
    ''' payroll advances, vacation-pay liability, then account fair market values. The first match
    ''' stops the checks, sets strTableName through ByRef and returns False. For example, an account
    ''' used both as the payroll advances account and in fair market values reports only the Payroll
    ''' Settings label.
    ''' </summary>
    Public Shared Function CanMakeAccountNonUserPostable(ByVal strAccountID As String, ByRef strTableName As String) As Boolean

        'This function determines whether or not the account is protected against being made postable or not.

        If prvGXDeductions.CountByLiabilityAccountID(strAccountID) > 0 Then
            ' strTableName receives the translated table label from GetTableNameDescription, which
            ' the caller can show to explain where the account is still in use.
            strTableName = GetTableNameDescription(genmTable.Deductions)
            Return False
        ElseIf prvGXPayrollSettings.CountByAdvancesAccountID(strAccountID) > 0 Then
            ' The advances and vacation-pay checks both report the same Payroll Settings label, so
            ' the caller cannot tell which setting matched.
            strTableName = GetTableNameDescription(genmTable.PayrollSettings)
            Return False
        ElseIf prvGXPayrollSettings.CountByVacationPayLiabilityAccountID(strAccountID) > 0 Then
            strTableName = GetTableNameDescription(genmTable.PayrollSettings)
            Return False
        ElseIf prvGXAccountFairMarketValues.CountByAccountID(strAccountID) > 0 Then
            ' This check runs only if none of the deduction or payroll checks matched.
            strTableName = GetTableNameDescription(genmTable.AccountFairMarketValues)
            Return False
        Else
            ' On this path strTableName is left exactly as the caller passed it in.
            Return True
        End If

    End Function

End Class
