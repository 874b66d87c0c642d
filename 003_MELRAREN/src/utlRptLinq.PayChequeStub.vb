Partial Friend Class utlRptLinq

#Region " Pay Cheque Stub "

    ''' <summary>
    ''' The pay stub lines of a pay cheque. The cheque's own lines come first, then an empty line for
    ''' each pay type, benefit, deduction or other line kind the employee has on that date but not
    ''' on this cheque, so its year-to-date total still prints; from 2024 the CPP/QPP lines are
    ''' split into their CPP2/QPP2 parts at the year's maximum contribution. Each line gets its
    ''' year-to-date amount as at the cheque date (posted cheques, this one included). Line i of
    ''' the result holds the i-th pay line (pay, advance, vacation pay, vacation retained), the
    ''' i-th benefit and the i-th deduction (deduction, advance repay).
    ''' </summary>
    Friend Shared Function GetReportData_PayrollCheque(ByVal objPayCheque As clsGXPayCheques) As List(Of clsLinqChequeLinePayroll)
        Dim strEmployeeID As String = objPayCheque.EmployeeID
        Dim dteChequeDate As Date = objPayCheque.ChequeDate
        Dim lstDetails As New List(Of clsLinqPayrollDetail)
        Dim lstChequeLines As List(Of clsGXPayChequeDetails) = mgrGXPayCheques.GetDetailsListByPayChequeID(objPayCheque.PayChequeID)
        Dim lstDeductions As List(Of clsGXDeductions) = mgrGXPayCheques.GetDeductionsForEmployeeAndDate(strEmployeeID, dteChequeDate)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            Dim dicPayTypes As Dictionary(Of String, clsGXPayTypes) = dc.PayTypes.ToList.ToDictionary(Function(x) x.PayTypeID)
            Dim dicBenefits As Dictionary(Of String, clsGXBenefits) = dc.Benefits.ToList.ToDictionary(Function(x) x.BenefitID)
            Dim dicDeductions As Dictionary(Of String, clsGXDeductions) = dc.Deductions.ToList.ToDictionary(Function(x) x.DeductionID)

            For Each pcd As clsGXPayChequeDetails In lstChequeLines
                Dim strDescription As String
                If Not String.IsNullOrEmpty(pcd.PayTypeID) AndAlso dicPayTypes.ContainsKey(pcd.PayTypeID) Then
                    strDescription = dicPayTypes(pcd.PayTypeID).Description
                ElseIf Not String.IsNullOrEmpty(pcd.BenefitID) AndAlso dicBenefits.ContainsKey(pcd.BenefitID) Then
                    strDescription = dicBenefits(pcd.BenefitID).Description
                ElseIf Not String.IsNullOrEmpty(pcd.DeductionID) AndAlso dicDeductions.ContainsKey(pcd.DeductionID) Then
                    strDescription = dicDeductions(pcd.DeductionID).Description
                Else
                    strDescription = mgrGXStatic.StText(mgrGXStatic.genmSStatic.PayChequeDetailType, pcd.DetailType)
                End If
                lstDetails.Add(New clsLinqPayrollDetail With {.DetailType = pcd.DetailType,
                                                              .PayTypeId = pcd.PayTypeID,
                                                              .BenefitId = pcd.BenefitID,
                                                              .DeductionId = pcd.DeductionID,
                                                              .Description = strDescription,
                                                              .Hours = pcd.Quantity,
                                                              .Rate = pcd.Rate,
                                                              .Amount = pcd.Amount,
                                                              .NonCashBenefit = pcd.NonCashBenefit})
            Next
        End Using

        ' Year-to-date as at the cheque date; a cheque not yet posted adds its own lines.
        Dim dicAll As Dictionary(Of String, clsGXPayrollYTD) = mgrGXPayrollYTD.GetPayrollBalancesEmployeeDictionary(dteChequeDate, True)
        Dim dicEmpBals As clsGXPayrollYTD = If(dicAll.ContainsKey(strEmployeeID), dicAll(strEmployeeID), New clsGXPayrollYTD With {.EmployeeID = strEmployeeID})
        If Not objPayCheque.Posted Then
            For Each pcd As clsGXPayChequeDetails In lstChequeLines
                Dim objItem As clsGXPayrollYTDItems = GetPayrollYTDItem(dicEmpBals, GetPayrollDetailKey(pcd.PayTypeID, pcd.BenefitID, pcd.DeductionID, pcd.DetailType), pcd.DetailType)
                objItem.Quantity += pcd.Quantity
                objItem.Amount += pcd.Amount
                objItem.EmployerAmount += pcd.EmployerDeductionAmount
                If Not pcd.NonCashBenefit Then objItem.CashBenefitAmount += pcd.Amount
            Next
        End If

        PayrollCheque_AppendItemsNotOnChequeForYTD(strEmployeeID, dteChequeDate, lstDetails, dicEmpBals)

        If dteChequeDate.Year >= 2024 Then
            For Each strCraSource As String In {"C", "D"}
                Dim astrIDs() As String = lstDeductions.Where(Function(d) d.DeductionType = strCraSource).Select(Function(d) d.DeductionID).ToArray
                For Each objLine In lstDetails.Where(Function(x) astrIDs.Contains(x.DeductionId))
                    GetPayrollYTDItem(dicEmpBals, objLine.DeductionId, objLine.DetailType)
                Next
                Dim decMax As Decimal = If(strCraSource = "C", mgrCRA.GetCPPContribMax(dteChequeDate.Year), mgrCRA.GetQPPContribMax(dteChequeDate.Year))
                PayrollCheque_AppendCPP2QPP2(lstDetails, dicEmpBals, lstDeductions, strCraSource, decMax)
            Next
        End If

        For Each objLine As clsLinqPayrollDetail In lstDetails
            objLine.AmountYTD = dicEmpBals.GetAmount(GetPayrollDetailKey(objLine.PayTypeId, objLine.BenefitId, objLine.DeductionId, objLine.DetailType))
        Next

        ' Pay, benefit and deduction lines side by side, line i holding the i-th of each.
        Dim astrPay() As String = {"P", "A", "V", "W"}
        Dim lstPay = lstDetails.Where(Function(x) astrPay.Contains(x.DetailType)).ToList
        Dim lstBen = lstDetails.Where(Function(x) x.DetailType = "B").ToList
        Dim lstDed = lstDetails.Where(Function(x) x.DetailType = "D" Or x.DetailType = "R").ToList
        Dim lst As New List(Of clsLinqChequeLinePayroll)
        For i As Integer = 0 To Math.Max(lstPay.Count, Math.Max(lstBen.Count, lstDed.Count)) - 1
            Dim objLine As New clsLinqChequeLinePayroll
            If i < lstPay.Count Then
                objLine.PayType = lstPay(i).Description
                objLine.Hours = lstPay(i).Hours
                objLine.Rate = lstPay(i).Rate
                objLine.PayAmount = lstPay(i).Amount
                objLine.PayAmountYTD = lstPay(i).AmountYTD
                objLine.IsAccruedValue = lstPay(i).DetailType = "W"
            End If
            If i < lstBen.Count Then
                objLine.Benefit = lstBen(i).Description
                objLine.BenAmount = lstBen(i).Amount
                objLine.BenCashAmount = If(lstBen(i).NonCashBenefit, 0D, lstBen(i).Amount)
                objLine.BenAmountYTD = lstBen(i).AmountYTD
                objLine.BenCashAmountYTD = dicEmpBals.GetCashBenefitAmount(lstBen(i).BenefitId)
            End If
            If i < lstDed.Count Then
                objLine.Deduction = lstDed(i).Description
                objLine.DedAmount = lstDed(i).Amount
                objLine.DedAmountYTD = lstDed(i).AmountYTD
            End If
            lst.Add(objLine)
        Next

        Return lst
    End Function

    ''' <summary>
    ''' The year-to-date key of a line, as prvGXPayrollYTD keys them: its pay type, else benefit,
    ''' else deduction, else its detail type.
    ''' </summary>
    Private Shared Function GetPayrollDetailKey(ByVal strPayTypeID As String, ByVal strBenefitID As String, ByVal strDeductionID As String, ByVal strDetailType As String) As String
        If Not String.IsNullOrEmpty(strPayTypeID) Then Return strPayTypeID
        If Not String.IsNullOrEmpty(strBenefitID) Then Return strBenefitID
        If Not String.IsNullOrEmpty(strDeductionID) Then Return strDeductionID
        Return strDetailType
    End Function

    ''' <summary>
    ''' The year-to-date item under the key, added empty when there is none yet.
    ''' </summary>
    Private Shared Function GetPayrollYTDItem(ByVal objYTD As clsGXPayrollYTD, ByVal strKey As String, ByVal strDetailType As String) As clsGXPayrollYTDItems
        If Not objYTD.Details.ContainsKey(strKey) Then
            objYTD.Details.Add(strKey, New clsGXPayrollYTDItems With {.DetailType = strDetailType})
        End If
        Return objYTD.Details(strKey)
    End Function

#End Region

End Class
