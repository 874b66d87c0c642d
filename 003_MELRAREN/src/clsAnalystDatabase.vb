''' <summary>
''' Groups many typed record lists into one object: one List per kind of record, such as accounts,
''' transactions and their detail lines, payroll, bank reconciliations, report settings and logs. It
''' also holds a single clsConvertSettings value in MigrationSettings. The class has no methods and
''' enforces no links between lists, so matching parent lists to their detail lists is left to the
''' code that fills and reads them. Every property is auto-implemented with no initializer, so each
''' stays Nothing until assigned, and a caller must create or assign a list before adding to it.
''' Friend scope keeps the class visible only inside its own assembly.
''' </summary>
Friend Class clsAnalystDatabase
    Property MigrationSettings As clsConvertSettings
    Property AccountFairMarketValues As List(Of clsGXAccountFairMarketValues)
    Property Accounts As List(Of clsGXAccounts)
    Property AgriStabilityAcresPlanted As List(Of clsGXAgriStabilityAcresPlanted)
    Property AgriStabilityAcresUnharvested As List(Of clsGXAgriStabilityAcresUnharvested)
    Property AgriStabilityCommodities As List(Of clsGXAgriStabilityCommodities)
    Property AgriStabilityPEIPerishableSales As List(Of clsGXAgriStabilityPEIPerishableSales)
    Property AgriStabilityPEIResaleAccounts As List(Of clsGXAgriStabilityPEIResaleAccounts)
    Property AppTransactions As List(Of clsGXAppTransactions)
    Property BankRecDetails As List(Of clsGXBankRecDetails)
    Property BankRecSettings As List(Of clsGXBankRecSettings)
    Property BankRecs As List(Of clsGXBankRecs)
    Property BenchmarkingSettings As List(Of clsGXBenchmarkingSettings)
    Property Benefits As List(Of clsGXBenefits)
    Property Budget As List(Of clsGXBudget)
    Property BusinessInformation As List(Of clsGXBusinessInformation)
    Property CCASchedule As List(Of clsGXCCASchedule)
    Property CCAScheduleYears As List(Of clsGXCCAScheduleYears)
    Property CapitalAssetFairMarketValues As List(Of clsGXCapitalAssetFairMarketValues)
    Property CapitalAssets As List(Of clsGXCapitalAssets)
    Property CashFlow As List(Of clsGXCashFlow)
    Property CashFlowBeginningCash As List(Of clsGXCashFlowBeginningCash)
    Property ChequeTemplates As List(Of clsGXChequeTemplates)
    Property Commodities As List(Of clsGXCommodities)
    Property Contacts As List(Of clsGXContacts)
    Property Deductions As List(Of clsGXDeductions)
    Property EmployeeBenefits As List(Of clsGXEmployeeBenefits)
    Property EmployeeDeductions As List(Of clsGXEmployeeDeductions)
    Property EmployeePayTypes As List(Of clsGXEmployeePayTypes)
    Property Employees As List(Of clsGXEmployees)
    Property EnterpriseSplits As List(Of clsGXEnterpriseSplits)
    Property Enterprises As List(Of clsGXEnterprises)
    Property FMPROImportAccountSettings As List(Of clsGXFMPROImportAccountSettings)
    Property FMPROImportRecords As List(Of clsGXFMPROImportRecords)
    Property FMPROImportSaleSettings As List(Of clsGXFMPROImportSaleSettings)
    Property FiscalYears As List(Of clsGXFiscalYears)
    Property MandatoryAccountSettings As List(Of clsGXMandatoryAccountSettings)
    Property MemorizedTransactionDetails As List(Of clsGXMemorizedTransactionDetails)
    Property MemorizedTransactions As List(Of clsGXMemorizedTransactions)
    Property OldBankRecTransactionDetails As List(Of clsGXOldBankRecTransactionDetails)
    Property OldBankRecTransactions As List(Of clsGXOldBankRecTransactions)
    Property OptionalMandatoryInventoryAdjustments As List(Of clsGXOptionalMandatoryInventoryAdjustments)
    Property PayChequeDetails As List(Of clsGXPayChequeDetails)
    Property PayCheques As List(Of clsGXPayCheques)
    Property PayTypes As List(Of clsGXPayTypes)
    Property PayrollRemittances As List(Of clsGXPayrollRemittances)
    Property PayrollSettings As List(Of clsGXPayrollSettings)
    Property Preferences As List(Of clsGXPreferences)
    Property RL1Settings As List(Of clsGXRL1Settings)
    Property RepairLog As List(Of clsGXRepairLog)
    Property ReportColumnSettings As List(Of clsGXReportColumnSettings)
    Property ReportFilterAccounts As List(Of clsGXReportFilterAccounts)
    Property ReportFilterEnterprises As List(Of clsGXReportFilterEnterprises)
    Property ReportOptions As List(Of clsGXReportOptions)
    Property SynchronizationLog As List(Of clsGXSynchronizationLog)
    Property SynchronizationReports As List(Of clsGXSynchronizationReports)
    Property SystemSettings As List(Of clsGXSystemSettings)
    Property T1163Codes As List(Of clsGXT1163Codes)
    Property T2042Codes As List(Of clsGXT2042Codes)
    Property T4Settings As List(Of clsGXT4Settings)
    Property TaxRemittances As List(Of clsGXTaxRemittances)
    Property TransactionCommoditiesExpense As List(Of clsGXTransactionCommoditiesExpense)
    Property TransactionCommoditiesProduction As List(Of clsGXTransactionCommoditiesProduction)
    Property TransactionDetails As List(Of clsGXTransactionDetails)
    Property Transactions As List(Of clsGXTransactions)
End Class
