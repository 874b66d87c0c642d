' Builds a lookup from form identifiers to help page file names, and declares groups of string
' constants that act as stored codes. InitHelpContext fills the shared mdicHelpContext dictionary
' on its first call. Later calls return at once and keep whatever the first call built. Each key
' is either a form name alone or a form name, a comma and a sub-key naming a mode, tab, step or
' code, so a caller must build exactly the same string to find a page. The nested constant classes
' each gather single-character or two-digit codes under readable member names, and each class is
' its own namespace of values.
Imports AEDB.mdlConstants

Namespace AEDB

Partial Friend Class mgrGXStatic

#Region "iHelp Definitions"

    ''' <summary>
    ''' Fills the form-to-help-page map at most once per process, since the field is shared rather
    ''' than per instance. Nothing is returned; callers read mdicHelpContext afterwards, so this
    ''' must run before any lookup, or the field will still be Nothing. The method holds no lookup
    ''' logic of its own: every page a form can reach is fixed by one Add line below.
    ''' </summary>
    Private Shared Sub InitHelpContext()

        ' Lazy guard. A non-Nothing field means the map was already created, so a second call adds
        ' nothing. Without this exit, re-running the Add calls on the existing dictionary would
        ' throw on the first key already present.
        If mdicHelpContext IsNot Nothing Then Exit Sub
        ' A Dictionary made without a comparer matches keys by exact, case-sensitive ordinal
        ' comparison, so "frmaccountlist" would not find "frmAccountList". The field is set before
        ' any entry is added, so from this line on the guard treats the map as built; every Add
        ' below must succeed for lookups to be complete.
        mdicHelpContext = New Dictionary(Of String, String)

        ' Keys are matched exactly as written, spelling included. Dictionary.Add throws
        ' ArgumentException on a key that is already present, so each new key must differ from
        ' every key in this method, while values may repeat freely.
        mdicHelpContext.Add("frmAccountantChangesImportedRptDlg", "ReportsAccountantChangesImported.htm")
        ' Worked example of a sub-key: a form opened in Add mode looks up "frmAccountEdit" & "," &
        ' "Add" and gets SetupChartofAccountsAdd.htm. Edit mode builds "frmAccountEdit,Edit" and
        ' reaches the same page, because both keys carry the same value.
        mdicHelpContext.Add("frmAccountEdit,Add", "SetupChartofAccountsAdd.htm")
        mdicHelpContext.Add("frmAccountEdit,Edit", "SetupChartofAccountsAdd.htm")
        mdicHelpContext.Add("frmAccountList", "SetupChartofAccounts.htm")
        mdicHelpContext.Add("frmAccountMap", "ReportsChartsAccountComparisonAccountMaps.htm")
        mdicHelpContext.Add("frmAccountMapEdit", "ReportsChartsAccountComparisonAccountMapsAdd.htm")
        mdicHelpContext.Add("frmAccountReferenceRptDlg", "ReportsAccountReferences.htm")
        mdicHelpContext.Add("frmAccountSelect", "AccountSelect.htm")
        mdicHelpContext.Add("frmAccountsPayableRptDlg", "ReportsPayables.htm")
        mdicHelpContext.Add("frmAccountsPayableSelection", "TransactionsDetailTypePayablePay.htm")
        mdicHelpContext.Add("frmAccountsReceivableRptDlg", "ReportsReceivables.htm")
        mdicHelpContext.Add("frmAccountsReceivableSelection", "TransactionsDetailTypeReceivablePay.htm")
        mdicHelpContext.Add("frmAssetDepreciation", "MgmtAssetDepreciation.htm")
        mdicHelpContext.Add("frmBalanceRptDlg", "ReportsBalanceSheet.htm")
        mdicHelpContext.Add("frmBankReconcilliation", "ToolsBankRec.htm")
        mdicHelpContext.Add("frmBankRecRptDlg", "ReportsBankRecHistory.htm")
        mdicHelpContext.Add("frmBankRptDlg", "ReportsBank.htm")
        ' Here the part after the comma is a short code rather than a mode word. The caller must
        ' pass the code itself, in this exact case, because a longer or lower-case form of it
        ' would miss the entry.
        mdicHelpContext.Add("frmBenchmarking,ASP", "MgmtBenchmarkingAverageSalePrice.htm")
        mdicHelpContext.Add("frmBenchmarking,COP", "MgmtBenchmarkingCostofProduction.htm")
        mdicHelpContext.Add("frmBenchmarking,EM", "MgmtBenchmarkingEfficiencyMeasures.htm")
        mdicHelpContext.Add("frmBenchmarking,FR", "MgmtBenchmarkingFinancialRatios.htm")
        mdicHelpContext.Add("frmBenchmarking,PUC", "MgmtBenchmarkingProductionUnitCosting.htm")
        mdicHelpContext.Add("frmBenefitEdit,Add", "SetupPayrollBenefitsAdd.htm")
        mdicHelpContext.Add("frmBenefitEdit,Edit", "SetupPayrollBenefitsAdd.htm")
        mdicHelpContext.Add("frmBenefitSetup", "SetupPayrollBenefits.htm")
        mdicHelpContext.Add("frmBudgetClear", "MgmtBudgetClear.htm")
        mdicHelpContext.Add("frmBudgetFill", "MgmtBudgetAutofill.htm")
        mdicHelpContext.Add("frmBudgetRptDlg", "MgmtBudgetReport.htm")
        mdicHelpContext.Add("frmBudgetSelect", "MgmtBudget.htm")
        ' The part after the comma can also name a tab or section inside one form, so each tab
        ' gets its own page. A form with no key for its current tab name gets no match.
        mdicHelpContext.Add("frmBusinessInformation,NameAndAddress", "SetupBusinessSetupNameandAddress.htm")
        mdicHelpContext.Add("frmBusinessInformation,BusinessInfo", "SetupBusinessSetupBusinessInformation.htm")
        mdicHelpContext.Add("frmBusinessInformation,TaxInfo", "SetupBusinessSetupTaxInformation.htm")
        ' This entry and the six after it are seven distinct keys. Six of them point to the same
        ' page, which shows that several forms can share one help page.
        mdicHelpContext.Add("frmCAIS", "ReportsAgristabilitySupplementary.htm")
        mdicHelpContext.Add("frmCaisAlta", "ReportsCAISSupplementary.htm")
        mdicHelpContext.Add("frmCaisCropUnsal", "ReportsCAISSupplementary.htm")
        mdicHelpContext.Add("frmCaisCropUnsalEdit", "ReportsCAISSupplementary.htm")
        mdicHelpContext.Add("frmCaisFed", "ReportsCAISSupplementary.htm")
        mdicHelpContext.Add("frmCaisOnt", "ReportsCAISSupplementary.htm")
        mdicHelpContext.Add("frmCaisPEI", "ReportsCAISSupplementary.htm")
        mdicHelpContext.Add("frmCaisQuebec", "ReportsCAISSupplementary.htm")
        mdicHelpContext.Add("frmCapitalAssetEdit,Add", "SetupCapitalAssetsAdd.htm")
        mdicHelpContext.Add("frmCapitalAssetEdit,Edit", "SetupCapitalAssetsAdd.htm")
        mdicHelpContext.Add("frmCapitalAssetRptDlg", "ReportsCapitalAssetSchedule.htm")
        mdicHelpContext.Add("frmCapitalAssetSelect", "CapitalAssetSelect.htm")
        mdicHelpContext.Add("frmCapitalAssetSetup", "SetupCapitalAssets.htm")
        mdicHelpContext.Add("frmCapitalAssetSplit", "SetupCapitalAssetsSplit.htm")
        mdicHelpContext.Add("frmCapitalCostAllowanceEdit,Add", "SetupCCAScheduleAdd.htm")
        mdicHelpContext.Add("frmCapitalCostAllowanceEdit,Edit", "SetupCCAScheduleAdd.htm")
        ' The "101" suffix is part of the form name itself and has no comma. The key is therefore
        ' "frmCapitalCostAllowanceEdit101", and a lookup for "frmCapitalCostAllowanceEdit,101"
        ' would not match it.
        mdicHelpContext.Add("frmCapitalCostAllowanceEdit101", "SetupCapitalAssets101.htm")
        mdicHelpContext.Add("frmCapitalCostAllowanceSetup", "SetupCCASchedule.htm")
        mdicHelpContext.Add("frmContactEdit", "SetupContactsAdd.htm")
        mdicHelpContext.Add("frmContactLabelRptDlg", "ReportsLabelsReport.htm")
        mdicHelpContext.Add("frmContactList", "SetupContacts.htm")
        mdicHelpContext.Add("frmCaseWareExport", "ToolsExportCaseware.htm")
        mdicHelpContext.Add("frmCashFlow5YearRptDlg", "ReportsCashFlow.htm")
        mdicHelpContext.Add("frmCashFlowClear", "MgmtCashFlowClear.htm")
        mdicHelpContext.Add("frmCashFlowFill", "MgmtCashFlowAutofill.htm")
        mdicHelpContext.Add("frmCashFlowRptDlg", "ReportsCashFlow.htm")
        mdicHelpContext.Add("frmCashFlowSelect", "MgmtCashFlow.htm")
        mdicHelpContext.Add("frmCashFlowSetup", "MgmtCashFlowSetup.htm")
        mdicHelpContext.Add("frmCashReconciliationRptDlg", "ReportsCashReconciliation.htm")
        mdicHelpContext.Add("frmCCAScheduleRptDlg", "ReportsCCASchedule.htm")
        mdicHelpContext.Add("frmCDMain", "FileBackupCD.htm")
        mdicHelpContext.Add("frmChartOfAccountsRptDlg", "ReportsChartofAccounts.htm")
        mdicHelpContext.Add("frmChequeEditAdvance", "TransactionsPayrollEnterEditAdvance.htm")
        mdicHelpContext.Add("frmChequeEditPayroll", "TransactionsPayrollEnterEdit.htm")
        mdicHelpContext.Add("frmChequeEditVacation", "TransactionsPayrollEnterEditVacation.htm")
        mdicHelpContext.Add("frmChequePrint", "TransactionsPrintQueuedCheques.htm")
        mdicHelpContext.Add("frmChequeTemplate", "SetupPreferencesChequeDesigner.htm")
        mdicHelpContext.Add("frmCommodityDetailEdit,EXP", "MgmtBenchmarkingCostofProductionCommoditiesAllocateExpenses.htm")
        mdicHelpContext.Add("frmCommodityDetailEdit,PRO", "MgmtBenchmarkingCostofProductionCommoditiesAllocateProduction.htm")
        mdicHelpContext.Add("frmCommodityEdit", "MgmtBenchmarkingCostofProductionCommoditiesAdd.htm")
        mdicHelpContext.Add("frmCommodityList", "MgmtBenchmarkingCostofProductionCommodities.htm")
        mdicHelpContext.Add("frmCommodityPickerMerge", "MgmtBenchmarkingCostofProductionCommoditiesMerge.htm")
        mdicHelpContext.Add("frmCompetitorWizard,QB", "ToolsImportFromQuickBooks.htm")
        mdicHelpContext.Add("frmCompetitorWizard,Simply", "ToolsImportFromSimplyAccounting.htm")
        mdicHelpContext.Add("frmCorpActualSetup,CorporateInformation", "ToolsCorporateTaxForecasterActualSetupCorporateInformation.htm")
        mdicHelpContext.Add("frmCorpActualSetup,NetIncomeReconciliation", "ToolsCorporateTaxForecasterActualSetupNetIncomeReconciliation.htm")
        mdicHelpContext.Add("frmCorpActualSetup,Other", "ToolsCorporateTaxForecasterActualSetupOther.htm")
        mdicHelpContext.Add("frmCorpActualSetup,TaxableIncome", "ToolsCorporateTaxForecasterActualSetupTaxableIncome.htm")
        mdicHelpContext.Add("frmCorpActualSplash", "ToolsCorporateTaxForecasterActualSetup.htm")
        mdicHelpContext.Add("frmCorpCCRAInfoSetup", "ToolsCorporateTaxForecasterCRASetup.htm")
        mdicHelpContext.Add("frmCorpForcastSetup,AddExpense", "ToolsCorporateTaxForecasterForecastSetupAddExpense.htm")
        mdicHelpContext.Add("frmCorpForcastSetup,AddIncome", "ToolsCorporateTaxForecasterForecastSetupAddIncome.htm")
        mdicHelpContext.Add("frmCorpForcastSetup,CapitalAssets", "ToolsCorporateTaxForecasterForecastSetupCapitalAssets.htm")
        mdicHelpContext.Add("frmCorpForcastSetup,Depreciation", "ToolsCorporateTaxForecasterForecastSetupDepreciation.htm")
        mdicHelpContext.Add("frmCorpTaxForcasterMain", "ToolsCorporateTaxForecaster.htm")
        mdicHelpContext.Add("frmCoverPageRptDlg", "ReportsCoverPage.htm")
        mdicHelpContext.Add("frmCreateAccountantCopy", "FileMenuCreateAccountantsCopy.htm")
        ' The key and the page name share no common stem. The pairing comes only from this Add
        ' line, so a page cannot be found from a form name by any naming pattern.
        mdicHelpContext.Add("frmOptionalMandatoryInventoryAdjustments", "SetupCRAInfo.htm")
        mdicHelpContext.Add("frmDbBackupFile", "FileBackup.htm")
        mdicHelpContext.Add("frmDbNew", "FileNew.htm")
        mdicHelpContext.Add("frmDbRebuild", "FileRebuild.htm")
        ' Two different forms share FileRebuild.htm. Changing that file name means editing both
        ' lines.
        mdicHelpContext.Add("frmDbRebuildErrors", "FileRebuild.htm")
        mdicHelpContext.Add("frmDbRestoreFile", "FileRestore.htm")
        mdicHelpContext.Add("frmDeductionEdit,Add", "SetupPayrollDeductionsAdd.htm")
        mdicHelpContext.Add("frmDeductionEdit,Edit", "SetupPayrollDeductionsAdd.htm")
        mdicHelpContext.Add("frmDeductionSetup", "SetupPayrollDeductions.htm")
        mdicHelpContext.Add("frmDrillExport", "ToolsExportAccountantsDrill.htm")
        mdicHelpContext.Add("frmEarningsDeductionsRptDlg", "ReportsPayrollEarningsandDeductions.htm")
        mdicHelpContext.Add("frmEmployeeEdit,Add", "SetupPayrollEmployeesAdd.htm")
        mdicHelpContext.Add("frmEmployeeEdit,Edit", "SetupPayrollEmployeesAdd.htm")
        mdicHelpContext.Add("frmEmployeeListingRptDlg", "ReportsPayrollEmployeeListing.htm")
        mdicHelpContext.Add("frmEmployeeSetup", "SetupPayrollEmployees.htm")
        mdicHelpContext.Add("frmEmployeeYearToDateRptDlg", "ReportsPayrollYeartoDate.htm")
        mdicHelpContext.Add("frmEnterpriseEdit,Add", "SetupEnterprisesAdd.htm")
        mdicHelpContext.Add("frmEnterpriseEdit,Edit", "SetupEnterprisesAdd.htm")
        mdicHelpContext.Add("frmEnterpriseList", "SetupEnterprises.htm")
        mdicHelpContext.Add("frmExportFieldMaster", "ToolsExportFieldManagerStep3.htm")
        mdicHelpContext.Add("frmFairMarketValue", "SetupFairMarketValue.htm")
        mdicHelpContext.Add("frmFiscalYears", "SetupFiscalYears.htm")
        mdicHelpContext.Add("frmFiveYearExpenseChartDlg", "ReportsCharts5Year.htm")
        mdicHelpContext.Add("frmFMPro", "ToolsImportFromFieldManagerPRO.htm")
        mdicHelpContext.Add("frmFMProFixedCostExport", "ToolsExportFieldManager.htm")
        mdicHelpContext.Add("frmGeneralJournal", "TransactionsGJ.htm")
        mdicHelpContext.Add("frmGeneralLedgerRptDlg", "ReportsGeneralLedger.htm")
        mdicHelpContext.Add("frmGenerateStatements", "TransactionsGenerateStatement.htm")
        mdicHelpContext.Add("frmGSTRptDlg", "ReportsGSTHST.htm")
        mdicHelpContext.Add("frmHistoricalDetail,Payable", "SetupOpeningBalancesHistoricalPayablesAdd.htm")
        mdicHelpContext.Add("frmHistoricalDetail,Receivable", "SetupOpeningBalancesHistoricalReceivablesAdd.htm")
        mdicHelpContext.Add("frmHistoricals,Payable", "SetupOpeningBalancesHistoricalPayables.htm")
        mdicHelpContext.Add("frmHistoricals,Receivable", "SetupOpeningBalancesHistoricalReceivables.htm")
        mdicHelpContext.Add("frmIncExpBudgetComparisonChartDlg", "ReportsChartsIncExpBudgetComparison.htm")
        mdicHelpContext.Add("frmIncExpChartDlg", "ReportsChartsIncExpCurrent.htm")
        mdicHelpContext.Add("frmIncExpRptDlg", "ReportsIncomeExpense.htm")
        mdicHelpContext.Add("frmInventoryAdj", "TransactionsInvAdj.htm")
        ' Five inventory adjustment keys, including frmInventoryAdj itself, all resolve to
        ' TransactionsInvAdj.htm. Renaming that page means editing each of these lines.
        mdicHelpContext.Add("frmInventoryAdjOpening", "TransactionsInvAdj.htm")
        mdicHelpContext.Add("frmInventoryAdjQuantity", "TransactionsInvAdj.htm")
        mdicHelpContext.Add("frmInventoryAdjTransfer", "TransactionsInvAdj.htm")
        mdicHelpContext.Add("frmInventoryAdjValue", "TransactionsInvAdj.htm")
        mdicHelpContext.Add("frmAdvancedInventoryDetailRptDlg", "ReportsAdvancedInventory.htm")
        mdicHelpContext.Add("frmInventoryEdit", "TransactionsCAISInvAdjEdit.htm")
        mdicHelpContext.Add("frmInventoryRptDlg", "ReportsInventory.htm")
        mdicHelpContext.Add("frmInventorySetupWizard", "SetupDetailedInventorySetup.htm")
        mdicHelpContext.Add("frmInvoicePrint", "TransactionsPrintQueuedInvoices.htm")
        mdicHelpContext.Add("frmInvoiceTemplate", "SetupPreferencesInvoiceDesigner.htm")
        mdicHelpContext.Add("frmLoanCalculator", "ToolsLoanCalculator.htm")
        mdicHelpContext.Add("frmLoanRptDlg", "ReportsLoan.htm")
        mdicHelpContext.Add("frmMandatoryAccountSettings", "SetupMandatory.htm")
        mdicHelpContext.Add("frmMapEdit", "ToolsExportFieldManagerStep2.htm")
        mdicHelpContext.Add("frmMemorizedAdd", "TransactionsMemorized.htm")
        mdicHelpContext.Add("frmMemorizedEdit", "TransactionsMemorized.htm")
        mdicHelpContext.Add("frmMemorizedSelect", "TransactionsMemorized.htm")
        mdicHelpContext.Add("frmNetWorthRptDlg", "ReportsNetWorth.htm")
        mdicHelpContext.Add("frmNISARptDlg", "ReportsAgristability.htm")
        ' Both sub-keys of this form lead to the same page. The caller still has to supply a
        ' sub-key that matches one of them, because the bare form name has no entry.
        mdicHelpContext.Add("frmOpeningBalances,Accrual", "SetupOpeningBalances.htm")
        mdicHelpContext.Add("frmOpeningBalances,Opening", "SetupOpeningBalances.htm")
        mdicHelpContext.Add("frmPassword", "Password.htm")
        mdicHelpContext.Add("frmPastYears", "SetupPastYearsIncExp.htm")
        mdicHelpContext.Add("frmPastYearsBalance", "SetupPastYearsBalanceSheet.htm")
        mdicHelpContext.Add("frmPastYearsFairMarketValue", "SetupPastYearsFairMarketValue.htm")
        mdicHelpContext.Add("frmPayrollEntry,Create", "TransactionsPayrollCreate.htm")
        mdicHelpContext.Add("frmPayrollEntry,Record", "TransactionsPayrollEditDeleteRecord.htm")
        mdicHelpContext.Add("frmPayrollEntry,Reverse", "TransactionsPayrollReversePayrollCheque.htm")
        mdicHelpContext.Add("frmPayrollPreferences", "SetupPayroll.htm")
        mdicHelpContext.Add("frmPayrollRegister", "SetupPayrollActivate.htm")
        mdicHelpContext.Add("frmPayrollRemit", "TransactionsPayrollRemittance.htm")
        mdicHelpContext.Add("frmPayrollSetupRptDlg", "ReportsPayrollPayrollSetupDetails.htm")
        ' Each payroll wizard step is a separate sub-key. The Benefits, Deductions, Employees and
        ' PayTypes steps reuse the pages that the stand-alone setup forms use.
        mdicHelpContext.Add("frmPayrollWizard,Accounts", "SetupPayrollAccounts.htm")
        mdicHelpContext.Add("frmPayrollWizard,Benefits", "SetupPayrollBenefits.htm")
        mdicHelpContext.Add("frmPayrollWizard,Deductions", "SetupPayrollDeductions.htm")
        mdicHelpContext.Add("frmPayrollWizard,Employees", "SetupPayrollEmployees.htm")
        mdicHelpContext.Add("frmPayrollWizard,PayCheques", "SetupPayrollPayCheques.htm")
        mdicHelpContext.Add("frmPayrollWizard,PayTypes", "SetupPayrollPayTypes.htm")
        mdicHelpContext.Add("frmPayrollWizard,Remittances", "SetupPayrollRemittance.htm")
        ' This sub-key contains a space, "TD1 Index", and the lookup string must contain that same
        ' space. The separate frmTD1Index key, added later, points to the same page.
        mdicHelpContext.Add("frmPayrollWizard,TD1 Index", "SetupPayrollTD1Index.htm")
        mdicHelpContext.Add("frmPayrollWizard,Vacation", "SetupPayrollVacation.htm")
        mdicHelpContext.Add("frmPayTypeEdit,Add", "SetupPayrollPayTypesAdd.htm")
        mdicHelpContext.Add("frmPayTypeEdit,Edit", "SetupPayrollPayTypesAdd.htm")
        mdicHelpContext.Add("frmPayTypeSetup", "SetupPayrollPayTypes.htm")
        mdicHelpContext.Add("frmPersActualSetup,FederalCredits", "MgmtPersonalTaxForecasterActualSetupFederalCredits.htm")
        mdicHelpContext.Add("frmPersActualSetup,NonRefundableCredits", "MgmtPersonalTaxForecasterActualSetupNonRefundableCredits.htm")
        mdicHelpContext.Add("frmPersActualSetup,OtherDeductions", "MgmtPersonalTaxForecasterActualSetupOtherDeductions.htm")
        mdicHelpContext.Add("frmPersActualSetup,OtherIncome", "MgmtPersonalTaxForecasterActualSetupOtherIncome.htm")
        mdicHelpContext.Add("frmPersActualSetup,PersonalInformation", "MgmtPersonalTaxForecasterActualSetupPersonalInformation.htm")
        mdicHelpContext.Add("frmPersActualSetup,ProvincialTaxes", "MgmtPersonalTaxForecasterActualSetupProvincialTaxes.htm")
        mdicHelpContext.Add("frmPersActualSetup,RefundableCredits", "MgmtPersonalTaxForecasterActualSetupRefundableCredits.htm")
        mdicHelpContext.Add("frmPersActualSetup,RRSP", "MgmtPersonalTaxForecasterActualSetupRRSP.htm")
        mdicHelpContext.Add("frmPersActualSetup,SelfEmployedIncome", "MgmtPersonalTaxForecasterActualSetupSelfEmployedIncome.htm")
        mdicHelpContext.Add("frmPersActualSetup,TaxCredits", "MgmtPersonalTaxForecasterActualSetupTaxCredits.htm")
        mdicHelpContext.Add("frmPersActualSplash", "MgmtPersonalTaxForecasterActualSetup.htm")
        mdicHelpContext.Add("frmPersCRAInfoSetup,CPPEI", "MgmtPersonalTaxForecasterCRASetupCPPEI.htm")
        mdicHelpContext.Add("frmPersCRAInfoSetup,FederalTax", "MgmtPersonalTaxForecasterCRASetupFederalTax.htm")
        ' Main is an explicit sub-key, so the opening view of this form is also looked up with a
        ' comma suffix, not by the bare form name.
        mdicHelpContext.Add("frmPersCRAInfoSetup,Main", "MgmtPersonalTaxForecasterCRASetup.htm")
        mdicHelpContext.Add("frmPersCRAInfoSetup,Other", "MgmtPersonalTaxForecasterCRASetupOther.htm")
        mdicHelpContext.Add("frmPersCRAInfoSetup,Personal", "MgmtPersonalTaxForecasterCRASetupPersonal.htm")
        mdicHelpContext.Add("frmPersCRAInfoSetup,ProvincialTax", "MgmtPersonalTaxForecasterCRASetupProvincialTax.htm")
        mdicHelpContext.Add("frmPersForcastSetup,AddExpense", "MgmtPersonalTaxForecasterForecastSetupAddExpense.htm")
        mdicHelpContext.Add("frmPersForcastSetup,AddIncome", "MgmtPersonalTaxForecasterForecastSetupAddIncome.htm")
        mdicHelpContext.Add("frmPersForcastSetup,CapitalAssets", "MgmtPersonalTaxForecasterForecastSetupCapitalAssets.htm")
        mdicHelpContext.Add("frmPersForcastSetup,ChangeRRSP", "MgmtPersonalTaxForecasterForecastSetupChangeRRSP.htm")
        mdicHelpContext.Add("frmPersForcastSetup,Depreciation", "MgmtPersonalTaxForecasterForecastSetupDepreciation.htm")
        mdicHelpContext.Add("frmPersTaxForcasterMain", "MgmtPersonalTaxForecaster.htm")
        mdicHelpContext.Add("frmPersTaxForcasterSplash", "MgmtPersonalTaxForecaster.htm")
        ' The chart form and its dialog are separate keys that share one page.
        mdicHelpContext.Add("frmPieChart", "ReportsChartsAccountComparison.htm")
        mdicHelpContext.Add("frmPieChartDlg", "ReportsChartsAccountComparison.htm")
        mdicHelpContext.Add("frmPreferences,General", "SetupPreferencesGeneral.htm")
        mdicHelpContext.Add("frmPreferences,Invoices", "SetupPreferencesInvoice.htm")
        mdicHelpContext.Add("frmPreferences,Statements", "SetupPreferencesStatement.htm")
        mdicHelpContext.Add("frmPreferences,Cheques", "SetupPreferencesCheques.htm")
        mdicHelpContext.Add("frmPreferences,Accounts", "SetupPreferencesAccount.htm")
        mdicHelpContext.Add("frmPreferences,ShowHideFeatures", "SetupPreferencesShowHideFeatures.htm")
        mdicHelpContext.Add("frmPreferences,FileOpen", "SetupPreferencesFileOpen.htm")
        mdicHelpContext.Add("frmPSTRptDlg", "ReportsPST.htm")
        mdicHelpContext.Add("frmPurchasesSalesRptDlg,Purchases", "ReportsPurchasesReport.htm")
        mdicHelpContext.Add("frmPurchasesSalesRptDlg,Sales", "ReportsSalesReport.htm")
        mdicHelpContext.Add("frmRatios", "ToolsManagementFinancialRatios.htm")
        mdicHelpContext.Add("frmRegister", "IntroRegistering.htm")
        mdicHelpContext.Add("frmRemittanceRptDlg", "ReportsPayrollRemittance.htm")
        mdicHelpContext.Add("frmReportViewer", "ReportsReportViewer.htm")
        mdicHelpContext.Add("frmRetainedEarningsRptDlg", "ReportsRetainedEarnings.htm")
        mdicHelpContext.Add("frmRL1RptDlg", "ReportsPayrollRL1.htm")
        mdicHelpContext.Add("frmSales5YearReport", "ReportsSalesComparison.htm")
        ' The window that opens at startup gets its help page through the same table as every
        ' other form.
        mdicHelpContext.Add("frmStartup", "IntroAnalystDashboard.htm")
        mdicHelpContext.Add("frmStatementPrint", "TransactionsPrintQueuedStatements.htm")
        mdicHelpContext.Add("frmSyncAccountantCopy", "FileMenuImportAccountantsCopy.htm")
        mdicHelpContext.Add("frmT1163RptDlg", "ReportsAgristability1.htm")
        mdicHelpContext.Add("frmT2042RptDlg", "Reports2042.htm")
        mdicHelpContext.Add("frmT2042Select", "Select_T2042_Category.htm")
        mdicHelpContext.Add("frmT4RptDlg", "ReportsPayrollT4.htm")
        ' The GST and PST return keys and the tax report keys below are each split by a sub-key.
        ' frmTaxRptDlg,GST and frmTaxRptDlg,PST reuse the pages that frmGSTRptDlg and frmPSTRptDlg
        ' already map to.
        mdicHelpContext.Add("frmTransactionsProcessTax,GSTReturn", "TransactionsProcessGSTHST.htm")
        mdicHelpContext.Add("frmTransactionsProcessTax,PSTReturn", "TransactionsProcessPST.htm")
        mdicHelpContext.Add("frmTaxRptDlg,GST", "ReportsGSTHST.htm")
        mdicHelpContext.Add("frmTaxRptDlg,PST", "ReportsPST.htm")
        mdicHelpContext.Add("frmTD1Index", "SetupPayrollTD1Index.htm")
        mdicHelpContext.Add("frmToolBarEdit", "ToolsCustomizeToolbar.htm")
        mdicHelpContext.Add("frmTransactionEdit", "TransactionsEntry.htm")
        mdicHelpContext.Add("frmTransactionHistory", "TransactionsEditReverse.htm")
        mdicHelpContext.Add("frmTransactionImport", "ToolsImportBankStatement.htm")
        mdicHelpContext.Add("frmTransactionPointOfSale", "TransactionsPOS.htm")
        mdicHelpContext.Add("frmTransactionRptDlg", "ReportsTransaction.htm")
        mdicHelpContext.Add("frmTransactionSelectNew", "TransactionsEditReverse.htm")
        mdicHelpContext.Add("frmTrialBalanceRptDlg", "ReportsTrialBalance.htm")
        mdicHelpContext.Add("frmUndoAccountantsCopy", "FileMenuUndoAccountantsCopy.htm")
        ' Year-end steps are sub-keys with a Merge or Start prefix. MergeIntroduction and
        ' StartIntroduction both reach ToolsYearEndIntro.htm, and Restrictions and StartReadyToGo
        ' both reach ToolsYearEndReadytoGo.htm, so a step is told apart by its key, not by its
        ' page.
        mdicHelpContext.Add("frmYearEnd,MergeBackup", "ToolsYearEndAutomaticNewYearBackup.htm")
        mdicHelpContext.Add("frmYearEnd,MergeDepreciation", "ToolsYearEndCapYearDepreciationNewYr.htm")
        mdicHelpContext.Add("frmYearEnd,MergeIntroduction", "ToolsYearEndIntro.htm")
        mdicHelpContext.Add("frmYearEnd,MergeMrgName", "ToolsYearEndOldYearDataFileName.htm")
        mdicHelpContext.Add("frmYearEnd,MergeReadyToGo", "ToolsYearEndNewYearReadytoGo.htm")
        mdicHelpContext.Add("frmYearEnd,Restrictions", "ToolsYearEndReadytoGo.htm")
        mdicHelpContext.Add("frmYearEnd,StartBackup", "ToolsYearEndAutomaticBackup.htm")
        mdicHelpContext.Add("frmYearEnd,StartBudget", "ToolsYearEndBudget.htm")
        mdicHelpContext.Add("frmYearEnd,StartDepreciation", "ToolsYearEndCapAssetDepreciation.htm")
        mdicHelpContext.Add("frmYearEnd,StartEndDate", "ToolsYearEndFiscalYearend.htm")
        mdicHelpContext.Add("frmYearEnd,StartIntroduction", "ToolsYearEndIntro.htm")
        mdicHelpContext.Add("frmYearEnd,StartNewName", "ToolsYearEndNewDataFileName.htm")
        mdicHelpContext.Add("frmYearEnd,StartReadyToGo", "ToolsYearEndReadytoGo.htm")
        mdicHelpContext.Add("frmYearEndRptDlg", "ToolsYearEndReport.htm")

        ' These three entries go into the same dictionary as those above, so the rule that each
        ' key must be unique applies to them too.
        mdicHelpContext.Add("frmExportClientCopy", "AccountantMenuExport.htm")
        mdicHelpContext.Add("frmImportClientCopy", "AccountantMenuImport.htm")
        mdicHelpContext.Add("frmAccountantNotes", "AccountantMenuNotes.htm")

    End Sub

