''' <summary>
''' The benchmarking settings: frmBenchmarking starts a new file from the defaults
''' and saves them with its lists through mgrGXBenchmarking; the next time it reads them back.
''' </summary>
Public Class BenchmarkingTests

    ''' <summary>
    ''' Passes the settings with a fresh set of lists: income, expense and enterprises, then income
    ''' again, the expense category accounts and enterprises again, then current assets, current
    ''' liabilities and cash equivalents.
    ''' </summary>
    Private Shared Function Save(ByVal obj As clsGXBenchmarkingSettings) As Boolean
        Return mgrGXBenchmarking.InsertSetupObject(obj, mgrGXBenchmarking.CreateNewIncome(), mgrGXBenchmarking.CreateNewExpense(), mgrGXBenchmarking.CreateNewEnterprises(),
                                                   mgrGXBenchmarking.CreateNewIncome(), mgrGXBenchmarking.GetExpenseCategoryAccountsEM(), mgrGXBenchmarking.CreateNewEnterprises(),
                                                   mgrGXBenchmarking.CreateNewCurrentAssets(), mgrGXBenchmarking.CreateNewCurrentLiabilities(), mgrGXBenchmarking.CreateNewCashEquivalents())
    End Function

    ''' <summary>
    ''' Sorted IDs let a list read back be compared with the list saved whatever order either comes
    ''' in.
    ''' </summary>
    Private Shared Function Ids(ByVal lst As List(Of clsGXAccounts)) As List(Of String)
        Return lst.Select(Function(x) x.AccountID).OrderBy(Function(x) x).ToList()
    End Function

    <Fact>
    Public Sub DefaultsOfANewFileAreSavedAndReadBack()
        Using objFile As New NewDataFile
            ' A new file has no benchmarking settings saved yet.
            Assert.True(mgrGXBenchmarking.IsFirstTime())
            Dim objYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
            Assert.True(Save(mgrGXBenchmarking.GetBenchmarkingDefaultObject(objYear)), glbError.ErrorMessage & " " & glbError.ExceptionMessage)

            ' After one save the file is no longer at its first time, and the settings read back
            ' hold the defaults of the current fiscal year.
            Assert.False(mgrGXBenchmarking.IsFirstTime())
            Dim obj As clsGXBenchmarkingSettings = mgrGXBenchmarking.GetSetupObject()
            Assert.Equal(objYear.FiscalYearID, obj.ProductionUnitCostingFiscalYearID)
            Assert.Equal(objYear.FiscalYearBegin, obj.AverageSalePriceStartDate)
            ' The new file's fiscal year ends 2025-12-31, so 2025 is that year's crop year.
            Assert.Equal(2025, obj.CostOfProductionCropYear)
            Assert.NotEmpty(mgrGXBenchmarking.GetReportFilter_IncomeAccountsPUC())
            ' Each list read back holds the same accounts as the one the save was given.
            Assert.Equal(Ids(mgrGXBenchmarking.CreateNewIncome()), Ids(mgrGXBenchmarking.GetIncomeASP()))
            Assert.Equal(Ids(mgrGXBenchmarking.CreateNewExpense()), Ids(mgrGXBenchmarking.GetReportFilter_ExpensePUC()))
            Assert.Equal(Ids(mgrGXBenchmarking.CreateNewCashEquivalents()), Ids(mgrGXBenchmarking.GetCashEquivalents()))
            Assert.Equal(mgrGXBenchmarking.CreateNewEnterprises().Count, mgrGXBenchmarking.GetEnterprisesEM().Count)

            ' The next save replaces each list whole.
            Assert.True(mgrGXBenchmarking.UpdateSetupObject(obj, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing, Nothing), glbError.ErrorMessage)
            ' The update above passed Nothing for every list, and the lists now read empty.
            Assert.Empty(mgrGXBenchmarking.GetReportFilter_IncomeAccountsPUC())
            Assert.Empty(mgrGXBenchmarking.GetEnterprisesEM())
        End Using
    End Sub

    <Fact>
    Public Sub TheScreenKeepsTheSavedFinancialRatiosDateWhenItSavesAgain()
        Using objFile As New NewDataFile
            Dim objYear As clsGXFiscalYears = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
            Assert.True(Save(mgrGXBenchmarking.GetBenchmarkingDefaultObject(objYear)), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
            Using frm As New frmBenchmarking
                frm.Show()
                ' SaveData is not public, so it is called through reflection, as the screen's own
                ' save would call it.
                Dim objSave = GetType(frmBenchmarking).GetMethod("SaveData", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Assert.True(CBool(objSave.Invoke(frm, Nothing)), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
                frm.Close()
            End Using
            ' The financial ratios end date saved with the defaults is the fiscal year end, and it
            ' is still there after the screen saves again.
            Assert.Equal(objYear.FiscalYearEnd, mgrGXBenchmarking.GetSetupObject().FinancialRatiosEndDate)
        End Using
    End Sub

    <Fact>
    Public Sub SettingsOutOfRangeAreRefusedAndNothingIsSaved()
        Using objFile As New NewDataFile
            Dim obj As clsGXBenchmarkingSettings = mgrGXBenchmarking.GetBenchmarkingDefaultObject(mgrGXBusinessInformation.Settings.GetCurrentFiscalYear())
            ' A quantity of zero is out of range.
            obj.CostOfProductionQuantity = 0
            ' The error is cleared first, so the code checked next comes only from this save.
            glbError.ClearError()
            Assert.False(Save(obj))
            Assert.Equal(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), glbError.ErrorCode)
            ' The refused save wrote nothing: the file is still at its first time and its lists
            ' are empty.
            Assert.True(mgrGXBenchmarking.IsFirstTime())
            Assert.Empty(mgrGXBenchmarking.GetReportFilter_IncomeAccountsPUC())
        End Using
    End Sub

End Class
