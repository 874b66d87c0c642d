Imports System.Data.Linq.SqlClient
Imports AE.AEDataSource

Partial Friend Class utlRptLinq

#Region "Member Variables"
   '**************************************************************************************
   ' Name: MELRAREN.utlRptLinq
   ' Purpose: Linq specific Report queries
   '**************************************************************************************
   Private Const mcstrEmpty As String = ""
   Private Const mcintCapitalAssetAccountNumberStart As Integer = 200000
#End Region


   ''' <summary>
   ''' Ages each invoice by the days from its earliest entry to the range end date. Each balance
   ''' lands in exactly one period, so Days30 + Days60 + Days90 + Over90 = CurrentAmount. Example:
   ''' charge 500, payment 200, first entry 45 days before the end date gives 300 in Days60.
   ''' </summary>
   Friend Shared Function GetReportData_AccountsPayableAged(objDateRange As GARDENIA.AEDateRange, strContactID As String, blnShowZeroBalances As Boolean) As List(Of clsLinqAccountsPayableReceivableAged)
      Dim lstAPD As List(Of clsLinqAccountsPayableReceivable)

      lstAPD = GetReportData_AccountsPayable(objDateRange, strContactID, blnShowZeroBalances, False, False, False)

      ' Time to Age... group the entries by the audit number they pay off
      Dim grouped = From obj In lstAPD
                    Group By obj.AuditNumberBeingPaidOff Into OutDate = Min(obj.TransactionDate), OutCharge = Sum(obj.Charge), OutPayment = Sum(obj.Payment), grp = Group

      ' This is a very complex Linq query to calculate the Outstanding amount, and the number of days since the original charge.
      Dim amounts = From DateAged In grouped
                    Let OutDays = DateDiffToDay(DateAged.OutDate, objDateRange.EndDate),
                        OutAmount = DateAged.OutCharge - DateAged.OutPayment
                    Select OutContactID = DateAged.grp.First.ContactID,
                         OutReportName = DateAged.grp.First.ReportName,
                         OutAmount,
                         OutOver = If(OutDays > 90, OutAmount, 0),
                         Out90 = If(OutDays > 60 And OutDays <= 90, OutAmount, 0),
                         Out60 = If(OutDays > 30 And OutDays <= 60, OutAmount, 0),
                         Out30 = If(OutDays <= 30, OutAmount, 0)

      ' Each invoice takes its supplier from its first entry, and invoices are then summed per
      ' supplier and name and sorted by name.
      Dim lstAgedData = (From tot In amounts
                        Group By key = New With {Key tot.OutContactID, Key tot.OutReportName}
                        Into CurrentAmount = Sum(tot.OutAmount), Days30 = Sum(tot.Out30),
                           Days60 = Sum(tot.Out60), Days90 = Sum(tot.Out90), Over90 = Sum(tot.OutOver)
                        Order By key.OutReportName
                        Select New clsLinqAccountsPayableReceivableAged With {.ContactID = key.OutContactID, .ReportName = key.OutReportName,
                           .CurrentAmount = CurrentAmount, .Days30 = Days30, .Days60 = Days60,
                           .Days90 = Days90, .Over90 = Over90}).ToList

      Return lstAgedData
   End Function

   ''' <summary>
   ''' Whole days from dteFrom to dteTo, times of day left out (negative when dteTo comes first).
   ''' </summary>
   Private Shared Function DateDiffToDay(ByVal dteFrom As Date, ByVal dteTo As Date) As Integer
      Return (dteTo.Date - dteFrom.Date).Days
   End Function

End Class
