''' <summary>
''' Record of employment drill-downs: the cheques behind the insurable hours (block 15A) and
''' earnings (blocks 15B and 15C), one grid row a cheque, grouped by ROE pay period.
''' </summary>
Friend Class utlPayrollROE

    ''' <summary>
    ''' Shows the insurable hours (blnHours) or earnings of the given cheque lines, each cheque in
    ''' the pay period its period end date falls in. Lines outside every period are left out.
    ''' </summary>
    ''' <returns>False, with the no-data error set, when no cheque has hours or earnings.</returns>
    Public Shared Function GeneratePayrollGridReport(ByVal lstCheques As List(Of clsLinqPayrollBalance),
                                                     ByVal lstPeriods As List(Of clsLinqROE15CPeriod),
                                                     ByVal strTitle As String,
                                                     ByVal blnHours As Boolean) As Boolean

        Dim lstROE As List(Of clsLinqPayrollROE) = GetPayrollROE(lstCheques, lstPeriods)

        If lstROE.Count = 0 Then
            glbError.SetError(utlMsgBase.Reports.ErRptNothingtodo, "", "", "")
            Return False
        End If

        utlRptGrids.FillGridPayrollROE(lstROE, blnHours, strTitle).Show()
        Return True

    End Function

    ''' <summary>
    ''' Shows the cheques of one pay period.
    ''' </summary>
    Public Shared Function GeneratePayrollGridReport(ByVal objPeriod As clsLinqROE15CPeriod,
                                                     ByVal strTitle As String,
                                                     ByVal blnHours As Boolean) As Boolean

        Return GeneratePayrollGridReport(objPeriod.ChequesPeriod, New List(Of clsLinqROE15CPeriod) From {objPeriod}, strTitle, blnHours)

    End Function

    ''' <summary>
    ''' One row a cheque with its insurable hours and earnings, in period and cheque order.
    ''' </summary>
    Friend Shared Function GetPayrollROE(ByVal lstCheques As List(Of clsLinqPayrollBalance),
                                         ByVal lstPeriods As List(Of clsLinqROE15CPeriod)) As List(Of clsLinqPayrollROE)

        Dim dicROE As New Dictionary(Of String, clsLinqPayrollROE)

        For Each objLine As clsLinqPayrollBalance In lstCheques
            Dim objPeriod As clsLinqROE15CPeriod = lstPeriods.Find(Function(x) x.PayPeriodStart <= objLine.PayPeriodEndDate And x.PayPeriodEnd >= objLine.PayPeriodEndDate)
            If objPeriod Is Nothing Then Continue For

            Dim objROE As clsLinqPayrollROE = Nothing
            If Not dicROE.TryGetValue(objLine.PayChequeID, objROE) Then
                objROE = New clsLinqPayrollROE
                objROE.ROEPeriod = objPeriod.PayPeriodNumber
                objROE.ROEPeriodStartDate = objPeriod.PayPeriodStart
                objROE.ROEPeriodEndDate = objPeriod.PayPeriodEnd
                objROE.PayChequeID = objLine.PayChequeID
                objROE.TransactionID = objLine.TransactionID
                Dim objPayCheque As clsGXPayCheques = prvGXPayCheques.GetByKey(objLine.PayChequeID)
                If objPayCheque IsNot Nothing Then objROE.ChequeNumber = objPayCheque.ChequeNumber
                dicROE.Add(objLine.PayChequeID, objROE)
            End If

            objROE.ROEHours += objLine.GetROEHours()
            objROE.ROEEarnings += objLine.GetROEEarnings()
        Next

        Return dicROE.Values.Where(Function(x) x.ROEHours <> 0 OrElse x.ROEEarnings <> 0).
                             OrderBy(Function(x) x.ROEPeriod).ThenBy(Function(x) x.ChequeNumber).ToList()

    End Function

End Class
