Imports System.Reflection

''' <summary>
''' Taxes › Optional/Mandatory Inventory Adjustments and the income tax statements T2042
''' and T1163/T1273, built as their report dialogs build them, over a grain sale and a
''' fuel purchase recorded in the current fiscal year.
''' </summary>
Public Class StatementTests
    Implements IDisposable

    Private ReadOnly mobjFile As New NewDataFile

    Public Sub New()
        ' The accountant codes the grain sales and fuel accounts for the statements.
        Code(401000, 9371, 3)
        Code(506000, 9764, 9764)
        Record("D", #3/1/2025#, 401000, 1000D)
        Record("W", #4/1/2025#, 506000, 250D)
    End Sub

    Private Shared Sub Code(ByVal intAccount As Integer, ByVal intT2042 As Integer, ByVal intT1163 As Integer)
        Dim obj As clsGXAccounts = Account(intAccount)
        obj.T2042CodeID = prvGXT2042Codes.GetIDFromStaticByCodeAndInsert(intT2042)
        obj.T1163CodeID = prvGXT1163Codes.GetIDFromStaticByCodeAndInsert(intT1163)
        Assert.True(mgrGXAccounts.UpdateAccount(obj), glbError.ErrorMessage)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        mobjFile.Dispose()
    End Sub

    Private Shared ReadOnly Property CurrentYear As clsGXFiscalYears
        Get
            Return mgrGXFiscalYears.GetCurrentFiscalYear()
        End Get
    End Property

    ''' <summary>The adjustments screen lists every fiscal year; amounts typed on a year are saved for it.</summary>
    <Fact>
    Public Sub AdjustmentsScreenSavesTheYearsAmounts()
        Using frm As New frmOptionalMandatoryInventoryAdjustments
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            Assert.Equal(mgrGXFiscalYears.GetFiscalYears().Count, frm.flxAdjustments.agxRowCount)
            ' Newest year first: the current year.
            frm.flxAdjustments(frm.flxAdjustments.agxFirstRow, 2) = 1000D
            frm.flxAdjustments(frm.flxAdjustments.agxFirstRow, 3) = 500D
            Assert.True(CBool(GetType(frmOptionalMandatoryInventoryAdjustments).GetMethod("Save", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(frm, Nothing)), glbError.ErrorMessage)
        End Using
        With mgrGXOptionalMandatoryInventoryAdjustments.GetByFiscalYearID(CurrentYear.FiscalYearID)
            Assert.Equal((1000D, 500D), (.OptionalInventoryAdjustmentAmount, .MandatoryInventoryAdjustmentAmount))
        End With
    End Sub

    ''' <summary>
    ''' T2042 from its dialog, once every income and expense account has its line: grain sales
    ''' 1,000 less fuel 250 is 750 (9899); the year's optional 100 and mandatory 20 adjustments
    ''' give a net income of 870 (9946).
    ''' </summary>
    <Fact>
    Public Sub T2042AddsTheYearsAdjustmentsToTheNetIncome()
        Assert.True(mgrGXOptionalMandatoryInventoryAdjustments.UpdateAdjustments({New clsGXOptionalMandatoryInventoryAdjustments With {
            .FiscalYearID = CurrentYear.FiscalYearID, .OptionalInventoryAdjustmentAmount = 100D, .MandatoryInventoryAdjustmentAmount = 20D}}), glbError.ErrorMessage)
        CodeOtherAccountsForT2042()
        Using dlg As New frmT2042RptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Dim str As String = PaperText(dlg)
            Assert.Contains("Wheat" & vbLf & "9371" & vbLf & "1000", str)
            Assert.Contains("9899" & vbLf & "750", str)
            Assert.Contains("9946" & vbLf & "870", str)
        End Using
    End Sub

    ''' <summary>
    ''' A 60.00 fuel bill still unpaid at year end is an expense on the accrual basis alone: the
    ''' T2042 and T1163 fuel lines are 250 on cash (the dialogs' default) and 310 on accrual.
    ''' </summary>
    <Fact>
    Public Sub StatementsLeaveAnUnpaidBillOutOnCash()
        Dim objSupplier As New clsGXContacts With {.CompanyName = "Fuel Co", .ChequeDisplayName = "Fuel Co", .IsActiveSupplier = True, .Language = "E"}
        Assert.True(mgrGXContacts.InsertContact(objSupplier), glbError.ErrorMessage)
        Record("P", #5/1/2025#, 506000, 60D, strContactID:=objSupplier.ContactID)
        CodeOtherAccountsForT2042()
        Using dlg As New frmT2042RptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Assert.Contains("9764" & vbLf & "250", PaperText(dlg))
            dlg.optAccrual.Checked = True
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Assert.Contains("9764" & vbLf & "310", PaperText(dlg))
        End Using
        CodeOtherAccountsForT1163()
        Using dlg As New frmT1163RptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Assert.Contains("9764" & vbLf & "250", PaperText(dlg))
            dlg.optAccrual.Checked = True
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Assert.Contains("9764" & vbLf & "310", PaperText(dlg))
        End Using
    End Sub

    ''' <summary>
    ''' T1163 from its dialog, once every income and expense account has its code: the sale and
    ''' the fuel under their AgriStability codes, gross income 1,000, expenses 250, net 750.
    ''' </summary>
    <Fact>
    Public Sub T1163TotalsTheIncomeAndExpensesByCode()
        CodeOtherAccountsForT1163()
        Using dlg As New frmT1163RptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Dim str As String = PaperText(dlg)
            Assert.Contains("Barley" & vbLf & "3" & vbLf & "1000", str)
            Assert.Contains("9959" & vbLf & "1000", str)   ' gross farm income
            Assert.Contains("9968" & vbLf & "250", str)    ' total expenses
            Assert.Contains("750" & vbLf & "750", str)     ' net
            Assert.Contains("9946" & vbLf & "=" & vbLf & "750", str)   ' net after adjustments
        End Using
    End Sub

    ''' <summary>
    ''' Fuel and interest, 250 each, both coded to the capital cost allowance code 9936: its line
    ''' carries both, 500, on T1163 and on T2042.
    ''' </summary>
    <Fact>
    Public Sub StatementsAddEveryAccountOnTheCCALine()
        Code(506000, 9936, 9936)
        Code(513000, 9936, 9936)
        Record("W", #5/1/2025#, 513000, 250D)
        Using dlg As New frmT1163RptDlg
            Assert.Equal(500D, dlg.GetReportData(CurrentYear, True).Single(Function(l) l.LineCode = 9936).Balance)
        End Using
        CodeOtherAccountsForT2042()
        Using dlg As New frmT2042RptDlg
            Assert.True(dlg.InitializeForm(), glbError.ErrorMessage)
            Assert.True(dlg.Generate(), glbError.ErrorMessage)
            Assert.Contains("9936" & vbLf & "500", PaperText(dlg))
        End Using
    End Sub

    ''' <summary>
    ''' The starter chart's other income and expense accounts have no T2042 line or T1163 code:
    ''' the dialogs' account checks name them (and would ask before going on).
    ''' </summary>
    <Fact>
    Public Sub AccountsWithoutTaxCodesAreNamedBeforeTheStatements()
        Assert.False(mgrGXAccounts.CheckAccountsIncomeExpenseNoT2042())
        Assert.Equal(CInt(utlMsgBase.Accounts.AccountIncomeExpenseNoT2042), glbError.ErrorCode)
        Assert.DoesNotContain(prvGXAccounts.GetAccountListByNoT2042(), Function(a) a.AccountNumber = 401000)
        Assert.False(mgrGXAccounts.CheckAccountsIncomeExpenseNoT1163())
    End Sub

End Class
