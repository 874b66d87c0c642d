''' <summary>
''' Management › Cash Flow: accounts given their sections (frmCashFlowSetup), the year's
''' actual cash flow, a projection filled from it and raised by a percentage (frmCashFlowFill),
''' saved (frmCashFlowSelect) and read back, and the rows its report prints (utlRptLinq).
''' </summary>
Public Class CashFlowTests

    <Fact>
    Public Sub ProjectionIsFilledFromTheActualsAndSaved()
        Using objFile As New NewDataFile
            Dim objGrain = Acct(401000), objFuel = Acct(506000), objInterest = Acct(513000)
            objGrain.CashFlowSections = "C"
            objFuel.CashFlowSections = "M"
            objInterest.CashFlowSections = "M"
            Assert.True(mgrGXCashFlow.UpdateCashflowAccounts(New List(Of clsGXAccounts) From {objGrain, objFuel, objInterest}), glbError.ErrorMessage)
            Journal(#3/1/2025#, 101000, 401000, 1000D)   ' grain sold
            Journal(#4/1/2025#, 506000, 101000, 250D)    ' fuel paid
            Dim objYear = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()

            Dim lstActual = mgrGXCashFlow.GetCashFlow(True, objYear.FiscalYearID)
            Dim objSale = lstActual.Single(Function(x) x.AccountID = objGrain.AccountID)
            Assert.Equal({1000D, 1000D}, {objSale.Mar, objSale.Total})
            Assert.Equal(250D, lstActual.Single(Function(x) x.AccountID = objFuel.AccountID).Apr)

            ' A projection filled from this year's actuals, then 10% more.
            Assert.False(mgrGXCashFlow.ProjectionExists(objYear.FiscalYearID))
            Dim lst = mgrGXCashFlow.GetCashFlow(False, objYear.FiscalYearID)
            Assert.True(mgrGXCashFlow.FillMonths(lst, 1, 12, objYear.FiscalYearID, False, True))
            Assert.True(mgrGXCashFlow.FillMonths(lst, 1, 12, 10D))
            Assert.False(mgrGXCashFlow.FillMonths(lst, 1, 12, 0D))
            Assert.True(mgrGXCashFlow.InsertUpdateProjection(objYear, lst), glbError.ErrorMessage)

            lst = mgrGXCashFlow.GetCashFlow(False, objYear.FiscalYearID)
            Assert.True(mgrGXCashFlow.ProjectionExists(objYear.FiscalYearID))
            Assert.Equal(1100D, lst.Single(Function(x) x.AccountID = objGrain.AccountID).Mar)
            Assert.Equal(275D, lst.Single(Function(x) x.AccountID = objFuel.AccountID).Apr)

            ' The report leaves out the zero lines only.
            Dim lstReport = utlRptLinq.GetReportData_CashFlow(lst, False, False)
            Assert.Contains(lstReport, Function(x) x.AccountID = objGrain.AccountID)
            Assert.Contains(lstReport, Function(x) x.AccountID = objFuel.AccountID)
            Assert.Contains(lst, Function(x) x.AccountID = objInterest.AccountID)
            Assert.DoesNotContain(lstReport, Function(x) x.AccountID = objInterest.AccountID)
        End Using
    End Sub

    ''' <summary>
    ''' The label grid moved to its last row, as its Down key moves it: the month and total grids,
    ''' which show no vertical scroll bar, are sent to its row and scroll with it, row for row.
    ''' </summary>
    <Fact>
    Public Sub MonthAndTotalGridsScrollWithTheLabels()
        Using objFile As New NewDataFile
            Using frm As New frmCashFlowSelect
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                frm.Show()
                frm.agxGridLeft.Row = frm.agxGridLeft.Rows.Count - 1
                Assert.Equal({frm.agxGridLeft.ScrollPosition.Y, frm.agxGridLeft.ScrollPosition.Y}, {frm.agxGridCenter.ScrollPosition.Y, frm.agxGridRight.ScrollPosition.Y})
                frm.Close()
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' A projected income row, months typed with Return from the second: each Return moves on to the
    ''' next month, though the screen refills its grids after each edit and puts the row back.
    ''' </summary>
    <Fact>
    Public Sub ReturnAfterEachMonthTypedMovesToTheNext()
        Using objFile As New NewDataFile
            Dim objGrain = Acct(401000)
            objGrain.CashFlowSections = "C"
            Assert.True(mgrGXCashFlow.UpdateCashflowAccounts(New List(Of clsGXAccounts) From {objGrain}), glbError.ErrorMessage)
            Using frm As New frmCashFlowSelect
                Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
                frm.Show()
                Dim objGrid = frm.agxGridCenter
                Dim intRow As Integer = Enumerable.Range(1, objGrid.Rows.Count - 1).Single(Function(r) CType(objGrid.Rows(r).UserData, clsGXCashFlow).AccountID = objGrain.AccountID)
                objGrid.Select(intRow, 1)
                For Each strValue As String In {"2500", "312"}
                    objGrid.Editor.Text = strValue
                    GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(objGrid.Editor, {New KeyEventArgs(Keys.Enter)})
                Next
                Assert.Equal({2500D, 312D}, {CDec(objGrid.GetData(intRow, 1)), CDec(objGrid.GetData(intRow, 2))})
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' Auto fill's "amount, then add each month" with the increment cleared: every month gets the amount.
    ''' </summary>
    <Fact>
    Public Sub RowFillWithTheIncrementClearedRepeatsTheAmount()
        Using objFile As New NewDataFile
            Dim objGrain = Acct(401000)
            objGrain.CashFlowSections = "C"
            Assert.True(mgrGXCashFlow.UpdateCashflowAccounts(New List(Of clsGXAccounts) From {objGrain}), glbError.ErrorMessage)
            Dim objYear = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear()
            Using frm As New frmCashFlowFill
                frm.mlst = mgrGXCashFlow.GetCashFlow(False, objYear.FiscalYearID)
                frm.mobjYear = objYear
                frm.mintRow = frm.mlst.FindIndex(Function(x) x.AccountID = objGrain.AccountID)
                frm.mdteStartMonth = objYear.FiscalYearBegin
                frm.Show()
                frm.rdbRow3.Checked = True
                frm.ctxtRowAmt3.Value = 500D
                frm.ctxtRowInc3.Value = DBNull.Value
                GetType(frmCashFlowFill).GetMethod("btnFillRow_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(frm, {Nothing, EventArgs.Empty})
                Assert.Equal(6000D, frm.mlst(frm.mintRow).Total)
            End Using
        End Using
    End Sub

End Class
