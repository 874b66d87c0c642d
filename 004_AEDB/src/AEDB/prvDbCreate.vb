' Builds an empty database schema by sending SQL Server–dialect DDL strings, one statement at a
' time, to the Execute method of the clsDbHelper passed in. CreateTables issues one CREATE TABLE
' per table, with only primary key and UNIQUE constraints. CreateForeignKeys then links the tables
' with ALTER TABLE statements, and CreateIndexes adds three extra indexes on TransactionDetails.
' The calls must run in that order on a database that lacks these objects, because each foreign
' key names a table and key that must already exist, and each index needs its table. No state is
' kept between calls; the helper object is the only thing the three methods share.
Namespace AEDB

''' <summary>
''' Holds only Shared functions and no fields, so callers use it without creating an instance. Being
''' Friend, it can be reached only from inside this assembly.
''' </summary>
Friend Class prvDbCreate

    ''' <summary>
    ''' Creates every table of the schema in alphabetical order of name, ignoring case. Each table
    ''' gets its primary key and UNIQUE constraints inline but no foreign keys. Leaving the foreign
    ''' keys to CreateForeignKeys lets the tables be created in any order, including tables that
    ''' refer to themselves or to tables created later, such as TransactionDetails pointing at
    ''' Transactions. The value from each Execute call is ignored and there is no Try block, so any
    ''' exception from Execute leaves the method before Return True.
    ''' </summary>
    Public Shared Function CreateTables(ByVal obj As clsDbHelper) As Boolean


        ' Reused for each statement. Every block starts with a plain = assignment before appending
        ' pieces with +=, so no text from the previous table carries over; a new block must keep
        ' that first = or it will concatenate onto the last statement.
        Dim str As String

        ' Every table except RepairLog and SynchronizationLog follows one pattern: a RowID GUID
        ' column kept unique by a UN_ constraint, plus a separate primary key. The primary key is
        ' what the foreign keys in CreateForeignKeys point at, while RowID must also be unique
        ' across the table. Here the key is CategoryID alone, so each category row carries exactly
        ' one required MapID.
        str = "CREATE TABLE [AccountComparisonReportCategories] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CategoryID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [MapID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [SortOrder] INT NOT NULL, "
        str += "    [Colour] INT NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        ' Constraint names follow PK_Table, UN_Table_Columns and, in CreateForeignKeys,
        ' FK_Table_Column. SQL Server requires constraint names to be unique within a schema, so a
        ' new table must not reuse any of these names.
        str += "CONSTRAINT [PK_AccountComparisonReportCategories] PRIMARY KEY ([CategoryID]), "
        str += "CONSTRAINT [UN_AccountComparisonReportCategories_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' The composite key (CategoryID, AccountID) lets an account appear once per category but
        ' in several categories. Inserting the same pair twice breaks
        ' PK_AccountComparisonReportData.
        str = "CREATE TABLE [AccountComparisonReportData] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CategoryID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_AccountComparisonReportData] PRIMARY KEY ([CategoryID],[AccountID]), "
        str += "CONSTRAINT [UN_AccountComparisonReportData_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Besides the MapID key, Description is UNIQUE, so two maps cannot share a description;
        ' NVARCHAR(50) caps it at 50 characters.
        str = "CREATE TABLE [AccountComparisonReportMaps] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [MapID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [MapType] NVARCHAR(10) NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "CONSTRAINT [PK_AccountComparisonReportMaps] PRIMARY KEY ([MapID]), "
        str += "CONSTRAINT [UN_AccountComparisonReportMaps_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_AccountComparisonReportMaps_Description] UNIQUE ([Description])); "
        obj.Execute(str)

        ' The key (Year, Month, AccountID) allows one row per account per month. Year and Month
        ' are plain INT with no CHECK constraint, so any range on them is left to the code that
        ' writes rows. NUMERIC(12,3) keeps three decimals and nine integer digits, so Quantity
        ' runs up to 999,999,999.999, while MONEY stores four decimal places.
        str = "CREATE TABLE [AccountFairMarketValues] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Year] INT NOT NULL, "
        str += "    [Month] INT NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Quantity] NUMERIC(12,3) NOT NULL, "
        str += "    [UnitValue] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_AccountFairMarketValues] PRIMARY KEY ([Year],[Month],[AccountID]), "
        str += "CONSTRAINT [UN_AccountFairMarketValues_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' AccountNumber is UNIQUE as well as AccountID being the key, so two accounts cannot share
        ' a number. The nullable ParentAccountID, InventoryAccountID, InventoryAdjustmentAccountID
        ' and PersonalAccountID are tied back to this same table by foreign keys added later. A
        ' NULL in any of them is not checked.
        str = "CREATE TABLE [Accounts] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountNumber] INT NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [ClassCode] NVARCHAR(10) NOT NULL, "
        str += "    [TypeCode] NVARCHAR(10) NOT NULL, "
        str += "    [ParentAccountID] UNIQUEIDENTIFIER, "
        str += "    [QuantityLabel] NVARCHAR(10) NOT NULL, "
        str += "    [InventoryAccountID] UNIQUEIDENTIFIER, "
        str += "    [InventoryAdjustmentAccountID] UNIQUEIDENTIFIER, "
        str += "    [PersonalAccountID] UNIQUEIDENTIFIER, "
        ' NUMERIC(5,2) allows at most 999.99, so 100.00 fits but 1000 overflows; a third decimal,
        ' as in 12.345, is rounded to 12.35 on storage.
        str += "    [PercentBusiness] NUMERIC(5,2) NOT NULL, "
        str += "    [GSTUsed] NVARCHAR(10) NOT NULL, "
        str += "    [PSTUsed] NVARCHAR(10) NOT NULL, "
        ' T2042CodeID and T1163CodeID point at the T2042Codes and T1163Codes tables once
        ' CreateForeignKeys runs. Both are nullable, so an account can be stored without either
        ' code.
        str += "    [T2042CodeID] UNIQUEIDENTIFIER, "
        str += "    [T1163CodeID] UNIQUEIDENTIFIER, "
        str += "    [CashFlowSections] NVARCHAR(50) NOT NULL, "
        str += "    [FMPROFarmPlanSection] INT, "
        str += "    [ExpenseCategory] NVARCHAR(10), "
        str += "    [NextChequeNumber] INT NOT NULL, "
        str += "    [AgriStabilityCommodityType] INT, "
        str += "    [IsActive] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Accounts] PRIMARY KEY ([AccountID]), "
        str += "CONSTRAINT [UN_Accounts_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Accounts_AccountNumber] UNIQUE ([AccountNumber])); "
        obj.Execute(str)

        ' The surrogate key AgriStabilityAcresPlantedID allows several rows for the same
        ' commodity, account and fiscal year, since no UNIQUE constraint covers those columns.
        ' AgriStabilityCommodityID and AccountID may both be NULL. NUMERIC(9,3) holds up to
        ' 999,999.999 acres.
        str = "CREATE TABLE [AgriStabilityAcresPlanted] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AgriStabilityAcresPlantedID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AgriStabilityCommodityID] UNIQUEIDENTIFIER, "
        str += "    [AccountID] UNIQUEIDENTIFIER, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Acres] NUMERIC(9,3) NOT NULL, "
        str += "CONSTRAINT [PK_AgriStabilityAcresPlanted] PRIMARY KEY ([AgriStabilityAcresPlantedID]), "
        str += "CONSTRAINT [UN_AgriStabilityAcresPlanted_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Unlike the planted table, the key here is (AgriStabilityCommodityID, FiscalYearID), so
        ' there is at most one row per commodity per fiscal year and both columns are required.
        str = "CREATE TABLE [AgriStabilityAcresUnharvested] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AgriStabilityCommodityID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Acres] NUMERIC(9,3) NOT NULL, "
        str += "CONSTRAINT [PK_AgriStabilityAcresUnharvested] PRIMARY KEY ([AgriStabilityCommodityID],[FiscalYearID]), "
        str += "CONSTRAINT [UN_AgriStabilityAcresUnharvested_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Description allows 300 characters. The three-column UNIQUE constraint rejects a row only
        ' when CommodityType, Description and AgriStabilityCode all match an existing row, so two
        ' rows sharing a description but with different codes are allowed.
        str = "CREATE TABLE [AgriStabilityCommodities] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AgriStabilityCommodityID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CommodityType] INT NOT NULL, "
        str += "    [Description] NVARCHAR(300) NOT NULL, "
        str += "    [AgriStabilityCode] NVARCHAR(10) NOT NULL, "
        str += "CONSTRAINT [PK_AgriStabilityCommodities] PRIMARY KEY ([AgriStabilityCommodityID]), "
        str += "CONSTRAINT [UN_AgriStabilityCommodities_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_AgriStabilityCommodities_CommodityType_Description_AgriStabilityCode] UNIQUE ([CommodityType], [Description], [AgriStabilityCode])); "
        obj.Execute(str)

        ' Keyed by TransactionDetailID alone, so each transaction detail row can have at most one
        ' entry here. The foreign key added later also requires that detail to exist in
        ' TransactionDetails.
        str = "CREATE TABLE [AgriStabilityPEIPerishableSales] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PaymentDate] DATETIME NOT NULL, "
        str += "CONSTRAINT [PK_AgriStabilityPEIPerishableSales] PRIMARY KEY ([TransactionDetailID]), "
        str += "CONSTRAINT [UN_AgriStabilityPEIPerishableSales_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' The composite key lets an account be listed once per fiscal year, and both columns gain
        ' foreign keys later.
        str = "CREATE TABLE [AgriStabilityPEIResaleAccounts] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_AgriStabilityPEIResaleAccounts] PRIMARY KEY ([AccountID],[FiscalYearID]), "
        str += "CONSTRAINT [UN_AgriStabilityPEIResaleAccounts_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' TransactionDetailID is nullable, so a line can exist with no link to TransactionDetails;
        ' when set, the later foreign key requires a matching row. BankRecID is required and must
        ' name a BankRecs row once the foreign keys are in place. [Column] must stay bracketed
        ' because COLUMN is a reserved word in T-SQL.
        str = "CREATE TABLE [BankRecDetails] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankRecDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankRecID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailID] UNIQUEIDENTIFIER, "
        str += "    [TransactionDate] DATETIME NOT NULL, "
        str += "    [Reference] NVARCHAR(20) NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [ItemCleared] BIT NOT NULL, "
        str += "    [Column] NVARCHAR(10) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_BankRecDetails] PRIMARY KEY ([BankRecDetailID]), "
        str += "CONSTRAINT [UN_BankRecDetails_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' No UNIQUE constraint exists besides RowID, so any number of reconciliations may exist
        ' for one bank account. BankAccountID points into Accounts after CreateForeignKeys.
        str = "CREATE TABLE [BankRecs] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankRecID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankDate] DATETIME NOT NULL, "
        str += "    [BankBalance] MONEY NOT NULL, "
        str += "    [AccountBalance] MONEY NOT NULL, "
        str += "    [Deposits] MONEY NOT NULL, "
        str += "    [Withdrawals] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_BankRecs] PRIMARY KEY ([BankRecID]), "
        str += "CONSTRAINT [UN_BankRecs_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' UN_BankRecSettings_BankAccountID allows only one settings row per bank account, unlike
        ' BankRecs, which allows many.
        str = "CREATE TABLE [BankRecSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankRecSettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BankDate] DATETIME NOT NULL, "
        str += "    [BankBalance] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_BankRecSettings] PRIMARY KEY ([BankRecSettingID]), "
        str += "CONSTRAINT [UN_BankRecSettings_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_BankRecSettings_BankAccountID] UNIQUE ([BankAccountID])); "
        obj.Execute(str)

        ' Every column except CostOfProductionCommodityID is NOT NULL and no defaults are
        ' declared, so an insert must supply every setting. ProductionUnitCostingFiscalYearID must
        ' name an existing fiscal year once the foreign keys are added, so a FiscalYears row has
        ' to be written before a row here.
        str = "CREATE TABLE [BenchmarkingSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BenchmarkingSettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FinancialRatiosAccountingMethod] NVARCHAR(10) NOT NULL, "
        str += "    [FinancialRatiosBalanceSource] NVARCHAR(10) NOT NULL, "
        str += "    [FinancialRatiosEndDate] DATETIME NOT NULL, "
        str += "    [FinancialRatiosShowFiveYear] BIT NOT NULL, "
        str += "    [ProductionUnitCostingReportType] NVARCHAR(10) NOT NULL, "
        str += "    [ProductionUnitCostingMethod] NVARCHAR(10) NOT NULL, "
        str += "    [ProductionUnitCostingQuantity] INT NOT NULL, "
        str += "    [ProductionUnitCostingQuantityLabel] NVARCHAR(10) NOT NULL, "
        str += "    [ProductionUnitCostingShowFiveYear] BIT NOT NULL, "
        str += "    [ProductionUnitCostingFiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AverageSalePriceStartDate] DATETIME NOT NULL, "
        str += "    [AverageSalePriceEndDate] DATETIME NOT NULL, "
        str += "    [AverageSalePriceShowZero] BIT NOT NULL, "
        str += "    [AverageSalePriceShowFiveYear] BIT NOT NULL, "
        str += "    [EfficiencyMeasuresShowFiveYear] BIT NOT NULL, "
        str += "    [EfficiencyMeasuresAccountingMethod] NVARCHAR(10) NOT NULL, "
        str += "    [EfficiencyMeasuresShowChart] BIT NOT NULL, "
        str += "    [CostOfProductionCommodityID] UNIQUEIDENTIFIER, "
        str += "    [CostOfProductionQuantity] INT NOT NULL, "
        str += "    [CostOfProductionCropYear] INT NOT NULL, "
        str += "CONSTRAINT [PK_BenchmarkingSettings] PRIMARY KEY ([BenchmarkingSettingID]), "
        str += "CONSTRAINT [UN_BenchmarkingSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Description is UNIQUE. T4Box is NVARCHAR(2) and RL1Box NVARCHAR(1), so they hold at most
        ' two and one characters. ExpenseAccountID is nullable, unlike the matching column in
        ' PayTypes.
        str = "CREATE TABLE [Benefits] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BenefitID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [T4Box] NVARCHAR(2) NOT NULL, "
        str += "    [RL1Box] NVARCHAR(1) NOT NULL, "
        str += "    [IsTaxable] BIT NOT NULL, "
        str += "    [ExpenseAccountID] UNIQUEIDENTIFIER, "
        str += "    [HSF] BIT NOT NULL, "
        str += "    [WCB] BIT NOT NULL, "
        str += "    [IsActive] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Benefits] PRIMARY KEY ([BenefitID]), "
        str += "CONSTRAINT [UN_Benefits_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Benefits_Description] UNIQUE ([Description])); "
        obj.Execute(str)

        ' Twelve MONEY columns hold one amount per month, each with four decimal places. BudgetID
        ' is a surrogate key, and UN_Budget_FiscalYearID_AccountID is what limits the table to one
        ' row per account per fiscal year.
        str = "CREATE TABLE [Budget] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BudgetID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Jan] MONEY NOT NULL, "
        str += "    [Feb] MONEY NOT NULL, "
        str += "    [Mar] MONEY NOT NULL, "
        str += "    [Apr] MONEY NOT NULL, "
        str += "    [May] MONEY NOT NULL, "
        str += "    [Jun] MONEY NOT NULL, "
        str += "    [Jul] MONEY NOT NULL, "
        str += "    [Aug] MONEY NOT NULL, "
        str += "    [Sep] MONEY NOT NULL, "
        str += "    [Oct] MONEY NOT NULL, "
        str += "    [Nov] MONEY NOT NULL, "
        str += "    [Dec] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_Budget] PRIMARY KEY ([BudgetID]), "
        str += "CONSTRAINT [UN_Budget_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Budget_FiscalYearID_AccountID] UNIQUE ([FiscalYearID], [AccountID])); "
        obj.Execute(str)

        ' All columns are NOT NULL and no defaults are declared, so the insert has to provide
        ' every value. CurrentFiscalYearID gains a foreign key to FiscalYears later. GSTRate and
        ' PSTRate are NUMERIC(6,5), with one integer digit and five decimals: 0.05 is stored as
        ' 0.05000 and the largest value is 9.99999.
        str = "CREATE TABLE [BusinessInformation] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BusinessInformationID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FirstName] NVARCHAR(30) NOT NULL, "
        str += "    [LastName] NVARCHAR(30) NOT NULL, "
        str += "    [CompanyName] NVARCHAR(60) NOT NULL, "
        str += "    [Address1] NVARCHAR(50) NOT NULL, "
        str += "    [Address2] NVARCHAR(50) NOT NULL, "
        str += "    [City] NVARCHAR(50) NOT NULL, "
        str += "    [Province] NVARCHAR(10) NOT NULL, "
        str += "    [PostalCode] NVARCHAR(16) NOT NULL, "
        str += "    [PhoneNumberDay] NVARCHAR(10) NOT NULL, "
        str += "    [PhoneNumberEvening] NVARCHAR(10) NOT NULL, "
        str += "    [FaxNumber] NVARCHAR(10) NOT NULL, "
        str += "    [EMail] NVARCHAR(255) NOT NULL, "
        str += "    [TypeOfBusiness] NVARCHAR(10) NOT NULL, "
        str += "    [QuebecEnterpriseNumber] NVARCHAR(10) NOT NULL, "
        str += "    [GSTName] NVARCHAR(4) NOT NULL, "
        str += "    [PSTName] NVARCHAR(4) NOT NULL, "
        str += "    [GSTRate] NUMERIC(6,5) NOT NULL, "
        str += "    [PSTRate] NUMERIC(6,5) NOT NULL, "
        str += "    [GSTRegistrationNumber] NVARCHAR(16) NOT NULL, "
        str += "    [PSTRegistrationNumber] NVARCHAR(16) NOT NULL, "
        str += "    [PSTBasis] NVARCHAR(10) NOT NULL, "
        str += "    [PSTDetail] NVARCHAR(10) NOT NULL, "
        str += "    [CurrentFiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [StartupDate] DATETIME NOT NULL, "
        str += "CONSTRAINT [PK_BusinessInformation] PRIMARY KEY ([BusinessInformationID]), "
        str += "CONSTRAINT [UN_BusinessInformation_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Same month-by-month key layout as AccountFairMarketValues, but keyed by CapitalAssetID
        ' and holding a single TotalValue instead of a quantity and a unit value.
        str = "CREATE TABLE [CapitalAssetFairMarketValues] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Year] INT NOT NULL, "
        str += "    [Month] INT NOT NULL, "
        str += "    [CapitalAssetID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TotalValue] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_CapitalAssetFairMarketValues] PRIMARY KEY ([Year],[Month],[CapitalAssetID]), "
        str += "CONSTRAINT [UN_CapitalAssetFairMarketValues_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' CCAScheduleID is required, so once foreign keys exist every capital asset must belong to
        ' a CCASchedule row; PersonalDrawingAccountID is the only nullable link.
        ' ManagementDepreciationRate and BusinessPercent share NUMERIC(5,2), topping out at
        ' 999.99. AssetLife is INT with no range check.
        str = "CREATE TABLE [CapitalAssets] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CapitalAssetID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CCAScheduleID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [SerialNumber] NVARCHAR(30) NOT NULL, "
        str += "    [PurchaseDate] DATETIME NOT NULL, "
        str += "    [OriginalCost] MONEY NOT NULL, "
        str += "    [AdjustedCost] MONEY NOT NULL, "
        str += "    [GSTPaid] MONEY NOT NULL, "
        str += "    [ScreenPSTAmount] MONEY NOT NULL, "
        str += "    [PSTPaid] MONEY NOT NULL, "
        str += "    [AssetLife] INT NOT NULL, "
        str += "    [SalvageValue] MONEY NOT NULL, "
        str += "    [ManagementDepreciationRate] NUMERIC(5,2) NOT NULL, "
        str += "    [NetBookValue] MONEY NOT NULL, "
        str += "    [BusinessPercent] NUMERIC(5,2) NOT NULL, "
        str += "    [PersonalDrawingAccountID] UNIQUEIDENTIFIER, "
        str += "    [Tag] NVARCHAR(100) NOT NULL, "
        str += "CONSTRAINT [PK_CapitalAssets] PRIMARY KEY ([CapitalAssetID]), "
        str += "CONSTRAINT [UN_CapitalAssets_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' AccountID is nullable here, unlike Budget. Under SQL Server's rules a UNIQUE constraint
        ' counts NULLs as equal. UN_CashFlow_FiscalYearID_AccountID_Section therefore allows only
        ' one NULL-account row for each fiscal year and section, and otherwise one row per
        ' account, year and section.
        str = "CREATE TABLE [CashFlow] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CashFlowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER, "
        str += "    [Section] NVARCHAR(10) NOT NULL, "
        str += "    [Jan] MONEY NOT NULL, "
        str += "    [Feb] MONEY NOT NULL, "
        str += "    [Mar] MONEY NOT NULL, "
        str += "    [Apr] MONEY NOT NULL, "
        str += "    [May] MONEY NOT NULL, "
        str += "    [Jun] MONEY NOT NULL, "
        str += "    [Jul] MONEY NOT NULL, "
        str += "    [Aug] MONEY NOT NULL, "
        str += "    [Sep] MONEY NOT NULL, "
        str += "    [Oct] MONEY NOT NULL, "
        str += "    [Nov] MONEY NOT NULL, "
        str += "    [Dec] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_CashFlow] PRIMARY KEY ([CashFlowID]), "
        str += "CONSTRAINT [UN_CashFlow_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_CashFlow_FiscalYearID_AccountID_Section] UNIQUE ([FiscalYearID], [AccountID], [Section])); "
        obj.Execute(str)

        ' One row per fiscal year, enforced by UN_CashFlowBeginningCash_FiscalYearID rather than
        ' by the key.
        str = "CREATE TABLE [CashFlowBeginningCash] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CashFlowBeginningCashID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BeginningCash] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_CashFlowBeginningCash] PRIMARY KEY ([CashFlowBeginningCashID]), "
        str += "CONSTRAINT [UN_CashFlowBeginningCash_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_CashFlowBeginningCash_FiscalYearID] UNIQUE ([FiscalYearID])); "
        obj.Execute(str)

        ' Both account links are required, so the two referenced Accounts rows must exist before a
        ' schedule row can be added once foreign keys are in place. ClassNumber is text of up to
        ' four characters and carries no UNIQUE constraint, so two schedules can share a class
        ' number.
        str = "CREATE TABLE [CCASchedule] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CCAScheduleID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ClassNumber] NVARCHAR(4) NOT NULL, "
        str += "    [BookValueAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccumulatedDepreciationAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_CCASchedule] PRIMARY KEY ([CCAScheduleID]), "
        str += "CONSTRAINT [UN_CCASchedule_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Keyed by (CCAScheduleID, FiscalYearID), giving one row per schedule per year.
        ' NUMERIC(4,1) allows up to 999.9 with one decimal, so 30.0 fits, while 12.25 is rounded
        ' to one decimal on storage.
        str = "CREATE TABLE [CCAScheduleYears] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CCAScheduleID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BeginningBalance] MONEY NOT NULL, "
        str += "    [UserDepreciationRate] NUMERIC(4,1) NOT NULL, "
        str += "    [MaximumCCADepreciationRate] NUMERIC(4,1) NOT NULL, "
        str += "CONSTRAINT [PK_CCAScheduleYears] PRIMARY KEY ([CCAScheduleID],[FiscalYearID]), "
        str += "CONSTRAINT [UN_CCAScheduleYears_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Each printed element has an X and Y pair stored as NUMERIC(10,8): two integer digits and
        ' eight decimals. For example, 8.25 is stored as 8.25000000, and anything of 100 or more
        ' overflows. ChequeTemplateName is UNIQUE, so templates are told apart by name as well as
        ' by key.
        str = "CREATE TABLE [ChequeTemplates] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ChequeTemplateID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ChequeTemplateName] NVARCHAR(50) NOT NULL, "
        str += "    [ChequePaperType] NVARCHAR(10) NOT NULL, "
        str += "    [ChequeDateFormat] NVARCHAR(10) NOT NULL, "
        str += "    [ChequeStubFormat] NVARCHAR(10) NOT NULL, "
        str += "    [ShowCompanyLogo] BIT NOT NULL, "
        str += "    [ShowBusinessInformation] BIT NOT NULL, "
        str += "    [ShowChequeNumber] BIT NOT NULL, "
        str += "    [ShowDateFormat] BIT NOT NULL, "
        str += "    [ShowDollarSign] BIT NOT NULL, "
        str += "    [CompanyLogoX] NUMERIC(10,8) NOT NULL, "
        str += "    [CompanyLogoY] NUMERIC(10,8) NOT NULL, "
        str += "    [BusinessInformationX] NUMERIC(10,8) NOT NULL, "
        str += "    [BusinessInformationY] NUMERIC(10,8) NOT NULL, "
        str += "    [ChequeNumberX] NUMERIC(10,8) NOT NULL, "
        str += "    [ChequeNumberY] NUMERIC(10,8) NOT NULL, "
        str += "    [Date1X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date1Y] NUMERIC(10,8) NOT NULL, "
        str += "    [Date2X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date2Y] NUMERIC(10,8) NOT NULL, "
        str += "    [Date3X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date3Y] NUMERIC(10,8) NOT NULL, "
        str += "    [Date4X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date4Y] NUMERIC(10,8) NOT NULL, "
        str += "    [Date5X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date5Y] NUMERIC(10,8) NOT NULL, "
        str += "    [Date6X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date6Y] NUMERIC(10,8) NOT NULL, "
        str += "    [Date7X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date7Y] NUMERIC(10,8) NOT NULL, "
        str += "    [Date8X] NUMERIC(10,8) NOT NULL, "
        str += "    [Date8Y] NUMERIC(10,8) NOT NULL, "
        str += "    [AmountWordsX] NUMERIC(10,8) NOT NULL, "
        str += "    [AmountWordsY] NUMERIC(10,8) NOT NULL, "
        str += "    [AmountX] NUMERIC(10,8) NOT NULL, "
        str += "    [AmountY] NUMERIC(10,8) NOT NULL, "
        str += "    [PayeeInformationX] NUMERIC(10,8) NOT NULL, "
        str += "    [PayeeInformationY] NUMERIC(10,8) NOT NULL, "
        ' CompanyLogo is the only nullable column in this table; IMAGE holds variable-length
        ' binary data.
        str += "    [CompanyLogo] IMAGE, "
        str += "    [ShowSinglePayeeLine] BIT NOT NULL, "
        str += "    [SinglePayeeLineX] NUMERIC(10,8) NOT NULL, "
        str += "    [SinglePayeeLineY] NUMERIC(10,8) NOT NULL, "
        str += "CONSTRAINT [PK_ChequeTemplates] PRIMARY KEY ([ChequeTemplateID]), "
        str += "CONSTRAINT [UN_ChequeTemplates_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_ChequeTemplates_ChequeTemplateName] UNIQUE ([ChequeTemplateName])); "
        obj.Execute(str)

        ' Description is UNIQUE across all rows, so an inactive commodity still blocks a new one
        ' with the same name; IsActive plays no part in the constraint.
        str = "CREATE TABLE [Commodities] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CommodityID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [QuantityLabel] NVARCHAR(10) NOT NULL, "
        str += "    [IsActive] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Commodities] PRIMARY KEY ([CommodityID]), "
        str += "CONSTRAINT [UN_Commodities_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Commodities_Description] UNIQUE ([Description])); "
        obj.Execute(str)

        ' Two uniqueness rules apply beyond the key: GeneralDisplayName must be unique, and so
        ' must the combination of CompanyName, FirstName and LastName. All three name columns are
        ' NOT NULL. Two contacts with the same first name, last name and company text therefore
        ' collide even when their display names differ.
        str = "CREATE TABLE [Contacts] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FirstName] NVARCHAR(30) NOT NULL, "
        str += "    [LastName] NVARCHAR(30) NOT NULL, "
        str += "    [CompanyName] NVARCHAR(60) NOT NULL, "
        str += "    [GeneralDisplayName] NVARCHAR(100) NOT NULL, "
        str += "    [ChequeDisplayName] NVARCHAR(100) NOT NULL, "
        str += "    [Address1] NVARCHAR(50) NOT NULL, "
        str += "    [Address2] NVARCHAR(50) NOT NULL, "
        str += "    [City] NVARCHAR(50) NOT NULL, "
        str += "    [Province] NVARCHAR(50) NOT NULL, "
        str += "    [PostalCode] NVARCHAR(16) NOT NULL, "
        str += "    [PhoneNumber] NVARCHAR(10) NOT NULL, "
        str += "    [CellPhoneNumber] NVARCHAR(10) NOT NULL, "
        str += "    [FaxNumber] NVARCHAR(10) NOT NULL, "
        str += "    [EMail] NVARCHAR(255) NOT NULL, "
        str += "    [ContactName] NVARCHAR(50) NOT NULL, "
        str += "    [Notes] NVARCHAR(1000) NOT NULL, "
        str += "    [CreditLimit] MONEY NOT NULL, "
        ' LastReceivablesStatementDate is the one nullable column, so a contact can be stored
        ' without it.
        str += "    [LastReceivablesStatementDate] DATETIME, "
        str += "    [IsActiveCustomer] BIT NOT NULL, "
        str += "    [IsActiveSupplier] BIT NOT NULL, "
        str += "    [IsActivePersonal] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Contacts] PRIMARY KEY ([ContactID]), "
        str += "CONSTRAINT [UN_Contacts_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Contacts_GeneralDisplayName] UNIQUE ([GeneralDisplayName]), "
        str += "CONSTRAINT [UN_Contacts_CompanyName_FirstName_LastName] UNIQUE ([CompanyName], [FirstName], [LastName])); "
        obj.Execute(str)

        ' Four nullable account links are each checked against Accounts once CreateForeignKeys has
        ' run. EmployerShareRate is NUMERIC(6,3), so up to 999.999, and Tag is limited to three
        ' characters.
        str = "CREATE TABLE [Deductions] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DeductionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [T4Box] NVARCHAR(2) NOT NULL, "
        str += "    [RL1Box] NVARCHAR(1) NOT NULL, "
        str += "    [DeductionType] NVARCHAR(10) NOT NULL, "
        str += "    [Tag] NVARCHAR(3) NOT NULL, "
        str += "    [MaxAnnualContribution] MONEY NOT NULL, "
        str += "    [EmployerShareRate] NUMERIC(6,3) NOT NULL, "
        str += "    [EmployerShareExpenseAccountID] UNIQUEIDENTIFIER, "
        str += "    [LiabilityAccountID] UNIQUEIDENTIFIER, "
        str += "    [ExpenseAccountID] UNIQUEIDENTIFIER, "
        str += "    [IncomeAccountID] UNIQUEIDENTIFIER, "
        str += "    [IsActive] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Deductions] PRIMARY KEY ([DeductionID]), "
        str += "CONSTRAINT [UN_Deductions_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Deductions_Description] UNIQUE ([Description])); "
        obj.Execute(str)

        ' The three employee link tables share one shape: a composite key of EmployeeID plus the
        ' linked ID. Each benefit, deduction or pay type is therefore attached to an employee at
        ' most once, and changing an amount means updating the existing row rather than adding
        ' another.
        str = "CREATE TABLE [EmployeeBenefits] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [BenefitID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_EmployeeBenefits] PRIMARY KEY ([EmployeeID],[BenefitID]), "
        str += "CONSTRAINT [UN_EmployeeBenefits_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [EmployeeDeductions] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DeductionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_EmployeeDeductions] PRIMARY KEY ([EmployeeID],[DeductionID]), "
        str += "CONSTRAINT [UN_EmployeeDeductions_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Rate keeps four decimals in NUMERIC(12,4), up to 99,999,999.9999, while Quantity keeps
        ' three in NUMERIC(12,3).
        str = "CREATE TABLE [EmployeePayTypes] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayTypeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Quantity] NUMERIC(12,3) NOT NULL, "
        str += "    [Rate] NUMERIC(12,4) NOT NULL, "
        str += "CONSTRAINT [PK_EmployeePayTypes] PRIMARY KEY ([EmployeeID],[PayTypeID]), "
        str += "CONSTRAINT [UN_EmployeePayTypes_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' EmployeeNumber is text of up to ten characters and UNIQUE. Only SINExpiryDate,
        ' DateTerminated, VacationPayExpenseAccountID and RL1BoxOSource accept NULL, so every
        ' other column must be given on insert.
        str = "CREATE TABLE [Employees] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeNumber] NVARCHAR(10) NOT NULL, "
        str += "    [Tag] NVARCHAR(3) NOT NULL, "
        str += "    [FirstName] NVARCHAR(30) NOT NULL, "
        str += "    [MiddleInitial] NVARCHAR(1) NOT NULL, "
        str += "    [LastName] NVARCHAR(30) NOT NULL, "
        str += "    [Address1] NVARCHAR(50) NOT NULL, "
        str += "    [Address2] NVARCHAR(50) NOT NULL, "
        str += "    [City] NVARCHAR(50) NOT NULL, "
        str += "    [Province] NVARCHAR(10) NOT NULL, "
        str += "    [PostalCode] NVARCHAR(16) NOT NULL, "
        str += "    [PhoneNumber] NVARCHAR(10) NOT NULL, "
        str += "    [FaxNumber] NVARCHAR(10) NOT NULL, "
        str += "    [SIN] NVARCHAR(9) NOT NULL, "
        str += "    [SINExpiryDate] DATETIME, "
        str += "    [UseDefaultDeductionAmounts] BIT NOT NULL, "
        str += "    [DateOfBirth] DATETIME NOT NULL, "
        str += "    [DateHired] DATETIME NOT NULL, "
        str += "    [DateTerminated] DATETIME, "
        str += "    [TaxTable] NVARCHAR(10) NOT NULL, "
        str += "    [PayCycle] NVARCHAR(10) NOT NULL, "
        str += "    [Status] NVARCHAR(10) NOT NULL, "
        str += "    [RetainVacationPay] NVARCHAR(10) NOT NULL, "
        str += "    [AccruedVacationPay] MONEY NOT NULL, "
        str += "    [VacationPayExpenseAccountID] UNIQUEIDENTIFIER, "
        str += "    [VacationOnVacationPay] BIT NOT NULL, "
        str += "    [AccruedAdvances] MONEY NOT NULL, "
        str += "    [TD1ClaimProvincial] MONEY NOT NULL, "
        str += "    [TD1ClaimFederal] MONEY NOT NULL, "
        str += "    [RL1Number] NVARCHAR(9) NOT NULL, "
        str += "    [RL1BoxOSource] NVARCHAR(10), "
        str += "    [RPPRegistrationNumber] NVARCHAR(10) NOT NULL, "
        ' NUMERIC(5,5) has no integer digits and holds values from -0.99999 to 0.99999. A rate of
        ' 0.0325 is stored as 0.03250, and 1 or more overflows. The same type is used for the WCB
        ' and HSF rate columns in PayCheques and PayrollRemittances.
        str += "    [WCBRate] NUMERIC(5,5) NOT NULL, "
        str += "CONSTRAINT [PK_Employees] PRIMARY KEY ([EmployeeID]), "
        str += "CONSTRAINT [UN_Employees_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Employees_EmployeeNumber] UNIQUE ([EmployeeNumber])); "
        obj.Execute(str)

        ' Description is UNIQUE, and Notes allows up to 1000 characters.
        str = "CREATE TABLE [Enterprises] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EnterpriseID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [Notes] NVARCHAR(1000) NOT NULL, "
        str += "    [IsActive] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Enterprises] PRIMARY KEY ([EnterpriseID]), "
        str += "CONSTRAINT [UN_Enterprises_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Enterprises_Description] UNIQUE ([Description])); "
        obj.Execute(str)

        ' Keyed by (AccountID, EnterpriseID). Percent is NUMERIC(4,1), so values up to 999.9 fit,
        ' and nothing in the schema makes the percents of one account add up to any particular
        ' total.
        str = "CREATE TABLE [EnterpriseSplits] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EnterpriseID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Percent] NUMERIC(4,1) NOT NULL, "
        str += "CONSTRAINT [PK_EnterpriseSplits] PRIMARY KEY ([AccountID],[EnterpriseID]), "
        str += "CONSTRAINT [UN_EnterpriseSplits_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' FiscalYearID is the target of many foreign keys added later, including Budget, CashFlow,
        ' CCAScheduleYears and BusinessInformation. Fiscal year rows must therefore be inserted
        ' before rows that refer to them, and cannot be deleted while referenced. No constraint
        ' stops two fiscal years from overlapping in their begin and end dates.
        str = "CREATE TABLE [FiscalYears] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DateCreated] DATETIME NOT NULL, "
        str += "    [FiscalYearBegin] DATETIME NOT NULL, "
        str += "    [FiscalYearEnd] DATETIME NOT NULL, "
        str += "CONSTRAINT [PK_FiscalYears] PRIMARY KEY ([FiscalYearID]), "
        str += "CONSTRAINT [UN_FiscalYears_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' FMPRODatabaseID and FMPROCropID carry no foreign key, so their values are not checked
        ' against any table in this schema; only AccountID is. The three-column key allows one
        ' account per database, crop and AnalystRecordType.
        str = "CREATE TABLE [FMPROImportAccountSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FMPRODatabaseID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FMPROCropID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AnalystRecordType] NVARCHAR(10) NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_FMPROImportAccountSettings] PRIMARY KEY ([FMPRODatabaseID],[FMPROCropID],[AnalystRecordType]), "
        str += "CONSTRAINT [UN_FMPROImportAccountSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' The key (FMPRODatabaseID, FMPRORecordType, FMPRORowID) rejects a second row with the
        ' same three values. TransactionID is required and must exist in Transactions once the
        ' foreign keys are added.
        str = "CREATE TABLE [FMPROImportRecords] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FMPRODatabaseID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FMPRORecordType] NVARCHAR(10) NOT NULL, "
        str += "    [FMPRORowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_FMPROImportRecords] PRIMARY KEY ([FMPRODatabaseID],[FMPRORecordType],[FMPRORowID]), "
        str += "CONSTRAINT [UN_FMPROImportRecords_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Keyed by (FMPRODatabaseID, FMPROCropID), so there is one settings row per pair. Only
        ' AccountID is required. ContactID and the nine other account columns may be NULL, and
        ' each one that is set must match a row once foreign keys are added.
        str = "CREATE TABLE [FMPROImportSaleSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FMPRODatabaseID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FMPROCropID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionType] NVARCHAR(10) NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ContactID] UNIQUEIDENTIFIER, "
        str += "    [UsePSA] BIT NOT NULL, "
        str += "    [SaleDeduction1AccountID] UNIQUEIDENTIFIER, "
        str += "    [SaleDeduction2AccountID] UNIQUEIDENTIFIER, "
        str += "    [SaleDeduction3AccountID] UNIQUEIDENTIFIER, "
        str += "    [SaleDeduction4AccountID] UNIQUEIDENTIFIER, "
        str += "    [SaleDeduction5AccountID] UNIQUEIDENTIFIER, "
        str += "    [SaleDeduction6AccountID] UNIQUEIDENTIFIER, "
        str += "    [SaleRebate1AccountID] UNIQUEIDENTIFIER, "
        str += "    [SaleRebate2AccountID] UNIQUEIDENTIFIER, "
        str += "    [InventoryAdjustmentAccountID] UNIQUEIDENTIFIER, "
        str += "CONSTRAINT [PK_FMPROImportSaleSettings] PRIMARY KEY ([FMPRODatabaseID],[FMPROCropID]), "
        str += "CONSTRAINT [UN_FMPROImportSaleSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Uses the same X/Y layout scheme as ChequeTemplates, with NUMERIC(10,8) coordinates up to
        ' 99.99999999. InvoiceTemplateName is UNIQUE, the three message lines take up to 78
        ' characters each, and CompanyLogo is again the only nullable column.
        str = "CREATE TABLE [InvoiceTemplates] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [InvoiceTemplateID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [InvoiceTemplateName] NVARCHAR(50) NOT NULL, "
        str += "    [InvoicePaperType] NVARCHAR(10) NOT NULL, "
        str += "    [InvoiceDateFormat] NVARCHAR(10) NOT NULL, "
        str += "    [ShowCompanyLogo] BIT NOT NULL, "
        str += "    [ShowBusinessInformation] BIT NOT NULL, "
        str += "    [ShowGSTNumber] BIT NOT NULL, "
        str += "    [ShowInvoiceNumber] BIT NOT NULL, "
        str += "    [ShowBorder] BIT NOT NULL, "
        str += "    [ShowUnitPrice] BIT NOT NULL, "
        str += "    [ShowMessage] BIT NOT NULL, "
        str += "    [CompanyLogoX] NUMERIC(10,8) NOT NULL, "
        str += "    [CompanyLogoY] NUMERIC(10,8) NOT NULL, "
        str += "    [BusinessInformationX] NUMERIC(10,8) NOT NULL, "
        str += "    [BusinessInformationY] NUMERIC(10,8) NOT NULL, "
        str += "    [GSTNumberX] NUMERIC(10,8) NOT NULL, "
        str += "    [GSTNumberY] NUMERIC(10,8) NOT NULL, "
        str += "    [InvoiceNumberX] NUMERIC(10,8) NOT NULL, "
        str += "    [InvoiceNumberY] NUMERIC(10,8) NOT NULL, "
        str += "    [InvoiceLabelX] NUMERIC(10,8) NOT NULL, "
        str += "    [InvoiceLabelY] NUMERIC(10,8) NOT NULL, "
        str += "    [DateX] NUMERIC(10,8) NOT NULL, "
        str += "    [DateY] NUMERIC(10,8) NOT NULL, "
        str += "    [CustomerInformationX] NUMERIC(10,8) NOT NULL, "
        str += "    [CustomerInformationY] NUMERIC(10,8) NOT NULL, "
        str += "    [InvoiceMessage1] NVARCHAR(78) NOT NULL, "
        str += "    [InvoiceMessage2] NVARCHAR(78) NOT NULL, "
        str += "    [InvoiceMessage3] NVARCHAR(78) NOT NULL, "
        str += "    [CompanyLogoScale] INT NOT NULL, "
        str += "    [CompanyLogo] IMAGE, "
        str += "CONSTRAINT [PK_InvoiceTemplates] PRIMARY KEY ([InvoiceTemplateID]), "
        str += "CONSTRAINT [UN_InvoiceTemplates_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_InvoiceTemplates_InvoiceTemplateName] UNIQUE ([InvoiceTemplateName])); "
        obj.Execute(str)

        ' Eleven account links, all NOT NULL, are each tied to Accounts by a foreign key added
        ' later. Every one of those accounts has to exist before this row can be inserted, and
        ' none can be deleted while this row names it.
        str = "CREATE TABLE [MandatoryAccountSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [MandatoryAccountSettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [RetainedEarningsAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CurrentEarningsAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CapitalGainsAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CapitalLossAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [GSTReceivedAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [GSTPaidAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PSTReceivedAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PSTPaidAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountsReceivableAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AccountsPayableAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DepreciationExpenseAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_MandatoryAccountSettings] PRIMARY KEY ([MandatoryAccountSettingID]), "
        str += "CONSTRAINT [UN_MandatoryAccountSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' SortOrder is a plain INT with no UNIQUE constraint, so two lines of the same memorized
        ' transaction may share a value, unlike DetailRowOrder in TransactionDetails. TaxCode and
        ' ContactID are the only nullable columns.
        str = "CREATE TABLE [MemorizedTransactionDetails] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [MemorizedTransactionDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [MemorizedTransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [SortOrder] INT NOT NULL, "
        str += "    [TransactionDetailType] NVARCHAR(10) NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ContactID] UNIQUEIDENTIFIER, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [Quantity] NUMERIC(12,3) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "    [TaxCode] NVARCHAR(10), "
        str += "    [GSTUsed] NVARCHAR(10) NOT NULL, "
        str += "    [PSTUsed] NVARCHAR(10) NOT NULL, "
        str += "    [GSTAmount] MONEY NOT NULL, "
        str += "    [PSTAmount] MONEY NOT NULL, "
        str += "    [AddPST] BIT NOT NULL, "
        str += "    [AmountWithoutPST] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_MemorizedTransactionDetails] PRIMARY KEY ([MemorizedTransactionDetailID]), "
        str += "CONSTRAINT [UN_MemorizedTransactionDetails_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' The name is unique only together with ScreenEnteredWith, so the same TransactionName can
        ' be reused with a different ScreenEnteredWith value. BankAccountID, ContactID and
        ' PSAContactID are nullable and are checked against Accounts or Contacts only when set.
        str = "CREATE TABLE [MemorizedTransactions] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [MemorizedTransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionName] NVARCHAR(50) NOT NULL, "
        str += "    [TransactionType] NVARCHAR(10) NOT NULL, "
        str += "    [Reference] NVARCHAR(20) NOT NULL, "
        str += "    [BankAccountID] UNIQUEIDENTIFIER, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "    [ContactID] UNIQUEIDENTIFIER, "
        str += "    [PSAContactID] UNIQUEIDENTIFIER, "
        str += "    [IsCash] BIT NOT NULL, "
        str += "    [IsCheque] BIT NOT NULL, "
        str += "    [IsCreditCard] BIT NOT NULL, "
        str += "    [IsCharge] BIT NOT NULL, "
        str += "    [NameAndAddress] NVARCHAR(240) NOT NULL, "
        str += "    [ScreenEnteredWith] NVARCHAR(10) NOT NULL, "
        str += "    [PrintChecked] BIT NOT NULL, "
        str += "CONSTRAINT [PK_MemorizedTransactions] PRIMARY KEY ([MemorizedTransactionID]), "
        str += "CONSTRAINT [UN_MemorizedTransactions_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_MemorizedTransactions_TransactionName_ScreenEnteredWith] UNIQUE ([TransactionName], [ScreenEnteredWith])); "
        obj.Execute(str)

        ' Linked to OldBankRecTransactions by the required OldTransactionID. ItemClearedOnBankRec
        ' is NVARCHAR(10) rather than BIT, the same type as the column of that name in
        ' TransactionDetails.
        str = "CREATE TABLE [OldBankRecTransactionDetails] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [OldTransactionDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [OldTransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailType] NVARCHAR(10) NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "    [Column] NVARCHAR(10) NOT NULL, "
        str += "    [ItemClearedOnBankRec] NVARCHAR(10) NOT NULL, "
        str += "CONSTRAINT [PK_OldBankRecTransactionDetails] PRIMARY KEY ([OldTransactionDetailID]), "
        str += "CONSTRAINT [UN_OldBankRecTransactionDetails_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Parent of OldBankRecTransactionDetails; it holds only a date and a reference, with no
        ' amount of its own.
        str = "CREATE TABLE [OldBankRecTransactions] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [OldTransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDate] DATETIME NOT NULL, "
        str += "    [Reference] NVARCHAR(20) NOT NULL, "
        str += "CONSTRAINT [PK_OldBankRecTransactions] PRIMARY KEY ([OldTransactionID]), "
        str += "CONSTRAINT [UN_OldBankRecTransactions_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' One row per fiscal year, enforced by the UNIQUE constraint on FiscalYearID, holding two
        ' required MONEY amounts.
        str = "CREATE TABLE [OptionalMandatoryInventoryAdjustments] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [OptionalMandatoryInventoryAdjustmentID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [OptionalInventoryAdjustmentAmount] MONEY NOT NULL, "
        str += "    [MandatoryInventoryAdjustmentAmount] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_OptionalMandatoryInventoryAdjustments] PRIMARY KEY ([OptionalMandatoryInventoryAdjustmentID]), "
        str += "CONSTRAINT [UN_OptionalMandatoryInventoryAdjustments_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_OptionalMandatoryInventoryAdjustments_FiscalYearID] UNIQUE ([FiscalYearID])); "
        obj.Execute(str)

        ' PayTypeID, BenefitID and DeductionID are all nullable, and no CHECK ties them to
        ' DetailType, so the schema accepts any combination of them on one line. Each one that is
        ' set must match its table once foreign keys are added. PayrollRemittanceID is nullable as
        ' well.
        str = "CREATE TABLE [PayChequeDetails] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayChequeDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayChequeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DetailType] NVARCHAR(10) NOT NULL, "
        str += "    [PayTypeID] UNIQUEIDENTIFIER, "
        str += "    [BenefitID] UNIQUEIDENTIFIER, "
        str += "    [DeductionID] UNIQUEIDENTIFIER, "
        str += "    [Quantity] NUMERIC(12,3) NOT NULL, "
        str += "    [Rate] NUMERIC(12,4) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "    [EmployerDeductionAmount] MONEY NOT NULL, "
        str += "    [NonCashBenefit] BIT NOT NULL, "
        str += "    [PayrollRemittanceID] UNIQUEIDENTIFIER, "
        str += "CONSTRAINT [PK_PayChequeDetails] PRIMARY KEY ([PayChequeDetailID]), "
        str += "CONSTRAINT [UN_PayChequeDetails_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' PayChequeIDBeingReversed points back into this table, so a reversing cheque can only be
        ' inserted after the cheque it names. TransactionID and WCBPayrollRemittanceID are
        ' nullable links to Transactions and PayrollRemittances. WCBRate and HSFRate use
        ' NUMERIC(5,5), so both must stay below 1 in size.
        str = "CREATE TABLE [PayCheques] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayChequeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DateCreated] DATETIME NOT NULL, "
        str += "    [PayPeriodEndDate] DATETIME NOT NULL, "
        str += "    [ChequeDate] DATETIME NOT NULL, "
        str += "    [ChequeType] NVARCHAR(10) NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ChequeNumber] NVARCHAR(10) NOT NULL, "
        str += "    [NetAmount] MONEY NOT NULL, "
        str += "    [GrossAmount] MONEY NOT NULL, "
        str += "    [Posted] BIT NOT NULL, "
        str += "    [TransactionID] UNIQUEIDENTIFIER, "
        str += "    [PayChequeIDBeingReversed] UNIQUEIDENTIFIER, "
        str += "    [WCBPayrollRemittanceID] UNIQUEIDENTIFIER, "
        str += "    [WCBTaxTable] NVARCHAR(10), "
        str += "    [WCBEligibleWages] MONEY NOT NULL, "
        str += "    [WCBRate] NUMERIC(5,5) NOT NULL, "
        str += "    [WCBAmount] MONEY NOT NULL, "
        str += "    [HSFRemitted] BIT NOT NULL, "
        str += "    [HSFTaxTable] NVARCHAR(10), "
        str += "    [HSFEligibleWages] MONEY NOT NULL, "
        str += "    [HSFRate] NUMERIC(5,5) NOT NULL, "
        str += "    [HSFAmount] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_PayCheques] PRIMARY KEY ([PayChequeID]), "
        str += "CONSTRAINT [UN_PayCheques_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' PayrollRemittanceNumber has no UNIQUE constraint, so the schema accepts two remittances
        ' with the same number. RemittanceType is a bare INT, and TransactionID may stay NULL.
        str = "CREATE TABLE [PayrollRemittances] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayrollRemittanceID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayrollRemittanceNumber] INT NOT NULL, "
        str += "    [StartDate] DATETIME NOT NULL, "
        str += "    [StopDate] DATETIME NOT NULL, "
        str += "    [RemittanceType] INT NOT NULL, "
        str += "    [HSFRate] NUMERIC(5,5) NOT NULL, "
        str += "    [TransactionID] UNIQUEIDENTIFIER, "
        str += "CONSTRAINT [PK_PayrollRemittances] PRIMARY KEY ([PayrollRemittanceID]), "
        str += "CONSTRAINT [UN_PayrollRemittances_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Every account and contact link here is NOT NULL and gains a foreign key later, so the
        ' five accounts and three contacts must exist before this row. VacationRate1 to 3 are
        ' NUMERIC(9,9), with nine decimals and no integer digit: 0.04 is stored as 0.040000000,
        ' and 1 or more overflows. LastTD1IndexDate is the only nullable column.
        str = "CREATE TABLE [PayrollSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayrollSettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ChequingAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [VacationPayLiabilityAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AdvancesAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [HSFAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [WCBAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CRARemittanceContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [QuebecRemittanceContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [WCBRemittanceContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [RemittanceFrequency] INT NOT NULL, "
        str += "    [WCBRemittanceFrequency] INT NOT NULL, "
        str += "    [PreferredPayCycle] NVARCHAR(10) NOT NULL, "
        str += "    [ShowEmployeeNumberOnCheque] BIT NOT NULL, "
        str += "    [ShowPayPeriodOnCheque] BIT NOT NULL, "
        str += "    [VacationDisplayType] NVARCHAR(10) NOT NULL, "
        str += "    [VacationRate1] NUMERIC(9,9) NOT NULL, "
        str += "    [VacationRate2] NUMERIC(9,9) NOT NULL, "
        str += "    [VacationRate3] NUMERIC(9,9) NOT NULL, "
        str += "    [VacationStart1] INT NOT NULL, "
        str += "    [VacationStart2] INT NOT NULL, "
        str += "    [VacationStart3] INT NOT NULL, "
        str += "    [LastTD1IndexDate] DATETIME, "
        str += "CONSTRAINT [PK_PayrollSettings] PRIMARY KEY ([PayrollSettingID]), "
        str += "CONSTRAINT [UN_PayrollSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Unlike Benefits, ExpenseAccountID is required here, so every pay type must name an
        ' existing account once foreign keys are in place. Description is UNIQUE.
        str = "CREATE TABLE [PayTypes] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PayTypeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [T4Box] NVARCHAR(2) NOT NULL, "
        str += "    [RL1Box] NVARCHAR(1) NOT NULL, "
        str += "    [ExpenseAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [HSF] BIT NOT NULL, "
        str += "    [WCB] BIT NOT NULL, "
        str += "    [Vacationable] BIT NOT NULL, "
        str += "    [IsActive] BIT NOT NULL, "
        str += "CONSTRAINT [PK_PayTypes] PRIMARY KEY ([PayTypeID]), "
        str += "CONSTRAINT [UN_PayTypes_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_PayTypes_Description] UNIQUE ([Description])); "
        obj.Execute(str)

        ' Seven required links must point at existing Accounts or Contacts rows after
        ' CreateForeignKeys: ChequingAccountID, the four GST and PST contacts, POSCashContactID
        ' and POSBankAccountID. InvoiceTemplateID and ChequeTemplateID may be NULL. The three
        ' printer name columns allow 500 characters each.
        str = "CREATE TABLE [Preferences] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PreferenceID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Password] NVARCHAR(8) NOT NULL, "
        str += "    [SubtractTaxesFromTotal] BIT NOT NULL, "
        str += "    [ShowPrintDateOnReports] BIT NOT NULL, "
        str += "    [ShowDrillDowns] BIT NOT NULL, "
        str += "    [ShowNextTransactionNumber] BIT NOT NULL, "
        str += "    [BackupReminderDays] INT NOT NULL, "
        str += "    [ShowReversed] BIT NOT NULL, "
        str += "    [ShowDocumentNumberUsedWarning] BIT NOT NULL, "
        str += "    [DefaultDate] INT NOT NULL, "
        str += "    [AgriStabilityProvince] NVARCHAR(10) NOT NULL, "
        str += "    [ShowStartupScreen] BIT NOT NULL, "
        str += "    [ShowPSA] BIT NOT NULL, "
        str += "    [ShowCCA] BIT NOT NULL, "
        str += "    [ShowPayroll] BIT NOT NULL, "
        str += "    [ShowDetailedInventory] BIT NOT NULL, "
        str += "    [ShowTransactionsCommodities] BIT NOT NULL, "
        str += "    [ChequingAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [GSTReceivableContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [GSTPayableContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PSTReceivableContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [PSTPayableContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [POSCashContactID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [POSBankAccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ShowCashFlowInventoryRows] BIT NOT NULL, "
        str += "    [ShowCashFlowLastYearColumn] BIT NOT NULL, "
        str += "    [UseComputerInvoices] BIT NOT NULL, "
        str += "    [InvoiceCopiesToPrint] INT NOT NULL, "
        str += "    [NextInvoiceNumber] INT NOT NULL, "
        str += "    [InvoicePrinterName] NVARCHAR(500) NOT NULL, "
        str += "    [InvoiceTemplateID] UNIQUEIDENTIFIER, "
        str += "    [UseComputerStatements] BIT NOT NULL, "
        str += "    [StatementCopiesToPrint] INT NOT NULL, "
        str += "    [StatementPrinterName] NVARCHAR(500) NOT NULL, "
        str += "    [StatementFormat] NVARCHAR(10) NOT NULL, "
        str += "    [PrintCompanyNameOnStatement] BIT NOT NULL, "
        str += "    [StatementMessage] NVARCHAR(240) NOT NULL, "
        str += "    [UseComputerCheques] BIT NOT NULL, "
        str += "    [ChequePrinterName] NVARCHAR(500) NOT NULL, "
        str += "    [ChequeTemplateID] UNIQUEIDENTIFIER, "
        str += "    [ChequePrintImmediately] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Preferences] PRIMARY KEY ([PreferenceID]), "
        str += "CONSTRAINT [UN_Preferences_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' The only table with neither RowID nor a GUID key. TrackingNumber is a plain INT with no
        ' IDENTITY, so the caller supplies it, and as the primary key it must be unique.
        str = "CREATE TABLE [RepairLog] ( "
        str += "    [TrackingNumber] INT NOT NULL, "
        str += "    [RepairedBy] NVARCHAR(50) NOT NULL, "
        str += "    [RepairedDate] DATETIME NOT NULL, "
        str += "    [Notes] NVARCHAR(500) NOT NULL, "
        str += "CONSTRAINT [PK_RepairLog] PRIMARY KEY ([TrackingNumber])); "
        obj.Execute(str)

        ' No UNIQUE constraint covers ReportType and ColumnName, so the same column can be
        ' recorded more than once for a report type; only the surrogate key and RowID are unique.
        str = "CREATE TABLE [ReportColumnSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ReportColumnSettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ReportType] INT NOT NULL, "
        str += "    [ColumnName] NVARCHAR(50) NOT NULL, "
        str += "    [IsVisible] BIT NOT NULL, "
        str += "CONSTRAINT [PK_ReportColumnSettings] PRIMARY KEY ([ReportColumnSettingID]), "
        str += "CONSTRAINT [UN_ReportColumnSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' ReportFilter is an INT, not a link to another table, and the composite key allows each
        ' account once per filter value. ReportFilterEnterprises below repeats the same shape for
        ' enterprises.
        str = "CREATE TABLE [ReportFilterAccounts] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ReportFilter] INT NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_ReportFilterAccounts] PRIMARY KEY ([ReportFilter],[AccountID]), "
        str += "CONSTRAINT [UN_ReportFilterAccounts_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [ReportFilterEnterprises] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ReportFilter] INT NOT NULL, "
        str += "    [EnterpriseID] UNIQUEIDENTIFIER NOT NULL, "
        str += "CONSTRAINT [PK_ReportFilterEnterprises] PRIMARY KEY ([ReportFilter],[EnterpriseID]), "
        str += "CONSTRAINT [UN_ReportFilterEnterprises_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Short text limits apply throughout: TransmitterNumber up to eight characters,
        ' LanguageOfCommunication and TypeOfTransmitter one, and ContactAreaCode three.
        ' CurrentRL1Number is text while CurrentRL1NumberXML is INT, so the two are separate
        ' columns and no constraint relates them.
        str = "CREATE TABLE [RL1Settings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [RL1SettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransmitterNumber] NVARCHAR(8) NOT NULL, "
        str += "    [LanguageOfCommunication] NVARCHAR(1) NOT NULL, "
        str += "    [ContactName] NVARCHAR(22) NOT NULL, "
        str += "    [ContactAreaCode] NVARCHAR(3) NOT NULL, "
        str += "    [ContactTelephoneNumber] NVARCHAR(8) NOT NULL, "
        str += "    [ContactExtensionNumber] NVARCHAR(5) NOT NULL, "
        str += "    [ContactEmailAddress] NVARCHAR(60) NOT NULL, "
        str += "    [CurrentRL1Number] NVARCHAR(9) NOT NULL, "
        str += "    [CurrentRL1NumberXML] INT NOT NULL, "
        str += "    [CurrentFileNumber] INT NOT NULL, "
        str += "    [TypeOfTransmitter] NVARCHAR(1) NOT NULL, "
        str += "    [AccountNumber] NVARCHAR(16) NOT NULL, "
        str += "CONSTRAINT [PK_RL1Settings] PRIMARY KEY ([RL1SettingID]), "
        str += "CONSTRAINT [UN_RL1Settings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' SequenceID is IDENTITY(1,1): the database gives the first row 1 and counts up by 1, so
        ' callers normally omit it, and the key follows insertion order. Unlike the other tables,
        ' RowID here is neither a key nor UNIQUE, so the same RowID can appear in many entries. No
        ' foreign keys are declared on this table.
        str = "CREATE TABLE [SynchronizationLog] ( "
        str += "    [SequenceID] INT IDENTITY(1,1) NOT NULL, "
        str += "    [BatchID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DBTableID] INT NOT NULL, "
        str += "    [TransactionType] INT NOT NULL, "
        str += "CONSTRAINT [PK_SynchronizationLog] PRIMARY KEY ([SequenceID])); "
        obj.Execute(str)

        ' ReportData is IMAGE NOT NULL, so a report row cannot be stored without its binary data.
        str = "CREATE TABLE [SynchronizationReports] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [SynchronizationReportID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ReportData] IMAGE NOT NULL, "
        str += "    [DateCreated] DATETIME NOT NULL, "
        str += "CONSTRAINT [PK_SynchronizationReports] PRIMARY KEY ([SynchronizationReportID]), "
        str += "CONSTRAINT [UN_SynchronizationReports_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' AccountantNotes is NTEXT NOT NULL. AccountantCopyID is NVARCHAR(36), wide enough for a
        ' GUID written as text with hyphens, rather than UNIQUEIDENTIFIER. LastBackedUpTime and
        ' DividerDate are the only nullable columns.
        str = "CREATE TABLE [SystemSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [SystemSettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DatabaseID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [VersionNumber] INT NOT NULL, "
        str += "    [LastBackedUpTime] DATETIME, "
        str += "    [LastBackedUpLocation] NVARCHAR(300) NOT NULL, "
        str += "    [IsSample] BIT NOT NULL, "
        str += "    [AccountantNotes] NTEXT NOT NULL, "
        str += "    [DividerDate] DATETIME, "
        str += "    [IsBetaVersion] BIT NOT NULL, "
        str += "    [IsAccountantCopy] BIT NOT NULL, "
        str += "    [AccountantCopyID] NVARCHAR(36) NOT NULL, "
        str += "CONSTRAINT [PK_SystemSettings] PRIMARY KEY ([SystemSettingID]), "
        str += "CONSTRAINT [UN_SystemSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Code is an INT and UNIQUE, so each code number appears once. Accounts refers to
        ' T1163CodeID, the key, not to Code, so a code number can change without touching
        ' Accounts.
        str = "CREATE TABLE [T1163Codes] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [T1163CodeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Code] INT NOT NULL, "
        str += "    [Description] NVARCHAR(500) NOT NULL, "
        str += "    [ReportSection] NVARCHAR(10) NOT NULL, "
        str += "    [AccountType] NVARCHAR(10) NOT NULL, "
        str += "    [ShowOnAgriStabilitySupplementary] BIT NOT NULL, "
        str += "CONSTRAINT [PK_T1163Codes] PRIMARY KEY ([T1163CodeID]), "
        str += "CONSTRAINT [UN_T1163Codes_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_T1163Codes_Code] UNIQUE ([Code])); "
        obj.Execute(str)

        ' Same shape as T1163Codes without ReportSection and the supplementary flag;
        ' Accounts.T2042CodeID refers to T2042CodeID.
        str = "CREATE TABLE [T2042Codes] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [T2042CodeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Code] INT NOT NULL, "
        str += "    [Description] NVARCHAR(500) NOT NULL, "
        str += "    [AccountType] NVARCHAR(10) NOT NULL, "
        str += "CONSTRAINT [PK_T2042Codes] PRIMARY KEY ([T2042CodeID]), "
        str += "CONSTRAINT [UN_T2042Codes_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_T2042Codes_Code] UNIQUE ([Code])); "
        obj.Execute(str)

        ' The shared contact fields use the same text limits as RL1Settings. The two proprietor
        ' SIN columns allow nine characters each and are NOT NULL.
        str = "CREATE TABLE [T4Settings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [T4SettingID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [SubmissionReferenceID] NVARCHAR(8) NOT NULL, "
        str += "    [TransmitterNumber] NVARCHAR(8) NOT NULL, "
        str += "    [LanguageOfCommunication] NVARCHAR(1) NOT NULL, "
        str += "    [ContactName] NVARCHAR(22) NOT NULL, "
        str += "    [ContactAreaCode] NVARCHAR(3) NOT NULL, "
        str += "    [ContactTelephoneNumber] NVARCHAR(8) NOT NULL, "
        str += "    [ContactExtensionNumber] NVARCHAR(5) NOT NULL, "
        str += "    [ContactEmailAddress] NVARCHAR(60) NOT NULL, "
        str += "    [Proprietor1SIN] NVARCHAR(9) NOT NULL, "
        str += "    [Proprietor2SIN] NVARCHAR(9) NOT NULL, "
        str += "    [AccountNumber] NVARCHAR(16) NOT NULL, "
        str += "CONSTRAINT [PK_T4Settings] PRIMARY KEY ([T4SettingID]), "
        str += "CONSTRAINT [UN_T4Settings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' A wide table of required MONEY figures with one row per TaxForecasterID. FiscalYearID is
        ' required but not UNIQUE, so several rows may share a fiscal year. Besides Name and
        ' ProvinceOfResidence, the non-MONEY columns are the one-character MaritalStatus,
        ' DepreciationRate, ForecastDepreciationRate and AccountingMethod, the four-character
        ' ForecastCAClass, and the INT counts YearOfBirth, the two school-month columns and
        ' NumberOfDependants.
        str = "CREATE TABLE [TaxForecasterSettings] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TaxForecasterID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [FiscalYearID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Name] NVARCHAR(60) NOT NULL, "
        str += "    [ProvinceOfResidence] NVARCHAR(10) NOT NULL, "
        str += "    [YearOfBirth] INT NOT NULL, "
        str += "    [MaritalStatus] NVARCHAR(1) NOT NULL, "
        str += "    [ForecastIncome] MONEY NOT NULL, "
        str += "    [ForecastExpense] MONEY NOT NULL, "
        str += "    [ForecastCAClass] NVARCHAR(4) NOT NULL, "
        str += "    [ForecastCAPurchaseCost] MONEY NOT NULL, "
        str += "    [ForecastCASaleProceeds] MONEY NOT NULL, "
        str += "    [ForecastCAPurchaseDepExp] MONEY NOT NULL, "
        str += "    [ForecastCASaleDepExp] MONEY NOT NULL, "
        str += "    [DepreciationRate] NVARCHAR(1) NOT NULL, "
        str += "    [ForecastDepreciationRate] NVARCHAR(1) NOT NULL, "
        str += "    [AccountingMethod] NVARCHAR(1) NOT NULL, "
        str += "    [NetSelfEmpIncome] MONEY NOT NULL, "
        str += "    [T4GrossIncome] MONEY NOT NULL, "
        str += "    [CPPIncome] MONEY NOT NULL, "
        str += "    [OASIncome] MONEY NOT NULL, "
        str += "    [OASIncomeTaxDeducted] MONEY NOT NULL, "
        str += "    [Dividends] MONEY NOT NULL, "
        str += "    [Interest] MONEY NOT NULL, "
        str += "    [TaxableEligibleCapitalGains] MONEY NOT NULL, "
        str += "    [NetRentalIncome] MONEY NOT NULL, "
        str += "    [NetMiscTaxableIncome] MONEY NOT NULL, "
        str += "    [T4CPPContributions] MONEY NOT NULL, "
        str += "    [T4UnionDues] MONEY NOT NULL, "
        str += "    [T4CharitableDonations] MONEY NOT NULL, "
        str += "    [T4IncomeTaxDeductions] MONEY NOT NULL, "
        str += "    [CapitalGainExemptionUsed] MONEY NOT NULL, "
        str += "    [RRSPIncome] MONEY NOT NULL, "
        str += "    [ForecastRRSPIncome] MONEY NOT NULL, "
        str += "    [PrepaidTaxes] MONEY NOT NULL, "
        str += "    [TotalCapitalGainLoss] MONEY NOT NULL, "
        str += "    [CapitalLossThisYear] MONEY NOT NULL, "
        str += "    [CapitalLossNextYear] MONEY NOT NULL, "
        str += "    [PensionIncomeQual] MONEY NOT NULL, "
        str += "    [PensionIncomeNonQual] MONEY NOT NULL, "
        str += "    [OtherIncome] MONEY NOT NULL, "
        str += "    [TotalIncome] MONEY NOT NULL, "
        str += "    [RRSPContributions] MONEY NOT NULL, "
        str += "    [ForecastRRSPContributions] MONEY NOT NULL, "
        str += "    [EarnedIncomeLastYear] MONEY NOT NULL, "
        str += "    [T4PensionAdjustment] MONEY NOT NULL, "
        str += "    [UnusedRRSPContributions] MONEY NOT NULL, "
        str += "    [RRSPContributionsUnclaimed] MONEY NOT NULL, "
        str += "    [RRSPContributionsClaimed] MONEY NOT NULL, "
        str += "    [UnionDues] MONEY NOT NULL, "
        str += "    [ChildCareExp] MONEY NOT NULL, "
        str += "    [CarryingCharges] MONEY NOT NULL, "
        str += "    [SocialBenefitsRepaidOAS] MONEY NOT NULL, "
        str += "    [TotalSocialBenefitsRepaid] MONEY NOT NULL, "
        str += "    [OtherTaxDeductions] MONEY NOT NULL, "
        str += "    [TotalOtherDeductions] MONEY NOT NULL, "
        str += "    [NetIncome] MONEY NOT NULL, "
        str += "    [AvailableCGDeduction] MONEY NOT NULL, "
        str += "    [CGDeduction] MONEY NOT NULL, "
        str += "    [OtherRefundableDeductions] MONEY NOT NULL, "
        str += "    [TaxableIncome] MONEY NOT NULL, "
        str += "    [SpouseNetIncome] MONEY NOT NULL, "
        str += "    [TuitionFees] MONEY NOT NULL, "
        str += "    [MonthsFullTimeAtSchool] INT NOT NULL, "
        str += "    [MonthsPartTimeAtSchool] INT NOT NULL, "
        str += "    [OtherCharitableDonations] MONEY NOT NULL, "
        str += "    [TotalMedicalExpenses] MONEY NOT NULL, "
        str += "    [DisabilityAmount] MONEY NOT NULL, "
        str += "    [CPPOverpayment] MONEY NOT NULL, "
        str += "    [CPPPayable] MONEY NOT NULL, "
        str += "    [ClaimableTuitionFees] MONEY NOT NULL, "
        str += "    [AllowableMedicalExp] MONEY NOT NULL, "
        str += "    [OtherNonRefundableCredits] MONEY NOT NULL, "
        str += "    [AllowableCharitableDonations] MONEY NOT NULL, "
        str += "    [TotalNonRefundableCredits] MONEY NOT NULL, "
        str += "    [FederalDividendTaxCredit] MONEY NOT NULL, "
        str += "    [BasicFederalTax] MONEY NOT NULL, "
        str += "    [FederalPoliticalContribution] MONEY NOT NULL, "
        str += "    [InvestmentTaxCredit] MONEY NOT NULL, "
        str += "    [OtherFederalCredits] MONEY NOT NULL, "
        str += "    [TotalLessOtherFederalCredits] MONEY NOT NULL, "
        str += "    [FederalIndividualSurtax] MONEY NOT NULL, "
        str += "    [ProvincialTaxCreditsRebates] MONEY NOT NULL, "
        str += "    [NetProvincialTaxPayable] MONEY NOT NULL, "
        str += "    [CPPPayableSocialBenefitsRepayment] MONEY NOT NULL, "
        str += "    [TotalTaxesPayable] MONEY NOT NULL, "
        str += "    [TotalPrepaidTaxes] MONEY NOT NULL, "
        str += "    [TotalOverpayments] MONEY NOT NULL, "
        str += "    [TotalOtherCredits] MONEY NOT NULL, "
        str += "    [BalanceDue] MONEY NOT NULL, "
        str += "    [EIBenefits] MONEY NOT NULL, "
        str += "    [T4EIContributions] MONEY NOT NULL, "
        str += "    [SocialBenefitsRepaidEI] MONEY NOT NULL, "
        str += "    [EICalculatedOverpayment] MONEY NOT NULL, "
        str += "    [TotalFedNonRefundableCredits] MONEY NOT NULL, "
        str += "    [TotalProvNonRefundableCredits] MONEY NOT NULL, "
        str += "    [QuebecAbatement] MONEY NOT NULL, "
        str += "    [NumberOfDependants] INT NOT NULL, "
        str += "    [HealthServicesFundDue] MONEY NOT NULL, "
        str += "    [PrescriptionDrugPlanPremium] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_TaxForecasterSettings] PRIMARY KEY ([TaxForecasterID]), "
        str += "CONSTRAINT [UN_TaxForecasterSettings_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Both GSTRemittanceID and PSTRemittanceID in TransactionDetails point at this table.
        ' TaxRemittanceNumber has no UNIQUE constraint, and TransactionID may be NULL.
        str = "CREATE TABLE [TaxRemittances] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TaxRemittanceID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TaxRemittanceNumber] INT NOT NULL, "
        str += "    [StartDate] DATETIME NOT NULL, "
        str += "    [StopDate] DATETIME NOT NULL, "
        str += "    [RemittanceType] INT NOT NULL, "
        str += "    [TransactionID] UNIQUEIDENTIFIER, "
        str += "CONSTRAINT [PK_TaxRemittances] PRIMARY KEY ([TaxRemittanceID]), "
        str += "CONSTRAINT [UN_TaxRemittances_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' Keyed by (TransactionDetailID, CommodityID), so a commodity is attached to a detail line
        ' at most once. CropYear is a plain INT with no range check.
        str = "CREATE TABLE [TransactionCommodities] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CommodityID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CropYear] INT NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_TransactionCommodities] PRIMARY KEY ([TransactionDetailID],[CommodityID]), "
        str += "CONSTRAINT [UN_TransactionCommodities_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_TransactionCommodities_TransactionDetailID_CommodityID] UNIQUE ([TransactionDetailID], [CommodityID])); "
        obj.Execute(str)

        ' UN_TransactionDetails_TransactionID_DetailRowOrder makes DetailRowOrder a position
        ' within its transaction: orders 0, 1 and 2 in one transaction are fine, but a second line
        ' with order 1 is rejected. Code that swaps two lines' orders one row at a time hits that
        ' constraint at the intermediate step. DetailRowParentID and
        ' TransactionDetailIDBeingReversed point back into this table, so a parent or reversed
        ' line must be inserted first.
        str = "CREATE TABLE [TransactionDetails] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailType] NVARCHAR(10) NOT NULL, "
        str += "    [AccountID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ContactID] UNIQUEIDENTIFIER, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [Quantity] NUMERIC(12,3) NOT NULL, "
        str += "    [QuantityLabel] NVARCHAR(10) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        ' Amount, GSTAmount and PSTAmount each have a Screen counterpart, and PSTUsed has
        ' ScreenPSTUsed. The schema stores both values side by side, and no constraint relates
        ' them.
        str += "    [ScreenAmount] MONEY NOT NULL, "
        str += "    [GSTAmount] MONEY NOT NULL, "
        str += "    [ScreenGSTAmount] MONEY NOT NULL, "
        str += "    [PSTAmount] MONEY NOT NULL, "
        str += "    [ScreenPSTAmount] MONEY NOT NULL, "
        str += "    [PSTUsed] NVARCHAR(10) NOT NULL, "
        str += "    [ScreenPSTUsed] NVARCHAR(10) NOT NULL, "
        str += "    [ScreenPSTChecked] BIT NOT NULL, "
        str += "    [GSTUsed] NVARCHAR(10) NOT NULL, "
        str += "    [TaxCode] NVARCHAR(10), "
        str += "    [DetailRowOrder] INT NOT NULL, "
        str += "    [DetailRowGroup] INT NOT NULL, "
        str += "    [DetailRowParentID] UNIQUEIDENTIFIER, "
        str += "    [DetailRowType] NVARCHAR(10) NOT NULL, "
        str += "    [GSTRemittanceID] UNIQUEIDENTIFIER, "
        str += "    [PSTRemittanceID] UNIQUEIDENTIFIER, "
        ' [Column] has the same type as in BankRecDetails and OldBankRecTransactionDetails.
        ' ItemClearedOnBankRec matches the text column in OldBankRecTransactionDetails, not the
        ' BIT ItemCleared of BankRecDetails.
        str += "    [Column] NVARCHAR(10) NOT NULL, "
        str += "    [CapitalAssetID] UNIQUEIDENTIFIER, "
        str += "    [InventoryTransactionType] NVARCHAR(10), "
        str += "    [AgriStabilityCommodityID] UNIQUEIDENTIFIER, "
        str += "    [TransactionDetailIDBeingReversed] UNIQUEIDENTIFIER, "
        str += "    [TransactionIDBeingPaidOff] UNIQUEIDENTIFIER, "
        str += "    [ItemClearedOnBankRec] NVARCHAR(10) NOT NULL, "
        str += "CONSTRAINT [PK_TransactionDetails] PRIMARY KEY ([TransactionDetailID]), "
        str += "CONSTRAINT [UN_TransactionDetails_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_TransactionDetails_TransactionID_DetailRowOrder] UNIQUE ([TransactionID], [DetailRowOrder])); "
        obj.Execute(str)

        ' AuditNumber is an INT with a UNIQUE constraint and no IDENTITY, so the caller must
        ' choose a number not yet used, and a duplicate fails the insert.
        ' TransactionIDBeingReversed refers back into this table. InternalNotes and ExternalNotes
        ' are NTEXT NOT NULL, and GSTRate and PSTRate use the NUMERIC(6,5) type also used in
        ' BusinessInformation.
        str = "CREATE TABLE [Transactions] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [DateCreated] DATETIME NOT NULL, "
        str += "    [AuditNumber] INT NOT NULL, "
        str += "    [TransactionDate] DATETIME NOT NULL, "
        str += "    [TransactionType] NVARCHAR(10) NOT NULL, "
        str += "    [IsOpeningBalance] BIT NOT NULL, "
        str += "    [IsFullyEditable] BIT NOT NULL, "
        str += "    [WasAddedByAccountant] BIT NOT NULL, "
        str += "    [Reference] NVARCHAR(20) NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "    [TransactionIDBeingReversed] UNIQUEIDENTIFIER, "
        str += "    [IsCash] BIT NOT NULL, "
        str += "    [IsCheque] BIT NOT NULL, "
        str += "    [IsCreditCard] BIT NOT NULL, "
        str += "    [IsCharge] BIT NOT NULL, "
        str += "    [NameAndAddress] NVARCHAR(240) NOT NULL, "
        str += "    [PSAContactID] UNIQUEIDENTIFIER, "
        str += "    [GSTRate] NUMERIC(6,5) NOT NULL, "
        str += "    [PSTRate] NUMERIC(6,5) NOT NULL, "
        str += "    [PSTBasis] NVARCHAR(10) NOT NULL, "
        str += "    [PSTDetail] NVARCHAR(10) NOT NULL, "
        str += "    [SoftwareVersionEnteredWith] INT NOT NULL, "
        str += "    [InternalNotes] NTEXT NOT NULL, "
        str += "    [ExternalNotes] NTEXT NOT NULL, "
        str += "    [ScreenEnteredWith] NVARCHAR(10) NOT NULL, "
        str += "    [RemittanceType] NVARCHAR(10), "
        str += "    [PrintChecked] BIT NOT NULL, "
        str += "    [HasBeenPrinted] BIT NOT NULL, "
        str += "CONSTRAINT [PK_Transactions] PRIMARY KEY ([TransactionID]), "
        str += "CONSTRAINT [UN_Transactions_RowID] UNIQUE ([RowID]), "
        str += "CONSTRAINT [UN_Transactions_AuditNumber] UNIQUE ([AuditNumber])); "
        obj.Execute(str)

        ' Reached only when every Execute call above has returned; the value reflects nothing
        ' Execute produced.
        Return True

    End Function

    ''' <summary>
    ''' Adds every foreign key with ALTER TABLE, after CreateTables has made all the tables. Each
    ''' constraint points at the primary key column of its target, which meets SQL Server's rule
    ''' that a referenced column have a PRIMARY KEY or UNIQUE constraint. No ON DELETE or ON UPDATE
    ''' clause is given, so the default NO ACTION applies: deleting a referenced row fails while any
    ''' row still names it. Adding a constraint fails if data already present breaks it.
    ''' </summary>
    Public Shared Function CreateForeignKeys(ByVal obj As clsDbHelper) As Boolean

        Dim str As String

        ' The blocks follow the same table order as CreateTables. Because every table already
        ' exists at this point, that order carries no dependency, and a block can be moved or
        ' added anywhere in the method.
        str = "ALTER TABLE [AccountComparisonReportCategories] ADD CONSTRAINT [FK_AccountComparisonReportCategories_MapID] "
        str += "    FOREIGN KEY ([MapID]) REFERENCES [AccountComparisonReportMaps] ([MapID]); "
        obj.Execute(str)

        ' AccountComparisonReportData has two outgoing keys, one to its category and one to
        ' Accounts, so a data row needs both targets to exist.
        str = "ALTER TABLE [AccountComparisonReportData] ADD CONSTRAINT [FK_AccountComparisonReportData_CategoryID] "
        str += "    FOREIGN KEY ([CategoryID]) REFERENCES [AccountComparisonReportCategories] ([CategoryID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AccountComparisonReportData] ADD CONSTRAINT [FK_AccountComparisonReportData_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AccountFairMarketValues] ADD CONSTRAINT [FK_AccountFairMarketValues_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' The four self-references on Accounts let an account name other accounts of the same
        ' table. The columns are nullable, so an account with NULL ParentAccountID passes. An
        ' account that names another must be inserted after it, and the named account cannot be
        ' deleted while anything still points at it.
        str = "ALTER TABLE [Accounts] ADD CONSTRAINT [FK_Accounts_ParentAccountID] "
        str += "    FOREIGN KEY ([ParentAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Accounts] ADD CONSTRAINT [FK_Accounts_InventoryAccountID] "
        str += "    FOREIGN KEY ([InventoryAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Accounts] ADD CONSTRAINT [FK_Accounts_InventoryAdjustmentAccountID] "
        str += "    FOREIGN KEY ([InventoryAdjustmentAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Accounts] ADD CONSTRAINT [FK_Accounts_PersonalAccountID] "
        str += "    FOREIGN KEY ([PersonalAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' T2042Codes and T1163Codes are created after Accounts in CreateTables, which causes no
        ' problem because the constraint is only added here, after all tables exist.
        str = "ALTER TABLE [Accounts] ADD CONSTRAINT [FK_Accounts_T2042CodeID] "
        str += "    FOREIGN KEY ([T2042CodeID]) REFERENCES [T2042Codes] ([T2042CodeID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Accounts] ADD CONSTRAINT [FK_Accounts_T1163CodeID] "
        str += "    FOREIGN KEY ([T1163CodeID]) REFERENCES [T1163Codes] ([T1163CodeID]); "
        obj.Execute(str)

        ' AgriStabilityAcresPlanted links to a commodity, an account and a fiscal year. The first
        ' two columns are nullable, so those checks apply only when a value is set.
        str = "ALTER TABLE [AgriStabilityAcresPlanted] ADD CONSTRAINT [FK_AgriStabilityAcresPlanted_AgriStabilityCommodityID] "
        str += "    FOREIGN KEY ([AgriStabilityCommodityID]) REFERENCES [AgriStabilityCommodities] ([AgriStabilityCommodityID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AgriStabilityAcresPlanted] ADD CONSTRAINT [FK_AgriStabilityAcresPlanted_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AgriStabilityAcresPlanted] ADD CONSTRAINT [FK_AgriStabilityAcresPlanted_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AgriStabilityAcresUnharvested] ADD CONSTRAINT [FK_AgriStabilityAcresUnharvested_AgriStabilityCommodityID] "
        str += "    FOREIGN KEY ([AgriStabilityCommodityID]) REFERENCES [AgriStabilityCommodities] ([AgriStabilityCommodityID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AgriStabilityAcresUnharvested] ADD CONSTRAINT [FK_AgriStabilityAcresUnharvested_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        ' A detail line referenced here cannot be deleted from TransactionDetails until this row
        ' is removed first.
        str = "ALTER TABLE [AgriStabilityPEIPerishableSales] ADD CONSTRAINT [FK_AgriStabilityPEIPerishableSales_TransactionDetailID] "
        str += "    FOREIGN KEY ([TransactionDetailID]) REFERENCES [TransactionDetails] ([TransactionDetailID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AgriStabilityPEIPerishableSales] ADD CONSTRAINT [FK_AgriStabilityPEIPerishableSales_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AgriStabilityPEIResaleAccounts] ADD CONSTRAINT [FK_AgriStabilityPEIResaleAccounts_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [AgriStabilityPEIResaleAccounts] ADD CONSTRAINT [FK_AgriStabilityPEIResaleAccounts_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        ' BankRecDetails needs its BankRecs parent, and its nullable TransactionDetailID link is
        ' checked only when set.
        str = "ALTER TABLE [BankRecDetails] ADD CONSTRAINT [FK_BankRecDetails_BankRecID] "
        str += "    FOREIGN KEY ([BankRecID]) REFERENCES [BankRecs] ([BankRecID]); "
        obj.Execute(str)

        str = "ALTER TABLE [BankRecDetails] ADD CONSTRAINT [FK_BankRecDetails_TransactionDetailID] "
        str += "    FOREIGN KEY ([TransactionDetailID]) REFERENCES [TransactionDetails] ([TransactionDetailID]); "
        obj.Execute(str)

        ' Both bank reconciliation tables name their account through the Accounts key, so any row
        ' in Accounts passes the check; the schema does not restrict which kind of account is
        ' used.
        str = "ALTER TABLE [BankRecs] ADD CONSTRAINT [FK_BankRecs_BankAccountID] "
        str += "    FOREIGN KEY ([BankAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [BankRecSettings] ADD CONSTRAINT [FK_BankRecSettings_BankAccountID] "
        str += "    FOREIGN KEY ([BankAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' BenchmarkingSettings has two links: the required fiscal year and the nullable
        ' Commodities entry.
        str = "ALTER TABLE [BenchmarkingSettings] ADD CONSTRAINT [FK_BenchmarkingSettings_ProductionUnitCostingFiscalYearID] "
        str += "    FOREIGN KEY ([ProductionUnitCostingFiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        str = "ALTER TABLE [BenchmarkingSettings] ADD CONSTRAINT [FK_BenchmarkingSettings_CostOfProductionCommodityID] "
        str += "    FOREIGN KEY ([CostOfProductionCommodityID]) REFERENCES [Commodities] ([CommodityID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Benefits] ADD CONSTRAINT [FK_Benefits_ExpenseAccountID] "
        str += "    FOREIGN KEY ([ExpenseAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' Budget rows need both their fiscal year and their account to exist.
        str = "ALTER TABLE [Budget] ADD CONSTRAINT [FK_Budget_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Budget] ADD CONSTRAINT [FK_Budget_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' CurrentFiscalYearID is NOT NULL, so the FiscalYears row must be inserted before
        ' BusinessInformation, and that year cannot be deleted while this row names it.
        str = "ALTER TABLE [BusinessInformation] ADD CONSTRAINT [FK_BusinessInformation_CurrentFiscalYearID] "
        str += "    FOREIGN KEY ([CurrentFiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        ' CapitalAssetFairMarketValues depends on CapitalAssets, which in turn depends on
        ' CCASchedule. Inserts therefore go CCASchedule, CapitalAssets, then values, and deletes
        ' go the other way.
        str = "ALTER TABLE [CapitalAssetFairMarketValues] ADD CONSTRAINT [FK_CapitalAssetFairMarketValues_CapitalAssetID] "
        str += "    FOREIGN KEY ([CapitalAssetID]) REFERENCES [CapitalAssets] ([CapitalAssetID]); "
        obj.Execute(str)

        str = "ALTER TABLE [CapitalAssets] ADD CONSTRAINT [FK_CapitalAssets_CCAScheduleID] "
        str += "    FOREIGN KEY ([CCAScheduleID]) REFERENCES [CCASchedule] ([CCAScheduleID]); "
        obj.Execute(str)

        str = "ALTER TABLE [CapitalAssets] ADD CONSTRAINT [FK_CapitalAssets_PersonalDrawingAccountID] "
        str += "    FOREIGN KEY ([PersonalDrawingAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' CashFlow's AccountID is nullable, so rows with NULL there pass this foreign key without
        ' a check.
        str = "ALTER TABLE [CashFlow] ADD CONSTRAINT [FK_CashFlow_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        str = "ALTER TABLE [CashFlow] ADD CONSTRAINT [FK_CashFlow_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [CashFlowBeginningCash] ADD CONSTRAINT [FK_CashFlowBeginningCash_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        ' Both CCASchedule account links are required, and CCAScheduleYears below needs both its
        ' schedule and its fiscal year.
        str = "ALTER TABLE [CCASchedule] ADD CONSTRAINT [FK_CCASchedule_BookValueAccountID] "
        str += "    FOREIGN KEY ([BookValueAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [CCASchedule] ADD CONSTRAINT [FK_CCASchedule_AccumulatedDepreciationAccountID] "
        str += "    FOREIGN KEY ([AccumulatedDepreciationAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [CCAScheduleYears] ADD CONSTRAINT [FK_CCAScheduleYears_CCAScheduleID] "
        str += "    FOREIGN KEY ([CCAScheduleID]) REFERENCES [CCASchedule] ([CCAScheduleID]); "
        obj.Execute(str)

        str = "ALTER TABLE [CCAScheduleYears] ADD CONSTRAINT [FK_CCAScheduleYears_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        ' The four Deductions account links are all nullable, and each one is checked separately
        ' against Accounts.
        str = "ALTER TABLE [Deductions] ADD CONSTRAINT [FK_Deductions_EmployerShareExpenseAccountID] "
        str += "    FOREIGN KEY ([EmployerShareExpenseAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Deductions] ADD CONSTRAINT [FK_Deductions_LiabilityAccountID] "
        str += "    FOREIGN KEY ([LiabilityAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Deductions] ADD CONSTRAINT [FK_Deductions_ExpenseAccountID] "
        str += "    FOREIGN KEY ([ExpenseAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Deductions] ADD CONSTRAINT [FK_Deductions_IncomeAccountID] "
        str += "    FOREIGN KEY ([IncomeAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' The employee link tables reference both sides: Employees plus Benefits, Deductions or
        ' PayTypes. Deleting an employee therefore requires removing these link rows, and the
        ' employee's PayCheques, first.
        str = "ALTER TABLE [EmployeeBenefits] ADD CONSTRAINT [FK_EmployeeBenefits_EmployeeID] "
        str += "    FOREIGN KEY ([EmployeeID]) REFERENCES [Employees] ([EmployeeID]); "
        obj.Execute(str)

        str = "ALTER TABLE [EmployeeBenefits] ADD CONSTRAINT [FK_EmployeeBenefits_BenefitID] "
        str += "    FOREIGN KEY ([BenefitID]) REFERENCES [Benefits] ([BenefitID]); "
        obj.Execute(str)

        str = "ALTER TABLE [EmployeeDeductions] ADD CONSTRAINT [FK_EmployeeDeductions_EmployeeID] "
        str += "    FOREIGN KEY ([EmployeeID]) REFERENCES [Employees] ([EmployeeID]); "
        obj.Execute(str)

        str = "ALTER TABLE [EmployeeDeductions] ADD CONSTRAINT [FK_EmployeeDeductions_DeductionID] "
        str += "    FOREIGN KEY ([DeductionID]) REFERENCES [Deductions] ([DeductionID]); "
        obj.Execute(str)

        str = "ALTER TABLE [EmployeePayTypes] ADD CONSTRAINT [FK_EmployeePayTypes_EmployeeID] "
        str += "    FOREIGN KEY ([EmployeeID]) REFERENCES [Employees] ([EmployeeID]); "
        obj.Execute(str)

        str = "ALTER TABLE [EmployeePayTypes] ADD CONSTRAINT [FK_EmployeePayTypes_PayTypeID] "
        str += "    FOREIGN KEY ([PayTypeID]) REFERENCES [PayTypes] ([PayTypeID]); "
        obj.Execute(str)

        ' This is the only foreign key declared on Employees.
        str = "ALTER TABLE [Employees] ADD CONSTRAINT [FK_Employees_VacationPayExpenseAccountID] "
        str += "    FOREIGN KEY ([VacationPayExpenseAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' EnterpriseSplits ties each row to an account and an enterprise, and both must exist.
        str = "ALTER TABLE [EnterpriseSplits] ADD CONSTRAINT [FK_EnterpriseSplits_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [EnterpriseSplits] ADD CONSTRAINT [FK_EnterpriseSplits_EnterpriseID] "
        str += "    FOREIGN KEY ([EnterpriseID]) REFERENCES [Enterprises] ([EnterpriseID]); "
        obj.Execute(str)

        ' In the FMPRO tables only the account, contact and transaction columns are checked.
        ' FMPRODatabaseID, FMPROCropID and FMPRORowID are never linked to any table here.
        str = "ALTER TABLE [FMPROImportAccountSettings] ADD CONSTRAINT [FK_FMPROImportAccountSettings_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' An import record keeps its Transactions row from being deleted until the record itself
        ' is removed.
        str = "ALTER TABLE [FMPROImportRecords] ADD CONSTRAINT [FK_FMPROImportRecords_TransactionID] "
        str += "    FOREIGN KEY ([TransactionID]) REFERENCES [Transactions] ([TransactionID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_ContactID] "
        str += "    FOREIGN KEY ([ContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        ' Each optional account column of FMPROImportSaleSettings gets its own constraint, so any
        ' one of them can be NULL independently of the others.
        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleDeduction1AccountID] "
        str += "    FOREIGN KEY ([SaleDeduction1AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleDeduction2AccountID] "
        str += "    FOREIGN KEY ([SaleDeduction2AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleDeduction3AccountID] "
        str += "    FOREIGN KEY ([SaleDeduction3AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleDeduction4AccountID] "
        str += "    FOREIGN KEY ([SaleDeduction4AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleDeduction5AccountID] "
        str += "    FOREIGN KEY ([SaleDeduction5AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleDeduction6AccountID] "
        str += "    FOREIGN KEY ([SaleDeduction6AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleRebate1AccountID] "
        str += "    FOREIGN KEY ([SaleRebate1AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_SaleRebate2AccountID] "
        str += "    FOREIGN KEY ([SaleRebate2AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [FMPROImportSaleSettings] ADD CONSTRAINT [FK_FMPROImportSaleSettings_InventoryAdjustmentAccountID] "
        str += "    FOREIGN KEY ([InventoryAdjustmentAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' Eleven constraints, one per required account column of MandatoryAccountSettings.
        ' Together they keep every one of those accounts from being deleted while the settings row
        ' exists.
        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_RetainedEarningsAccountID] "
        str += "    FOREIGN KEY ([RetainedEarningsAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_CurrentEarningsAccountID] "
        str += "    FOREIGN KEY ([CurrentEarningsAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_CapitalGainsAccountID] "
        str += "    FOREIGN KEY ([CapitalGainsAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_CapitalLossAccountID] "
        str += "    FOREIGN KEY ([CapitalLossAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_GSTReceivedAccountID] "
        str += "    FOREIGN KEY ([GSTReceivedAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_GSTPaidAccountID] "
        str += "    FOREIGN KEY ([GSTPaidAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_PSTReceivedAccountID] "
        str += "    FOREIGN KEY ([PSTReceivedAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_PSTPaidAccountID] "
        str += "    FOREIGN KEY ([PSTPaidAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_AccountsReceivableAccountID] "
        str += "    FOREIGN KEY ([AccountsReceivableAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_AccountsPayableAccountID] "
        str += "    FOREIGN KEY ([AccountsPayableAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MandatoryAccountSettings] ADD CONSTRAINT [FK_MandatoryAccountSettings_DepreciationExpenseAccountID] "
        str += "    FOREIGN KEY ([DepreciationExpenseAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' A memorized detail line needs its parent memorized transaction and its account, while
        ' ContactID is checked only when set.
        str = "ALTER TABLE [MemorizedTransactionDetails] ADD CONSTRAINT [FK_MemorizedTransactionDetails_MemorizedTransactionID] "
        str += "    FOREIGN KEY ([MemorizedTransactionID]) REFERENCES [MemorizedTransactions] ([MemorizedTransactionID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MemorizedTransactionDetails] ADD CONSTRAINT [FK_MemorizedTransactionDetails_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MemorizedTransactionDetails] ADD CONSTRAINT [FK_MemorizedTransactionDetails_ContactID] "
        str += "    FOREIGN KEY ([ContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        ' All three links of MemorizedTransactions are nullable, so each check applies only to a
        ' value that is set; ContactID and PSAContactID may name the same contact.
        str = "ALTER TABLE [MemorizedTransactions] ADD CONSTRAINT [FK_MemorizedTransactions_BankAccountID] "
        str += "    FOREIGN KEY ([BankAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MemorizedTransactions] ADD CONSTRAINT [FK_MemorizedTransactions_ContactID] "
        str += "    FOREIGN KEY ([ContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [MemorizedTransactions] ADD CONSTRAINT [FK_MemorizedTransactions_PSAContactID] "
        str += "    FOREIGN KEY ([PSAContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        ' The old bank reconciliation details depend on their parent and on Accounts.
        str = "ALTER TABLE [OldBankRecTransactionDetails] ADD CONSTRAINT [FK_OldBankRecTransactionDetails_OldTransactionID] "
        str += "    FOREIGN KEY ([OldTransactionID]) REFERENCES [OldBankRecTransactions] ([OldTransactionID]); "
        obj.Execute(str)

        str = "ALTER TABLE [OldBankRecTransactionDetails] ADD CONSTRAINT [FK_OldBankRecTransactionDetails_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [OptionalMandatoryInventoryAdjustments] ADD CONSTRAINT [FK_OptionalMandatoryInventoryAdjustments_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        ' PayChequeDetails needs its PayCheques parent. The pay type, benefit, deduction and
        ' remittance links are nullable and are checked one by one.
        str = "ALTER TABLE [PayChequeDetails] ADD CONSTRAINT [FK_PayChequeDetails_PayChequeID] "
        str += "    FOREIGN KEY ([PayChequeID]) REFERENCES [PayCheques] ([PayChequeID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayChequeDetails] ADD CONSTRAINT [FK_PayChequeDetails_PayTypeID] "
        str += "    FOREIGN KEY ([PayTypeID]) REFERENCES [PayTypes] ([PayTypeID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayChequeDetails] ADD CONSTRAINT [FK_PayChequeDetails_BenefitID] "
        str += "    FOREIGN KEY ([BenefitID]) REFERENCES [Benefits] ([BenefitID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayChequeDetails] ADD CONSTRAINT [FK_PayChequeDetails_DeductionID] "
        str += "    FOREIGN KEY ([DeductionID]) REFERENCES [Deductions] ([DeductionID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayChequeDetails] ADD CONSTRAINT [FK_PayChequeDetails_PayrollRemittanceID] "
        str += "    FOREIGN KEY ([PayrollRemittanceID]) REFERENCES [PayrollRemittances] ([PayrollRemittanceID]); "
        obj.Execute(str)

        ' EmployeeID is required, so every cheque needs an existing employee.
        str = "ALTER TABLE [PayCheques] ADD CONSTRAINT [FK_PayCheques_EmployeeID] "
        str += "    FOREIGN KEY ([EmployeeID]) REFERENCES [Employees] ([EmployeeID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayCheques] ADD CONSTRAINT [FK_PayCheques_TransactionID] "
        str += "    FOREIGN KEY ([TransactionID]) REFERENCES [Transactions] ([TransactionID]); "
        obj.Execute(str)

        ' A self-reference: a reversing cheque names the cheque it reverses, and that cheque
        ' cannot be deleted while the reversal exists.
        str = "ALTER TABLE [PayCheques] ADD CONSTRAINT [FK_PayCheques_PayChequeIDBeingReversed] "
        str += "    FOREIGN KEY ([PayChequeIDBeingReversed]) REFERENCES [PayCheques] ([PayChequeID]); "
        obj.Execute(str)

        ' PayCheques and PayChequeDetails both reference PayrollRemittances, so a remittance row
        ' cannot be deleted while any cheque or detail line still names it.
        str = "ALTER TABLE [PayCheques] ADD CONSTRAINT [FK_PayCheques_WCBPayrollRemittanceID] "
        str += "    FOREIGN KEY ([WCBPayrollRemittanceID]) REFERENCES [PayrollRemittances] ([PayrollRemittanceID]); "
        obj.Execute(str)

        ' Transactions is referenced from PayrollRemittances, PayCheques, TaxRemittances,
        ' FMPROImportRecords, TransactionDetails and itself, so a reference from any of these
        ' blocks deleting a transaction row.
        str = "ALTER TABLE [PayrollRemittances] ADD CONSTRAINT [FK_PayrollRemittances_TransactionID] "
        str += "    FOREIGN KEY ([TransactionID]) REFERENCES [Transactions] ([TransactionID]); "
        obj.Execute(str)

        ' The eight PayrollSettings links all come from NOT NULL columns: five go to Accounts and
        ' three to Contacts.
        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_ChequingAccountID] "
        str += "    FOREIGN KEY ([ChequingAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_VacationPayLiabilityAccountID] "
        str += "    FOREIGN KEY ([VacationPayLiabilityAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_AdvancesAccountID] "
        str += "    FOREIGN KEY ([AdvancesAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_HSFAccountID] "
        str += "    FOREIGN KEY ([HSFAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_WCBAccountID] "
        str += "    FOREIGN KEY ([WCBAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_CRARemittanceContactID] "
        str += "    FOREIGN KEY ([CRARemittanceContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_QuebecRemittanceContactID] "
        str += "    FOREIGN KEY ([QuebecRemittanceContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [PayrollSettings] ADD CONSTRAINT [FK_PayrollSettings_WCBRemittanceContactID] "
        str += "    FOREIGN KEY ([WCBRemittanceContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        ' ExpenseAccountID on PayTypes is required, so this check applies to every pay type.
        str = "ALTER TABLE [PayTypes] ADD CONSTRAINT [FK_PayTypes_ExpenseAccountID] "
        str += "    FOREIGN KEY ([ExpenseAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' Preferences has nine links: the seven required ones and the two nullable template links
        ' further down.
        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_ChequingAccountID] "
        str += "    FOREIGN KEY ([ChequingAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_GSTReceivableContactID] "
        str += "    FOREIGN KEY ([GSTReceivableContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_GSTPayableContactID] "
        str += "    FOREIGN KEY ([GSTPayableContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_PSTReceivableContactID] "
        str += "    FOREIGN KEY ([PSTReceivableContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_PSTPayableContactID] "
        str += "    FOREIGN KEY ([PSTPayableContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_POSCashContactID] "
        str += "    FOREIGN KEY ([POSCashContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_POSBankAccountID] "
        str += "    FOREIGN KEY ([POSBankAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' The template links go to InvoiceTemplates and ChequeTemplates, so a template named by
        ' Preferences cannot be deleted.
        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_InvoiceTemplateID] "
        str += "    FOREIGN KEY ([InvoiceTemplateID]) REFERENCES [InvoiceTemplates] ([InvoiceTemplateID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Preferences] ADD CONSTRAINT [FK_Preferences_ChequeTemplateID] "
        str += "    FOREIGN KEY ([ChequeTemplateID]) REFERENCES [ChequeTemplates] ([ChequeTemplateID]); "
        obj.Execute(str)

        ' The report filter tables check only the account or enterprise side; the INT ReportFilter
        ' column has no target table.
        str = "ALTER TABLE [ReportFilterAccounts] ADD CONSTRAINT [FK_ReportFilterAccounts_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [ReportFilterEnterprises] ADD CONSTRAINT [FK_ReportFilterEnterprises_EnterpriseID] "
        str += "    FOREIGN KEY ([EnterpriseID]) REFERENCES [Enterprises] ([EnterpriseID]); "
        obj.Execute(str)

        ' TaxForecasterSettings needs an existing fiscal year for every row.
        str = "ALTER TABLE [TaxForecasterSettings] ADD CONSTRAINT [FK_TaxForecasterSettings_FiscalYearID] "
        str += "    FOREIGN KEY ([FiscalYearID]) REFERENCES [FiscalYears] ([FiscalYearID]); "
        obj.Execute(str)

        ' Both the GST and the PST link in TransactionDetails below also point at TaxRemittances,
        ' so one remittance row can be referenced from either column.
        str = "ALTER TABLE [TaxRemittances] ADD CONSTRAINT [FK_TaxRemittances_TransactionID] "
        str += "    FOREIGN KEY ([TransactionID]) REFERENCES [Transactions] ([TransactionID]); "
        obj.Execute(str)

        ' TransactionCommodities needs both its detail line and its commodity to exist.
        str = "ALTER TABLE [TransactionCommodities] ADD CONSTRAINT [FK_TransactionCommodities_TransactionDetailID] "
        str += "    FOREIGN KEY ([TransactionDetailID]) REFERENCES [TransactionDetails] ([TransactionDetailID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionCommodities] ADD CONSTRAINT [FK_TransactionCommodities_CommodityID] "
        str += "    FOREIGN KEY ([CommodityID]) REFERENCES [Commodities] ([CommodityID]); "
        obj.Execute(str)

        ' TransactionDetails links to its transaction, account, contact, parent detail, two tax
        ' remittances, capital asset, commodity, reversed detail and the transaction being paid
        ' off. Apart from TransactionID and AccountID, every one of these columns is nullable and
        ' is checked only when set.
        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_TransactionID] "
        str += "    FOREIGN KEY ([TransactionID]) REFERENCES [Transactions] ([TransactionID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_AccountID] "
        str += "    FOREIGN KEY ([AccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_ContactID] "
        str += "    FOREIGN KEY ([ContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        ' DetailRowParentID and TransactionDetailIDBeingReversed reference this same table. Within
        ' one save, the parent or reversed line has to be written before the line that names it.
        ' Deleting such a line requires deleting or clearing its dependents first.
        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_DetailRowParentID] "
        str += "    FOREIGN KEY ([DetailRowParentID]) REFERENCES [TransactionDetails] ([TransactionDetailID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_GSTRemittanceID] "
        str += "    FOREIGN KEY ([GSTRemittanceID]) REFERENCES [TaxRemittances] ([TaxRemittanceID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_PSTRemittanceID] "
        str += "    FOREIGN KEY ([PSTRemittanceID]) REFERENCES [TaxRemittances] ([TaxRemittanceID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_CapitalAssetID] "
        str += "    FOREIGN KEY ([CapitalAssetID]) REFERENCES [CapitalAssets] ([CapitalAssetID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_AgriStabilityCommodityID] "
        str += "    FOREIGN KEY ([AgriStabilityCommodityID]) REFERENCES [AgriStabilityCommodities] ([AgriStabilityCommodityID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_TransactionDetailIDBeingReversed] "
        str += "    FOREIGN KEY ([TransactionDetailIDBeingReversed]) REFERENCES [TransactionDetails] ([TransactionDetailID]); "
        obj.Execute(str)

        str = "ALTER TABLE [TransactionDetails] ADD CONSTRAINT [FK_TransactionDetails_TransactionIDBeingPaidOff] "
        str += "    FOREIGN KEY ([TransactionIDBeingPaidOff]) REFERENCES [Transactions] ([TransactionID]); "
        obj.Execute(str)

        ' Transactions references itself for reversals and references Contacts for PSAContactID;
        ' both columns are nullable.
        str = "ALTER TABLE [Transactions] ADD CONSTRAINT [FK_Transactions_TransactionIDBeingReversed] "
        str += "    FOREIGN KEY ([TransactionIDBeingReversed]) REFERENCES [Transactions] ([TransactionID]); "
        obj.Execute(str)

        str = "ALTER TABLE [Transactions] ADD CONSTRAINT [FK_Transactions_PSAContactID] "
        str += "    FOREIGN KEY ([PSAContactID]) REFERENCES [Contacts] ([ContactID]); "
        obj.Execute(str)

        ' As in CreateTables, True only means that every Execute call returned.
        Return True

    End Function

    ''' <summary>
    ''' Adds three non-unique indexes on TransactionDetails after the foreign keys. SQL Server
    ''' builds an index for each PRIMARY KEY and UNIQUE constraint but none for a FOREIGN KEY, so
    ''' lookups by CapitalAssetID, ContactID and TransactionIDBeingPaidOff get their own index here.
    ''' Other foreign key columns have none unless they lead a key or UNIQUE constraint. CREATE
    ''' INDEX fails if the table already has an index of the same name.
    ''' </summary>
    Public Shared Function CreateIndexes(ByVal obj As clsDbHelper) As Boolean

        Dim str As String

        ' All three indexed columns are nullable. NULLs are stored in the index like any other
        ' value, so rows without a capital asset, contact or paid-off transaction do not stop the
        ' index from being built.
        str = "CREATE INDEX [IN_TransactionDetails_CapitalAssetID] ON [TransactionDetails] "
        str += "    ([CapitalAssetID]);"
        obj.Execute(str)

        str = "CREATE INDEX [IN_TransactionDetails_ContactID] ON [TransactionDetails] "
        str += "    ([ContactID]);"
        obj.Execute(str)

        str = "CREATE INDEX [IN_TransactionDetails_TransactionIDBeingPaidOff] ON [TransactionDetails] "
        str += "    ([TransactionIDBeingPaidOff]);"
        obj.Execute(str)

        ' Returns True once the three statements have been issued, whatever Execute reported.
        Return True

    End Function

End Class

End Namespace
