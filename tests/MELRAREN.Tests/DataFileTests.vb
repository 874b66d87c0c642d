Imports System.IO

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The data layer at schema 202603 through the program's managers, on a file made as
''' File > New makes it: accounts, fiscal years, journal entries and their reversal, balances, the
''' LINQ to SQL transaction report and the report grid's typed DataSet.
''' </summary>
Public Class BookkeepingTests

    ''' <summary>A new postable expense account like a starter one, under a free number.</summary>
    Private Shared Function InsertExpenseAccount() As clsGXAccounts
        ' Starts from the first postable expense account of class "D", so the new account takes
        ' that account's type, category and other settings; the keys and description are then
        ' replaced before the insert.
        Dim objAccount As clsGXAccounts = mgrGXAccounts.GetAllAccounts().First(Function(a) a.TypeCode = "E" AndAlso a.IsPostable AndAlso a.ClassCode = "D").Clone()
        objAccount.AccountID = ""
        objAccount.RowID = ""
        objAccount.Description = "Test expense"
        ' The number comes from the highest account number in the same category, integer-divided
        ' by 100 and incremented, then passed to GetAccountNumberFromBase; for example, a highest
        ' number of 513000 gives 513000 \ 100 + 1 = 5131 as the base.
        objAccount.AccountNumber = mgrGXAccounts.GetAccountNumberFromBase(mgrGXAccounts.GetAllAccounts().Where(Function(a) a.AccountCategory = objAccount.AccountCategory).Max(Function(a) a.AccountNumber) \ 100 + 1)
        ' The message shows glbError's code when the insert returns False.
        Assert.True(mgrGXAccounts.InsertAccount(objAccount), CStr(glbError.ErrorCode))
        Return objAccount
    End Function

    <Fact>
    Public Sub JournalEntryPostsReportsAndIsReversed()
        ' NewDataFile opens a fresh starter file as the main connection, then closes and deletes
        ' it when the Using block ends, so each test starts from the same chart.
        Using objFile As New NewDataFile
            Dim objExpense As clsGXAccounts = InsertExpenseAccount()
            Assert.Equal("Test expense", mgrGXAccounts.GetAccount(objExpense.AccountID).Description)
            ' Any active postable bank or credit-card account will do here; the entry only needs
            ' an account to credit.
            Dim objBank As clsGXAccounts = mgrGXAccounts.GetActivePostableBankAndCreditCard().First()
            Dim dtm As New Date(2025, 6, 1)

            ' The test later reads objHeader's TransactionID and AuditNumber, so it relies on
            ' InsertTransaction having set them on this same object.
            Dim objHeader As clsGXTransactions = mgrGXTransactions.GetGeneralJournalHeader(dtm, "R1", "Fuel", "", False)
            Dim lstDetails As List(Of clsGXTransactionDetails) = mgrGXTransactions.GetGeneralJournalDetails(1, objExpense.AccountID, "Fuel", 0, 125.5D, 0)
            lstDetails.AddRange(mgrGXTransactions.GetGeneralJournalDetails(2, objBank.AccountID, "Fuel", 0, 0, 125.5D))
            Assert.True(mgrGXTransactions.InsertTransaction(objHeader, lstDetails), CStr(glbError.ErrorCode))

            ' Balances are keyed by account ID and taken as of the entry's date.
            Dim dicBalances As Dictionary(Of String, clsGXAccountBalance) = mgrGXBalances.GetAccountBalances(dtm)
            Assert.Equal(125.5D, dicBalances(objExpense.AccountID).Balance)
            ' Debits are positive, credits negative; the year's earnings (in equity) add up the income
            ' and expense balances.
            Assert.Equal(-125.5D, dicBalances(objBank.AccountID).Balance)
            ' Adds up every postable income and expense balance; with only the 125.50 expense
            ' moved, this is 125.50, and the test expects the single non-zero postable equity
            ' ("Q") account to hold -125.50.
            Dim decIncomeExpense As Decimal = dicBalances.Values.Where(Function(b) b.IsPostable AndAlso (b.AccountCategory = mgrGXStatic.genmAccountCategory.Income OrElse b.AccountCategory = mgrGXStatic.genmAccountCategory.Expense)).Sum(Function(b) b.Balance)
            Assert.Equal(-decIncomeExpense, dicBalances.Values.Single(Function(b) b.IsPostable AndAlso b.TypeCode = "Q" AndAlso b.Balance <> 0).Balance)

            ' The transaction report's LINQ to SQL query and the grid it fills (dsReports.dtTransaction).
            Dim objFilter As New clsReportTransactionFilter
            ' The same start and end date limits the report to the entry's one day.
            objFilter.FilterByDate(dtm, dtm)
            Dim lstReport As List(Of clsLinqTransaction) = utlRptLinq.GetReportData_Transaction(objFilter, True)
            ' There is one report row per detail line, both carrying the header's audit number;
            ' only the expense line falls in the "D" column.
            Assert.Equal(2, lstReport.Count)
            Assert.All(lstReport, Sub(r) Assert.Equal(objHeader.AuditNumber, r.AuditNumber))
            Assert.Equal(125.5D, lstReport.Single(Function(r) r.Column = "D").Amount)
            ' The returned form's grid is bound to a typed dtTransaction table; credit rows leave
            ' Debit as DBNull, and the typed Debit accessor throws on DBNull, so IsNull is checked
            ' first.
            Using frmGrid As frmReportGrid2 = utlRptGrids.FillGridTransactions(lstReport)
                Dim datTable = DirectCast(frmGrid.flxReportControl.DataSource, dsReports.dtTransactionDataTable)
                Assert.Equal(2, datTable.Rows.Count)
                Assert.Equal(125.5D, datTable.Rows.Cast(Of dsReports.dtTransactionRow).Sum(Function(r) If(r.IsNull(datTable.DebitColumn), 0D, r.Debit)))
            End Using

            ' After the reversal the expense is back to 0 on the same date, and the original entry
            ' now carries a TransactionIDBeingReversed.
            Assert.True(mgrGXTransactions.ReverseTansaction(objHeader.TransactionID), CStr(glbError.ErrorCode))
            Assert.Equal(0D, mgrGXBalances.GetAccountBalances(dtm)(objExpense.AccountID).Balance)
            Assert.NotEqual("", mgrGXTransactions.GetByKey(objHeader.TransactionID).TransactionIDBeingReversed)

            ' A reversed transaction is not reversed a second time.
            Dim intCount As Integer = mgrGXTransactions.GetTransactionsByDate(dtm, dtm).Count
            ' The second attempt returns False with BusinessRuleValueInvalid, and the count taken
            ' before it shows that no further transaction was added.
            Assert.False(mgrGXTransactions.ReverseTansaction(objHeader.TransactionID))
            Assert.Equal(utlMsgBase.DatagenNew.BusinessRuleValueInvalid, glbError.ErrorCode)
            Assert.Equal(intCount, mgrGXTransactions.GetTransactionsByDate(dtm, dtm).Count)
        End Using
    End Sub

    ''' <summary>Support's health check: a file in which three entries reverse the same one.</summary>
    <Fact>
    Public Sub HealthCheckFindsAnEntryReversedThreeTimes()
        Using objFile As New NewDataFile
            Dim objExpense As clsGXAccounts = mgrGXAccounts.GetAllAccounts().First(Function(a) a.TypeCode = "E" AndAlso a.IsPostable)
            Dim objBank As clsGXAccounts = mgrGXAccounts.GetActivePostableBankAndCreditCard().First()
            Dim lstIDs As New List(Of String)
            For intEntry As Integer = 1 To 4
                ' Four identical 10.00 entries are dated 1 to 4 June with references R1 to R4;
                ' none of them is yet reversed, so the health check passes.
                Dim objHeader As clsGXTransactions = mgrGXTransactions.GetGeneralJournalHeader(New Date(2025, 6, intEntry), "R" & intEntry, "Fuel", "", False)
                Dim lstDetails As List(Of clsGXTransactionDetails) = mgrGXTransactions.GetGeneralJournalDetails(1, objExpense.AccountID, "Fuel", 0, 10D, 0)
                lstDetails.AddRange(mgrGXTransactions.GetGeneralJournalDetails(2, objBank.AccountID, "Fuel", 0, 0, 10D))
                Assert.True(mgrGXTransactions.InsertTransaction(objHeader, lstDetails), CStr(glbError.ErrorCode))
                lstIDs.Add(objHeader.TransactionID)
            Next
            Assert.True(prvGXTransactions.HealthCheckDoubleReversals())
            ' Raw SQL marks every entry except the first as reversing the first, giving three
            ' reversals of one entry; the health check must then return False.
            glbConnections.Connection.Execute("UPDATE [Transactions] SET [TransactionIDBeingReversed] = " & utlData.DbString(lstIDs(0)) & " WHERE [TransactionID] <> " & utlData.DbString(lstIDs(0)))
            Assert.False(prvGXTransactions.HealthCheckDoubleReversals())
        End Using
    End Sub

    <Fact>
    Public Sub JournalLinesAndFiscalYearsKeepTheirRules()
        Using objFile As New NewDataFile
            ' A quantity on the side opposite the account's default column is refused.
            Dim objExpense As clsGXAccounts = mgrGXAccounts.GetAllAccounts().First(Function(a) a.TypeCode = "E" AndAlso a.IsPostable)
            ' A quantity of -3 with the amount in the debit argument of an expense account returns
            ' Nothing and sets ErDcGjqtysgn.
            Assert.Null(mgrGXTransactions.GetGeneralJournalDetails(1, objExpense.AccountID, "", -3, 10D, 0))
            Assert.Equal(CInt(utlMsgBase.Transactions.ErDcGjqtysgn), glbError.ErrorCode)

            ' The next year becomes current; a year overlapping the existing ones is refused.
            Assert.True(mgrGXFiscalYears.InsertNewFiscalYear(New Date(2026, 1, 1), New Date(2026, 12, 31)), CStr(glbError.ErrorCode))
            ' The inserted 2026 year becomes current; a count of 3 afterwards means the new file
            ' already held two years.
            Assert.Equal(New Date(2026, 12, 31), mgrGXFiscalYears.GetCurrentFiscalYear().FiscalYearEnd)
            Assert.Equal(3, mgrGXFiscalYears.GetFiscalYears().Count)
            ' June 2026 to May 2027 overlaps the 2026 year, so the insert fails and the count
            ' stays at 3.
            Assert.False(mgrGXFiscalYears.InsertNewFiscalYear(New Date(2026, 6, 1), New Date(2027, 5, 31)))
            Assert.Equal(3, mgrGXFiscalYears.GetFiscalYears().Count)
        End Using
    End Sub

End Class

''' <summary>
''' utlGXDatabase.OpenDatabase: an older (201304) file is brought to 202603; files it must not open
''' are refused with the error set.
''' </summary>
Public Class OpenDatabaseTests

    Private Shared Function CreateOldFile() As String
        ' Each call makes a new GUID-named file in the temp folder, built by AEDB alone without
        ' OpenDatabase or CreateDataFile; the caller must delete it.
        Dim strFile As String = Path.Combine(Path.GetTempPath(), "MELRAREN.Tests." & Guid.NewGuid().ToString("N") & ".agex")
        ' The language is set before Create, in the same order NewDataFile uses.
        glbCulture.SetLanguage("en")
        Assert.True(AEDB.AEDatabase.Create(strFile, "en", False))
        Return strFile
    End Function

    <Fact>
    Public Sub OldFileIsUpgradedWhenOpened()
        Dim strFile As String = CreateOldFile()
        Try
            ' Opening the file runs the upgrade; afterwards the system settings record holds
            ' cniDbVersion, and each listed table must exist and hold no rows.
            Assert.True(utlGXDatabase.OpenDatabase(strFile, False, False), CStr(glbError.ErrorCode) & " " & glbError.ExceptionMessage)
            Assert.Equal(glbConstants.cniDbVersion, prvGXSystemSettings.GetRecord().VersionNumber)
            For Each strTable As String In {"AppTransactions", "EmployeeManualAdjustmentsRL1", "EmployeeManualAdjustmentsT4", "EmployeeRL1Numbers",
                                            "ReportOptions", "TransactionCommoditiesExpense", "TransactionCommoditiesProduction"}
                ' An empty filter counts every row of the table.
                Assert.Equal(0, glbConnections.Connection.Count(strTable, ""))
            Next
            ' The upgrade is not run twice.
            Assert.True(prvDbUpgrade.ConvertVersion(glbConnections.Connection, glbConstants.cniDbVersion))
            ' A version older than the schema family is refused.
            Assert.False(prvDbUpgrade.ConvertVersion(glbConnections.Connection, 201303))
            ' ConvertVersion at the current version returns True, while 201303 returns False and
            ' sets UpgradeError.
            Assert.Equal(utlMsgBase.Database.UpgradeError, glbError.ErrorCode)
        Finally
            ' The connection is closed before the delete, so the open file does not block it.
            utlGXDatabase.CloseDatabase()
            File.Delete(strFile)
        End Try
    End Sub

    <Fact>
    Public Sub FilesItCannotOpenAreRefused()
        ' This path is never created, so the open fails with FileDoesNotExist.
        Assert.False(utlGXDatabase.OpenDatabase(Path.Combine(Path.GetTempPath(), "MELRAREN.Tests.missing.agex"), False, False))
        Assert.Equal(utlMsgBase.Database.FileDoesNotExist, glbError.ErrorCode)

        Dim strFile As String = CreateOldFile()
        Try
            ' A read-only file is refused with DatabaseWriteProtected; the attribute is cleared
            ' again before the next open.
            File.SetAttributes(strFile, FileAttributes.ReadOnly)
            Assert.False(utlGXDatabase.OpenDatabase(strFile, False, False))
            Assert.Equal(CInt(glbError.enmErrorCode.DatabaseWriteProtected), glbError.ErrorCode)
            File.SetAttributes(strFile, FileAttributes.Normal)

            ' A file written by a later version is not opened.
            Assert.True(utlGXDatabase.OpenDatabase(strFile, False, False))
            ' The stored version is set one past cniDbVersion, so reopening fails with
            ' VersionTooRecent and leaves no "MAIN" connection.
            glbConnections.Connection.Execute("UPDATE [SystemSettings] SET [VersionNumber] = " & (glbConstants.cniDbVersion + 1))
            utlGXDatabase.CloseDatabase()
            Assert.False(utlGXDatabase.OpenDatabase(strFile, False, False))
            Assert.Equal(utlMsgBase.Database.VersionTooRecent, glbError.ErrorCode)
            Assert.Null(glbConnections.GetConnection("MAIN"))
        Finally
            utlGXDatabase.CloseDatabase()
            ' The attribute is reset again here because File.Delete throws on a read-only file,
            ' which would happen if an assertion failed while the file was still read-only.
            File.SetAttributes(strFile, FileAttributes.Normal)
            File.Delete(strFile)
        End Try
    End Sub

End Class
