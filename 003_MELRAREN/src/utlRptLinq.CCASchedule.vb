' Builds CCA schedule report data, opening a data context for each call. GetReportData_CCASchedule
' runs the depreciation query for one fiscal year, then keeps either every class except 10.1 or
' only class 10.1. GetCCASchedulePurchases totals capital purchases for one schedule within the
' fiscal-year dates, optionally narrowed to one incentive category. For class 10.1 it caps each
' purchase at the rate table's maximum cost.
Imports AEBusinessEntities
Imports System.Linq.Expressions
Imports AEBusinessEntities.modMain
Imports MivaDex

Partial Friend Class utlRptLinq

#Region "CCA Schedule"

    Friend Shared Function GetReportData_CCASchedule(strFiscalYearID As String, blnIsStandard As Boolean) As List(Of clsLinqCCADepreciation)
        Dim rptDT As List(Of clsLinqCCADepreciation)

        ' The list is built inside the Using block, so the query runs before the context is
        ' disposed.
        Using dc As clsDbDataContext = glbConnections.Connection.CreateDataContext

            Dim rptQuery = QueryCCADepreciation(dc, strFiscalYearID)

            ' The standard and non-standard reports split the same rows into two disjoint sets by
            ' class number.
            If blnIsStandard Then
                rptQuery = rptQuery.Where(Function(x) x.ClassNumber <> "10.1")
            Else
                rptQuery = rptQuery.Where(Function(x) x.ClassNumber = "10.1")
            End If

            rptDT = rptQuery.ToList

        End Using

        Return rptDT

    End Function

    Private Shared Function GetCCASchedulePurchases(dc As clsDbDataContext, strCCAScheduleID As String, strClassNumber As String, intCCASchedulePurchases As menmCCASchedulePurchases, dteFiscalYearBegin As Date, dteFiscalYearEnd As Date) As Decimal
        Dim decPurchases As Decimal

        ' Only detail lines of type C that are not reversals count, and their transaction date
        ' must fall in the fiscal year, bounds included.
        Dim qryCCAPurchases = From td In dc.TransactionDetails
                              Join ca In dc.CapitalAssets On td.CapitalAssetID Equals ca.CapitalAssetID
                              Join t In dc.Transactions On td.TransactionID Equals t.TransactionID
                              Where ca.CCAScheduleID = strCCAScheduleID _
                                    And td.TransactionDetailIDBeingReversed Is Nothing _
                                    And td.TransactionDetailType = "C" _
                                    And (t.TransactionDate >= dteFiscalYearBegin _
                                    And t.TransactionDate <= dteFiscalYearEnd)


        ' Any other enum value leaves the query unfiltered by incentive flag or purchase date.
        Select Case intCCASchedulePurchases

            Case menmCCASchedulePurchases.AIIPFull
                qryCCAPurchases = qryCCAPurchases.Where(Function(x) x.ca.UseAcceleratedInvestmentIncentive)
                ' These filters test the asset's purchase date, not the transaction date. The AIIP
                ' date windows do not overlap, so no purchase lands in both AIIPFull and
                ' AIIPPhaseOut.
                qryCCAPurchases = qryCCAPurchases.Where(Function(x) (x.ca.PurchaseDate > New Date(2018, 11, 20) And x.ca.PurchaseDate < New Date(2024, 1, 1)) _
                                                        Or x.ca.PurchaseDate >= New Date(2025, 11, 5))

            Case menmCCASchedulePurchases.AIIPPhaseOut
                qryCCAPurchases = qryCCAPurchases.Where(Function(x) x.ca.UseAcceleratedInvestmentIncentive)
                qryCCAPurchases = qryCCAPurchases.Where(Function(x) x.ca.PurchaseDate >= New Date(2024, 1, 1) _
                                                And x.ca.PurchaseDate < New Date(2025, 11, 5))

            Case menmCCASchedulePurchases.DIEPFull
                qryCCAPurchases = qryCCAPurchases.Where(Function(x) x.ca.UseDesignatedImmediateExpensingProperties)
                qryCCAPurchases = qryCCAPurchases.Where(Function(x) x.ca.PurchaseDate >= New Date(2025, 11, 5))

        End Select

        ' Class 10.1 is summed row by row in memory because each purchase needs its own rate
        ' lookup by purchase date.
        If strClassNumber = "10.1" Then

            Dim lstTransDetails = qryCCAPurchases.ToList
            decPurchases = 0

            For Each rowPurchase In lstTransDetails

                Dim decMaxAmount As Decimal = mgrCRA.GetCCAScheduleRatesByClassNumberEffectiveDate(strClassNumber, rowPurchase.ca.PurchaseDate).MaximumCost

                ' Example: amount 40000, maximum 30000, business 80% and PST 2000 add
                ' 30000*0.8+2000 = 26000. At or below the maximum, the full amount plus PST is
                ' added with no business-percent scaling.
                If rowPurchase.td.Amount > decMaxAmount Then
                    decPurchases += decMaxAmount * (rowPurchase.ca.BusinessPercent / 100) + rowPurchase.td.PSTAmount
                Else
                    decPurchases += rowPurchase.td.Amount + rowPurchase.td.PSTAmount
                End If
            Next

        Else
            ' Casting to a nullable Decimal makes Sum give Nothing when there are no rows, which
            ' becomes 0. PST is not added on this path.
            decPurchases = qryCCAPurchases.Sum(Function(X) CType(X.td.Amount, Decimal?)).GetValueOrDefault(0)
        End If

        Return decPurchases
    End Function

#End Region

End Class
