''' <summary>
''' Payroll setup: the payroll wizard's save (mgrGXPayrollSettings), the employee
''' screen's insert/update (mgrGXEmployees), the pay type, deduction and benefit screens' saves
''' (mgrGXPayTypes, mgrGXDeductions, mgrGXBenefits),
''' with the rules they refuse on.
''' </summary>
Public Class PayrollSetupTests

    <Fact>
    Public Sub WizardSaveKeepsRemittanceAndVacationSettings()
        ' PayrollFile turns payroll on and adds the employee; disposing it at the end of the Using
        ' removes the file, so each test starts from a new one.
        Using objFile As New PayrollFile(2000D)
            ' The wizard opens again once an employee exists, its employee grid's cursor on the first.
            Using frm As New frmPayrollWizard : Assert.True(frm.InitializeForm(), PayrollFile.Why()) : End Using
            ' The changes are made on a clone of the current settings, then saved through the same
            ' call the wizard's save uses.
            Dim objSettings As clsGXPayrollSettings = mgrGXPayrollSettings.Settings().Clone()
            objSettings.AccountNumber = "123456789RP0001"
            objSettings.RemittanceFrequency = mgrGXStatic.genmRemittanceCRA.Quarterly
            objSettings.VacationRate1 = 0.04D
            objSettings.VacationStart1 = 0
            ' The second argument is 1 here and is 2 only in the case below that sets a second
            ' vacation tier.
            Assert.True(mgrGXPayrollSettings.UpdatePayrollSettings(objSettings, 1), PayrollFile.Why())

            Dim objSaved As clsGXPayrollSettings = mgrGXPayrollSettings.Settings()
            Assert.Equal("123456789RP0001", objSaved.AccountNumber)
            ' RemittanceFrequency is stored as an integer, so the enum is converted before
            ' comparing.
            Assert.Equal(CInt(mgrGXStatic.genmRemittanceCRA.Quarterly), objSaved.RemittanceFrequency)
            Assert.Equal(0.04D, objSaved.VacationRate1)
            ' With a 4 % first-tier rate saved, vacation pay counts as used.
            Assert.True(mgrGXPayrollSettings.VacationPayUsed())

            ' Refused: a business number not of the form 9 digits, RP, 4 digits; a second vacation
            ' tier not above the first; a cheque account that is no bank account.
            Dim fnRefused = Sub(objBad As clsGXPayrollSettings, intRates As Integer, intError As Integer)
                                ' Each refused save clears the global error first, so the code
                                ' checked is the one this call set.
                                glbError.ClearError()
                                Assert.False(mgrGXPayrollSettings.UpdatePayrollSettings(objBad, intRates))
                                Assert.Equal(intError, glbError.ErrorCode)
                            End Sub
            ' Only the lowercase "rp" differs from the saved number, so the letters' case alone
            ' makes the refusal.
            Dim objBad1 As clsGXPayrollSettings = objSaved.Clone() : objBad1.AccountNumber = "123456789rp0001"
            fnRefused(objBad1, 1, utlMsgBase.Payroll.ErInvalidPayrollAccountNumber)
            ' The second tier's 0.04 equals the first tier's 0.04, so it is not above it.
            Dim objBad2 As clsGXPayrollSettings = objSaved.Clone() : objBad2.VacationRate2 = 0.04D : objBad2.VacationStart2 = 5
            fnRefused(objBad2, 2, utlMsgBase.Payroll.ErVacationPayRateInvalid)
            Dim objBad3 As clsGXPayrollSettings = objSaved.Clone()
            ' The cheque account is set to the first account of type "E", which is not a bank
            ' account.
            objBad3.ChequingAccountID = mgrGXAccounts.GetAccountsByType("E", True).First().AccountID
            fnRefused(objBad3, 1, utlMsgBase.DatagenNew.AccountWrongTypeCode)
            ' After three refused saves the stored number is still the one saved earlier, so a
            ' refusal changes nothing.
            Assert.Equal("123456789RP0001", mgrGXPayrollSettings.Settings().AccountNumber)
            glbError.ClearError()
        End Using
    End Sub

    <Fact>
    Public Sub EmployeeUpdateIsSavedAndNumberAndSinAreChecked()
        Using objFile As New PayrollFile(2000D)
            ' The update passes the employee's existing pay types and deductions, so only the
            ' changed fields differ.
            Dim objEmployee As clsGXEmployees = mgrGXEmployees.GetByKey(objFile.EmployeeID).Clone()
            objEmployee.City = "Newtown"
            objEmployee.TD1ClaimFederal = 20000D
            Assert.True(mgrGXEmployees.UpdateEmployee(objEmployee, mgrGXEmployees.GetPayTypesList(objFile.EmployeeID), New List(Of clsGXEmployeeBenefits),
                                                      mgrGXEmployees.GetDeductionsList(objFile.EmployeeID), New List(Of clsGXEmployeeRL1Numbers)), PayrollFile.Why())
            Assert.Equal("Newtown", mgrGXEmployees.GetByKey(objFile.EmployeeID).City)
            Assert.Equal(20000D, mgrGXEmployees.GetByKey(objFile.EmployeeID).TD1ClaimFederal)

            ' A second employee under the same number, then one with a SIN that fails the check digit.
            Dim fnInsert = Function(strNumber As String, strSIN As String) mgrGXEmployees.InsertEmployee(
                New clsGXEmployees With {.EmployeeNumber = strNumber, .Tag = "T" & strNumber, .FirstName = "Lee", .LastName = "Hand", .Address1 = "2 Farm Road",
                                         .City = "Farmville", .Province = "AB", .PostalCode = "T0A 0A0", .SIN = strSIN, .DateOfBirth = New Date(1991, 1, 1),
                                         .DateHired = New Date(2021, 1, 4), .Status = "A", .TaxTable = "AB", .PayCycle = "26", .RetainVacationPay = "0"},
                mgrGXEmployees.GetPayTypesList(objFile.EmployeeID).Select(Function(x) New clsGXEmployeePayTypes("", x.PayTypeID, 1D, 100D, "")).ToList(),
                New List(Of clsGXEmployeeBenefits), New List(Of clsGXEmployeeDeductions), New List(Of clsGXEmployeeRL1Numbers))
            glbError.ClearError()
            ' Number "1" is already the PayrollFile employee's, and the SIN is one the last call
            ' accepts, so the number alone makes the refusal.
            Assert.False(fnInsert("1", "130692544"))
            Assert.Equal(CInt(utlMsgBase.Payroll.EmployeeNumberMustBeUnique), glbError.ErrorCode)
            glbError.ClearError()
            ' This SIN differs from the accepted 130692544 only in its last digit, so the check
            ' digit alone makes the refusal.
            Assert.False(fnInsert("2", "130692545"))
            Assert.Equal(CInt(utlMsgBase.Payroll.ErPrSin), glbError.ErrorCode)
            ' With a new number and a valid SIN, the same insert succeeds, so nothing else in the
            ' record blocks it.
            Assert.True(fnInsert("2", "130692544"), PayrollFile.Why())
            glbError.ClearError()
        End Using
    End Sub

    ''' <summary>
    ''' An employee with a temporary SIN (it starts with 9) keeps its saved expiry date when the
    ''' employee screen opens it.
    ''' </summary>
    <Fact>
    Public Sub EmployeeScreenKeepsTheSavedSinExpiryDate()
        Using objFile As New PayrollFile(2000D)
            Dim objEmployee As clsGXEmployees = mgrGXEmployees.GetByKey(objFile.EmployeeID).Clone()
            ' A SIN starting with 9 is the temporary kind, the kind that carries an expiry date.
            objEmployee.SIN = "900000001"
            objEmployee.SINExpiryDate = New Date(2026, 6, 30)
            Assert.True(mgrGXEmployees.UpdateEmployee(objEmployee, mgrGXEmployees.GetPayTypesList(objFile.EmployeeID), New List(Of clsGXEmployeeBenefits),
                                                      mgrGXEmployees.GetDeductionsList(objFile.EmployeeID), New List(Of clsGXEmployeeRL1Numbers)), PayrollFile.Why())
            Using frm As New frmEmployeeEdit
                ' The screen loads the employee by id; its expiry box must show the stored date
                ' and not a default.
                Assert.True(frm.InitializeForm(objFile.EmployeeID), PayrollFile.Why())
                Assert.Equal(New Date(2026, 6, 30), frm.txtSINExpiryDate.AEValue)
            End Using
        End Using
    End Sub

    <Fact>
    Public Sub PayTypeIsSavedAndCannotBeDeletedWhileAnEmployeeHasIt()
        Using objFile As New PayrollFile(2000D)
            Dim objSalary As clsGXPayTypes = prvGXPayTypes.GetListAll().First(Function(x) x.Description = "Salary (Arm's Length)")
            Dim objBonus As clsGXPayTypes = objSalary.Clone()
            ' Blanking the ids makes the insert create a new pay type, while the salary's expense
            ' account is kept.
            objBonus.PayTypeID = "" : objBonus.RowID = "" : objBonus.Description = "Harvest bonus"
            Assert.True(mgrGXPayTypes.InsertPayType(objBonus), PayrollFile.Why())
            Assert.Contains(mgrGXPayTypes.GetListActive(), Function(x) x.Description = "Harvest bonus" AndAlso x.ExpenseAccountID = objSalary.ExpenseAccountID)
            ' The bonus can be deleted because no employee has been given it.
            Assert.True(mgrGXPayTypes.DeletePayType(objBonus), PayrollFile.Why())

            glbError.ClearError()
            ' The employee's pay types reference the salary, so deleting it is refused with
            ' UsedByAnotherTable.
            Assert.False(mgrGXPayTypes.DeletePayType(objSalary))          ' the employee is paid a salary
            Assert.Equal(CInt(utlMsgBase.DatagenNew.UsedByAnotherTable), glbError.ErrorCode)
            ' A pay type with an empty description is refused on insert.
            Dim objNoName As clsGXPayTypes = objSalary.Clone() : objNoName.PayTypeID = "" : objNoName.RowID = "" : objNoName.Description = ""
            Assert.False(mgrGXPayTypes.InsertPayType(objNoName))
            Assert.Equal(CInt(utlMsgBase.Payroll.ErPrPayTypeNameRequired), glbError.ErrorCode)
            glbError.ClearError()
        End Using
    End Sub

    <Fact>
    Public Sub RemittedDeductionNeedsItsLiabilityAndEmployerShareAccounts()
        Using objFile As New PayrollFile(2000D)
            ' The arm's-length CPP deduction gives the liability and employer-share accounts the
            ' new deductions copy.
            Dim objCPP As clsGXDeductions = mgrGXDeductions.GetListAll().First(Function(x) x.DeductionType = "C" AndAlso Not x.Description.Contains("Non Arm"))
            Dim fnNew = Function() As clsGXDeductions
                            Dim obj As clsGXDeductions = objCPP.Clone()
                            ' The clone becomes a new deduction of type "N" with a 0.5 employer
                            ' share, keeping CPP's accounts.
                            obj.DeductionID = "" : obj.RowID = "" : obj.DeductionType = "N" : obj.Description = "Union dues" : obj.EmployerShareRate = 0.5D
                            Return obj
                        End Function
            Dim objUnion As clsGXDeductions = fnNew()
            Assert.True(mgrGXDeductions.InsertDeduction(objUnion, True, False, False), PayrollFile.Why())
            ' The saved row must keep the 0.5 share and the liability account copied from CPP.
            Assert.Contains(mgrGXDeductions.GetListAll(), Function(x) x.Description = "Union dues" AndAlso x.EmployerShareRate = 0.5D AndAlso x.LiabilityAccountID = objCPP.LiabilityAccountID)

            Dim fnRefused = Sub(subChange As Action(Of clsGXDeductions), intError As Integer)
                                ' Each refused case starts from a valid deduction under a new
                                ' name, so only the one change applied below causes the refusal.
                                Dim obj As clsGXDeductions = fnNew()
                                obj.Description = "Pension plan"
                                subChange(obj)
                                glbError.ClearError()
                                Assert.False(mgrGXDeductions.InsertDeduction(obj, True, False, False))
                                Assert.Equal(intError, glbError.ErrorCode)
                            End Sub
            fnRefused(Sub(x) x.LiabilityAccountID = "", utlMsgBase.Payroll.ErPrLiabAcctRequired)
            ' With a 0.5 employer share, a blank employer-share expense account is refused with
            ' the expense-account-required code.
            fnRefused(Sub(x) x.EmployerShareExpenseAccountID = "", utlMsgBase.Payroll.ErPrPayTypeExpAcctRequired)
            ' Renaming to an existing deduction's description is refused as a duplicate.
            fnRefused(Sub(x) x.Description = "Union dues", utlMsgBase.Payroll.DeductionNameMustBeUnique)
            ' None of the refused inserts left a row behind.
            Assert.False(mgrGXDeductions.GetListAll().Any(Function(x) x.Description = "Pension plan"))
            glbError.ClearError()
        End Using
    End Sub

    <Fact>
    Public Sub TaxableBenefitIsSavedAndANonTaxableOneTakesNoBox()
        Using objFile As New PayrollFile(2000D)
            Dim strExpense As String = prvGXPayTypes.GetListAll().First(Function(x) x.Description = "Salary (Arm's Length)").ExpenseAccountID
            ' Each benefit built here is taxable, active, reported in T4 box 40 and charged to the
            ' salary's expense account.
            Dim fnNew = Function(strName As String) New clsGXBenefits With {.Description = strName, .ExpenseAccountID = strExpense, .IsTaxable = True, .T4Box = "40", .IsActive = True}
            Assert.True(mgrGXBenefits.InsertBenefit(fnNew("Farm housing"), True), PayrollFile.Why())
            Assert.Contains(mgrGXBenefits.GetListActive(), Function(x) x.Description = "Farm housing" AndAlso x.T4Box = "40")

            glbError.ClearError()
            Dim objNonTaxable As clsGXBenefits = fnNew("Board") : objNonTaxable.IsTaxable = False
            ' A benefit marked non-taxable but still carrying a T4 box is refused with the
            ' tax-code error.
            Assert.False(mgrGXBenefits.InsertBenefit(objNonTaxable, False))
            Assert.Equal(CInt(utlMsgBase.Payroll.ErPrNonTaxableBenefitTaxCode), glbError.ErrorCode)
            Dim objNoAccount As clsGXBenefits = fnNew("Board") : objNoAccount.ExpenseAccountID = ""
            ' With the second argument True, a blank expense account is refused.
            Assert.False(mgrGXBenefits.InsertBenefit(objNoAccount, True))           ' a cash benefit
            Assert.Equal(CInt(utlMsgBase.Payroll.ErPrPayTypeExpAcctRequired), glbError.ErrorCode)
            ' Inserting "Farm housing" again is refused because the name is already used.
            Assert.False(mgrGXBenefits.InsertBenefit(fnNew("Farm housing"), True))
            Assert.Equal(CInt(utlMsgBase.Payroll.BenefitNameMustBeUnique), glbError.ErrorCode)
            glbError.ClearError()
        End Using
    End Sub

    <Fact>
    Public Sub ANumberBoxLeftEmptyCommitsAgain()
        ' A number box (as the employee screen's WCB rate) is cleared, then committed by two saves.
        Using ctx As New agxTextBoxNumeric
            ctx.agxNumberFmtTrimDecimal(2, 3, "")
            ' The box holds 2.5, then its text is cleared, as a user emptying the field does.
            ctx.Value = 2.5D
            ctx.Text = String.Empty
            Assert.True(ctx.agxCommitChange())
            ' An emptied box commits as a database null, not as zero.
            Assert.True(ctx.ValueIsDbNull)
            ' Committing again while the value is already null must also succeed, as a second save
            ' does.
            Assert.True(ctx.agxCommitChange(), glbError.ExceptionMessage)
        End Using
    End Sub

    ''' <summary>
    ''' The vacation step's switch from weeks to a percent, in French: 2 weeks is 3.85 %, cents kept.
    ''' </summary>
    <Fact>
    Public Sub WeeksTurnToAPercentWithItsCentsInFrench()
        ' The thread's culture is saved here and restored in the Finally, so later tests run under
        ' the culture they expect.
        Dim objCulture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Using objFile As New PayrollFile(2000D)
            Using frm As New frmPayrollWizard
                Assert.True(frm.InitializeForm(), PayrollFile.Why())
                Try
                    ' fr-CA writes decimals with a comma, so the weeks-to-percent conversion must
                    ' keep its cents under that separator.
                    Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo("fr-CA")
                    frm.optWeeks.Checked = True
                    frm.ctxtRate1.Value = 2D
                    frm.optPercent.Checked = True
                    ' 3.85 is 2 ÷ 52 × 100 = 3.846…, rounded to two places.
                    Assert.Equal(3.85D, CDec(frm.ctxtRate1.Value))
                Finally
                    Threading.Thread.CurrentThread.CurrentCulture = objCulture
                End Try
            End Using
        End Using
    End Sub

    ''' <summary>
    ''' The TD1 indexing step keeps a province's factor and amount apart: a factor typed while the
    ''' amount is already 0 leaves it 0, and an amount typed next clears the factor again.
    ''' </summary>
    <Fact>
    Public Sub TD1FactorThenAmount_TheAmountClearsTheFactor()
        Using objFile As New PayrollFile(2000D), frm As New frmPayrollWizard
            Assert.True(frm.InitializeForm(), PayrollFile.Why())
            frm.ctxtBC_F.Value = 1.02D
            frm.ctxtBC_A.Value = 500D
            ' The tuple checks both boxes at once: typing the amount sets the factor back to 0.
            Assert.Equal((0D, 500D), (CDec(frm.ctxtBC_F.Value), CDec(frm.ctxtBC_A.Value)))
        End Using
    End Sub

    ''' <summary>A SIN with a letter typed in it fails the check.</summary>
    <Fact>
    Public Sub SinWithALetterFailsTheCheck()
        Assert.True(mgrGXEmployees.CheckSIN("046454286"))
        ' This is the valid SIN above with its last digit replaced by a letter, so only the letter
        ' makes it fail.
        Assert.False(mgrGXEmployees.CheckSIN("04645428A"))
    End Sub

End Class
