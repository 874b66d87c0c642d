''' <summary>
''' The operational benchmarking reports as frmBenchmarking generates them through
''' mgrGXReports.Gen* with the lists mgrGXBenchmarking gives a new file, over a grain sale of
''' 1,000.00 for 100 bu, 250.00 of fuel and a 500.00 operating loan recorded in the fiscal year.
''' </summary>
Public Class BenchmarkingReportTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile
    Private ReadOnly mobjReports As New mgrGXReports
    Private ReadOnly mstrYear As String = mgrGXBusinessInformation.Settings.CurrentFiscalYearID

    Public Sub New()
        Journal(#3/1/2025#, 101000, 401000, 1000D, 100D)  ' grain sold, into the bank
        Journal(#4/1/2025#, 506000, 101000, 250D)          ' fuel paid
        Journal(#5/1/2025#, 101000, LoanAccount().AccountNumber, 500D) ' operating loan
        mobjReports.InitAll()
    End Sub

    Private Shared Function LoanAccount() As clsGXAccounts
        Return mgrGXBenchmarking.CreateNewCurrentLiabilities().First()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    <Fact>
    Public Sub FinancialRatiosOfTheYear()
        Dim intYears As Integer = 0, strHeader As String = ""
        Assert.True(mobjReports.GenFinancialRatios(False, True, #1/1/2025#, #12/31/2025#, mgrGXBenchmarking.CreateNewCurrentAssets(), mgrGXBenchmarking.CreateNewCurrentLiabilities(),
                                                   mgrGXBenchmarking.CreateNewCashEquivalents(), False, True, intYears, strHeader))
        ' Bank 1,250.00 against the 500.00 loan: current ratio 2.5, equity 750 / 1,250.
        Dim objCurrent = mobjReports.lstFRSummary.Single(Function(x) x.RatioID = mgrGXReports.enmRatios.intRCurrent)
        Assert.Equal(1250D, objCurrent.Numerator)
        Assert.Equal(500D, objCurrent.Denominator)
        Assert.Equal(2.5D, objCurrent.Ratio)
        Assert.Equal(0.6D, mobjReports.lstFRSummary.Single(Function(x) x.RatioID = mgrGXReports.enmRatios.intREquity).Ratio)
        Assert.Contains("2.5" & vbLf, PaperText(mobjReports.CurrentDocument))
    End Sub

    <Fact>
    Public Sub ProductionUnitCostingPerUnit()
        ' 50 units: 1,000.00 / 50 = 20.00 income, 250.00 / 50 = 5.00 expense, 15.00 net.
        Assert.True(mobjReports.GenProductionUnitCostingSummary(mgrGXBenchmarking.CreateNewIncome(), mgrGXBenchmarking.CreateNewExpense(), mgrGXBenchmarking.GetAccountsToExcludePUC(),
                                                                50D, "head", False, False, True, mstrYear))
        Assert.Equal({20D, 5D, 15D}, mobjReports.lstPUCSummary.Select(Function(x) x.Balance).ToArray())
        Assert.Contains("15" & vbLf, PaperText(mobjReports.CurrentDocument))
        ' No quantity: every figure is nothing rather than a division by zero.
        Assert.True(mobjReports.GenProductionUnitCostingSummary(mgrGXBenchmarking.CreateNewIncome(), mgrGXBenchmarking.CreateNewExpense(), Nothing, 0D, "head", False, False, False, mstrYear))
        Assert.All(mobjReports.lstPUCSummary, Sub(x) Assert.Equal(0D, x.Balance))
    End Sub

    ''' <summary>Costing by account with no quantity: nothing per unit, as the summary gives.</summary>
    <Fact>
    Public Sub ProductionUnitCostingByAccountWithNoQuantity()
        Assert.True(mobjReports.GenProductionUnitCostingByAccount(mgrGXBenchmarking.CreateNewIncome(), mgrGXBenchmarking.CreateNewExpense(), Nothing, 0D, "head", False, False, False, mstrYear))
        Assert.All(mobjReports.lstPUCSummary, Sub(x) Assert.Equal(0D, x.Balance))
    End Sub

    <Fact>
    Public Sub AverageSalePriceOfTheGrain()
        Dim intYears As Integer = 0, strHeader As String = ""
        Assert.True(mobjReports.GenAverageSalePrice(mgrGXBenchmarking.CreateNewIncome(), #1/1/2025#, #12/31/2025#, False, False, True, intYears, strHeader))
        ' 1,000.00 for 100 bu: 10.00 a unit.
        ' Income accounts with no sales are left out.
        Dim objRow = mobjReports.lstASPSummary.Single()
        Assert.Equal(401000, objRow.AccountNumber)
        Assert.Contains("10.00", objRow.AmountStringYear)
        Assert.Contains("10.00", PaperText(mobjReports.CurrentDocument))
    End Sub

    <Fact>
    Public Sub EfficiencyMeasuresShareOfIncome()
        ' The new file's fuel account is in the Fuel category from the starter chart.
        Assert.True(mobjReports.GenEfficiencyMeasures(False, mstrYear, mgrGXBenchmarking.GetExpenseCategoryAccountsEM(), mgrGXBenchmarking.CreateNewEnterprises(), mgrGXEnterprises.GetSplitsAll(),
                                                      mgrGXStatic.StSList(mgrGXStatic.genmSStatic.ExpenseCategory), False, True))
        ' The fuel's category alone: 250.00 of 1,000.00 income.
        Dim objRow = mobjReports.lstEMSummary.Single(Function(x) x.Expense <> 0)
        Assert.Equal("Fuel", objRow.Category)
        Assert.Equal(1000D, objRow.Income)
        Assert.Equal(250D, objRow.Expense)
        Assert.Equal(0.25D, objRow.Ratio)
        Assert.Contains(objRow.Category, PaperText(mobjReports.CurrentDocument))
    End Sub

    <Fact>
    Public Sub CostOfProductionPerUnitOfTheCommodity()
        ' The fuel put in the Fuel category and its 250.00 spent on 2025 wheat (the commodity
        ' expense screen), then costed over 125 bu: 2.00 a bushel.
        Dim objFuel = Acct(506000)
        objFuel.ExpenseCategory = mgrGXStatic.genmExpenseCategory.Fuel
        Assert.True(mgrGXAccounts.UpdateAccount(objFuel), glbError.ErrorMessage)
        mobjReports.InitAll()
        Dim objWheat As New clsGXCommodities With {.Description = "Wheat", .QuantityLabel = "bu"}
        Assert.True(mgrGXCommodities.InsertCommodity(objWheat), glbError.ErrorMessage)
        Dim objLine = mgrGXCommoditiesExpense.GetBalanceDictionaryByTransactionID(Journal(#6/1/2025#, 506000, 101000, 250D).TransactionID).Values.Single()
        Assert.True(mgrGXCommoditiesExpense.InsertUpdateTCE(objLine, New List(Of clsGXTransactionCommoditiesExpense) From {
            New clsGXTransactionCommoditiesExpense With {.CommodityID = objWheat.CommodityID, .CropYear = 2025, .Amount = 250D}}), glbError.ErrorMessage)

        Assert.True(mobjReports.GenCostOfProduction(objWheat.CommodityID, 2025, 125D, "bu", mgrGXBenchmarking.GetExpenseCategoryAccountsEM(),
                                                    mgrGXStatic.StSList(mgrGXStatic.genmSStatic.ExpenseCategory), False, True))
        Assert.Equal(2D, mobjReports.lstCOPSummary.Single(Function(x) x.Category = "Fuel").Expense)
        Assert.Equal(2D, mobjReports.lstCOPSummary.Sum(Function(x) x.Expense))
        Assert.Contains("Wheat - 125 bu", PaperText(mobjReports.CurrentDocument))
        ' Another crop year has none of it.
        Assert.True(mobjReports.GenCostOfProduction(objWheat.CommodityID, 2024, 125D, "bu", Nothing, mgrGXStatic.StSList(mgrGXStatic.genmSStatic.ExpenseCategory), False, False))
        Assert.Equal(0D, mobjReports.lstCOPSummary.Sum(Function(x) x.Expense))
    End Sub

End Class
