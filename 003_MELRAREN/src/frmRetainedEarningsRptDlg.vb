''' <summary>
''' Builds a retained earnings report shown as a grid in the report viewer. GenerateGrid hands off
''' to GenerateReport, which fetches the rows, fills a grid from them and passes it to the viewer.
''' </summary>
Friend Class frmRetainedEarningsRptDlg
    Inherits agxReportForm

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return ReportStyle.Grid
        End Get
    End Property

    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGuiStrings()
        Catch ex As Exception
            ' Any failure while setting the interface strings is recorded, and False tells the
            ' caller that initialization failed.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    Public Overrides Function Generate() As Boolean

    End Function


    Public Overrides Function GenerateGrid() As Boolean
        Return GenerateReport()
    End Function

    Public Function GenerateReport() As Boolean
        Dim IncludeTax As Boolean

        ' Tax columns are included for every business type except "C".
        IncludeTax = mgrGXBusinessInformation.Settings.TypeOfBusiness <> "C"

        Dim oReportData As List(Of clsLinqRetainedEarnings)
        oReportData = utlRptLinq.GetReportData_RetainedEarnings(IncludeTax)

        ' With null or empty data a message is shown and Exit Function returns the default False,
        ' so the viewer keeps no new grid.
        If oReportData Is Nothing OrElse oReportData.Count = 0 Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Exit Function
        Else
            mfrmReportViewer.SetGridReport(utlRptGrids.FillGridRetainedEarnings(oReportData, IncludeTax))
            ' Success depends on the viewer actually holding content after the grid is set.
            Return mfrmReportViewer.HasContent
        End If


    End Function

    Private Sub SetGuiStrings()
    End Sub

End Class
