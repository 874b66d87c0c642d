Partial Friend Class clsGXDeductions

    ''' <summary>
    ''' The deduction whose pay stub line carries this one's year-to-date amount when this one is
    ''' not on the cheque (utlRptLinq.PayrollCheque_AppendItemsNotOnChequeForYTD). No table or
    ''' screen of the program records such a link, so it stays Nothing unless a caller sets it.
    ''' </summary>
    Public Property LinkID As String

End Class