#End Region


    ''' <summary>
    ''' Codes for account classes, kept as one-letter strings. Codes are unique only within their
    ''' own class: Detail here is "D", the same value as genmAccountType.PersonalDrawing. Code that
    ''' reads a stored letter must already know which class that letter belongs to.
    ''' </summary>
    Friend Class genmAccountClass
        Public Const Detail As String = "D"
        Public Const Header As String = "H"
        Public Const SubAccount As String = "S"
        Public Const Total As String = "T"

        ''' <summary>
        ''' Primary is set apart from the four codes above but is still a distinct letter within
        ''' this class, so a stored "P" maps back to one member only.
        ''' </summary>
        Public Const Primary As String = "P"
    End Class
    ''' <summary>
    ''' General is the only map type declared, so any value other than "G" is not named by this
    ''' class.
    ''' </summary>
    Friend Class genmAccountMapType
        Public Const General As String = "G"
    End Class
    ''' <summary>
    ''' Accrual and Cash are the two accounting-method codes; a comparison against either one must
    ''' use the exact upper-case letter.
    ''' </summary>
    Friend Class genmAccountingMethod
        Public Const Accrual As String = "A"
        Public Const Cash As String = "C"

    End Class
    ''' <summary>
    ''' Thirteen account type codes, each letter distinct within the class. Several are not the
    ''' member's initial: Inventory is "V", Loan "N", CreditCard "R", Equity "Q" and
    ''' InventoryAdjustment "J". Code that maps letters back to types must use these constants and
    ''' not infer a type from its name.
    ''' </summary>
    Friend Class genmAccountType
        Public Const Asset As String = "A"
        Public Const BankAccount As String = "B"
        Public Const CapitalAsset As String = "C"
        Public Const Inventory As String = "V"
        Public Const Liability As String = "L"
        Public Const Loan As String = "N"
        Public Const CreditCard As String = "R"
        Public Const PersonalDrawing As String = "D"
        Public Const PersonalAdvance As String = "P"
        Public Const Equity As String = "Q"
        Public Const Income As String = "I"
        Public Const InventoryAdjustment As String = "J"
        Public Const Expense As String = "E"
    End Class
    ''' <summary>
    ''' A two-value code for adding or removing. Each value is a single capital letter, so
    ''' comparisons are exact string matches.
    ''' </summary>
    Friend Class genmAddRemove
        Public Const Add As String = "A"
        Public Const Remove As String = "R"
    End Class
    ''' <summary>
    ''' Book and FMV are separate letters. A stored source value equals exactly one of them, or
    ''' neither.
    ''' </summary>
    Friend Class genmBalanceSource
        Public Const FMV As String = "F"
        Public Const Book As String = "B"
    End Class
    ''' <summary>
    ''' None is an empty string and is the only member without a letter, so no lettered benefit can
    ''' ever equal None.
    ''' </summary>
    Friend Class genmBenefitsRL1
        Public Const None As String = ""
        'J - April 1981, January 1982 - Benefit J [  - December 1999]
        Public Const J As String = "J"
        'K - Benefit K [1996 - 2007]
        Public Const K As String = "K"
        'L - Benefit L [1996 - ]
        Public Const L As String = "L"
        'p - Benefit P [1998 - ]
        Public Const P As String = "P"
        'V - Benefit V [1999 - ]
        Public Const V As String = "V"
        'W - Benefit W [2000 - ]
        Public Const W As String = "W"

    End Class
    ''' <summary>
    ''' These benefit codes are two-digit strings, not numbers. A comparison has to use the string
    ''' form, so "30" matches while the integer 30 or a padded " 30" does not. None is again the
    ''' empty string.
    ''' </summary>
    Friend Class genmBenefitT4
        Public Const None As String = ""
        Public Const Boardandlodging As String = "30"
        Public Const Travelinaprescribedzone As String = "32"
        Public Const Personaluseofemployersautomobileormotorvehicle As String = "34"
        Public Const Interestfreeandlowinterestloans As String = "36"
        Public Const Securityoptionsbenefits As String = "38"
        Public Const Othertaxableallowancesandbenefits As String = "40"
    End Class
    ''' <summary>
    ''' Besides Yes and No, a third value, Temp, exists. A test for "not cleared" written as a check
    ''' against Yes alone would also catch Temp.
    ''' </summary>
    Friend Class genmBankRecCleared
        Public Const Yes As String = "Y"
        Public Const No As String = "N"
        Public Const Temp As String = "T"
    End Class
    ''' <summary>
    ''' The section codes are the consecutive letters A to D. Sorting by code therefore gives
    ''' Income, PersonalAdvance, Expense, PersonalDrawing, the order declared here.
    ''' </summary>
    Friend Class genmBudgetSection
        Public Const Income As String = "A"
        Public Const PersonalAdvance As String = "B"
        Public Const Expense As String = "C"
        Public Const PersonalDrawing As String = "D"
    End Class
    ''' <summary>
    ''' Three business type codes, each a distinct capital letter; a value outside C, P and S
    ''' matches none of the members.
    ''' </summary>
    Friend Class genmBusinessType
        Public Const Corporation As String = "C"
        Public Const Partner As String = "P"
        Public Const SoleProprietor As String = "S"
    End Class
    ''' <summary>
    ''' ANotransactions ("A") and TNotransactions ("T") are separate codes with similar names. A
    ''' test for either one must check both letters. PurchasedSold ("B") is also its own value, not
    ''' a mix of "P" and "S".
    ''' </summary>
    Friend Class genmCapitalAssetKey
        Public Const ANotransactions As String = "A"
        Public Const PurchasedSold As String = "B"
        Public Const Purchased As String = "P"
        Public Const Sold As String = "S"
        Public Const TNotransactions As String = "T"
    End Class
End Class
End Namespace
