''' <summary>
''' Report dialog that lets the user pick a stored synchronization report and opens its saved PDF.
''' InitializeReport sets the label and fills the combo; Generate refuses an empty selection, looks
''' the report up by the chosen key and exports its ReportData.
''' </summary>
Friend Class frmAccountantChangesImportedRptDlg

    Inherits agxReportForm

    Public Overrides Function InitializeReport() As Boolean

        ' Any setup exception is logged through glbError and reported as False.
        Try
            SetGuiStrings()
            LoadCombos()
        Catch ex As Exception
            Call glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True

    End Function


    Private Sub SetGuiStrings()

        lblSynchronizationReportID.Text = utlMsg.GetString(1764533512, "", "", "")

    End Sub

    Private Sub LoadCombos()

        cboSynchronizationReportID.AESetup(mgrGXSynchronizationReports.GetReportsAsListItems(), True)

    End Sub

    Public Overrides Function Generate() As Boolean

        Return GenerateReport()

    End Function

    Private Function GenerateReport() As Boolean

        If cboSynchronizationReportID.AEValue = String.Empty Then
            Call glbError.SetError(-9501905, "", "", "")
            Return False
        End If

        utlReport.ExportPDFToFileAndOpen(mgrGXSynchronizationReports.GetByKey(cboSynchronizationReportID.AEValue).ReportData)

        Return True

    End Function

End Class
