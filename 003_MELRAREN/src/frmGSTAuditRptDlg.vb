''' <summary>
''' Grid-style report dialog that builds a GST transaction filter from the chosen date range,
''' fetches the matching transactions and passes a filled grid to the report viewer. Both generate
''' overrides call one shared routine, so they give the same result.
''' </summary>
Friend Class frmGSTAuditRptDlg
    Inherits agxReportForm

    Public Overrides ReadOnly Property Style() As MELRAREN.agxReportForm.ReportStyle
        Get
            Return ReportStyle.Grid
        End Get
    End Property

    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGUIStrings()
            SetControls()

        Catch Exc As Exception
            SetError(Exc, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub SetGUIStrings()
        grpDate.Text = utlMsg.GetString(650091732, "", "", "")
    End Sub

    Private Sub SetControls()
        ctlDateRange.agxSetupControl(False)
    End Sub

    Public Overrides Function GenerateGrid() As Boolean
        Return GenerateReport()
    End Function

    Public Overrides Function Generate() As Boolean
        Return GenerateReport()
    End Function

    Private Function GenerateReport() As Boolean
        Dim filterTran As New clsReportTransactionFilter
        filterTran.FilterByGST(ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo)

        Dim ltran As List(Of clsLinqTransaction) = utlRptLinq.GetReportData_Transaction(filterTran, True)
        ' A null or empty result records an error code and returns False rather than showing an
        ' empty grid.
        If ltran Is Nothing OrElse ltran.Count = 0 Then
            SetError(-9501905, "", "", "")
            Return False
        End If

        mfrmReportViewer.SetGridReport(FillGridGSTAudit(ltran))
        ' Success also requires the viewer to hold content after the grid is set.
        Return mfrmReportViewer.HasContent
    End Function
End Class
