''' <summary>
''' Management › Fair Market Value: frmFairMarketValue saves the values of its general
''' assets through mgrGXFairMarketValues; the market-value financial ratios take them in place of
''' the booked balance.
''' </summary>
Public Class FairMarketValueTests

    ''' <summary>
    ''' Ratios runs the financial ratios for calendar 2025 on a new report manager, with InitAll
    ''' called first on the same instance, and returns its summary list; blnUseBook True takes
    ''' booked balances and False takes the fair market values.
    ''' </summary>
    Private Shared Function Ratios(blnUseBook As Boolean) As List(Of clsLinqBenchmarking_FR)
        Dim objReports As New mgrGXReports, intYears As Integer = 0, strHeader As String = ""
        objReports.InitAll()
        Assert.True(objReports.GenFinancialRatios(False, blnUseBook, #1/1/2025#, #12/31/2025#, mgrGXBenchmarking.CreateNewCurrentAssets(), mgrGXBenchmarking.CreateNewCurrentLiabilities(),
                                                  mgrGXBenchmarking.CreateNewCashEquivalents(), False, False, intYears, strHeader))
        Return objReports.lstFRSummary
    End Function

    ''' <summary>A general asset account, as the account screen adds one.</summary>
    Private Shared Function AddPrepaid() As clsGXAccounts
        ' The account is built as a general asset (class D, type A), and SetSetupDefaults fills
        ' its remaining setup fields before the insert.
        Dim objNew As New clsGXAccounts With {.ClassCode = "D", .TypeCode = "A", .GSTUsed = "N", .PSTUsed = "N", .IsActive = True, .AccountNumber = 114000, .Description = "Prepaid"}
        mgrGXCashFlow.SetSetupDefaults(objNew)
        Assert.True(mgrGXAccounts.InsertAccount(objNew), glbError.ErrorMessage & " " & glbError.ExceptionMessage)
        ' The account is looked up again by its number after the insert, so the caller gets the
        ' stored record with its AccountID.
        Return Acct(114000)
    End Function

    <Fact>
    Public Sub MarketValueOfAnAssetCountsInTheMarketRatios()
        Using objFile As New NewDataFile
            Journal(#3/1/2025#, 101000, 401000, 1000D)   ' grain sold, into the bank
            Dim objPrepaid = AddPrepaid()
            ' The new asset account must be among the fair-market-value accounts, keyed by
            ' AccountID, before values are saved for it.
            Assert.True(mgrGXFairMarketValues.GetFMVAccounts().ContainsKey(objPrepaid.AccountID))
            ' 100 at 6.00 in December; a new row of no value is not stored.
            Assert.True(mgrGXFairMarketValues.UpdateAccountFairMarketValuesList({
                New clsGXAccountFairMarketValues With {.AccountID = objPrepaid.AccountID, .Year = 2025, .Month = 12, .Quantity = 100D, .UnitValue = 6D},
                New clsGXAccountFairMarketValues With {.AccountID = Acct(101000).AccountID, .Year = 2025, .Month = 12, .Quantity = 0D, .UnitValue = 9D}}), glbError.ErrorMessage)
            ' Single proves that only the prepaid row was stored, because the bank row has a
            ' quantity of 0 and so no value; its value is 100 x 6.00 = 600.00.
            Dim objSaved = mgrGXFairMarketValues.GetAccountFairMarketValuesListByYear(2025).Single()
            Assert.Equal(600D, objSaved.Quantity * objSaved.UnitValue)

            ' Total assets: 1,000.00 booked (the bank), 1,600.00 at market value.
            Dim intEquity As Integer = mgrGXReports.enmRatios.intREquity
            ' The equity ratio's denominator is total assets. At book it is only the bank's
            ' 1,000.00, because the prepaid account has no posted balance; at market value, the
            ' prepaid's 600.00 is added, giving 1,600.00.
            Assert.Equal(1000D, Ratios(True).Single(Function(x) x.RatioID = intEquity).Denominator)
            Assert.Equal(1600D, Ratios(False).Single(Function(x) x.RatioID = intEquity).Denominator)

            ' A value set to nothing deletes its row.
            objSaved.UnitValue = 0D
            ' With UnitValue at 0 the row's value is nothing, so saving it removes the row and the
            ' year's list comes back empty.
            Assert.True(mgrGXFairMarketValues.UpdateAccountFairMarketValuesList({objSaved}), glbError.ErrorMessage)
            Assert.Empty(mgrGXFairMarketValues.GetAccountFairMarketValuesListByYear(2025))
        End Using
    End Sub

    <Fact>
    Public Sub AListWithAnInvalidValueSavesNone()
        Using objFile As New NewDataFile
            Dim strPrepaid As String = AddPrepaid().AccountID
            ' The error is cleared so that the ErrorCode checked below comes only from these
            ' calls.
            glbError.ClearError()
            ' Month 13 is out of range, so the whole list is refused with NumericValueInvalid, and
            ' even the valid month-12 row is not stored.
            Assert.False(mgrGXFairMarketValues.UpdateAccountFairMarketValuesList({
                New clsGXAccountFairMarketValues With {.AccountID = strPrepaid, .Year = 2025, .Month = 12, .Quantity = 1D, .UnitValue = 6D},
                New clsGXAccountFairMarketValues With {.AccountID = strPrepaid, .Year = 2025, .Month = 13, .Quantity = 1D, .UnitValue = 6D}}))
            Assert.Equal(CInt(utlMsgBase.DatagenNew.NumericValueInvalid), glbError.ErrorCode)
            ' An AccountID that matches no account fails with ForeignRecordMissing.
            Assert.False(mgrGXFairMarketValues.UpdateAccountFairMarketValuesList({
                New clsGXAccountFairMarketValues With {.AccountID = Guid.NewGuid().ToString(), .Year = 2025, .Month = 12, .Quantity = 1D, .UnitValue = 6D}}))
            Assert.Equal(CInt(utlMsgBase.DatagenNew.ForeignRecordMissing), glbError.ErrorCode)
            Assert.Empty(mgrGXFairMarketValues.GetAccountFairMarketValuesListByYear(2025))
        End Using
    End Sub

    ''' <summary>Seeding a new year from the last month of the old one fills all twelve months, as
    ''' every view stores them (annual shows month 12).</summary>
    <Fact>
    Public Sub SeedingANewYearFillsEveryMonth()
        Using objFile As New NewDataFile
            Dim strPrepaid As String = AddPrepaid().AccountID
            Dim lstOld As New List(Of clsGXAccountFairMarketValues) From {New clsGXAccountFairMarketValues With {.AccountID = strPrepaid, .Year = 2025, .Month = 12, .Quantity = 100D, .UnitValue = 6D}}
            ' InitializeNewYear is private and shared, so it is reached by reflection; it takes
            ' the year, the old account values and the old capital asset values, and returns a
            ' Boolean.
            Dim objSeed = GetType(mgrGXFairMarketValues).GetMethod("InitializeNewYear", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
            ' The view's number is added to 2025 to pick the year seeded in that pass.
            For Each intView As Integer In {mgrGXStatic.genmFairMarketValueView.Monthly, mgrGXStatic.genmFairMarketValueView.Annually}
                mgrGXPreferences.Settings().FairMarketValueView = intView
                Assert.True(CBool(objSeed.Invoke(Nothing, {2025 + intView, lstOld, New List(Of clsGXCapitalAssetFairMarketValues)})), glbError.ErrorMessage)
                ' Once sorted, the stored months for the seeded year must be exactly 1 to 12,
                ' whichever view is set.
                Assert.Equal(Enumerable.Range(1, 12), mgrGXFairMarketValues.GetAccountFairMarketValuesListByYear(2025 + intView).Select(Function(x) x.Month).OrderBy(Function(x) x))
            Next
        End Using
    End Sub

End Class
