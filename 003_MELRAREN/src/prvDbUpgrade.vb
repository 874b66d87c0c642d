Imports System.Data.SqlServerCe

''' <summary>
''' Brings a data file up to the schema this program reads (glbConstants.cniDbVersion). A file made by
''' AEDB (File > New, or the conversion of an older file) has prvDbCreate's schema, version 201304;
''' ConvertVersion adds what 202603 has beyond it, moves the values whose columns changed, drops the
''' columns that are gone and writes the new version number, all in one transaction: a file that
''' fails keeps its old schema and version.
''' </summary>
Friend Class prvDbUpgrade

    ''' <summary>
    ''' The oldest schema ConvertVersion accepts. A lower version number is refused before any
    ''' transaction is opened, so nothing in such a file is touched.
    ''' </summary>
    Private Const mcintVersion201304 As Integer = 201304

    ''' <summary>
    ''' Runs the steps from intFromVersion (SystemSettings.VersionNumber of the file open on obj) up
    ''' to cniDbVersion. A file already at cniDbVersion is left as it is. A version older than 201304
    ''' is not a file of this schema family and is refused. Returns False with the error in glbError.
    ''' Cached rows read before the upgrade are stale afterwards.
    ''' </summary>
    Public Shared Function ConvertVersion(ByVal obj As clsDbHelper, ByVal intFromVersion As Integer) As Boolean

        ' A file whose VersionNumber equals or exceeds cniDbVersion opens nothing, writes nothing
        ' and reports success. A file stamped with a newer number than this program knows is
        ' accepted unchanged in the same way.
        If intFromVersion >= cniDbVersion Then Return True
        ' Example: a from-version of 201212 stops here. 201304, or any number between it and
        ' cniDbVersion, goes on to the single step below, so every accepted version runs the same
        ' statements.
        If intFromVersion < mcintVersion201304 Then
            ' No exception exists on this path, so only the upgrade message is recorded. The
            ' caller reads it from glbError after getting False.
            glbError.SetError(utlMsgBase.Database.UpgradeError)
            Return False
        End If

        ' The Catch covers the transaction's creation and every statement of Upgrade202603. Any
        ' SQL error, such as a table that already exists or a constraint that is refused,
        ' therefore ends as False rather than reaching the caller as an exception.
        Try
            ' The Using ends the transaction on every path: after Commit when all succeeds, and
            ' without Commit when a statement throws or the early Return leaves.
            Using objTransaction As clsDbTransaction = obj.CreateTransaction()
                ' When no transaction is available, no statement runs and the file stays at its
                ' old version number.
                If objTransaction Is Nothing Then Return False

                ' The schema step comes before the version write. An exception anywhere in the
                ' step skips both SetVersionNumber and Commit, so the new number is never stored
                ' for a partly upgraded schema.
                Upgrade202603(obj)
                ' cniDbVersion itself is written, not the number of the step. After the commit the
                ' file reports exactly the version the early-return check above compares against.
                SetVersionNumber(obj, objTransaction, cniDbVersion)

                ' Reached only when every statement above has returned without throwing.
                objTransaction.Commit()
            End Using
            ' Reached only after the Using block has closed following a successful Commit.
            Return True
        Catch ex As Exception
            ' The exception is stored along with the upgrade message, so the detail of the failing
            ' statement is kept in glbError.
            glbError.SetError(ex, utlMsgBase.Database.UpgradeError)
            Return False
        End Try

    End Function

    ''' <summary>
    ''' The version is written in the same transaction as the schema changes.
    ''' </summary>
    Private Shared Sub SetVersionNumber(ByVal obj As clsDbHelper, ByVal objTransaction As clsDbTransaction, ByVal intVersion As Integer)
        ' There is no WHERE clause, so every row of SystemSettings gets the new number. The
        ' command is given objTransaction.Transaction, so the update commits or fails with that
        ' transaction.
        Using objCommand As New SqlCeCommand("UPDATE [SystemSettings] SET [VersionNumber] = @VersionNumber", obj.GetInnerConnection(), objTransaction.Transaction)
            ' Passed as an Int parameter, matching the integer version that ConvertVersion
            ' compares.
            objCommand.Parameters.Add("@VersionNumber", SqlDbType.Int).Value = intVersion
            objCommand.ExecuteNonQuery()
        End Using
    End Sub

    ''' <summary>
    ''' 201304 to 202603: seven new tables, new columns in eighteen tables, and the columns the
    ''' program no longer writes. One statement per Execute, as in prvDbCreate; the tables first, then
    ''' the foreign keys, then the values that move, then the drops.
    ''' </summary>
    Private Shared Sub Upgrade202603(ByVal obj As clsDbHelper)

        ' Each statement is assigned fresh to this string and executed at once. The first line of
        ' every statement assigns rather than appends, so no text carries over between statements.
        Dim str As String

        ' The seven new tables, each with its key and a UNIQUE RowID, as prvDbCreate makes them.
        str = "CREATE TABLE [AppTransactions] ( "
        ' Every new table has RowID as NOT NULL with a UNIQUE constraint and no default. Each
        ' insert must therefore supply its own GUID, and a repeated one is refused.
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [AppTransactionID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDate] DATETIME NOT NULL, "
        str += "    [TransactionDetailType] NVARCHAR(10) NOT NULL, "
        str += "    [Description] NVARCHAR(50) NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        str += "    [InternalNotes] NTEXT NOT NULL, "
        ' ReceiptImage is the only column of this table without NOT NULL, so a row can be stored
        ' without a receipt image.
        str += "    [ReceiptImage] IMAGE, "
        str += "CONSTRAINT [PK_AppTransactions] PRIMARY KEY ([AppTransactionID]), "
        str += "CONSTRAINT [UN_AppTransactions_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [EmployeeManualAdjustmentsRL1] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TaxYear] INT NOT NULL, "
        str += "    [BoxG] MONEY NOT NULL, "
        str += "    [BoxI] MONEY NOT NULL, "
        ' The composite key allows one adjustment row per employee per tax year. A second row for
        ' the same employee and year is refused.
        str += "CONSTRAINT [PK_EmployeeManualAdjustmentsRL1] PRIMARY KEY ([EmployeeID],[TaxYear]), "
        str += "CONSTRAINT [UN_EmployeeManualAdjustmentsRL1_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [EmployeeManualAdjustmentsT4] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TaxYear] INT NOT NULL, "
        str += "    [Box24] MONEY NOT NULL, "
        str += "    [Box26] MONEY NOT NULL, "
        str += "    [Box56] MONEY NOT NULL, "
        str += "CONSTRAINT [PK_EmployeeManualAdjustmentsT4] PRIMARY KEY ([EmployeeID],[TaxYear]), "
        str += "CONSTRAINT [UN_EmployeeManualAdjustmentsT4_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [EmployeeRL1Numbers] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [EmployeeID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [Index] INT NOT NULL, "
        str += "    [RL1Number] NVARCHAR(9) NOT NULL, "
        ' Keyed by employee and Index, so one employee can hold several RL-1 numbers, each at its
        ' own index.
        str += "CONSTRAINT [PK_EmployeeRL1Numbers] PRIMARY KEY ([EmployeeID],[Index]), "
        str += "CONSTRAINT [UN_EmployeeRL1Numbers_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [ReportOptions] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [ReportType] INT NOT NULL, "
        str += "    [ReportSettings] NTEXT NOT NULL, "
        ' The key is ReportType alone, so there is one settings row per report type.
        str += "CONSTRAINT [PK_ReportOptions] PRIMARY KEY ([ReportType]), "
        str += "CONSTRAINT [UN_ReportOptions_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [TransactionCommoditiesExpense] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CommodityID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CropYear] INT NOT NULL, "
        str += "    [Amount] MONEY NOT NULL, "
        ' The key is line plus commodity, without CropYear. A transaction line holds at most one
        ' amount per commodity, under a single crop year. GetDictionaryExpense sums these amounts
        ' by the line's account, crop year and commodity.
        str += "CONSTRAINT [PK_TransactionCommoditiesExpense] PRIMARY KEY ([TransactionDetailID],[CommodityID]), "
        str += "CONSTRAINT [UN_TransactionCommoditiesExpense_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        str = "CREATE TABLE [TransactionCommoditiesProduction] ( "
        str += "    [RowID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [TransactionDetailID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CommodityID] UNIQUEIDENTIFIER NOT NULL, "
        str += "    [CropYear] INT NOT NULL, "
        ' NUMERIC(12,3) keeps three decimals and at most nine digits before the point, for example
        ' 123456789.125.
        str += "    [Quantity] NUMERIC(12,3) NOT NULL, "
        str += "CONSTRAINT [PK_TransactionCommoditiesProduction] PRIMARY KEY ([TransactionDetailID],[CommodityID]), "
        str += "CONSTRAINT [UN_TransactionCommoditiesProduction_RowID] UNIQUE ([RowID])); "
        obj.Execute(str)

        ' New columns of the existing tables. Rows already stored get the DEFAULT; a column that may stay
        ' empty (a key into another table, an image) is left nullable instead.
        str = "ALTER TABLE [Accounts] ADD [IncludeOnGSTLine101] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Benefits] ADD [IncludeOnROEEarnings] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        ' Existing budgets get type 0, a yearly amount of 0 and empty notes from the three Budget
        ' columns.
        str = "ALTER TABLE [Budget] ADD [BudgetType] INT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Budget] ADD [Yearly] MONEY NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Budget] ADD [Notes] NVARCHAR(1000) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [BusinessInformation] ADD [PhoneNumber] NVARCHAR(10) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [BusinessInformation] ADD [CellPhoneNumber] NVARCHAR(10) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [BusinessInformation] ADD [WebAddress] NVARCHAR(100) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [CapitalAssets] ADD [Notes] NVARCHAR(1000) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [CapitalAssets] ADD [UseAcceleratedInvestmentIncentive] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [CapitalAssets] ADD [UseDesignatedImmediateExpensingProperties] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [ChequeTemplates] ADD [ShowMemo] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        ' NUMERIC(10,8) leaves two digits before the point, so MemoX and MemoY hold values below
        ' 100 with eight decimals, for example 12.34567890.
        str = "ALTER TABLE [ChequeTemplates] ADD [MemoX] NUMERIC(10,8) NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [ChequeTemplates] ADD [MemoY] NUMERIC(10,8) NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [ChequeTemplates] ADD [ShowMemoLabel] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        ' This column is nullable with no DEFAULT, so existing contacts get NULL here and in the
        ' expense column below. The foreign keys added later accept NULL.
        str = "ALTER TABLE [Contacts] ADD [DefaultIncomeAccountID] UNIQUEIDENTIFIER; "
        obj.Execute(str)
        str = "ALTER TABLE [Contacts] ADD [DefaultExpenseAccountID] UNIQUEIDENTIFIER; "
        obj.Execute(str)
        ' Every existing contact receives 'E'.
        str = "ALTER TABLE [Contacts] ADD [Language] NVARCHAR(1) NOT NULL DEFAULT 'E'; "
        obj.Execute(str)
        str = "ALTER TABLE [EmployeeDeductions] ADD [Percent] NUMERIC(5,2) NOT NULL DEFAULT 0; "
        obj.Execute(str)
        ' Nullable with no DEFAULT, so existing pay types are left with NULL.
        str = "ALTER TABLE [EmployeePayTypes] ADD [RL1BoxOSource] NVARCHAR(10); "
        obj.Execute(str)
        str = "ALTER TABLE [Employees] ADD [JobTitle] NVARCHAR(100) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Employees] ADD [T4Box29] NVARCHAR(10) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Employees] ADD [T4Box45] NVARCHAR(10) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [MemorizedTransactions] ADD [Memo] NVARCHAR(50) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [PayCheques] ADD [Memo] NVARCHAR(50) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [PayTypes] ADD [IncludeOnROEEarnings] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [PayTypes] ADD [IncludeOnROEHours] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [PayrollSettings] ADD [AccountNumber] NVARCHAR(16) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [PayrollSettings] ADD [QuebecAccountNumber] NVARCHAR(16) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [PayrollSettings] ADD [PrintPayStubOnly] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ImagesFolder] NVARCHAR(255) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [AppUserID] NVARCHAR(100) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [AppPassword] NVARCHAR(100) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [FairMarketValueView] INT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        ' These Show flags default to 1, so in an upgraded file every one of these features starts
        ' out shown.
        str = "ALTER TABLE [Preferences] ADD [ShowCapitalAssets] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowPOS] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowEnterprises] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowBenchmarking] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowBudget] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowCashflow] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowAssetDepreciation] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowOptMandInventory] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowFMV] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowBankRec] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowLoanCalculator] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowDataImport] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowDataExport] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowStatements] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowCheques] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        ' The image columns have no DEFAULT and stay NULL until an image is stored.
        str = "ALTER TABLE [Preferences] ADD [ReportLogoLeft] IMAGE; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ReportLogoRight] IMAGE; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ReportFooter] NVARCHAR(500) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceTemplate] INT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceDateFormat] NVARCHAR(10) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceShowUnitPrice] BIT NOT NULL DEFAULT 1; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceFont] NVARCHAR(50) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceColour] INT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceLogo] IMAGE; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceGreeting] NVARCHAR(500) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceTerms1] NVARCHAR(500) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [InvoiceTerms2] NVARCHAR(500) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] ADD [ShowContactsLastNameFirst] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [RL1Settings] ADD [NAICSCode] NVARCHAR(10) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        str = "ALTER TABLE [RL1Settings] ADD [Section5Renumeration] MONEY NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [ReportColumnSettings] ADD [VisibleIndex] INT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Transactions] ADD [Memo] NVARCHAR(50) NOT NULL DEFAULT ''; "
        obj.Execute(str)
        ' Existing transactions are marked as not added from the app and get an empty Fitid.
        str = "ALTER TABLE [Transactions] ADD [WasAddedFromApp] BIT NOT NULL DEFAULT 0; "
        obj.Execute(str)
        str = "ALTER TABLE [Transactions] ADD [Fitid] NVARCHAR(255) NOT NULL DEFAULT ''; "
        obj.Execute(str)

        ' Foreign keys are added only after both sides exist: the new tables and the new Contacts
        ' columns created above.
        str = "ALTER TABLE [EmployeeManualAdjustmentsRL1] ADD CONSTRAINT [FK_EmployeeManualAdjustmentsRL1_EmployeeID] FOREIGN KEY ([EmployeeID]) REFERENCES [Employees] ([EmployeeID]); "
        obj.Execute(str)
        str = "ALTER TABLE [EmployeeManualAdjustmentsT4] ADD CONSTRAINT [FK_EmployeeManualAdjustmentsT4_EmployeeID] FOREIGN KEY ([EmployeeID]) REFERENCES [Employees] ([EmployeeID]); "
        obj.Execute(str)
        str = "ALTER TABLE [EmployeeRL1Numbers] ADD CONSTRAINT [FK_EmployeeRL1Numbers_EmployeeID] FOREIGN KEY ([EmployeeID]) REFERENCES [Employees] ([EmployeeID]); "
        obj.Execute(str)
        ' These keys are in place before the copy below. Every row copied from
        ' TransactionCommodities must therefore name an existing transaction line and commodity;
        ' otherwise the INSERT throws and ConvertVersion returns False.
        str = "ALTER TABLE [TransactionCommoditiesExpense] ADD CONSTRAINT [FK_TransactionCommoditiesExpense_TransactionDetailID] FOREIGN KEY ([TransactionDetailID]) REFERENCES [TransactionDetails] ([TransactionDetailID]); "
        obj.Execute(str)
        str = "ALTER TABLE [TransactionCommoditiesExpense] ADD CONSTRAINT [FK_TransactionCommoditiesExpense_CommodityID] FOREIGN KEY ([CommodityID]) REFERENCES [Commodities] ([CommodityID]); "
        obj.Execute(str)
        str = "ALTER TABLE [TransactionCommoditiesProduction] ADD CONSTRAINT [FK_TransactionCommoditiesProduction_TransactionDetailID] FOREIGN KEY ([TransactionDetailID]) REFERENCES [TransactionDetails] ([TransactionDetailID]); "
        obj.Execute(str)
        str = "ALTER TABLE [TransactionCommoditiesProduction] ADD CONSTRAINT [FK_TransactionCommoditiesProduction_CommodityID] FOREIGN KEY ([CommodityID]) REFERENCES [Commodities] ([CommodityID]); "
        obj.Execute(str)
        str = "ALTER TABLE [Contacts] ADD CONSTRAINT [FK_Contacts_DefaultIncomeAccountID] FOREIGN KEY ([DefaultIncomeAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)
        str = "ALTER TABLE [Contacts] ADD CONSTRAINT [FK_Contacts_DefaultExpenseAccountID] FOREIGN KEY ([DefaultExpenseAccountID]) REFERENCES [Accounts] ([AccountID]); "
        obj.Execute(str)

        ' The day phone number becomes the phone number.
        str = "UPDATE [BusinessInformation] SET [PhoneNumber] = [PhoneNumberDay]"
        ' There is no WHERE clause, so every BusinessInformation row copies its day number. The
        ' evening number has no new column and its value is gone once it is dropped below.
        obj.Execute(str)
        ' The T4 account number moves to the payroll settings.
        str = "UPDATE [PayrollSettings] SET [AccountNumber] = (SELECT MAX([AccountNumber]) FROM [T4Settings]) WHERE EXISTS (SELECT * FROM [T4Settings])"
        ' MAX reduces T4Settings to one value, however many rows it has. The EXISTS guard matters
        ' when T4Settings is empty: the subquery would then yield NULL, which the NOT NULL
        ' AccountNumber would refuse, so the '' default is kept instead.
        obj.Execute(str)
        ' The RL-1 account number becomes the payroll settings' Quebec account number.
        str = "UPDATE [PayrollSettings] SET [QuebecAccountNumber] = (SELECT MAX([AccountNumber]) FROM [RL1Settings]) WHERE EXISTS (SELECT * FROM [RL1Settings])"
        ' The same guard and MAX are applied to RL1Settings. This copy must run before
        ' RL1Settings.AccountNumber is dropped at the end.
        obj.Execute(str)
        ' The commodity amounts of transaction lines become expense commodities.
        str = "INSERT INTO [TransactionCommoditiesExpense] ([RowID], [TransactionDetailID], [CommodityID], [CropYear], [Amount]) SELECT [RowID], [TransactionDetailID], [CommodityID], [CropYear], [Amount] FROM [TransactionCommodities]"
        obj.Execute(str)

        ' Columns the program no longer writes. They are NOT NULL without a DEFAULT, so they would refuse
        ' every new row; a column under a UNIQUE constraint loses the constraint first.
        str = "ALTER TABLE [Contacts] DROP CONSTRAINT [UN_Contacts_GeneralDisplayName]; "
        obj.Execute(str)
        ' The drops follow the copies above. Moving this drop earlier would remove PhoneNumberDay
        ' before its value reaches PhoneNumber.
        str = "ALTER TABLE [BusinessInformation] DROP COLUMN [PhoneNumberDay]; "
        obj.Execute(str)
        str = "ALTER TABLE [BusinessInformation] DROP COLUMN [PhoneNumberEvening]; "
        obj.Execute(str)
        str = "ALTER TABLE [Commodities] DROP COLUMN [IsActive]; "
        obj.Execute(str)
        ' This drop depends on the constraint removal at the start of this block, because that
        ' UNIQUE constraint uses the column.
        str = "ALTER TABLE [Contacts] DROP COLUMN [GeneralDisplayName]; "
        obj.Execute(str)
        str = "ALTER TABLE [Employees] DROP COLUMN [RL1Number]; "
        obj.Execute(str)
        str = "ALTER TABLE [Employees] DROP COLUMN [UseDefaultDeductionAmounts]; "
        obj.Execute(str)
        str = "ALTER TABLE [FMPROImportSaleSettings] DROP COLUMN [UsePSA]; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] DROP COLUMN [ShowCCA]; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] DROP COLUMN [ShowDrillDowns]; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] DROP COLUMN [UseComputerCheques]; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] DROP COLUMN [UseComputerInvoices]; "
        obj.Execute(str)
        str = "ALTER TABLE [Preferences] DROP COLUMN [UseComputerStatements]; "
        obj.Execute(str)
        ' The account numbers of RL1Settings and T4Settings are dropped only after both were
        ' copied into PayrollSettings.
        str = "ALTER TABLE [RL1Settings] DROP COLUMN [AccountNumber]; "
        obj.Execute(str)
        str = "ALTER TABLE [RL1Settings] DROP COLUMN [LanguageOfCommunication]; "
        obj.Execute(str)
        str = "ALTER TABLE [T4Settings] DROP COLUMN [AccountNumber]; "
        obj.Execute(str)

    End Sub

End Class
