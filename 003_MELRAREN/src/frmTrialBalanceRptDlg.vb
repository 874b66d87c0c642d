' Shows a trial-balance report dialog with localised captions and an as-at date bounded by the
' fiscal-year range. Generate loads account balances up to that date, leaving out zero balances
' unless the checkbox is ticked, and hands a titled report to the shared viewer. InitializeReport
' records any setup exception in glbError and returns False instead of throwing.
Partial Friend Class frmTrialBalanceRptDlg
    Inherits agxReportForm

#Region " Form and UI code (CONTROL CODE) "

  Public Overrides Function InitializeReport() As Boolean
    Try
      SetGuiStrings()
      SetControls()
    Catch ex As Exception
      glbError.SetError(ex, -1, "", "", "")
      Return False
    End Try
    Return True
  End Function

  Private Sub SetControls()
    ' Bounds the date picker with the range returned by GetRangeAllFiscal.
    txtAsAtDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal)
  End Sub


#End Region

  Public Overrides Function Generate() As Boolean
    Dim rpt As New rptTrialBalance
    Dim asAtDate As Date = txtAsAtDate.AEValue

    Dim fy = mgrGXFiscalYears.GetFiscalYearByAsAtDate(asAtDate)

    '29 Jan 2018 Add checkbox
    Dim accountBalances As List(Of clsGXAccountBalance) = utlRptLinq.GetReportData_TrialBalance(asAtDate, chkShowZeroBalance.Checked)

    ' avoid error when no data
    If accountBalances.Count = 0 Then
      ' Nothing is displayed, and control reaches End Function without a Return, so Generate
      ' yields False.
      utlMsg.ShowMessage(utlMsgBase.Reports.ErRptNothingtodo, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
    Else

      rpt.DataSource = accountBalances
      ' 19 Jan 2017 use AsAtDate
      rpt.AsAtDate = asAtDate
      '01 Feb 2018 use common
      rpt.AsAtDateTitle = utlMsg.GetString(utlMsgBase.Reports.RptAsAt, "", "", "") & " " & utlReport.DateString(asAtDate)

      mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(utlMsgBase.rptTrialBalance.Title, "", "", ""))
      ' Success depends on the viewer actually holding content, not just on rows existing.
      Return mfrmReportViewer.HasContent
    End If

  End Function

  Private Sub SetGuiStrings()
    grpOptions.Text = utlMsg.GetString(utlMsgBase.frmReportsTrialBalanceRptDlg.grpOptions, "", "", "")
    chkShowZeroBalance.Text = utlMsg.GetString(utlMsgBase.frmReportsTrialBalanceRptDlg.chkShowZeroBalance, "", "", "")
    grpDate.Text = utlMsg.GetString(utlMsgBase.frmReportsTrialBalanceRptDlg.grpDate, "", "", "")
    lblAsAtDateLabel.Text = utlMsg.GetString(utlMsgBase.frmReportsTrialBalanceRptDlg.lblAsAtDateLabel, "", "", "")

  End Sub


End Class
