Partial Class rptQuebecDeductionsP1

    ''' <summary>
    ''' The drill-down kind of this page's links: the same employee detail its French twin
    ''' (rptQuebecDeductionsP1F) links to.
    ''' </summary>
    Private Enum enmScreens As Integer
        Summary = rdlGXReportDrillDownDetail.menmEmployee
    End Enum

    ''' <summary>
    ''' The box column of each link, the one the French twin gives the same text box.
    ''' </summary>
    Private Enum enmFields As Integer
        Box1EmployeementBenefit = rptGSTHST128rev.menmColsEmployees.Box13
        Box2EmployementBonuses = rptGSTHST128rev.menmColsEmployees.Box15
        Box7TaxableBenefits = rptGSTHST128rev.menmColsEmployees.Box7
        Box8GrossCommisions = rptGSTHST128rev.menmColsEmployees.Box8
        Box18TotalTipsAllocated = rptGSTHST128rev.menmColsEmployees.Box18
        Box4TransportBenefit = rptGSTHST128rev.menmColsEmployees.Box4
    End Enum

End Class
