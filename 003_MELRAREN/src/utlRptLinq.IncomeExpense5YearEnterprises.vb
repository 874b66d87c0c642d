Partial Friend Class utlRptLinq

#Region " Income Expense 5 Year / Enterprises "

    ''' <summary>
    ''' The income statement accounts of GetReportData_IncomeExpenseGeneral for the range and the
    ''' same range in each of the four years before it (a year outside every fiscal year gives
    ''' nothing), one row per account with Year1 (the range) to Year5 (four years back): the cash
    ''' figure on the cash basis, else the balance. Accounts with a figure in any year are listed,
    ''' in category and number order; header (H) and total (T) rows are left out, as the report
    ''' titles and adds up each category itself.
    ''' </summary>
    Friend Shared Function GetReportData_IncomeExpense5Year(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnIsDetail As Boolean, ByVal blnIsCash As Boolean,
                                                            ByVal lstEnterpriseIDs As List(Of String), ByVal lstInvAdjustAccountIDs As List(Of String)) As List(Of clsLinqIncExp5Year)
        Dim dic As New Dictionary(Of String, clsLinqIncExp5Year)
        Dim lstOrder As New List(Of clsGXAccountBalance)

        For intYear As Integer = 0 To 4
            Dim dteStartOffset As Date = dteStart.AddYears(-intYear)
            Dim dteEndOffset As Date = dteEnd.AddYears(-intYear)
            If Not (mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteStartOffset, False) And
                    mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(dteEndOffset, False)) Then Continue For

            For Each bal As clsGXAccountBalance In GetReportData_IncomeExpenseGeneral(dteStartOffset, dteEndOffset, blnIsDetail, blnIsCash, lstEnterpriseIDs, lstInvAdjustAccountIDs)
                If bal.ClassCode = "H" OrElse bal.ClassCode = "T" Then Continue For
                If Not dic.ContainsKey(bal.AccountID) Then
                    dic.Add(bal.AccountID, New clsLinqIncExp5Year With {.AccountId = bal.AccountID,
                                                                        .AccountNumber = bal.AccountNumber,
                                                                        .ClassCode = bal.ClassCode,
                                                                        .TypeCode = bal.TypeCode,
                                                                        .Description = bal.Description,
                                                                        .Category = bal.AccountCategory})
                    lstOrder.Add(bal)
                End If
                Dim decAmount As Decimal = If(blnIsCash, bal.CashBalance, bal.Balance)
                With dic(bal.AccountID)
                    Select Case intYear
                        Case 0 : .Year1 = decAmount
                        Case 1 : .Year2 = decAmount
                        Case 2 : .Year3 = decAmount
                        Case 3 : .Year4 = decAmount
                        Case 4 : .Year5 = decAmount
                    End Select
                End With
            Next
        Next

        Return (From bal In lstOrder Order By bal.AccountCategory, bal.AccountNumber Select dic(bal.AccountID)).ToList
    End Function

    ''' <summary>
    ''' The income statement accounts of GetReportData_IncomeExpenseGeneral for the selected
    ''' enterprises together (Balance) and for each of the first five on its own (Enterprise One to
    ''' Five), the cash figure on the cash basis, else the balance; in category and number order,
    ''' without the header (H) and total (T) rows, as the report titles and adds up each category itself.
    ''' </summary>
    Friend Shared Function GetReportData_IncomeExpenseEnterprises(ByVal dteStart As Date, ByVal dteEnd As Date, ByVal blnIsDetail As Boolean, ByVal blnIsCash As Boolean,
                                                                  ByVal lstEnterpriseIDs As List(Of String), ByVal lstInvAdjustAccountIDs As List(Of String)) As List(Of clsLinqIncExpEnterprise)
        Dim lst As New List(Of clsLinqIncExpEnterprise)
        Dim dic As New Dictionary(Of String, clsLinqIncExpEnterprise)

        For Each bal As clsGXAccountBalance In GetReportData_IncomeExpenseGeneral(dteStart, dteEnd, blnIsDetail, blnIsCash, lstEnterpriseIDs, lstInvAdjustAccountIDs)
            If bal.ClassCode = "H" OrElse bal.ClassCode = "T" Then Continue For
            Dim obj As New clsLinqIncExpEnterprise With {.Category = bal.AccountCategory,
                                                         .AccountNumber = bal.AccountNumber,
                                                         .AccountId = bal.AccountID,
                                                         .Description = bal.Description,
                                                         .ClassCode = bal.ClassCode,
                                                         .TypeCode = bal.TypeCode,
                                                         .Balance = If(blnIsCash, bal.CashBalance, bal.Balance)}
            lst.Add(obj)
            dic.Add(bal.AccountID, obj)
        Next

        For intEnterprise As Integer = 0 To Math.Min(lstEnterpriseIDs.Count, 5) - 1
            Dim dicOne As Dictionary(Of String, clsGXAccountBalance) =
                mgrGXBalances.GetIncomeExpenseBalancesByEnterprise(dteStart, dteEnd, lstInvAdjustAccountIDs, New List(Of String) From {lstEnterpriseIDs(intEnterprise)}, blnIsCash)
            For Each obj As clsLinqIncExpEnterprise In lst
                If Not dicOne.ContainsKey(obj.AccountId) Then Continue For
                Dim decAmount As Decimal = If(blnIsCash, dicOne(obj.AccountId).CashBalance, dicOne(obj.AccountId).Balance)
                Select Case intEnterprise
                    Case 0 : obj.EnterpriseOneBalance = decAmount
                    Case 1 : obj.EnterpriseTwoBalance = decAmount
                    Case 2 : obj.EnterpriseThreeBalance = decAmount
                    Case 3 : obj.EnterpriseFourBalance = decAmount
                    Case 4 : obj.EnterpriseFiveBalance = decAmount
                End Select
            Next
        Next

        Return lst
    End Function

#End Region

End Class
