' Gathers the pieces that remittance and earnings-and-deductions reports need from pay cheque,
' transaction and benefit data, with each query run in a data context opened and disposed within
' the call. TaxRemittanceCASaleAmount takes a type "E" transaction detail off a sale amount. The
' remittance queries either sum cheque detail amounts or list distinct cheque dates. The detail
' helper places a CPP2 or QPP2 copy after each "C" or "D" deduction row.
Partial Class utlRptLinq
    ''' <summary>
    ''' returns the tax remittance CA sale amount
    ''' I want to Subtract the disposition amount from the sale amount
    ''' for taxable dispositions
    ''' </summary>
    ''' <param name="strTransactionID"></param>
    ''' <param name="strAccountID"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Shared Function TaxRemittanceCASaleAmount(strTransactionID As String, strAccountID As String, decSaleAmount As Decimal) As Decimal
        Dim transactionId As String = strTransactionID
        Dim accountId As String = strAccountID
        Dim objTransactionDetail As clsGXTransactionDetails

        Using dtcAE As clsDbDataContext = glbConnections.Connection.CreateDataContext()
            objTransactionDetail = (From td In dtcAE.TransactionDetails
                               Where td.TransactionID = transactionId _
                               AndAlso td.AccountID = accountId _
                               AndAlso td.TransactionDetailType = "E"
                               ).FirstOrDefault()
        End Using
        ' Only the first matching "E" detail is used, and with none the sale amount is returned
        ' unchanged; for a sale of 1000 and an "E" detail of 150 the result is 850.
        If objTransactionDetail Is Nothing Then Return decSaleAmount
        Return (decSaleAmount - objTransactionDetail.Amount)
    End Function

    ''' <summary>
    ''' For detailed report format to have the CPP2/QPP2 data on the separate rows
    ''' </summary>
    ''' <param name="employeeEAndDs"></param>
    ''' <returns></returns>
    Friend Shared Function EarningsAndDeductions_Detail_AddCPP2QPP2(employeeEAndDs As List(Of clsLinqEarningsAndDeductions)) As List(Of clsLinqEarningsAndDeductions)

        ' ToList takes a snapshot, so the loop below can insert into employeeEAndDs without
        ' changing the sequence it is walking.
        Dim _cpp2Lines = (From x In employeeEAndDs
                          Where (x.DeductionType = "C" Or x.DeductionType = "D")).ToList

        For Each item In _cpp2Lines
            Dim _eAndDs = item.Clone
            _eAndDs.DeductionType = IIf(_eAndDs.DeductionType = "C", "CPP2", "QPP2")
            ' The source row's position is looked up again on each pass because earlier inserts
            ' move it; [A(C), B] becomes [A, A copy(CPP2), B], and the caller's list is changed in
            ' place.
            employeeEAndDs.Insert(employeeEAndDs.IndexOf(item) + 1, _eAndDs)
        Next

        Return employeeEAndDs

    End Function

    Public Shared Function GetRemittanceDates(intRemitType As mgrGXStatic.genmPayrollRemittanceType,
                                              Optional strTag As String = "") As List(Of Date)
        Using dtcAE As clsDbDataContext = glbConnections.Connection.CreateDataContext()
            ' Grouping first reduces the details to one entry per cheque before the join. Distinct
            ' then merges cheques that share a date, and the result is sorted oldest first.
            Return (From pcd In QueryRemittanceDetails(dtcAE, intRemitType, Nothing, Nothing, strTag)
                    Group By pcd.PayChequeID Into Group
                    Join pc In dtcAE.PayCheques On PayChequeID Equals pc.PayChequeID
                    Select pc.ChequeDate).Distinct.OrderBy(Function(d) d).ToList
        End Using
    End Function

    Private Shared Function QueryRemittanceAdvanceRepay(dc As clsDbDataContext,
                                                        ByVal strPayChequeID As String) As Decimal
        Dim payChequeId As String = strPayChequeID
        ' Casting to Decimal? lets Sum give Nothing when no "R" rows exist, and GetValueOrDefault
        ' turns that into 0.
        Return (From pcd In dc.PayChequeDetails
                Where pcd.PayChequeID = payChequeId _
                    And pcd.DetailType = "R"
                Select CType(pcd.Amount, Decimal?)).Sum.GetValueOrDefault
    End Function
    Private Shared Function QueryRemittanceNonTaxBenefits(dc As clsDbDataContext,
                                                         ByVal strPayChequeID As String) As Decimal
        Dim payChequeId As String = strPayChequeID
        ' The inner join drops detail rows with no matching benefit, and only non-taxable benefits
        ' are kept.
        Dim qryItems = From pcd In dc.PayChequeDetails
                          Join b In dc.Benefits
                          On pcd.BenefitID Equals b.BenefitID
                          Where Not b.IsTaxable _
                          And pcd.PayChequeID = payChequeId
        ' When no rows match, the nullable sum gives 0.
        Return (From x In qryItems
                Select CType(x.pcd.Amount, Decimal?)).Sum.GetValueOrDefault
    End Function

End Class
