Partial Friend Class utlRptLinq

#Region " Remittance Report "

    ''' <summary>
    ''' The cheques and deduction lines of a payroll remittance. A remittance already saved (it has
    ''' an ID) reads the lines remitted under it; a new one reads the posted, not yet remitted
    ''' lines of its type dated inside its period. A tag keeps only the deductions carrying it.
    ''' Each cheque gets its employee and employer shares per deduction type (E for EI, G for PPIP,
    ''' C for CPP, D for QPP, F/P/A/Q/B for income tax); Payment is both shares, and for Quebec also
    ''' the health services fund on the cheque's HSF wages at the remittance's HSF rate.
    ''' </summary>
    Friend Shared Function GetReportData_Remittance(ByVal objRemit As clsGXPayrollRemittances, Optional ByVal strTag As String = "") As clsRemittanceResult
        ' Both lists start empty, so a remittance with no matching lines still returns a result
        ' whose lists are empty rather than Nothing.
        Dim objResult As New clsRemittanceResult With {.Success = True,
                                                       .PayChequesWithRemittance = New List(Of clsGXPayChequeWithRemittance),
                                                       .PayChequeDetails = New List(Of clsGXPayChequeDetails)}
        ' These five deduction types are summed together into SumITX; lines of any type outside E,
        ' G, C, D and these five still count in EmployeeAmount and EmployerAmount below.
        Dim astrTaxTypes() As String = {"F", "P", "A", "Q", "B"}
        ' A Nothing tag becomes empty so strTag.Length below needs no null check; an empty tag
        ' means no tag filter on the saved-remittance path.
        If strTag Is Nothing Then strTag = String.Empty

        ' The data context stays open for the whole cheque loop because
        ' QueryRemittanceNonTaxBenefits, QueryRemittanceAdvanceRepay and QueryRemittanceHSF each
        ' query it once per cheque.
        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            Dim qryDetails As IQueryable(Of clsGXPayChequeDetails)
            ' An empty or Nothing ID takes the period query, which receives the tag itself; the
            ' saved-remittance query takes no tag, so it is filtered separately below.
            If String.IsNullOrEmpty(objRemit.PayrollRemittanceID) Then
                qryDetails = QueryRemittanceDetails(dc, objRemit.RemittanceType, objRemit.StartDate, objRemit.StopDate, strTag)
            Else
                qryDetails = QueryRemittanceDetails(dc, objRemit.PayrollRemittanceID)
                If strTag.Length > 0 Then
                    ' The Any subquery keeps a line only when a deduction with its DeductionID
                    ' carries this tag, so lines whose deduction is missing or has another tag are
                    ' dropped.
                    qryDetails = From pcd In qryDetails Where (From d In dc.Deductions Where d.DeductionID = pcd.DeductionID And d.Tag = strTag).Any
                End If
            End If

            ' The inner join drops every line whose DeductionID matches no deduction, so
            ' PayChequeDetails and all the sums below hold deduction lines only; ToList runs the
            ' query once and the rest works in memory.
            Dim lstRows = (From pcd In qryDetails
                           Join d In dc.Deductions On pcd.DeductionID Equals d.DeductionID
                           Select pcd, d.DeductionType).ToList
            objResult.PayChequeDetails = lstRows.Select(Function(x) x.pcd).ToList

            ' Distinct leaves one ID per cheque however many deduction lines it has, and this list
            ' becomes the Contains filter of the cheque query below.
            Dim lstChequeIDs As List(Of String) = lstRows.Select(Function(x) x.pcd.PayChequeID).Distinct.ToList
            ' The inner join on Employees means a cheque whose employee row is missing gets no
            ' entry in PayChequesWithRemittance, although its lines stay in PayChequeDetails.
            Dim lstCheques = (From pc In dc.PayCheques
                              Join emp In dc.Employees On pc.EmployeeID Equals emp.EmployeeID
                              Where lstChequeIDs.Contains(pc.PayChequeID)
                              Select pc, emp).ToList

            For Each row In lstCheques
                Dim strChequeID As String = row.pc.PayChequeID
                ' Filtered from lstRows in memory, so each cheque's sums cover only the lines
                ' selected above, not every line on the cheque.
                Dim lstLines = lstRows.Where(Function(x) x.pcd.PayChequeID = strChequeID).ToList
                Dim objCheque As New clsGXPayChequeWithRemittance(row.pc)

                With objCheque
                    .EmployeeName = row.emp.GetFullNamePicker
                    ' A Sum over no matching lines gives 0, so a cheque without a given deduction
                    ' type gets zero for it; for example one C line of 50.00 with an employer
                    ' share of 50.00 gives SumCPP 50.00, EmpShareCPP 50.00 and TotalCPP 100.00.
                    .SumEI = lstLines.Where(Function(x) x.DeductionType = "E").Sum(Function(x) x.pcd.Amount)
                    .SumPPIP = lstLines.Where(Function(x) x.DeductionType = "G").Sum(Function(x) x.pcd.Amount)
                    .SumCPP = lstLines.Where(Function(x) x.DeductionType = "C").Sum(Function(x) x.pcd.Amount)
                    .SumQPP = lstLines.Where(Function(x) x.DeductionType = "D").Sum(Function(x) x.pcd.Amount)
                    .SumITX = lstLines.Where(Function(x) astrTaxTypes.Contains(x.DeductionType)).Sum(Function(x) x.pcd.Amount)
                    .EmpShareEI = lstLines.Where(Function(x) x.DeductionType = "E").Sum(Function(x) x.pcd.EmployerDeductionAmount)
                    .EmpSharePPIP = lstLines.Where(Function(x) x.DeductionType = "G").Sum(Function(x) x.pcd.EmployerDeductionAmount)
                    .EmpShareCPP = lstLines.Where(Function(x) x.DeductionType = "C").Sum(Function(x) x.pcd.EmployerDeductionAmount)
                    .EmpShareQPP = lstLines.Where(Function(x) x.DeductionType = "D").Sum(Function(x) x.pcd.EmployerDeductionAmount)
                    .TotalEI = .SumEI + .EmpShareEI
                    .TotalPPIP = .SumPPIP + .EmpSharePPIP
                    .TotalCPP = .SumCPP + .EmpShareCPP
                    .TotalQPP = .SumQPP + .EmpShareQPP
                    ' These two sum every kept line, including any type in none of the named
                    ' groups, so they can be larger than the per-type totals added together.
                    .EmployeeAmount = lstLines.Sum(Function(x) x.pcd.Amount)
                    .EmployerAmount = lstLines.Sum(Function(x) x.pcd.EmployerDeductionAmount)
                    .NonTaxBenefits = QueryRemittanceNonTaxBenefits(dc, strChequeID)
                    ' Non-taxable benefits come off gross: a gross of 1,200.00 with 100.00 of
                    ' non-taxable benefits gives GrossPay 1,100.00.
                    .GrossPay = row.pc.GrossAmount - .NonTaxBenefits
                    .AdvanceRepay = QueryRemittanceAdvanceRepay(dc, strChequeID)
                    ' Payment is the two shares together, e.g. 300.00 employee plus 120.00
                    ' employer gives 420.00; for Quebec the HSF wages times the remittance's
                    ' HSFRate, say 1,000.00 times 0.0165, adds 16.50 after utlCmn.Round, rounded
                    ' per cheque rather than on the total.
                    .Payment = .EmployeeAmount + .EmployerAmount
                    If objRemit.RemittanceType = mgrGXStatic.genmPayrollRemittanceType.Quebec Then
                        .Payment += utlCmn.Round(QueryRemittanceHSF(dc, strChequeID) * objRemit.HSFRate)
                    End If
                End With

                objResult.PayChequesWithRemittance.Add(objCheque)
            Next
        End Using

        ' Sorting happens after the loop, by employee name, then cheque date, then cheque number.
        objResult.PayChequesWithRemittance = (From x In objResult.PayChequesWithRemittance Order By x.EmployeeName, x.ChequeDate, x.ChequeNumber).ToList
        Return objResult
    End Function

    ''' <summary>
    ''' The deduction tags remitted in custom remittances whose period ends inside the fiscal year,
    ''' each once, in order.
    ''' </summary>
    Friend Shared Function GetRemittanceTagList(ByVal objFiscalYear As clsGXFiscalYears) As List(Of String)
        ' Both fiscal bounds are inclusive, and a remittance counts in the year its StopDate falls
        ' in, whatever its StartDate.
        Dim dteBegin As Date = objFiscalYear.FiscalYearBegin
        Dim dteEnd As Date = objFiscalYear.FiscalYearEnd
        ' The enum value is held in a local Integer for the comparison with RemittanceType inside
        ' the query.
        Dim intCustom As Integer = mgrGXStatic.genmPayrollRemittanceType.Custom

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Only lines already remitted appear, since the PayrollRemittances join needs a
            ' matching ID; Nothing and empty tags are excluded, Distinct runs in the query and the
            ' sort by default string order runs in memory after ToList.
            Return (From pcd In dc.PayChequeDetails
                    Join d In dc.Deductions On pcd.DeductionID Equals d.DeductionID
                    Join pr In dc.PayrollRemittances On pcd.PayrollRemittanceID Equals pr.PayrollRemittanceID
                    Where pr.RemittanceType = intCustom And pr.StopDate >= dteBegin And pr.StopDate <= dteEnd _
                          And d.Tag IsNot Nothing And d.Tag <> ""
                    Select d.Tag).Distinct.ToList.OrderBy(Function(s) s).ToList
        End Using
    End Function

