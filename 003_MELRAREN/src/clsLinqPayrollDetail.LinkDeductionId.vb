Partial Public Class clsLinqPayrollDetail

    ''' <summary>
    ''' The deduction a pay stub line stands for through a link (clsGXDeductions.LinkID). It is
    ''' Nothing for a line of its own deduction, which is every line the program builds.
    ''' </summary>
    Public Property LinkDeductionId As String

End Class
