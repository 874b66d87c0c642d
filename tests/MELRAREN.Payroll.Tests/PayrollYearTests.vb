''' <summary>
''' A year of bi-weekly cheques of 6,000.00 (156,000.00 a year, past every 2025 maximum): the
''' year's CPP, CPP2 and EI stop at their maximums, the T4 adds the cheques up, and the record of
''' employment lists each cheque's insurable earnings.
''' </summary>
Public Class PayrollYearTests
    Implements IClassFixture(Of PayrollYearTests.PaidYear)

    Public Class PaidYear
        Implements IDisposable
        Public ReadOnly File As New PayrollFile(6000D)
        Public ReadOnly Cheques As New List(Of Dictionary(Of String, Decimal))
        Public Sub New()
            For intCheque As Integer = 0 To 25
                Cheques.Add(File.PayCheque(New Date(2025, 1, 3).AddDays(14 * intCheque)))
            Next
        End Sub
        Public Function Total(ByVal strDeductionType As String) As Decimal
            Return Cheques.Sum(Function(x) x(strDeductionType))
        End Function
        Public Sub Dispose() Implements IDisposable.Dispose
            File.Dispose()
        End Sub
    End Class

    Private ReadOnly mobjYear As PaidYear

    Public Sub New(ByVal objYear As PaidYear)
        mobjYear = objYear
    End Sub

    <Fact>
    Public Sub CppCpp2AndEiStopAtTheYearsMaximums()
        ' (71,300 - 3,500) x 5.95 % + (81,200 - 71,300) x 4 %; 65,700 x 1.64 %.
        Assert.Equal(4034.1D + 396D, mobjYear.Total("C"))
        Assert.Equal(1077.48D, mobjYear.Total("E"))
        Assert.Equal(0D, mobjYear.Cheques.Last()("C"))
    End Sub

    <Fact>
    Public Sub T4AddsUpTheYearsCheques()
        ' The T4 dialog's list: the employees with cheques posted in the year.
        Dim lstEmployees As List(Of String) = mgrGXEmployees.GetArrayListByYearTaxTableWithPostedCheques("2025", "").Cast(Of clsGXEmployees)().Select(Function(x) x.EmployeeID).ToList()
        Assert.Equal({mobjYear.File.EmployeeID}, lstEmployees)
        ' The dialog without the XML return saves the settings it starts from with the contact typed in.
        Dim objT4Info As clsGXT4Settings = mgrGXT4.Settings()
        objT4Info.ContactName = "Pat Field" : objT4Info.ContactAreaCode = "403" : objT4Info.ContactTelephoneNumber = "5550100"
        Assert.True(mgrGXT4.InsertUpdateT4Info(objT4Info), PayrollFile.Why())
        Assert.True(mgrGXT4.Generate(lstEmployees, 2025, "O", False), PayrollFile.Why())

        Dim flxSlips As New C1.Win.C1FlexGrid.C1FlexGrid, flxSummary As New C1.Win.C1FlexGrid.C1FlexGrid
        mgrGXT4.GetExport(flxSlips, flxSummary)
        Dim fnBox = Function(flx As C1.Win.C1FlexGrid.C1FlexGrid, strBox As String) CDec(flx(1, Enumerable.Range(0, flx.Cols.Count).First(Function(c) CStr(flx(0, c)) = strBox)))

        Assert.Equal(2, flxSlips.Rows.Count)
        Assert.Equal(26 * 6000D, fnBox(flxSlips, "Box14"))
        Assert.Equal(4034.1D, fnBox(flxSlips, "Box16"))
        Assert.Equal(396D, fnBox(flxSlips, "Box16a"))
        Assert.Equal(mobjYear.Total("E"), fnBox(flxSlips, "Box18"))
        Assert.Equal(mobjYear.Total("F") + mobjYear.Total("P"), fnBox(flxSlips, "Box22"))
        Assert.Equal(65700D, fnBox(flxSlips, "Box24"))
        Assert.Equal(81200D, fnBox(flxSlips, "Box26"))
        Assert.Equal(26 * 6000D, fnBox(flxSummary, "Box14"))
        Assert.Equal(1D, fnBox(flxSummary, "Box88"))

        ' A T4 needs the employer's address, which the new file does not have yet.
        Assert.False(mgrGXT4.CanGenerateT4(lstEmployees, False))
        Assert.Equal(CInt(utlMsgBase.RL1Info.BusinessInfoRequired), glbError.ErrorCode)
        glbError.ClearError()
    End Sub

    <Fact>
    Public Sub RecordOfEmploymentListsEachChequesInsurableEarnings()
        Dim objROE As New clsLinqROE(mgrGXEmployees.GetByKey(mobjYear.File.EmployeeID)) With {
            .Block11 = New Date(2025, 12, 19), .Block12 = New Date(2025, 12, 19)}
        objROE.RecalcAmounts()

        ' The rows the block 15B drill-down report (utlPayrollROE.GeneratePayrollGridReport) shows.
        Dim lstRows As List(Of clsLinqPayrollROE) = utlPayrollROE.GetPayrollROE(objROE.ChequesFor15B, objROE.PeriodsFor15C)
        Assert.Equal(objROE.PeriodsFor15C.Where(Function(x) x.UseForBlock15B).Count(), lstRows.Count)   ' a cheque a period
        Assert.All(lstRows, Sub(x) Assert.Equal(6000D, x.ROEEarnings))
        Assert.Equal(objROE.Block15B, lstRows.Sum(Function(x) x.ROEEarnings))

        ' No cheque in the periods: nothing to show.
        Assert.False(utlPayrollROE.GeneratePayrollGridReport(New List(Of clsLinqPayrollBalance), objROE.PeriodsFor15C, "15B", False))
        Assert.Equal(CInt(utlMsgBase.Reports.ErRptNothingtodo), glbError.ErrorCode)
        glbError.ClearError()
    End Sub

    <Fact>
    Public Sub RecordOfEmploymentSemiMonthlyPeriodsStartWithTheHalfOfTheLastDayPaid()
        ' A last day paid on the 10th falls in the 1st-to-15th period, the newest one.
        Dim objROE As New clsLinqROE(mgrGXEmployees.GetByKey(mobjYear.File.EmployeeID)) With {
            .Block6 = "S", .Block11 = New Date(2025, 12, 10), .Block12 = New Date(2025, 12, 10)}
        objROE.RecalcAmounts()
        Assert.Equal(New Date(2025, 12, 1), objROE.PeriodsFor15C(0).PayPeriodStart)
    End Sub

End Class
