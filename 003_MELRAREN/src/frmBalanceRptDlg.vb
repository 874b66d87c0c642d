' Builds a balance sheet report for either one as-at date or a five-year span, then hands it to
' the shared report viewer. InitializeReport sets the captions and prepares the controls. Generate
' reads the option buttons to choose the report kind and turns the depreciation choice into a
' one-letter code. It then fetches the rows through utlRptLinq and fills the matching report
' object. A run counts as successful only when data came back and the viewer reports content.
Option Explicit On
Option Strict On

Imports System.Text
Imports GARDENIA
Imports GARDENIA.ValueTypeTextBox
Imports MELRAREN.Util.Util
Imports MELRAREN.Util.Msg

Friend Class frmBalanceRptDlg

#Region " Member variables "
#End Region

#Region "Overrides"

    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGuiStrings()
            SetControls()
        Catch ex As Exception
            ' Any setup exception is recorded through glbError and turned into False, so the
            ' caller sees a failed start rather than an exception.
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

  Private Sub SetControls()
    ' Only hides the depreciation group; Generate still reads optMaximum and optUser whether or
    ' not the group is shown.
    grpDepreciation.Visible = mgrGXPreferences.Settings.ShowCapitalAssets

    ' Limits the as-at date entry to the range covering all fiscal years.
    txtAsAtDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
  End Sub

#End Region

#Region "Private routines"

  ''' <summary>
  ''' Maximum takes precedence over user: both flags True gives "M", and both False gives "N".
  ''' </summary>
  Private Function GetDepreciationRate(ByVal blnMaximum As Boolean, ByVal blnUser As Boolean) As String
    If blnMaximum Then
      Return "M"
    ElseIf blnUser Then
      Return "U"
    Else
      Return "N"
    End If
  End Function

#End Region

#Region "Generate"
Public Overrides Function Generate() As Boolean
    ' The five-year branch takes no as-at date, so txtAsAtDate is ignored there.
    If optSingleYear.Checked Then
        Return GenerateReport(optSummary.Checked, GetDepreciationRate(optMaximum.Checked, optUser.Checked), txtAsAtDate.AEValue)
    Else
        Return Generate5YrReport(optSummary.Checked, GetDepreciationRate(optMaximum.Checked, optUser.Checked))
    End If
End Function

    Private Function GenerateReport(blnSummary As Boolean, strDepRate As String, dteAsAt As Date) As Boolean

        Dim rpt As New rptBalance
        Dim lstBalanceSheet As List(Of clsLinqBalanceSheet) = utlRptLinq.GetReportData_BalanceSheetSingleYear(blnSummary, strDepRate, dteAsAt)
        ' A Nothing list and an empty list are treated alike: an error is recorded and no report
        ' reaches the viewer.
        If lstBalanceSheet Is Nothing OrElse lstBalanceSheet.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        End If

        rpt.DataSource = lstBalanceSheet
        rpt.AsAtDate = dteAsAt
        rpt.IsSummary = blnSummary
        rpt.RateType = strDepRate
        mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(602812261, "", "", ""))
        ' Success is the viewer's HasContent rather than a fixed True, so a report that renders
        ' nothing counts as a failure.
        Return mfrmReportViewer.HasContent

    End Function

    Private Function Generate5YrReport(blnSummary As Boolean, strDepRate As String) As Boolean
        Dim rpt As New rptBalance5Year

        Dim lstBalanceSheet As List(Of clsLinqBalanceSheet) = utlRptLinq.GetReportData_BalanceSheetFiveYear(blnSummary, strDepRate)
        If lstBalanceSheet Is Nothing OrElse lstBalanceSheet.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        End If

        rpt.DataSource = lstBalanceSheet
        rpt.IsSummary = blnSummary
        rpt.RateType = strDepRate
        mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(267413867, "", "", ""))
        Return mfrmReportViewer.HasContent

    End Function

#End Region

#Region "GUI Strings"

    Private Sub SetGuiStrings()
        ' declarations on forms caption and all controls
        optSummary.Text = utlMsg.GetString(2004229932, "", "", "")
        optDetailed.Text = utlMsg.GetString(-21524165, "", "", "")
        grpReportType.Text = utlMsg.GetString(-1999058728, "", "", "")
        optSingleYear.Text = utlMsg.GetString(-864258665, "", "", "")
        optFiveYear.Text = utlMsg.GetString(-1546236159, "", "", "")
        grpDepreciation.Text = utlMsg.GetString(259033201, "", "", "")
        optNone.Text = utlMsg.GetString(-1986077366, "", "", "")
        optMaximum.Text = utlMsg.GetString(649376042, "", "", "")
        optUser.Text = utlMsg.GetString(-10319137, "", "", "")

    End Sub

#End Region

    Private Sub optSingleYear_CheckedChanged(sender As Object, e As EventArgs) Handles optSingleYear.CheckedChanged
        ' Keeps the date box usable only while single-year is chosen, since only that path reads
        ' it.
        txtAsAtDate.Enabled = optSingleYear.Checked
    End Sub
End Class
