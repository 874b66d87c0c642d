' Builds a tax report for one remittance type and a return chosen from a combo. TaxType must be
' set before InitializeReport, which fills the caption and the combo. IsReady stays false while
' the combo is empty, and Generate builds the report for the selected return.
Imports GARDENIA

Friend Class frmTaxRptDlg
    Inherits agxReportForm

    Private mlstReportingDates As List(Of clsGXTaxRemittances)

    Private mintTaxType As mgrGXStatic.genmTaxRemittanceType

    Public WriteOnly Property TaxType() As mgrGXStatic.genmTaxRemittanceType
        Set(ByVal value As mgrGXStatic.genmTaxRemittanceType)
            mintTaxType = value
        End Set
    End Property

    Public Overrides ReadOnly Property IsReady As Boolean
        Get
            Return cboReturnNo.AECount > 0
        End Get
    End Property

    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGuiStrings()
            LoadCombos()
        Catch Ex As Exception
            ' Any setup failure is recorded here and reported as False rather than rethrown.
            glbError.SetError(Ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function
    Private Sub SetGuiStrings()
        ' The caption's "<TAX>" placeholder is replaced with the name of the current tax type, so
        ' TaxType must be set first.
        Me.Text = Me.Text.Replace("<TAX>", mgrGXBusinessInformation.GetTaxName(mintTaxType))
        lblReturnNumber.Text = utlMsg.GetString(1954110209, "", "", "")
    End Sub
    Private Sub LoadCombos()
        mlstReportingDates = mgrGXTaxRemittances.LoadTaxReturnCombo(cboReturnNo, mintTaxType)
        cboReturnNo.AESelectFirst()
        RefreshState()
    End Sub
    Public Overrides Function Generate() As Boolean
        Return GenerateReport()
    End Function
    Private Function GenerateReport() As Boolean

        Dim aTR As mgrTaxRemit = New mgrTaxRemit(mintTaxType, cboReturnNo.AEValue)
        aTR.ProcessTaxData()
        Dim rpt As GrapeCity.ActiveReports.Document.SectionDocument = aTR.GetTaxReport
        ' A report with no pages is not sent to the viewer, but Generate still returns True.
        If rpt.Pages.Count > 0 Then
            mfrmReportViewer.SetActiveReportDocument(rpt, aTR.TaxReportTitle)
        End If
        Return True
    End Function
End Class
