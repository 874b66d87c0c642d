' Sets half-inch top and left page margins when the report starts running.
Imports GrapeCity.ActiveReports
Friend Class rptT4SummaryInfo
    Private Sub T4SummaryInfo_ReportStart(sender As Object, e As EventArgs) Handles Me.ReportStart
        Me.PageSettings.Margins.Top = 0.5F
        Me.PageSettings.Margins.Left = 0.5F
    End Sub
End Class
