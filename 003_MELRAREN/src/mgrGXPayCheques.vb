' Manages payroll cheques and their detail lines. Cheques are saved, updated or deleted inside a
' database transaction once a balance check passes, and a cheque can be reversed by cloning it
' with negated amounts. It also answers year-to-date and annual-maximum queries, recalculates
' deductions, works out vacation pay by seniority tier, and checks liability accounts against
' employee accruals. A typical caller builds a cheque and its details, may run RecalcDeductions
' with year-to-date figures, and then calls InsertPayChequeAndDetails or
' UpdatePayChequeAndDetails, which run VerifyCheque first. The class holds no state of its own and
' reads payroll settings through mgrGXPayrollSettings.Settings() each time.
Imports AEFramework
Imports MELRAREN.Extensions

Friend Class mgrGXPayCheques


    ''' <summary>
    ''' Inserts a negated copy of a cheque under a new transaction ID and links the two cheques
    ''' through PayChequeIDBeingReversed in both directions. It then inserts negated copies of every
    ''' detail and finally adjusts the employee's accrued advances and vacation pay. It returns
    ''' False at the first failed validation, after any writes already issued before that point.
    ''' </summary>
    Public Shared Function ReversePayCheque(ByVal strOldTransactionID As String,
                                            ByVal strNewTransactionID As String) As Boolean


        Dim objOldPayCheque As clsGXPayCheques = prvGXPayCheques.GetByTransactionID(strOldTransactionID)
        ' The details are read before anything is inserted, so the list holds only the original
        ' cheque's lines.
        Dim lstOldPayChequeDetails As List(Of clsGXPayChequeDetails) = GetDetailsListByPayChequeID(objOldPayCheque.PayChequeID)

        Dim lstNewPayChequeDetails As New List(Of clsGXPayChequeDetails)

        Dim objNewPayCheque As clsGXPayCheques = objOldPayCheque.Clone()

        ' Clearing RowID and PayChequeID makes the clone a new record rather than a second copy of
        ' the original key.
        objNewPayCheque.RowID = String.Empty
        objNewPayCheque.PayChequeID = String.Empty
        objNewPayCheque.TransactionID = strNewTransactionID
        ' Negating makes the pair sum to zero; for example, a gross of 1,000.00 on the original
        ' becomes -1,000.00 on the reversal.
        objNewPayCheque.GrossAmount = Decimal.Negate(objNewPayCheque.GrossAmount)
        objNewPayCheque.NetAmount = Decimal.Negate(objNewPayCheque.NetAmount)
        objNewPayCheque.PayChequeIDBeingReversed = objOldPayCheque.PayChequeID
        objNewPayCheque.DateCreated = DateTime.Now
        ' The remittance link is not carried over, while the WCB and HSF figures are negated like
        ' the amounts.
        objNewPayCheque.WCBPayrollRemittanceID = String.Empty
        objNewPayCheque.WCBEligibleWages = Decimal.Negate(objNewPayCheque.WCBEligibleWages)
        objNewPayCheque.WCBAmount = Decimal.Negate(objNewPayCheque.WCBAmount)
        objNewPayCheque.HSFRemitted = False
        objNewPayCheque.HSFEligibleWages = Decimal.Negate(objNewPayCheque.HSFEligibleWages)
        objNewPayCheque.HSFAmount = Decimal.Negate(objNewPayCheque.HSFAmount)

        If objNewPayCheque.IsValidForInsert() = False Then
            Return False
        End If

        prvGXPayCheques.Insert(objNewPayCheque)

        objOldPayCheque.PayChequeIDBeingReversed = objNewPayCheque.PayChequeID

        If objOldPayCheque.IsValidForUpdate() = False Then
            Return False
        End If

        prvGXPayCheques.Update(objOldPayCheque)

        ' These are running adjustments for the employee's accrued vacation pay (AVBFix) and
        ' accrued advances (AdvBFix). They are summed in the loop and applied once after it.
        Dim AVBFix As Decimal = Decimal.Zero
        Dim AdvBFix As Decimal = Decimal.Zero

        For Each objOldPayChequeDetail As clsGXPayChequeDetails In lstOldPayChequeDetails

            Dim objNewPayChequeDetail As clsGXPayChequeDetails = objOldPayChequeDetail.Clone()

            objNewPayChequeDetail.RowID = String.Empty
            objNewPayChequeDetail.PayChequeDetailID = String.Empty
            ' Each copied detail is attached to the reversal cheque instead of the original.
            objNewPayChequeDetail.PayChequeID = objNewPayCheque.PayChequeID
            objNewPayChequeDetail.Quantity = Decimal.Negate(objNewPayChequeDetail.Quantity)
            objNewPayChequeDetail.Amount = Decimal.Negate(objNewPayChequeDetail.Amount)
            objNewPayChequeDetail.EmployerDeductionAmount = Decimal.Negate(objNewPayChequeDetail.EmployerDeductionAmount)
            objNewPayChequeDetail.PayrollRemittanceID = String.Empty

            lstNewPayChequeDetails.Add(objNewPayChequeDetail)

            If objNewPayChequeDetail.IsValidForInsert() = False Then
                Return False
            End If

            prvGXPayChequeDetails.Insert(objNewPayChequeDetail)

            ' Fixes a problem with reversing cheques being out of balance on vacation and advances payable by making them as if they were a manual cheque.
            Select Case objNewPayChequeDetail.DetailType
                ' The sums use the old, un-negated amounts. An A line lowers accrued advances and
                ' an R line raises them. For example, an advance of 200 and a repayment of 50 give
                ' AdvBFix = -200 + 50 = -150. A V line counts only on a V-type cheque, and a W
                ' line always lowers vacation.
                Case "A"
                    AdvBFix = Decimal.Subtract(AdvBFix, objOldPayChequeDetail.Amount)
                Case "R"
                    AdvBFix = Decimal.Add(AdvBFix, objOldPayChequeDetail.Amount)
                Case "V"
                    If objNewPayCheque.ChequeType = "V" Then
                        AVBFix = Decimal.Add(AVBFix, objOldPayChequeDetail.Amount)
                    End If
                Case "W"
                    AVBFix = Decimal.Subtract(AVBFix, objOldPayChequeDetail.Amount)
            End Select

        Next objOldPayChequeDetail

        Dim objEmployee As clsGXEmployees
        objEmployee = objNewPayCheque.GetEmployee()

        ' Both accrual changes go out in a single employee update, and a failed update makes the
        ' whole method return False.
        objEmployee.AccruedAdvances = Decimal.Add(objEmployee.AccruedAdvances, AdvBFix)
        objEmployee.AccruedVacationPay = Decimal.Add(objEmployee.AccruedVacationPay, AVBFix)
        If mgrGXEmployees.UpdateEmployee(objEmployee, True) = False Then Return False

        Return True

    End Function


    ''' <summary>
    ''' This and the next three functions pass straight through to the provider lookups without
    ''' adding any logic.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strPayChequeID As String) As clsGXPayCheques
        Return prvGXPayCheques.GetByKey(strPayChequeID)
    End Function
    Public Shared Function GetDetailsListByPayChequeID(ByVal strPayChequeID As String) As List(Of clsGXPayChequeDetails)
        Return prvGXPayChequeDetails.GetListByPayChequeID(strPayChequeID)
    End Function
    Public Shared Function GetDetailsListByPayChequeIDAndDetailType(ByVal strPayChequeID As String,
                                                                    ByVal strDetailType As String) As List(Of clsGXPayChequeDetails)
        Return prvGXPayChequeDetails.GetListByPayChequeIDAndDetailType(strPayChequeID, strDetailType)
    End Function
    Public Shared Function GetByTransactionId(strTransactionId As String) As clsGXPayCheques
        Return prvGXPayCheques.GetByTransactionID(strTransactionId)
    End Function

    ''' <summary>
    ''' Returns the chequing account's next cheque number, or 0 when Self() on that account yields
    ''' Nothing.
    ''' </summary>
    Public Shared Function GetNextChequeNumber() As Integer
        Dim objPayrollChequingAccount As clsGXAccounts = mgrGXPayrollSettings.Settings().GetChequingAccount()
        If objPayrollChequingAccount.Self() IsNot Nothing Then
            Return objPayrollChequingAccount.NextChequeNumber
        End If
        Return 0
    End Function

    ''' <summary>
    ''' Adds one to NextChequeNumber and saves the account only if it validates; otherwise nothing
    ''' is saved and no error is returned. InsertPayChequeAndDetails calls it inside its
    ''' transaction, right after the header insert.
    ''' </summary>
    Private Shared Sub IncrementNextChequeNumber()
        Dim objPayrollChequingAccount As clsGXAccounts = mgrGXPayrollSettings.Settings().GetChequingAccount()
        If objPayrollChequingAccount IsNot Nothing Then
            objPayrollChequingAccount.NextChequeNumber += 1
            If objPayrollChequingAccount.IsValidForUpdate(Nothing) Then prvGXAccounts.Update(objPayrollChequingAccount)
        End If
    End Sub

    Public Shared Function GetListNotPosted() As List(Of clsGXPayCheques)
        Return prvGXPayCheques.GetListNotPosted()
    End Function

    ''' <summary>
    ''' For statutory deductions (a D line whose DeductionType is not N), the year-to-date total is
    ''' taken by CRA deduction type, so any deduction of that type counts. Other P, B and D lines
    ''' are totalled by their specific pay type, benefit or deduction ID.
    ''' </summary>
    Public Shared Function GetYTDAmount(ByVal objPayCheque As clsGXPayCheques,
                                    ByVal objPayChequeDetail As clsGXPayChequeDetails) As Decimal
        Dim strTypeID As String
        Dim decYTDAmount As Decimal

        Dim objDeduction As clsGXDeductions = objPayChequeDetail.GetDeduction()

        If objPayChequeDetail.DetailType = "D" AndAlso
           objDeduction.DeductionType <> "N" Then
            ' The year comes from the cheque date, so totals reset at each calendar year.
            decYTDAmount = prvGXPayChequeDetails.GetCRADeductionYTDAmount(objPayCheque.ChequeDate.Year,
                                                                         objPayCheque.EmployeeID,
                                                                         objDeduction.DeductionType)
        Else
            Select Case objPayChequeDetail.DetailType
                Case "P"
                    strTypeID = objPayChequeDetail.PayTypeID
                Case "B"
                    strTypeID = objPayChequeDetail.BenefitID
                Case "D"
                    strTypeID = objPayChequeDetail.DeductionID
                Case Else
                    ' A, R, V, W and any other detail types have no year-to-date figure and give
                    ' zero.
                    Return Decimal.Zero
            End Select
            decYTDAmount = prvGXPayChequeDetails.GetYTDAmount(objPayCheque.ChequeDate.Year,
                                                              objPayChequeDetail.DetailType,
                                                              objPayCheque.EmployeeID,
                                                              strTypeID)
        End If

        Return decYTDAmount

    End Function

    ''' <summary>
    ''' Sums the year's taxable earnings for the employee, leaving out rows belonging to this cheque
    ''' so an edited cheque does not count itself. For example, P 1,000 plus V 40 plus a taxable B
    ''' of 50 plus a non-taxable B of 30 gives 1,090.
    ''' </summary>
    Public Shared Function GetYTDPayAmount(objPaycheque As clsGXPayCheques) As Decimal

        Dim lst As List(Of clsLinqPayrollBalance) =
            utlRptLinq.GetReportData_PayrollDetailsByEmployeeID(objPaycheque.EmployeeID, objPaycheque.ChequeDate.Year).
            Where(Function(x As clsLinqPayrollBalance) x.PayChequeID <> objPaycheque.PayChequeID).ToList()

        Return lst.Where(Function(x As clsLinqPayrollBalance) x.Type = "P" Or x.Type = "V" Or (x.Type = "B" And x.IsTaxable)).Sum(Function(x) x.Amount)

    End Function


    ''' <summary>
    ''' Gives the annual ceiling for a deduction line, and zero for lines that are not deductions.
    ''' </summary>
    Public Shared Function GetMAXAmount(ByVal objPayCheque As clsGXPayCheques,
                                        ByVal objPayChequeDetail As clsGXPayChequeDetails,
                                        ByVal objEmployee As clsGXEmployees) As Decimal

        If objPayChequeDetail.DetailType <> "D" Then Return Decimal.Zero

        Dim objDeduction As clsGXDeductions = objPayChequeDetail.GetDeduction()

        Select Case objDeduction.DeductionType

            Case "C"
                Return mgrCRA.GetCPPCPP2ContribMax(objPayCheque.ChequeDate)

            Case "D"
                Return mgrCRA.GetQPPQPP2ContribMax(objPayCheque.ChequeDate)

            Case "E"
                ' The EI maximum also depends on the employee's tax table, not only on the cheque
                ' date.
                Return mgrCRA.GetEIContribMax(objPayCheque.ChequeDate, objEmployee.TaxTable)

            Case "N"
                ' An N (non-statutory) deduction uses its own configured MaxAnnualContribution.
                Return objDeduction.MaxAnnualContribution

        End Select

        Return Decimal.Zero

    End Function


    ''' <summary>
    ''' Checks the balance before opening the transaction. It then inserts the header, advances the
    ''' cheque number and inserts each detail, committing only after all of these succeed. An early
    ''' Return False inside the Using block leaves without calling Commit. Exceptions are recorded
    ''' through glbError.SetError and also return False.
    ''' </summary>
    Public Shared Function InsertPayChequeAndDetails(ByVal objPayCheque As clsGXPayCheques,
                                                     ByVal lstPayChequeDetails As List(Of clsGXPayChequeDetails)) As Boolean

        Try
            If VerifyCheque(objPayCheque, lstPayChequeDetails) = False Then Return False

            Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                If objPayCheque.IsValidForInsert() = False Then Return False

                prvGXPayCheques.Insert(objPayCheque)
                IncrementNextChequeNumber()

                For Each objPayChequeDetail As clsGXPayChequeDetails In lstPayChequeDetails
                    ' Details receive the header's ID here, so callers may build them before the
                    ' cheque has an ID.
                    objPayChequeDetail.PayChequeID = objPayCheque.PayChequeID
                    If objPayChequeDetail.IsValidForInsert() = False Then Return False
                    prvGXPayChequeDetails.Insert(objPayChequeDetail)
                Next objPayChequeDetail

                objTransaction.Commit()

            End Using
        Catch Ex As Exception
            glbError.SetError(Ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function


    ''' <summary>
    ''' Follows the same order as the insert but does not change the cheque number. Only the details
    ''' passed in are updated; details missing from the list are neither removed nor added.
    ''' </summary>
    Public Shared Function UpdatePayChequeAndDetails(ByVal objPayCheque As clsGXPayCheques,
                                                     ByVal lstPayChequeDetails As List(Of clsGXPayChequeDetails)) As Boolean

        Try
            If VerifyCheque(objPayCheque, lstPayChequeDetails) = False Then Return False

            Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction()

                If objPayCheque.IsValidForUpdate() = False Then Return False

                prvGXPayCheques.Update(objPayCheque)

                For Each objPayChequeDetail As clsGXPayChequeDetails In lstPayChequeDetails
                    If objPayChequeDetail.IsValidForUpdate() = False Then Return False
                    prvGXPayChequeDetails.Update(objPayChequeDetail)
                Next objPayChequeDetail

                objTransaction.Commit()

            End Using
        Catch Ex As Exception
            glbError.SetError(Ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    Public Shared Function Delete(ByVal objPayCheque As clsGXPayCheques) As Boolean

        Try
            Using objTransaction As clsDbTransaction = glbConnections.Connection.CreateTransaction()
                ' Details are deleted before the header. The header's delete validation runs after
                ' that call, so a False return happens before Commit.
                prvGXPayChequeDetails.DeleteByPayChequeID(objPayCheque.PayChequeID)
                If objPayCheque.IsValidForDelete() = False Then Return False
                prvGXPayCheques.Delete(objPayCheque)
                objTransaction.Commit()
            End Using
        Catch Ex As Exception
            glbError.SetError(Ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Recomputes each detail's amount from its deduction set-up and its year-to-date figure.
    ''' Income tax (F and P/Q) is held back until after the loop because it needs this cheque's
    ''' CPP/QPP, CPP2/QPP2, EI and PPIP amounts and exemption flags, wherever those lines fall in
    ''' the list.
    ''' </summary>
    Public Shared Sub RecalcDeductions(ByVal objPayCheque As clsGXPayCheques,
                                        ByVal lstPayChequeDetailsAndYTDs As IEnumerable(Of (clsGXPayChequeDetails, Decimal)),
                                        ByVal objEmployee As clsGXEmployees,
                                        ByVal decYTD_PayAmount As Decimal,
                                        decTaxableAmount As Decimal,
                                        strChequeType As String)

        Dim objCra As New mgrCRA(decTaxableAmount, objPayCheque, objEmployee)
        Dim decCPP_QPP_Total As Decimal = Decimal.Zero
        Dim decCPP_QPP2_Total As Decimal = Decimal.Zero
        Dim decEI_Total As Decimal = Decimal.Zero
        Dim decWCB_Perem As Decimal = Decimal.Zero
        Dim blnHasCPPExemption As Boolean = False
        Dim blnHasEIExemption As Boolean = False
        Dim objITXDetail As clsGXPayChequeDetails = Nothing
        Dim objITXPDetail As clsGXPayChequeDetails = Nothing

        For Each objPayChequeDetailAndYTD In lstPayChequeDetailsAndYTDs

            Dim objDeduction As clsGXDeductions = objPayChequeDetailAndYTD.Item1.GetDeduction()
            Dim decYTDAmount As Decimal = objPayChequeDetailAndYTD.Item2

            Dim objEmployeeDeduction As clsGXEmployeeDeductions = prvGXEmployeeDeductions.GetByKey(objEmployee.EmployeeID, objDeduction.DeductionID)

            ' An employee deduction with a fixed amount keeps the amount already on the detail.
            If objEmployeeDeduction.Amount <> Decimal.Zero Then Continue For

            If objEmployeeDeduction.Percent > Decimal.Zero Then

                ' Percent is stored as a whole number, so 5 means 5 percent of the taxable amount.
                Dim decDeductionAmount As Decimal = utlCmn.Round((objEmployeeDeduction.Percent / 100D) * decTaxableAmount)
                Dim decMaxContribution As Decimal

                If objDeduction.DeductionType = "N" Then
                    decMaxContribution = objDeduction.MaxAnnualContribution
                Else
                    decMaxContribution = objCra.GetDeductionMax(objDeduction.DeductionType)
                End If

                If decMaxContribution > Decimal.Zero Then
                    ' This caps the deduction at the remaining annual room. For example, 5% of
                    ' 2,000 is 100; with a maximum of 500 and a year-to-date of 450 the result is
                    ' min(100, 50) = 50, and with a year-to-date of 520 it is max(-20, 0) = 0. A
                    ' maximum of zero means no cap.
                    decDeductionAmount = Math.Max(Math.Min(decDeductionAmount, Decimal.Subtract(decMaxContribution, decYTDAmount)), Decimal.Zero)
                End If

                objPayChequeDetailAndYTD.Item1.Amount = utlCmn.Round(decDeductionAmount)

            Else

                Select Case objDeduction.DeductionType

                    Case "C", "D"
                        With objCra.CPPQPP(decYTDAmount, strChequeType)
                            decCPP_QPP_Total = .Item2
                            blnHasCPPExemption = .Item1
                        End With
                        ' CPP2/QPP2 is given the year-to-date plus this cheque's base CPP/QPP, so
                        ' the base contribution has to be computed first.
                        With objCra.CPP2QPP2(decYTDAmount + decCPP_QPP_Total, decYTD_PayAmount, strChequeType)
                            decCPP_QPP2_Total = .Item2
                        End With
                        objPayChequeDetailAndYTD.Item1.Amount = utlCmn.Round(decCPP_QPP_Total + decCPP_QPP2_Total)

                    Case "E"
                        With objCra.EI(decYTDAmount)
                            decEI_Total = .Item2
                            blnHasEIExemption = .Item1
                        End With
                        objPayChequeDetailAndYTD.Item1.Amount = utlCmn.Round(decEI_Total)

                    Case "G"
                        ' The PPIP result is kept in decWCB_Perem and is later passed to both
                        ' income tax calculations.
                        decWCB_Perem = objCra.PPIP(decYTDAmount)
                        objPayChequeDetailAndYTD.Item1.Amount = utlCmn.Round(decWCB_Perem)

                    Case "F"
                        ' Only a reference is kept here. If several F lines appear, only the last
                        ' one is recomputed after the loop.
                        objITXDetail = objPayChequeDetailAndYTD.Item1

                    Case "P", "Q"
                        objITXPDetail = objPayChequeDetailAndYTD.Item1

                End Select

            End If

        Next objPayChequeDetailAndYTD

        ' Tax is computed last so that contributions from lines anywhere in the list are included.
        If objITXDetail IsNot Nothing Then
            objITXDetail.Amount = utlCmn.Round(objCra.ITX(decCPP_QPP_Total, decCPP_QPP2_Total, decEI_Total, decWCB_Perem, blnHasCPPExemption, blnHasEIExemption))
        End If

        If objITXPDetail IsNot Nothing Then
            objITXPDetail.Amount = utlCmn.Round(objCra.ITXP(decCPP_QPP_Total, decCPP_QPP2_Total, decEI_Total, decWCB_Perem, blnHasCPPExemption, blnHasEIExemption))
        End If

    End Sub

    ''' <summary>
    ''' Compares the advances account balance with the sum of all employees' accrued advances using
    ''' exact decimal equality. The balance counts as zero when no account is configured or no
    ''' balance record is found.
    ''' </summary>
    Public Shared Function IsBalancedAdvances() As Boolean
        Dim decBalanceAdvances As Decimal

        With mgrGXPayrollSettings.Settings()
            If String.IsNullOrEmpty(.AdvancesAccountID) Then
                decBalanceAdvances = Decimal.Zero
            Else
                With mgrGXBalances.GetBankAccountBalance(.AdvancesAccountID)
                    decBalanceAdvances = If(.IsNothing(), Decimal.Zero, .Balance)
                End With
            End If
        End With
        Return (decBalanceAdvances = prvGXEmployees.GetAccruedAdvancesAll())
    End Function
    ''' <summary>
    ''' Runs the same check for vacation pay, pairing the vacation liability account with all
    ''' employees' accrued vacation pay.
    ''' </summary>
    Public Shared Function IsBalancedVacationPay() As Boolean
        Dim decBalanceVacation As Decimal

        With mgrGXPayrollSettings.Settings()
            If String.IsNullOrEmpty(.VacationPayLiabilityAccountID) Then
                decBalanceVacation = Decimal.Zero
            Else
                With mgrGXBalances.GetBankAccountBalance(.VacationPayLiabilityAccountID)
                    decBalanceVacation = If(.IsNothing(), Decimal.Zero, .Balance)
                End With
            End If
        End With
        Return (decBalanceVacation = prvGXEmployees.GetAccruedVacationPayAll())
    End Function
    ''' <summary>
    ''' Computes the net as A + cash B + P + V − D − R, while W lines are ignored. A cheque passes
    ''' only if it has at least one A, B, P or V line (even a non-cash benefit counts) and the net
    ''' is not negative. For example, P 1,000, D 300 and R 800 give -100 and fail. An empty list has
    ''' no earnings and also fails.
    ''' </summary>
    Public Shared Function VerifyCheque(ByVal objPayCheque As clsGXPayCheques,
                                        ByVal lstPayChequeDetails As IEnumerable(Of clsGXPayChequeDetails)) As Boolean
        Dim decSumTotal As Decimal = Decimal.Zero
        Dim bolHasWages As Boolean = False

        For Each objPayChequeDetails In lstPayChequeDetails
            If objPayChequeDetails.DetailType = "A" Or
                    objPayChequeDetails.DetailType = "B" Or
                    objPayChequeDetails.DetailType = "P" Or
                    objPayChequeDetails.DetailType = "V" Then
                bolHasWages = True
            End If
            Select Case objPayChequeDetails.DetailType
                Case "A"
                    decSumTotal = Decimal.Add(decSumTotal, objPayChequeDetails.Amount)
                Case "B"
                    If objPayChequeDetails.NonCashBenefit = False Then _
                        decSumTotal = Decimal.Add(decSumTotal, objPayChequeDetails.Amount)
                Case "D"
                    decSumTotal = Decimal.Subtract(decSumTotal, objPayChequeDetails.Amount)
                Case "P"
                    decSumTotal = Decimal.Add(decSumTotal, objPayChequeDetails.Amount)
                Case "R"
                    decSumTotal = Decimal.Subtract(decSumTotal, objPayChequeDetails.Amount)
                Case "V"
                    decSumTotal = Decimal.Add(decSumTotal, objPayChequeDetails.Amount)
            End Select
        Next objPayChequeDetails

        ' A Cheque must have at least one earnings detail.
        If bolHasWages = False Then
            glbError.SetError(2073943866, "", "", "")
            Return False
        End If

        ' The sum of deduction must not exceed the sum of earnings
        If decSumTotal < Decimal.Zero Then
            glbError.SetError(899708385, "", "", "")
            Return False
        End If

        ' Execution reaches this line only when earnings were found, so it returns True.
        Return bolHasWages

    End Function

    ''' <summary>
    ''' Passes straight through to the provider for the detail types used by an employee on a given
    ''' date.
    ''' </summary>
    Public Shared Function GetDetailTypesForEmployeeAndDate(ByVal strEmployeeID As String,
                                                            ByVal dtmChequeDate As Date) As List(Of String)
        Return prvGXPayChequeDetails.GetDetailTypeListForEmployeeAndDate(strEmployeeID, dtmChequeDate)
    End Function

    Public Shared Function GetBenefitsForEmployeeAndDate(ByVal strEmployeeID As String,
                                                         ByVal dtmChequeDate As Date) As List(Of clsGXBenefits)
        prvGXBenefits.GetListAll()
        ' The employee/date lookup returns only IDs. The full benefit records are then filtered
        ' from GetListAll, keeping that list's order.
        Dim lstAllIDs As List(Of String) = prvGXBenefits.GetIDListForEmployeeAndDate(strEmployeeID, dtmChequeDate)
        Return prvGXBenefits.GetListAll.FindAll(Function(x) lstAllIDs.Contains(x.BenefitID))
    End Function

    Public Shared Function GetDeductionsForEmployeeAndDate(ByVal strEmployeeID As String,
                                                           ByVal dtmChequeDate As Date) As List(Of clsGXDeductions)
        prvGXDeductions.GetListAll()
        ' Uses the same ID-then-filter pattern for deductions.
        Dim lstAllIDs As List(Of String) = prvGXDeductions.GetIDListForEmployeeAndDate(strEmployeeID, dtmChequeDate)
        Return prvGXDeductions.GetListAll.FindAll(Function(x) lstAllIDs.Contains(x.DeductionID))
    End Function

    Public Shared Function GetPayTypesForEmployeeAndDate(ByVal strEmployeeID As String,
                                                         ByVal dtmChequeDate As Date) As List(Of clsGXPayTypes)
        prvGXPayTypes.GetListAll()
        ' Uses the same ID-then-filter pattern for pay types.
        Dim lstAllIDs As List(Of String) = prvGXPayTypes.GetIDListForEmployeeAndDate(strEmployeeID, dtmChequeDate)
        Return prvGXPayTypes.GetListAll.FindAll(Function(x) lstAllIDs.Contains(x.PayTypeID))
    End Function

    ''' <summary>
    ''' Counts completed years between the hire date and the cheque date, never below zero. For
    ''' example, hired on day 15 of month 3 in year Y with a cheque on day 10 of month 3 in year Y+5
    ''' gives 5 − 1 = 4. A cheque on day 15 of that month gives 5.
    ''' </summary>
    Private Shared Function GetYearsEmployed(ByVal dteDateHired As Date, ByVal dteChequeDate As Date) As Integer

        Dim hiredYear As Integer = dteDateHired.Year
        Dim chequeYear As Integer = dteChequeDate.Year
        Dim hiredMonth As Integer = dteDateHired.Month
        Dim chequeMonth As Integer = dteChequeDate.Month
        Dim hiredDay As Integer = dteDateHired.Day
        Dim chequeDay As Integer = dteChequeDate.Day

        Dim result As Integer = Math.Max(chequeYear - hiredYear, 0)

        ' A later month, or the same month with a later or equal day, means the anniversary has
        ' passed this year.
        If hiredMonth < chequeMonth Then
            Return result
        ElseIf hiredMonth > chequeMonth Then
            If result > 0 Then result -= 1
            Return result
        ElseIf hiredDay < chequeDay Then
            Return result
        ElseIf hiredDay > chequeDay Then
            If result > 0 Then result -= 1
            Return result
        Else
            Return result
        End If

    End Function

    ''' <summary>
    ''' Checks the tiers from highest to lowest and takes the first one with a positive rate whose
    ''' start in years has been reached. For example, with start 3 at 10 years, start 2 at 5 years
    ''' and 7 years employed, tier 2 applies. If no tier applies the rate is zero.
    ''' </summary>
    Private Shared Function GetVacationRate(ByVal dteDateHired As Date, ByVal dteChequeDate As Date) As Decimal

        With mgrGXPayrollSettings.Settings()
            Dim intYearsEmployed As Integer = GetYearsEmployed(dteDateHired, dteChequeDate)

            If .VacationRate3 > Decimal.Zero And intYearsEmployed >= .VacationStart3 Then
                Return .VacationRate3
            ElseIf .VacationRate2 > Decimal.Zero And intYearsEmployed >= .VacationStart2 Then
                Return .VacationRate2
            ElseIf .VacationRate1 > Decimal.Zero And intYearsEmployed >= .VacationStart1 Then
                Return .VacationRate1
            Else
                Return Decimal.Zero
            End If
        End With

    End Function


    ''' <summary>
    ''' The rate is used directly as a multiplier, not divided by 100.
    ''' </summary>
    Public Shared Function GetVacationPay(ByVal decPayAmt As Decimal,
                                    ByVal objEmployee As clsGXEmployees,
                                    ByVal dteChequeDate As Date) As Decimal

        Dim decVacationRate As Decimal = GetVacationRate(objEmployee.DateHired, dteChequeDate)

        Dim decVacationAmount As Decimal = utlCmn.Round(decPayAmt * decVacationRate)

        If objEmployee.VacationOnVacationPay Then

            ' Vacation on vacation pay is rounded separately. For example, pay of 1,000 at a rate
            ' of 0.04 gives 40.00, and with this flag set it gives 40.00 + 1.60 = 41.60.
            decVacationAmount += utlCmn.Round(decVacationAmount * decVacationRate)

        End If

        Return decVacationAmount

    End Function

End Class
