''' <summary>
''' The kinds of detail a report's drill-down link asks for. A link reads
''' "kind;IDs;year;column" (rptQuebecDeductionsP1F); the kind is one of these values, taken from
''' the drill-down report types.
''' </summary>
Friend NotInheritable Class rdlGXReportDrillDownDetail

    ''' <summary>
    ''' The payroll detail (RL-1 grid) of the employees listed in the link.
    ''' </summary>
    Friend Const menmEmployee As Integer = glbConstants.genmDrilldownReportType.RL1Grid

    Private Sub New()
    End Sub

End Class
