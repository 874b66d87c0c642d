Public Class utlPayrollTax

    Public Shared Function GeneratePayrollGridReport(lstEmployeeIDs As List(Of String), _
                                                     intYear As Integer, _
                                                     strTitle As String, _
                                                     intHighlightColumn As Integer) As Boolean

        ''    (2) NON-QUEBEC INCOME TAX - Business rule : Enter the total amount of income tax you withheld for federal and provincial or territorial taxes, and any other amounts withheld from your employees' pay for the year. See the section Qualifying payments and other amounts withheld (Type ITX)
        ''    (3) QUEBEC INCOME TAX - Business rule: Enter the total amount of provincial income tax deducted from employees' pay for the year 
        ''    (4) CPP CONTRIBUTIONS - Business rule: Enter the total amount of CPP contributions made on this employee's behalf for the year 
        ''    (5) QPP CONTRIBUTIONS - Business rule: Enter the total amount of QPP contributions made on this employee's behalf for the year 
        ''    (6) EI PREMIUMS - Business rule: Enter the total amount of EI premiums deducted from the employee's pay for the year 
        ''    (7) PPIP PREMIUMS - Business rule : If this employee worked outside Quebec, enter the total amount of PPIP premiums deducted from the employee's pay for the year.
        ''    (8) EMPLOYER EI PREMIUMS - Business rule: If the employer premium rate applicable to the employee is higher than the employee premium rate because the employer:
        ''    (1) Employment income - Business rule: Enter the total amount for all salaries and wages you paid. Do not deduct anything withheld from it. See the section for Qualifying payments and other amounts 
        ''         withheld (Type ITX) for details on employment income reported in Box 14 and allowances reported in Box 37 for provincial sales tax in Prince Edward Island

        Dim clsEmployee As clsGXEmployees = Nothing
        Dim strKey As String = String.Empty
        Dim tax As clsLinqPayrollTax = Nothing
        Dim tmpCPPContrib As Decimal = 0
        Dim tmpQPPContrib As Decimal = 0
        Dim tmpCPPContribEr As Decimal = 0
        Dim tmpQPPContribEr As Decimal = 0
        Dim dblCppContribMax As Decimal = mgrCRA.GetCPPContribMax(intYear)
        Dim dblQppContribMax As Decimal = mgrCRA.GetQPPContribMax(intYear)

        Dim dct As Dictionary(Of String, clsLinqPayrollTax) = New Dictionary(Of String, clsLinqPayrollTax)

        Dim lstFinal As List(Of clsLinqPayrollTax)

        For Each itm As clsLinqPayrollBalance In utlRptLinq.GetReportData_PayrollDetailsByEmployeeIDs(lstEmployeeIDs, intYear)

            ' Keying on employee and cheque merges every row of one cheque into a single report
            ' line.
            strKey = itm.EmployeeID & "," & itm.PayChequeID

            ' The running CPP/QPP totals reset only when the employee ID changes, so rows must
            ' arrive grouped by employee and in cheque order within each employee. If they do not,
            ' the cap is measured against the wrong year-to-date amount.
            If clsEmployee Is Nothing OrElse clsEmployee.EmployeeID <> itm.EmployeeID Then

                clsEmployee = mgrGXEmployees.GetByKey(itm.EmployeeID)
                tmpCPPContrib = 0
                tmpQPPContrib = 0
                tmpCPPContribEr = 0
                tmpQPPContribEr = 0

            End If

            If (dct.ContainsKey(strKey)) Then
                tax = dct.Item(strKey)
            Else
                tax = New clsLinqPayrollTax()
                tax.EmployeeID = itm.EmployeeID
                ' clsEmployee is always loaded above, because the first row of each employee
                ' triggers the lookup.
                tax.EmployeeName = clsEmployee.GetFullNamePicker
                tax.PayChequeID = itm.PayChequeID
                tax.TransactionID = itm.TransactionID
                tax.ChequeDate = itm.ChequeDate
                tax.ChequeNumber = prvGXPayCheques.GetByKey(itm.PayChequeID).ChequeNumber
                dct.Add(strKey, tax)
            End If

            Select Case itm.Type

                Case "P", "V"

                    tax.GrossEarnings += itm.Amount

                Case "B"

                    ' Benefit rows count toward gross earnings only when they are taxable.
                    If (itm.IsTaxable) Then
                        tax.GrossEarnings += itm.Amount
                    End If

            End Select

            '' CPP/QPP employee and employer contributions
            If itm.Type = "D" AndAlso itm.DeductionType = "C" Then

                '' Check for CPP2/QPP2 component
                If (intYear >= 2024) Then
                    ' From 2024 the base contribution is capped at the room left under the yearly
                    ' maximum, and the excess becomes the second tier. For example, with a maximum
                    ' of 4000 and 3950 already counted, a 100 deduction splits into 50 base and 50
                    ' second tier.
                    tax.CPPEmployee += Math.Min(itm.Amount, Math.Max(0, dblCppContribMax - tmpCPPContrib))
                    tax.CPP2Employee += itm.Amount - Math.Min(itm.Amount, Math.Max(0, dblCppContribMax - tmpCPPContrib))

                    ' The employer share is capped separately, against its own running total.
                    tax.CPPEmployer += Math.Min(itm.EmployerAmount, Math.Max(0, dblCppContribMax - tmpCPPContribEr))
                    tax.CPP2Employer += itm.EmployerAmount - Math.Min(itm.EmployerAmount, Math.Max(0, dblCppContribMax - tmpCPPContribEr))
                Else
                    ' Before 2024 there is no second tier, so the whole amount stays in the base.
                    tax.CPPEmployee += itm.Amount
                    tax.CPPEmployer += itm.EmployerAmount
                End If

                ' The full amount, base plus second tier, is added to the running total so that
                ' later cheques see the true year-to-date contribution.
                tmpCPPContrib += itm.Amount
                tmpCPPContribEr += itm.EmployerAmount


            End If

            If itm.Type = "D" AndAlso itm.DeductionType = "D" Then

                '' Check for CPP2/QPP2 component
                If (intYear >= 2024) Then
                    ' The QPP split follows the same rule as CPP, using the QPP maximum and its
                    ' own running totals.
                    tax.QPPEmployee += Math.Min(itm.Amount, Math.Max(0, dblQppContribMax - tmpQPPContrib))
                    tax.QPP2Employee += itm.Amount - Math.Min(itm.Amount, Math.Max(0, dblQppContribMax - tmpQPPContrib))

                    tax.QPPEmployer += Math.Min(itm.EmployerAmount, Math.Max(0, dblQppContribMax - tmpQPPContribEr))
                    tax.QPP2Employer += itm.EmployerAmount - Math.Min(itm.EmployerAmount, Math.Max(0, dblQppContribMax - tmpQPPContribEr))
                Else
                    tax.QPPEmployee += itm.Amount
                    tax.QPPEmployer += itm.EmployerAmount
                End If

                tmpQPPContrib += itm.Amount
                tmpQPPContribEr += itm.EmployerAmount

            End If

            If itm.Type = "D" AndAlso itm.DeductionType = "E" Then

                tax.EIEmployee += itm.Amount
                tax.EIEmployer += itm.EmployerAmount

            End If

            If itm.Type = "D" AndAlso itm.DeductionType = "G" Then

                tax.PPIPEmployee += itm.Amount
                tax.PPIPEmployer += itm.EmployerAmount

            End If

            If (itm.Type = "D") AndAlso (itm.DeductionType = "F" Or itm.DeductionType = "P" Or itm.DeductionType = "A") Then


                tax.ITXNonQuebec += itm.Amount


            End If

            If (itm.Type = "D") AndAlso ((itm.DeductionType = "Q") Or (itm.DeductionType = "B")) Then

                tax.ITXQuebec += itm.Amount


            End If

        Next

        lstFinal = New List(Of clsLinqPayrollTax)

        For Each itm As clsLinqPayrollTax In dct.Values

            ' Cheques whose listed totals are all zero are left out of the grid.
            If itm.GrossEarnings <> 0 Or _
                itm.EIEmployee <> 0 Or _
                itm.EIEmployer <> 0 Or _
                itm.PPIPEmployee <> 0 Or _
                itm.PPIPEmployer <> 0 Or _
                itm.CPPEmployee <> 0 Or _
                itm.CPPEmployer <> 0 Or _
                itm.QPPEmployee <> 0 Or _
                itm.QPPEmployer <> 0 Or _
                itm.ITXNonQuebec <> 0 Or _
                itm.ITXQuebec <> 0 Then

                lstFinal.Add(itm)

            End If

        Next

        ' When no row survives the filter, a no-data error is set and no grid is shown.
        If (lstFinal.Count = 0) Then

            Call glbError.SetError(utlMsgBase.Reports.ErRptNothingtodo, "", "", "")
            Return False

        Else

            Call utlRptGrids.FillGridPayrollTax(lstFinal, intHighlightColumn, strTitle).Show()
            Return True
        End If


    End Function

End Class
