' Supplies remittance report data through LINQ queries against the data context. One helper
' composes a deferred query for unremitted deduction detail lines of posted cheques, narrowed by
' remittance type, tag and date range. The WCB report loads the cheques already tied to a WCB
' remittance, joined to their employees, and lowers each cheque's gross by its non-taxable
' benefits.
Imports AEDbLinqDataProvider
Imports System.Data.Linq.SqlClient
Partial Friend Class utlRptLinq

#Region "Remittance Reports"

    'query remittance details (deduction amounts)
    Private Shared Function QueryRemittanceDetails(ByVal dc As clsDbDataContext, ByVal intRemitType As Integer, ByVal dteStartDate As System.Nullable(Of Date), ByVal dteStopDate As System.Nullable(Of Date), ByVal strTag As String) As IQueryable(Of clsGXPayChequeDetails)
        Dim lstDeductionTypes As List(Of String) = mgrGXPayrollRemit.GetDeductionTypeListByPayrollRemittanceType(CType(intRemitType, mgrGXStatic.genmPayrollRemittanceType))
        Dim queryDeductions As IQueryable(Of clsGXDeductions) = From d In dc.Deductions Where d.LiabilityAccountID IsNot Nothing And lstDeductionTypes.Contains(d.DeductionType)
        'filter tag
        If strTag.Length > 0 Then
            queryDeductions = From d In queryDeductions Where d.Tag = strTag
        End If
        Dim queryPayCheques As IQueryable(Of clsGXPayCheques) = From pc In dc.PayCheques Where pc.Posted = True
        'filter dates
        If dteStartDate.HasValue And dteStopDate.HasValue Then
            queryPayCheques = From pc In queryPayCheques Where pc.ChequeDate >= dteStartDate.Value And pc.ChequeDate <= dteStopDate.Value
        End If
        ' Returns a deferred query that callers enumerate, and detail lines already linked to a
        ' remittance are excluded.
        Return From pcd In dc.PayChequeDetails Where pcd.PayrollRemittanceID Is Nothing And pcd.DetailType = "D" And (From d In queryDeductions Where d.DeductionID = pcd.DeductionID).Any And (From pc In queryPayCheques Where pc.PayChequeID = pcd.PayChequeID).Any
    End Function

    'WCB
    Friend Shared Function GetReportData_RemittanceWCB(ByVal strPayrollRemittanceID As String) As List(Of clsGXPayCheques)
        Dim objResult As List(Of clsGXPayCheques)
        Using dc = glbConnections.Connection.CreateDataContext
            Dim query = (From pc In dc.PayCheques Join emp In dc.Employees On pc.EmployeeID Equals emp.EmployeeID Where pc.WCBPayrollRemittanceID = strPayrollRemittanceID Select pc, emp, decNonTaxBenefits = QueryRemittanceNonTaxBenefits(dc, pc.PayChequeID) Order By emp.EmployeeID, pc.ChequeDate).ToDictionary(Function(x) x.pc, Function(x) x.decNonTaxBenefits)
            For Each item In query
                ' For example, a gross of 1000 with 50 in non-taxable benefits is reported as 950.
                item.Key.GrossAmount = item.Key.GrossAmount - item.Value
            Next
            objResult = query.Keys.ToList
        End Using
        Return objResult
    End Function

#End Region

End Class
