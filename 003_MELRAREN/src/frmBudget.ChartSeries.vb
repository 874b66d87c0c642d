Imports DevExpress.XtraCharts

Partial Class frmBudget

#Region "Charts"

    ''' <summary>
    ''' Redraws the chart as one pie of the budget by heading: a point per heading line (class H)
    ''' with a budget above zero, named by the heading and tagged with its line for
    ''' cht_CustomDrawSeriesPoint. The earlier series is cleared first, so the chart follows each
    ''' change of budgets or enterprises.
    ''' </summary>
    Private Sub UpdateChart(cht As ChartControl, lstBudgetLines As List(Of clsLinqBudgetLine), strSeriesName As String)

        cht.Series.Clear()
        ' The lists are filled when the form loads; before that there is nothing to draw.
        If lstBudgetLines Is Nothing Then Exit Sub

        Dim objSeries As New Series(strSeriesName, ViewType.Pie)

        For Each objLine As clsLinqBudgetLine In lstBudgetLines
            If objLine.GetAccount.ClassCode = "H" AndAlso objLine.Budget > 0 Then
                objSeries.Points.Add(New SeriesPoint(objLine.Description, CDbl(objLine.Budget)) With {.Tag = objLine})
            End If
        Next

        cht.Series.Add(objSeries)

    End Sub

#End Region

End Class
