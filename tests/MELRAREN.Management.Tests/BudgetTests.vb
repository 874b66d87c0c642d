Imports System.Reflection

''' <summary>
''' Management › Budget: a budget entered as frmBudgetValues saves it (mgrGXBudget) and
''' compared by frmBudget with the year's actuals (clsLinqBudgetLine), as its trees, headers and
''' rptBudget show them.
''' </summary>
Public Class BudgetTests

    ''' <summary>
    ''' Builds a yearly budget for the current fiscal year. Parts of the year get a share of it: a
    ''' quarter of 1,200.00 is 300.00.
    ''' </summary>
    Private Shared Function Budget(strAccountID As String, decYearly As Decimal) As clsGXBudget
        Return New clsGXBudget With {.FiscalYearID = mgrGXBusinessInformation.Settings.CurrentFiscalYearID, .AccountID = strAccountID, .BudgetType = mgrGXStatic.genmBudgetType.Yearly, .Yearly = decYearly}
    End Function

    ''' <summary>
    ''' Reads a private instance field by name. A misspelt name makes GetField return Nothing, and
    ''' the call then fails.
    ''' </summary>
    Private Shared Function Field(frm As frmBudget, strName As String) As Object
        Return GetType(frmBudget).GetField(strName, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(frm)
    End Function

    <Fact>
    Public Sub BudgetIsComparedWithTheYearsActuals()
        Using objFile As New NewDataFile
            Journal(#3/1/2025#, 101000, 401000, 1000D)   ' grain sold
            Journal(#4/1/2025#, 506000, 101000, 250D)    ' fuel paid
            Assert.True(mgrGXBudget.InsertBudget(Budget(Acct(401000).AccountID, 3000D)), glbError.ErrorMessage)
            Assert.True(mgrGXBudget.InsertBudget(Budget(Acct(506000).AccountID, 1200D)), glbError.ErrorMessage)

            Using frm As New frmBudget
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                ' GetAllBudget is private, so it is invoked by reflection. Its Object result is
                ' converted by late binding into the list of lines the form compares.
                Dim lst As List(Of clsLinqBudgetLine) = GetType(frmBudget).GetMethod("GetAllBudget", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing)
                ' Fuel: 250.00 of 1,200.00 spent, 950.00 under budget; grain 1,000.00 of 3,000.00.
                Dim objFuel = lst.Single(Function(x) x.AccountNumber = 506000)
                ' The difference is budget minus actual: 1,200.00 - 250.00 = 950.00.
                Assert.Equal({250D, 1200D, 950D}, {objFuel.Actual, objFuel.Budget, objFuel.BudgetDifference})
                ' 250 / 1,200 × 100 ≈ 20.8333. Both sides are rounded to four places so the
                ' comparison does not depend on trailing decimal digits.
                Assert.Equal(Math.Round(250D / 1200D * 100, 4), Math.Round(objFuel.BudgetPercentReport, 4))
                Dim objGrain = lst.Single(Function(x) x.AccountNumber = 401000)
                Assert.Equal({1000D, 3000D}, {objGrain.Actual, objGrain.Budget})
                ' The form's private totals: net actual is 1,000.00 - 250.00 = 750.00, and net
                ' budget is 3,000.00 - 1,200.00 = 1,800.00.
                Assert.Equal({1000D, 3000D, 250D, 1200D, 750D, 1800D}, {"mdecIncomeActual", "mdecIncomeBudget", "mdecExpenseActual", "mdecExpenseBudget", "mdecNetActual", "mdecNetBudget"}.Select(Function(s) CDec(Field(frm, s))).ToArray())

                ' The first quarter: a quarter of each yearly budget and only the sale.
                clsLinqBudgetLine.DateRange = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear().GetRangeForQuarter(1, False)
                ' The same line objects now give quarter figures, so they read the shared
                ' DateRange when asked. The March sale falls inside the quarter and the April fuel
                ' does not.
                Assert.Equal({0D, 300D}, {objFuel.Actual, objFuel.Budget})
                Assert.Equal({1000D, 750D}, {objGrain.Actual, objGrain.Budget})
                ' The shared range is reset to the whole year before the report uses it.
                clsLinqBudgetLine.DateRange = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear().GetRangeForYear()

                ' The report the Generate button runs.
                Dim rpt As New rptBudget With {.DataSource = lst, .ReportDates = clsLinqBudgetLine.DateRange, .AccountingMethod = "A", .Enterprises = Nothing,
                                               .IncomeActual = 1000D, .IncomeBudget = 3000D, .ExpenseActual = 250D, .ExpenseBudget = 1200D, .NetActual = 750D, .NetBudget = 1800D}
                ' Run renders the report, so its document has the pages that PaperText reads.
                rpt.Run()
                Dim str As String = PaperText(rpt.Document)
                Assert.Contains("Fuel", str)
                ' 950 is the fuel line's difference under budget.
                Assert.Contains("950", str)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub ABudgetNeedsAnAccountThatCanCarryOne()
        Using objFile As New NewDataFile
            ' The error is cleared first, so the codes checked below come from these inserts.
            glbError.ClearError()
            ' A random GUID names no account, so the insert is refused as a missing foreign
            ' record.
            Assert.False(mgrGXBudget.InsertBudget(Budget(Guid.NewGuid().ToString(), 100D)))
            Assert.Equal(CInt(utlMsgBase.DatagenNew.ForeignRecordMissing), glbError.ErrorCode)
            Dim objBudget = Budget(Acct(506000).AccountID, 100D)
            ' A month amount with three decimals (0.001) is refused with DecimalsInvalid.
            objBudget.Jan = 0.001D
            objBudget.BudgetType = mgrGXStatic.genmBudgetType.Monthly
            Assert.False(mgrGXBudget.InsertBudget(objBudget))
            Assert.Equal(CInt(utlMsgBase.DatagenNew.DecimalsInvalid), glbError.ErrorCode)
            ' Neither refused insert left a budget row behind.
            Assert.Empty(mgrGXBudget.GetBudgetListByFiscalYear(mgrGXBusinessInformation.Settings.CurrentFiscalYearID))
        End Using
    End Sub

End Class
