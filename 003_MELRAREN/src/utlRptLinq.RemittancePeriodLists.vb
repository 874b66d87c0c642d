' Loads payroll remittance periods from the database into lookup tables keyed by remittance ID,
' with each call opening and disposing its own data context. The general list keeps periods of the
' requested type that pay cheque details reference. The WCB list pairs each WCB period with a tax
' table read from one of its pay cheques.
Imports Newtonsoft.Json
Imports AEOpenAI
Imports System.Data.Linq.SqlClient
Imports AETorvaVexCloudClient

Partial Friend Class utlRptLinq
    Friend Shared Function GetRemittancePeriodList(ByVal intTaxType As genmPayrollRemittanceType, ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXPayrollRemittances)

        Using dc = glbConnections.Connection.CreateDataContext
            ' The Any() subquery drops periods that no pay cheque detail points at, so periods
            ' with no payroll activity are left out.
            Return (From pr In dc.PayrollRemittances
                    Where pr.RemittanceType = intTaxType And _
                                (From pcd In dc.PayChequeDetails Where pcd.PayrollRemittanceID = pr.PayrollRemittanceID).Any()
                    Order By pr.StartDate Descending, pr.StopDate Descending, pr.PayrollRemittanceNumber Descending).ToDictionary(Function(X) X.PayrollRemittanceID, Function(Y) Y)
        End Using

    End Function
    Friend Shared Function GetWCBRemittancePeriodList(ByVal objFiscalYear As clsGXFiscalYears) As Dictionary(Of String, clsGXPayrollRemittances)

        Using dc = glbConnections.Connection.CreateDataContext
            ' FirstOrDefault gives Nothing when no pay cheque uses the period, and & turns Nothing
            ' into an empty string, so such a key ends in a bare comma. For example, ID "17" with
            ' table "AB" gives key "17,AB", and ID "17" with no cheques gives "17,".
            Return (From pr In dc.PayrollRemittances
                    Where pr.RemittanceType = genmPayrollRemittanceType.WCB
                    Select pr, strTaxTable = (From pc In dc.PayCheques Where pc.WCBPayrollRemittanceID = pr.PayrollRemittanceID Select pc.WCBTaxTable).FirstOrDefault
                    Order By strTaxTable Descending, pr.StartDate Descending, pr.StopDate Descending).ToDictionary(Function(X) X.pr.PayrollRemittanceID & "," & X.strTaxTable, Function(Y) Y.pr)
        End Using

    End Function

End Class
