' Builds the accounts payable report dialog. It labels and configures its controls, and on
' generation reads the chosen report type, supplier scope and filter checkboxes, fetches a data
' list and hands the report to the shared viewer. Generate dispatches to one of three builders:
' aged, reconciliation, or a shared builder for summary and detailed that differ only by a summary
' flag. Each builder stops with a message on a null or empty list; otherwise it returns whether
' the viewer has content. Option handlers keep the supplier picker, the outstanding-invoices
' checkbox and the as-at date mode consistent with the chosen type.
Imports System.Collections.Generic
Imports System.Diagnostics.CodeAnalysis

<SuppressMessage("Microsoft.Performance", "CA1809")>
Friend Class frmAccountsPayableRptDlg
    Inherits agxReportForm

    ''' <summary>
    ''' Runs the three setup steps in order. Any exception is recorded through glbError but not
    ''' shown here, and False is returned so the caller can treat setup as failed.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean

        Try
            SetControls()
            SetGuiStrings()
            SetDefaults()

        Catch ex As Exception
            Call glbError.SetError(ex, -1, "", "", "")
            Return False

        End Try

        Return True

    End Function

    ''' <summary>
    ''' Passes the Supplier contact type to the picker, and turns on the as-at option of the date
    ''' range control.
    ''' </summary>
    Private Sub SetControls()

        'set picker settings
        bizContact.AESetup(mgrGXStatic.genmContactType.Supplier, False)

        'include as at date
        agxDateRange.agxIncludeAsAt = True

    End Sub

    ''' <summary>
    ''' Captions are looked up by numeric message id through utlMsg at runtime, replacing any
    ''' designer text.
    ''' </summary>
    Private Sub SetGuiStrings()

        grpType.Text = utlMsg.GetString(408675487, "", "", "")
        optSummary.Text = utlMsg.GetString(-1826770451, "", "", "")
        optDetailed.Text = utlMsg.GetString(369168581, "", "", "")
        optAged.Text = utlMsg.GetString(-145909012, "", "", "")
        optReconciliation.Text = utlMsg.GetString(-2121659380, "", "", "")
        grpDate.Text = utlMsg.GetString(-498391293, "", "", "")
        grpSupplier.Text = utlMsg.GetString(-1016760869, "", "", "")
        optOneSupplier.Text = utlMsg.GetString(1063507051, "", "", "")
        optAllSuppliers.Text = utlMsg.GetString(18581875, "", "", "")
        chkAccountsWithZeroBalances.Text = utlMsg.GetString(-829864931, "", "", "")
        chkOutstandingInvoices.Text = utlMsg.GetString(-269348656, "", "", "")

    End Sub

    Private Sub SetDefaults()

    End Sub
    Public Overrides Function Generate() As Boolean

        ' An empty id means all suppliers. It stays empty unless One Supplier is checked, so a
        ' value left in the hidden picker is ignored.
        Dim strSupplierContactID As String = String.Empty

        If optOneSupplier.Checked Then strSupplierContactID = bizContact.AEValue

        ' One Supplier with no contact picked stops generation before any data is fetched.
        If optOneSupplier.Checked AndAlso String.IsNullOrEmpty(strSupplierContactID) Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If

        Dim objDateRange As GARDENIA.AEDateRange = agxDateRange.agxDateRange

        ' Aged is tested first, then Reconciliation. Anything else falls through with
        ' optSummary.Checked as the summary flag, so Detailed gives blnSummary False.
        If optAged.Checked Then
            ' The aged builder takes no outstanding-invoices flag. opt_CheckedChanged clears and
            ' disables that checkbox when Aged is chosen.
            Return GenerateReportAged(objDateRange, strSupplierContactID, chkAccountsWithZeroBalances.Checked)

        ElseIf optReconciliation.Checked Then
            Return GenerateReportReconciliation(objDateRange, strSupplierContactID, chkAccountsWithZeroBalances.Checked, chkOutstandingInvoices.Checked)
        End If

        Return GenerateReport(optSummary.Checked, objDateRange, strSupplierContactID, chkAccountsWithZeroBalances.Checked, chkOutstandingInvoices.Checked)

    End Function

    Private Function GenerateReportAged(objDateRange As GARDENIA.AEDateRange, strSupplierContactID As String, blnShowZeroBalances As Boolean) As Boolean

        Dim rptAP As New rptAccountsPayableAged

        Dim objData As List(Of clsLinqAccountsPayableReceivableAged) = utlRptLinq.GetReportData_AccountsPayableAged(objDateRange, strSupplierContactID, blnShowZeroBalances)
        If objData Is Nothing OrElse objData.Count = 0 Then
            utlMsg.ShowErrorMessage(-9501905, "", "") 'no records for current report settings
            Return False
        End If

        rptAP.DataSource = objData
        rptAP.DateRange = objDateRange

        mfrmReportViewer.SetActiveReport(rptAP, utlMsg.GetString(1872936641, "", "", ""))

        Return mfrmReportViewer.HasContent

    End Function

    Private Function GenerateReportReconciliation(objDateRange As GARDENIA.AEDateRange, strSupplierContactID As String, blnShowZeroBalances As Boolean, blnShowOutstandingOnly As Boolean) As Boolean

        Dim rpt As New rptAccountsPayableReconciliation

        ' This is the same query GenerateReport uses, but with the fifth argument True and summary
        ' False. The reconciliation report itself receives only the data and the date range, not
        ' the filter flags.
        Dim objData As List(Of clsLinqAccountsPayableReceivable) = utlRptLinq.GetReportData_AccountsPayable(objDateRange, strSupplierContactID, blnShowZeroBalances, blnShowOutstandingOnly, True, False)
        If objData Is Nothing OrElse objData.Count = 0 Then
            utlMsg.ShowErrorMessage(-9501905, "", "") 'no records for current report settings
            Return False
        End If

        rpt.DataSource = objData
        rpt.DateRange = objDateRange

        mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(1075265344, "", "", ""))

        Return mfrmReportViewer.HasContent

    End Function

    Private Function GenerateReport(blnSummary As Boolean, objDateRange As GARDENIA.AEDateRange, strSupplierContactID As String, blnShowZeroBalances As Boolean, blnShowOutstandingOnly As Boolean) As Boolean

        Dim rpt As New rptAccountsPayable

        ' The fifth argument False separates this query from the reconciliation one, and
        ' blnSummary picks summary or detailed rows.
        Dim objData As List(Of clsLinqAccountsPayableReceivable) = utlRptLinq.GetReportData_AccountsPayable(objDateRange, strSupplierContactID, blnShowZeroBalances, blnShowOutstandingOnly, False, blnSummary)
        If objData Is Nothing OrElse objData.Count = 0 Then
            utlMsg.ShowErrorMessage(-9501905, "", "") 'no records for current report settings
            Return False
        End If

        rpt.DataSource = objData
        rpt.IsSummary = blnSummary
        rpt.DateRange = objDateRange
        rpt.ShowZeroBalances = blnShowZeroBalances
        rpt.ShowOutstanding = blnShowOutstandingOnly

        mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(616243598, "", "", ""))

        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' Opens the detailed report directly from the given settings, bypassing the dialog's controls
    ''' and Generate's supplier check. The Boolean result is discarded, errors are both recorded and
    ''' shown, and Finally restores the cursor even after an exception.
    ''' </summary>
    Public Sub ShowReportQuiet(objDateRange As GARDENIA.AEDateRange, strSupplierContactID As String, blnShowZeroBalances As Boolean, blnShowOutstanding As Boolean)

        Try
            Cursor.Current = Cursors.WaitCursor
            GenerateReport(False, objDateRange, strSupplierContactID, blnShowZeroBalances, blnShowOutstanding)

        Catch ex As Exception
            Call glbError.SetError(ex, -1, "", "", "")
            Call glbError.ShowError()

        Finally
            Cursor.Current = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' The picker pops up only when agxReportSettings.SuppressEvents is False; otherwise the
    ''' control is just made visible.
    ''' </summary>
    Private Sub optOneSupplier_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optOneSupplier.CheckedChanged

        If optOneSupplier.Checked Then
            bizContact.Visible = True
            If Not agxReportSettings.SuppressEvents Then bizContact.AEShowPicker()
        End If

    End Sub

    Private Sub optAllSuppliers_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAllSuppliers.CheckedChanged

        If optAllSuppliers.Checked Then
            bizContact.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' The handler does not test sender.Checked, so each case also runs for the option that is
    ''' being deselected.
    ''' </summary>
    Private Sub opt_CheckedChanged(sender As Object, e As EventArgs) Handles optAged.CheckedChanged,
        optDetailed.CheckedChanged,
        optSummary.CheckedChanged,
        optReconciliation.CheckedChanged

        Select Case True
            'outstanding invoices can only be applied to the detailed and reconciliation reports
            Case sender Is optAged
                chkOutstandingInvoices.Checked = False
                chkOutstandingInvoices.Enabled = False

            Case sender Is optDetailed
                chkOutstandingInvoices.Enabled = True

            Case sender Is optSummary
                chkOutstandingInvoices.Checked = False
                chkOutstandingInvoices.Enabled = False

            Case sender Is optReconciliation
                chkOutstandingInvoices.Enabled = True

        End Select

        ' The date range is set to as-at only when the event comes from optAged, and released for
        ' the other three options.
        agxDateRange.agxAsAtOnly(sender Is optAged)

    End Sub

End Class
