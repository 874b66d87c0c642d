Namespace AEDB
''' <summary>
''' Holds only Shared members and no instance state. It maps table ids to display names and resets
''' the stored settings records.
''' </summary>
Friend Class mgrDbCommon
    ''' <summary>
    ''' Each value is set explicitly and does not follow the order in which members are declared.
    ''' The numbers 0, 1, 2, 7 and 15 have no member. A new table needs its own explicit number,
    ''' unused by any other member. If two members shared a value, GetTableNameDescription would
    ''' return the name from whichever of their Cases comes first.
    ''' </summary>
    Public Enum genmTable
        '		Note: the values for genmTable are also the element numbers of the 
        '		prvGenDbDataSet.Tables collection; these values must match
        '		the genmTable definition order in prvGenerated.vb.
        '
        'AccountComparisonReportCategories -> Account Comparison Report Categories
        AccountComparisonReportCategories = 4
        'AccountComparisonReportData -> Account Comparison Report Data
        AccountComparisonReportData = 5
        'AccountComparisonReportMaps -> Account Comparison Report Maps
        AccountComparisonReportMaps = 3
        'AccountFairMarketValues -> Account Fair Market Values
        AccountFairMarketValues = 90
        'Accounts -> Accounts
        Accounts = 8
        'AgriStabilityAcresPlanted -> AgriStability Acres Planted
        AgriStabilityAcresPlanted = 79
        'AgriStabilityAcresUnharvested -> AgriStability Acres Unharvested
        AgriStabilityAcresUnharvested = 80
        'AgriStabilityCommodities -> AgriStability Commodities
        AgriStabilityCommodities = 92
        'AgriStabilityPEIPerishableSales -> AgriStability PEI Perishable Sales
        AgriStabilityPEIPerishableSales = 91
        'AgriStabilityPEIResaleAccounts -> AgriStability PEI Resale Accounts
        AgriStabilityPEIResaleAccounts = 82
        'BankRecDetails -> Bank Rec Details
        BankRecDetails = 77
        'BankRecs -> Bank Recs
        BankRecs = 76
        'BankRecSettings -> Bank Rec Settings
        BankRecSettings = 65
        'BenchmarkingSettings -> Benchmarking Settings
        BenchmarkingSettings = 60
        'Benefits -> Benefits
        Benefits = 38
        'Budget -> Budget
        Budget = 67
        'BusinessInformation -> Business Information
        BusinessInformation = 43
        'CapitalAssetFairMarketValues -> Capital Asset Fair Market Values
        CapitalAssetFairMarketValues = 89
        'CapitalAssets -> Capital Assets
        CapitalAssets = 55
        'CashFlow -> Cash Flow
        CashFlow = 66
        'CashFlowBeginningCash -> Cash Flow
        CashFlowBeginningCash = 97
        'CCASchedule -> CCA Schedule
        CCASchedule = 49
        'CCAScheduleYears -> CCA Schedule
        CCAScheduleYears = 88
        'ChequeTemplates -> Cheque Templates
        ChequeTemplates = 59
        'Commodities -> Commodities
        Commodities = 12
        'Contacts -> Contacts
        Contacts = 40
        'Deductions -> Deductions
        Deductions = 21
        'EmployeeBenefits -> Employee Benefits
        EmployeeBenefits = 22
        'EmployeeDeductions -> Employee Deductions
        EmployeeDeductions = 23
        'EmployeePayTypes -> Employee Pay Types
        EmployeePayTypes = 24
        'Employees -> Employees
        Employees = 25
        'Enterprises -> Enterprises
        Enterprises = 9
        'EnterpriseSplits -> Enterprise Splits
        EnterpriseSplits = 10
        'FiscalYears -> Fiscal Years
        FiscalYears = 87
        'FMPROImportAccountSettings -> FMPRO Import Account Settings
        FMPROImportAccountSettings = 71
        'FMPROImportRecords -> FMPRO Import Records
        FMPROImportRecords = 73
        'FMPROImportSaleSettings -> FMPRO Import Sale Settings
        FMPROImportSaleSettings = 72
        'InvoiceTemplates -> Invoice Templates
        InvoiceTemplates = 58
        'MandatoryAccountSettings -> Mandatory Account Settings
        MandatoryAccountSettings = 57
        'MemorizedTransactionDetails -> Memorized Transaction Details
        MemorizedTransactionDetails = 75
        'MemorizedTransactions -> Memorized Transactions
        MemorizedTransactions = 74
        'OldBankRecTransactionDetails -> Old Bank Rec Transaction Details
        OldBankRecTransactionDetails = 94
        'OldBankRecTransactions -> Old Bank Rec Transactions
        OldBankRecTransactions = 93
        'OptionalMandatoryInventoryAdjustments -> Optional Mandatory Inventory Adjustments
        OptionalMandatoryInventoryAdjustments = 70
        'PayChequeDetails -> Pay Cheque Details
        PayChequeDetails = 69
        'PayCheques -> Pay Cheques
        PayCheques = 68
        'PayrollRemittances -> Payroll Remittances
        PayrollRemittances = 96
        'PayrollSettings -> Payroll Settings
        PayrollSettings = 37
        'PayTypes -> Pay Types
        PayTypes = 39
        'Preferences -> Preferences
        Preferences = 56
        'RepairLog -> Repair Log
        RepairLog = 45
        'ReportColumnSettings -> Report Column Settings
        ReportColumnSettings = 46
        'ReportFilterAccounts -> Report Filter Accounts
        ReportFilterAccounts = 62
        'ReportFilterEnterprises -> Report Filter Enterprises
        ReportFilterEnterprises = 6
        'RL1Settings -> RL1 Settings
        RL1Settings = 16
        'SynchronizationLog -> Synchronization Log
        SynchronizationLog = 84
        'SynchronizationReports -> Synchronization Reports
        SynchronizationReports = 86
        'SystemSettings -> System Settings
        SystemSettings = 64
        'T1163Codes -> T1163 Codes
        T1163Codes = 50
        'T2042Codes -> T2042 Codes
        T2042Codes = 51
        'T4Settings -> T4 Settings
        T4Settings = 11
        'TaxForecasterSettings -> Tax Forecaster Settings
        TaxForecasterSettings = 83
        'TaxRemittances -> Tax Remittances
        TaxRemittances = 95
        'TransactionCommodities -> Transaction Commodities
        TransactionCommodities = 14
        'TransactionDetails -> Transaction Details
        TransactionDetails = 13
        'Transactions -> Transactions
        Transactions = 41

    End Enum

    ''' <summary>
    ''' Any Integer cast to genmTable can arrive here, not only named members, so unknown ids must
    ''' fall through to Case Else. The result is display text, not a key that identifies one table.
    ''' Several ids share a name in English or French. For example, CashFlow and
    ''' CashFlowBeginningCash both give "Cash Flow". Each Case passes the English name first and the
    ''' French name second to utlCmn.Translate, and many French arguments are empty.
    ''' </summary>
    Public Shared Function GetTableNameDescription( _
      ByVal iTableId As genmTable) As String
        'Returns the name of the table with the specified ID;
        'returns an empty string if the table ID is invalid.
        Select Case iTableId
            ' Cases are listed by name, not by enum value. Select Case matches on the value, so
            ' their order only matters if two members ever share one.
            Case genmTable.AccountComparisonReportCategories
                'Return the name of the AccountComparisonReportCategories table
                Return (utlCmn.Translate("Account Comparison Report Categories", ""))
            Case genmTable.AccountComparisonReportData
                'Return the name of the AccountComparisonReportData table
                Return (utlCmn.Translate("Account Comparison Report Data", ""))
            Case genmTable.AccountComparisonReportMaps
                'Return the name of the AccountComparisonReportMaps table
                Return (utlCmn.Translate("Account Comparison Report Maps", ""))
            Case genmTable.AccountFairMarketValues
                'Return the name of the AccountFairMarketValues table
                Return (utlCmn.Translate("Account Fair Market Values", ""))
            Case genmTable.Accounts
                'Return the name of the Accounts table
                Return (utlCmn.Translate("Accounts", "Comptes"))
            ' AgriStabilityAcresPlanted, AgriStabilityAcresUnharvested,
            ' AgriStabilityPEIPerishableSales and AgriStabilityPEIResaleAccounts all pass the same
            ' French text, so these four tables share one French name.
            Case genmTable.AgriStabilityAcresPlanted
                'Return the name of the AgriStabilityAcresPlanted table
                Return (utlCmn.Translate("AgriStability Acres Planted", "Agri-stabilité"))
            Case genmTable.AgriStabilityAcresUnharvested
                'Return the name of the AgriStabilityAcresUnharvested table
                Return (utlCmn.Translate("AgriStability Acres Unharvested", "Agri-stabilité"))
            Case genmTable.AgriStabilityCommodities
                'Return the name of the AgriStabilityCommodities table
                Return (utlCmn.Translate("AgriStability Commodities", "Produits Agri-stabilité"))
            Case genmTable.AgriStabilityPEIPerishableSales
                'Return the name of the AgriStabilityPEIPerishableSales table
                Return (utlCmn.Translate("AgriStability PEI Perishable Sales", "Agri-stabilité"))
            Case genmTable.AgriStabilityPEIResaleAccounts
                'Return the name of the AgriStabilityPEIResaleAccounts table
                Return (utlCmn.Translate("AgriStability PEI Resale Accounts", "Agri-stabilité"))
            Case genmTable.BankRecDetails
                'Return the name of the BankRecDetails table
                Return (utlCmn.Translate("Bank Rec Details", ""))
            Case genmTable.BankRecs
                'Return the name of the BankRecs table
                Return (utlCmn.Translate("Bank Recs", ""))
            Case genmTable.BankRecSettings
                'Return the name of the BankRecSettings table
                Return (utlCmn.Translate("Bank Rec Settings", ""))
            Case genmTable.BenchmarkingSettings
                'Return the name of the BenchmarkingSettings table
                Return (utlCmn.Translate("Benchmarking Settings", ""))
            Case genmTable.Benefits
                'Return the name of the Benefits table
                Return (utlCmn.Translate("Benefits", ""))
            Case genmTable.BusinessInformation
                'Return the name of the BusinessInformation table
                Return (utlCmn.Translate("Business Information", ""))
            Case genmTable.Budget
                'Return the name of the Budget table
                Return (utlCmn.Translate("Budget", ""))
            Case genmTable.CapitalAssetFairMarketValues
                'Return the name of the CapitalAssetFairMarketValues table
                Return (utlCmn.Translate("Capital Asset Fair Market Values", ""))
            Case genmTable.CapitalAssets
                'Return the name of the CapitalAssets table
                Return (utlCmn.Translate("Capital Assets", "Immobilisations"))
            Case genmTable.CashFlow
                'Return the name of the CashFlow table
                Return (utlCmn.Translate("Cash Flow", ""))
            ' Passes the same English text as CashFlow, so the two tables cannot be told apart by
            ' their English name.
            Case genmTable.CashFlowBeginningCash
                'Return the name of the CashFlowBeginningCash table
                Return (utlCmn.Translate("Cash Flow", ""))
            Case genmTable.CCASchedule
                'Return the name of the CCASchedule table
                Return (utlCmn.Translate("CCA Schedule", "Tableau de DPA"))
            ' Passes the same English and French text as CCASchedule, so the two tables cannot be
            ' told apart by name in either language.
            Case genmTable.CCAScheduleYears
                'Return the name of the CCAScheduleYears table
                Return (utlCmn.Translate("CCA Schedule", "Tableau de DPA"))
            Case genmTable.ChequeTemplates
                'Return the name of the ChequeTemplates table
                Return (utlCmn.Translate("Cheque Templates", ""))
            Case genmTable.Commodities
                'Return the name of the Commodities table
                Return (utlCmn.Translate("Commodities", ""))
            ' The French text is the same as the English.
            Case genmTable.Contacts
                'Return the name of the Contacts table
                Return (utlCmn.Translate("Contacts", "Contacts"))
            Case genmTable.Deductions
                'Return the name of the Deductions table
                Return (utlCmn.Translate("Deductions", ""))
            Case genmTable.EmployeeBenefits
                'Return the name of the EmployeeBenefits table
                Return (utlCmn.Translate("Employee Benefits", ""))
            Case genmTable.EmployeeDeductions
                'Return the name of the EmployeeDeductions table
                Return (utlCmn.Translate("Employee Deductions", ""))
            Case genmTable.EmployeePayTypes
                'Return the name of the EmployeePayTypes table
                Return (utlCmn.Translate("Employee Pay Types", ""))
            Case genmTable.Employees
                'Return the name of the Employees table
                Return (utlCmn.Translate("Employees", ""))
            Case genmTable.Enterprises
                'Return the name of the Enterprises table
                Return (utlCmn.Translate("Enterprises", ""))
            Case genmTable.EnterpriseSplits
                'Return the name of the EnterpriseSplits table
                Return (utlCmn.Translate("Enterprise Splits", ""))
            Case genmTable.FiscalYears
                'Return the name of the FiscalYears table
                Return (utlCmn.Translate("Fiscal Years", ""))
            Case genmTable.FMPROImportAccountSettings
                'Return the name of the FMPROImportAccountSettings table
                Return (utlCmn.Translate("FMPRO Import Account Settings", ""))
            Case genmTable.FMPROImportRecords
                'Return the name of the FMPROImportRecords table
                Return (utlCmn.Translate("FMPRO Import Records", ""))
            Case genmTable.FMPROImportSaleSettings
                'Return the name of the FMPROImportSaleSettings table
                Return (utlCmn.Translate("FMPRO Import Sale Settings", ""))
            Case genmTable.InvoiceTemplates
                'Return the name of the InvoiceTemplates table
                Return (utlCmn.Translate("Invoice Templates", ""))
            Case genmTable.MandatoryAccountSettings
                'Return the name of the MandatoryAccountSettings table
                Return (utlCmn.Translate("Mandatory Account Settings", ""))
            Case genmTable.MemorizedTransactionDetails
                'Return the name of the MemorizedTransactionDetails table
                Return (utlCmn.Translate("Memorized Transaction Details", ""))
            Case genmTable.MemorizedTransactions
                'Return the name of the MemorizedTransactions table
                Return (utlCmn.Translate("Memorized Transactions", "Transactions mémorisée"))
            Case genmTable.OldBankRecTransactionDetails
                'Return the name of the OldBankRecTransactionDetails table
                Return (utlCmn.Translate("Old Bank Rec Transaction Details", ""))
            Case genmTable.OldBankRecTransactions
                'Return the name of the OldBankRecTransactions table
                Return (utlCmn.Translate("Old Bank Rec Transactions", ""))
            Case genmTable.OptionalMandatoryInventoryAdjustments
                'Return the name of the OptionalMandatoryInventoryAdjustments table
                Return (utlCmn.Translate("Optional Mandatory Inventory Adjustments", "Rajustement facultatif et obligatoire des stocks"))
            Case genmTable.PayChequeDetails
                'Return the name of the PayChequeDetails table
                Return (utlCmn.Translate("Pay Cheque Details", ""))
            Case genmTable.PayCheques
                'Return the name of the PayCheques table
                Return (utlCmn.Translate("Pay Cheques", ""))
            Case genmTable.PayrollRemittances
                'Return the name of the PayrollRemittances table
                Return (utlCmn.Translate("Payroll Remittances", ""))
            Case genmTable.PayrollSettings
                'Return the name of the PayrollSettings table
                Return (utlCmn.Translate("Payroll Settings", ""))
            Case genmTable.PayTypes
                'Return the name of the PayTypes table
                Return (utlCmn.Translate("Pay Types", ""))
            Case genmTable.Preferences
                'Return the name of the Preferences table
                Return (utlCmn.Translate("Preferences", ""))
            Case genmTable.RepairLog
                'Return the name of the RepairLog table
                Return (utlCmn.Translate("Repair Log", ""))
            Case genmTable.ReportColumnSettings
                'Return the name of the ReportColumnSettings table
                Return (utlCmn.Translate("Report Column Settings", ""))
            Case genmTable.ReportFilterAccounts
                'Return the name of the ReportFilterAccounts table
                Return (utlCmn.Translate("Report Filter Accounts", ""))
            Case genmTable.ReportFilterEnterprises
                'Return the name of the ReportFilterEnterprises table
                Return (utlCmn.Translate("Report Filter Enterprises", ""))
            Case genmTable.RL1Settings
                'Return the name of the RL1Settings table
                Return (utlCmn.Translate("RL1 Settings", ""))
            Case genmTable.SynchronizationLog
                'Return the name of the SynchronizationLog table
                Return (utlCmn.Translate("Synchronization Log", ""))
            Case genmTable.SynchronizationReports
                'Return the name of the SynchronizationReports table
                Return (utlCmn.Translate("Synchronization Reports", ""))
            Case genmTable.SystemSettings
                'Return the name of the SystemSettings table
                Return (utlCmn.Translate("System Settings", ""))
            Case genmTable.T1163Codes
                'Return the name of the T1163Codes table
                Return (utlCmn.Translate("T1163 Codes", ""))
            Case genmTable.T2042Codes
                'Return the name of the T2042Codes table
                Return (utlCmn.Translate("T2042 Codes", ""))
            Case genmTable.T4Settings
                'Return the name of the T4Settings table
                Return (utlCmn.Translate("T4 Settings", ""))
            Case genmTable.TaxForecasterSettings
                'Return the name of the TaxForecasterSettings table
                Return (utlCmn.Translate("Tax Forecaster Settings", "Prévision fiscale"))
            Case genmTable.TaxRemittances
                'Return the name of the TaxRemittances table
                Return (utlCmn.Translate("Tax Remittances", ""))
            Case genmTable.TransactionCommodities
                'Return the name of the TransactionCommodities table
                Return (utlCmn.Translate("Transaction Commodities", ""))
            Case genmTable.TransactionDetails
                'Return the name of the TransactionDetails table
                Return (utlCmn.Translate("Transaction Details", ""))
            Case genmTable.Transactions
                'Return the name of the Transactions table
                Return (utlCmn.Translate("Transactions", "Transactions"))
            ' Reached for any value with no Case above. This includes the unused numbers such as 0
            ' and 7, and any member added to genmTable without a matching Case here. Callers
            ' should read an empty result as an unknown table id.
            Case Else
                'Return an empty string
                Return (String.Empty)
        End Select
    End Function

    ''' <summary>
    ''' Resets six records in this fixed order and always returns True, because no reset's result is
    ''' checked. If a ResetRecord call throws, the exception leaves the method: records reset before
    ''' it stay reset and the later ones are untouched. Other settings tables listed in genmTable
    ''' are not reset here, among them BankRecSettings, T4Settings, RL1Settings,
    ''' TaxForecasterSettings, ReportColumnSettings and the FMPRO import settings.
    ''' </summary>
    Public Shared Function ResetSettings() As Boolean
        'Sets all settings in the db to their default values
        '
        'Reset all settings in the GXBenchmarkingSettings record
        prvGXBenchmarkingSettings.ResetRecord()
        'Reset all settings in the GXBusinessInformation record
        prvGXBusinessInformation.ResetRecord()
        'Reset all settings in the GXMandatoryAccountSettings record
        prvGXMandatoryAccountSettings.ResetRecord()
        'Reset all settings in the GXPayrollSettings record
        prvGXPayrollSettings.ResetRecord()
        'Reset all settings in the GXPreferences record
        prvGXPreferences.ResetRecord()
        'Reset all settings in the GXSystemSettings record
        prvGXSystemSettings.ResetRecord()
        'All settings reset
        Return (True)
    End Function

End Class
End Namespace
