''' <summary>
''' The employee box columns that the Quebec deductions pages (rptQuebecDeductionsP1F and its
''' English twin) put last in their drill-down links ("kind;IDs;year;column"). Only the members
''' those pages use are here; the report of this name is not part of the program's files. Nothing in
''' the program reads the column back, so the members only have to tell the boxes apart.
''' </summary>
Friend NotInheritable Class rptGSTHST128rev

    Friend Enum menmColsEmployees As Integer
        Box4
        Box7
        Box8
        Box13
        Box15
        Box18
    End Enum

    Private Sub New()
    End Sub

End Class