#End Region

#Region " Payroll Details By EmployeeIDs "

    ''' <summary>
    ''' Every line of the posted pay cheques of the given employees dated in intYear, with the pay
    ''' type, benefit or deduction details the T4, RL-1, ROE and payroll tax reports read, and the
    ''' cheque's health services fund figures. IsReverse marks the lines of a cheque that reverses
    ''' another.
    ''' </summary>
    Friend Shared Function GetReportData_PayrollDetailsByEmployeeIDs(ByVal lstEmployeeIDs As List(Of String), ByVal intYear As Integer) As List(Of clsLinqPayrollBalance)
        Dim dteBegin As New Date(intYear, 1, 1)
        ' The end is set to 23:59:59 so cheques dated 31 December with a time of day still fall
        ' inside the year.
        Dim dteEnd As New Date(intYear, 12, 31, 23, 59, 59)
        Dim lst As New List(Of clsLinqPayrollBalance)

        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext
            ' Only posted cheques are read, and the join yields one row per detail line, so a
            ' cheque with five lines appears five times.
            Dim lstRows = (From pc In dc.PayCheques
                           Join pcd In dc.PayChequeDetails On pc.PayChequeID Equals pcd.PayChequeID
                           Where pc.Posted = True And lstEmployeeIDs.Contains(pc.EmployeeID) _
                                 And pc.ChequeDate >= dteBegin And pc.ChequeDate <= dteEnd
                           Select pc, pcd).ToList

            ' Lookups are loaded whole into dictionaries so each line is resolved in memory
            ' instead of by a query per line; ToDictionary throws if two rows share an ID.
            Dim dicPayTypes As Dictionary(Of String, clsGXPayTypes) = dc.PayTypes.ToList.ToDictionary(Function(x) x.PayTypeID)
            Dim dicBenefits As Dictionary(Of String, clsGXBenefits) = dc.Benefits.ToList.ToDictionary(Function(x) x.BenefitID)
            Dim dicDeductions As Dictionary(Of String, clsGXDeductions) = dc.Deductions.ToList.ToDictionary(Function(x) x.DeductionID)
            ' Employee pay types are loaded once for all the given employees and searched in
            ' memory for each line below.
            Dim lstEmployeePayTypes As List(Of clsGXEmployeePayTypes) = (From ept In dc.EmployeePayTypes Where lstEmployeeIDs.Contains(ept.EmployeeID)).ToList

            For Each row In lstRows
                Dim objPayType As clsGXPayTypes = Nothing
                Dim objBenefit As clsGXBenefits = Nothing
                Dim objDeduction As clsGXDeductions = Nothing
                ' TryGetValue leaves the object Nothing when the ID is empty or unknown, and each
                ' Nothing becomes an empty string or False in the fields below.
                If Not String.IsNullOrEmpty(row.pcd.PayTypeID) Then dicPayTypes.TryGetValue(row.pcd.PayTypeID, objPayType)
                If Not String.IsNullOrEmpty(row.pcd.BenefitID) Then dicBenefits.TryGetValue(row.pcd.BenefitID, objBenefit)
                If Not String.IsNullOrEmpty(row.pcd.DeductionID) Then dicDeductions.TryGetValue(row.pcd.DeductionID, objDeduction)
                Dim strEmployeeID As String = row.pc.EmployeeID
                Dim strPayTypeID As String = row.pcd.PayTypeID
                ' Only the first employee pay type matching this employee and this line's pay type
                ' is used, for its RL-1 box O source.
                Dim objEmployeePayType As clsGXEmployeePayTypes = lstEmployeePayTypes.FirstOrDefault(Function(x) x.EmployeeID = strEmployeeID And x.PayTypeID = strPayTypeID)

                ' If(..., String.Empty) turns a Nothing ID into an empty string, and IsReverse is
                ' True for every line of a cheque that names a cheque it reverses.
                lst.Add(New clsLinqPayrollBalance With {
                        .PayChequeID = row.pc.PayChequeID,
                        .TransactionID = row.pc.TransactionID,
                        .EmployeeID = row.pc.EmployeeID,
                        .ChequeDate = row.pc.ChequeDate,
                        .PayPeriodEndDate = row.pc.PayPeriodEndDate,
                        .Type = row.pcd.DetailType,
                        .Quantity = row.pcd.Quantity,
                        .Amount = row.pcd.Amount,
                        .EmployerAmount = row.pcd.EmployerDeductionAmount,
                        .PayrollRemittanceID = If(row.pcd.PayrollRemittanceID, String.Empty),
                        .DeductionType = If(objDeduction Is Nothing, String.Empty, objDeduction.DeductionType),
                        .IsTaxable = objBenefit IsNot Nothing AndAlso objBenefit.IsTaxable,
                        .IncludeOnROEPayTypesEarnings = objPayType IsNot Nothing AndAlso objPayType.IncludeOnROEEarnings,
                        .IncludeOnROEPayTypesHours = objPayType IsNot Nothing AndAlso objPayType.IncludeOnROEHours,
                        .IncludeOnROEBenefits = objBenefit IsNot Nothing AndAlso objBenefit.IncludeOnROEEarnings,
                        .PayTypeID = If(row.pcd.PayTypeID, String.Empty),
                        .PayTypeT4Box = If(objPayType Is Nothing, String.Empty, objPayType.T4Box),
                        .BenefitT4Box = If(objBenefit Is Nothing, String.Empty, objBenefit.T4Box),
                        .DeductionT4Box = If(objDeduction Is Nothing, String.Empty, objDeduction.T4Box),
                        .PayTypeRL1Box = If(objPayType Is Nothing, String.Empty, objPayType.RL1Box),
                        .PayTypeRL1BoxOCode = If(objEmployeePayType Is Nothing, String.Empty, objEmployeePayType.RL1BoxOSource),
                        .BenefitRL1Box = If(objBenefit Is Nothing, String.Empty, objBenefit.RL1Box),
                        .DeductionRL1Box = If(objDeduction Is Nothing, String.Empty, objDeduction.RL1Box),
                        .HSFPayTypes = objPayType IsNot Nothing AndAlso objPayType.HSF,
                        .HSFBenefits = objBenefit IsNot Nothing AndAlso objBenefit.HSF,
                        .HSFRate = row.pc.HSFRate,
                        .HSFRemitted = row.pc.HSFRemitted,
                        .HSFTaxTable = row.pc.HSFTaxTable,
                        .HSFEligibleWages = row.pc.HSFEligibleWages,
                        .HSFAmount = row.pc.HSFAmount,
                        .IsReverse = Not String.IsNullOrEmpty(row.pc.PayChequeIDBeingReversed)})
            Next
        End Using

        ' Rows are ordered by employee, then cheque date; the sort is stable, so lines with equal
        ' keys keep their query order.
        Return (From x In lst Order By x.EmployeeID, x.ChequeDate).ToList
    End Function

#End Region

End Class
