' Collects inventory report options (summary as at one date or detail over a date range; all, one
' or a range of accounts; whether to show zero balances) and sends either a grid or a printed
' report to mfrmReportViewer. Generate and GenerateGrid both go through GenerateReport. It checks
' the account choices, builds a clsReportInventoryFilter, then calls GenerateSummary or
' GenerateDetail. Each of those fetches rows through utlRptLinq and, for paper output, passes them
' to its own AR method. ShowReportQuiet skips the form controls and runs a one-account detail
' report straight from its arguments. InitializeReport fills captions and sets up the date and
' account pickers that GenerateReport later reads.
Option Strict Off
Option Explicit On

Friend Class frmInventoryRptDlg
    Inherits agxReportForm

    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            ' Paper and Grid are combined bit flags, so both output styles are set for this form.
            Return agxReportForm.ReportStyle.Paper Or agxReportForm.ReportStyle.Grid
        End Get
    End Property

    Public Overrides Function InitializeReport() As Boolean
        ' Any exception while filling captions or setting up controls is recorded in glbError and
        ' returned as False instead of propagating.
        Try
            Me.SetGUIStrings()
            Me.SetControls()
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

    'DESCRIPTION:   This sub sets all interface strings.
    Private Sub SetGUIStrings()

        Me.grpDate.Text = utlMsg.GetString(1318923876, "", "", "")

        Me.chkShowZero.Text = utlMsg.GetString(215940034, "", "", "") 'ShowEmpty - In reports when set, accounts with 0 balance are displayed.

        Me.optSummary.Text = utlMsg.GetString(-335907408, "", "", "")
        Me.optDetail.Text = utlMsg.GetString(231225719, "", "", "")
        Me.lblAsAtDateLabel.Text = utlMsg.GetString(54945826, "", "", "")
        ' The as-at group reuses the message ID of grpDate, so both date groups show the same
        ' caption.
        Me.grpDateAsAt.Text = utlMsg.GetString(1318923876, "", "", "")
        Me.grpAccounts.Text = utlMsg.GetString(274341507, "", "", "")
        Me.optAccountSingle.Text = utlMsg.GetString(-1575546389, "", "", "")
        Me.optAccountRange.Text = utlMsg.GetString(-1204511286, "", "", "")
        Me.optAccountAll.Text = utlMsg.GetString(-340383256, "", "", "")
        Me.lblStartAccount.Text = utlMsg.GetStringAddColon(-1111508329, "")
        Me.lblEndAccount.Text = utlMsg.GetStringAddColon(-1937064792, "")

    End Sub

    Private Sub SetControls()
        'DESCRIPTION:   Setup controls for use on this form.

        'Set Defaults
        Me.optAccountAll.Checked = True
        ' The as-at date picker is given the range covering all fiscal years as returned by
        ' mgrGXFiscalYears.
        Me.txtAsAtDate.AESetup(mgrGXFiscalYears.GetRangeAllFiscal())

        ' Both account pickers use the PostableInventory search type, so only that kind of account
        ' can be chosen for either end of a range.
        Me.bizStartAccount.AESetup(mgrGXStatic.genmAccountSearchType.PostableInventory, False)
        Me.bizEndAccount.AESetup(mgrGXStatic.genmAccountSearchType.PostableInventory, False)

        Me.ctlDateRange.agxSetupControl()
    End Sub


    '-------------------------------------------------------------------------------------------------
    '  MAIN SUBS AND FUNCTIONS
    '-------------------------------------------------------------------------------------------------
    Public Sub ShowReportQuiet(ByVal mstrAccountID As String, ByVal dteEnd As Date)
        ' Reads no form control; the filter is built only from the arguments, so the caller picks
        ' the account and end date directly. The range starts at FiscalYearBegin of the fiscal
        ' year that contains dteEnd and ends at dteEnd itself.
        Dim objCurFiscal As clsGXFiscalYears
        Dim objFilter As clsReportInventoryFilter
        Dim objAcc As clsGXAccounts

        Cursor.Current = Cursors.WaitCursor

        'Get the fiscal year which contains ending date.
        objCurFiscal = mgrGXFiscalYears.GetFiscalYearByAsAtDate(dteEnd)

        'Set default filter to range - entire fiscal year up to date as document end
        ' - always show zeros for this hidden hook so it works with summary balance report
        objFilter = New clsReportInventoryFilter(objCurFiscal.FiscalYearBegin, dteEnd, False, True)
        ' The incoming ID is resolved to an account, because the filter matches on AccountNumber
        ' rather than on the ID.
        objAcc = mgrGXAccounts.GetAccount(mstrAccountID)
        objFilter.FilterByAccountNumber(objAcc.AccountNumber)

        ' Always the detail layout with paper output; the Boolean result of GenerateDetail is
        ' discarded here.
        GenerateDetail(objFilter, False)
    End Sub

    Public Overrides Function Generate() As Boolean
        'RETURNS:       BOOLEAN - If True the routines ran to completion; false if validation failed.
        Return Me.GenerateReport(False)
    End Function

    Public Overrides Function GenerateGrid() As Boolean
        'RETURNS:       BOOLEAN - If True the routines ran to completion; false if validation failed.
        Return Me.GenerateReport(True)
    End Function

    Public Function GenerateReport(ByVal blnGrid As Boolean) As Boolean
        Dim objFilter As clsReportInventoryFilter
        Dim objAcc As clsGXAccounts

        ' Summary uses the single as-at date from txtAsAtDate, while detail uses the From and To
        ' dates of ctlDateRange. The Boolean after the dates is True for summary and False for
        ' detail, and chkShowZero supplies the last argument in both cases.
        If Me.optSummary.Checked Then
            objFilter = New clsReportInventoryFilter(Me.txtAsAtDate.AEValue, True, Me.chkShowZero.Checked)
        Else
            objFilter = New clsReportInventoryFilter(Me.ctlDateRange.agxDateFrom, Me.ctlDateRange.agxDateTo, False, Me.chkShowZero.Checked)
        End If

        ' When All is checked, neither branch runs and no account filter is added. In single mode
        ' an empty start picker sets an error, moves focus there and returns False before any data
        ' is fetched.
        If Me.optAccountSingle.Checked Then
            If (Me.bizStartAccount.AEValue = String.Empty) Then
                glbError.SetError(-1563630379, "", "", "")
                Me.bizStartAccount.Focus()
                Return False
            Else
                objAcc = Me.bizStartAccount.AEGetAccount
                objFilter.FilterByAccountNumber(objAcc.AccountNumber)
            End If
        ElseIf Me.optAccountRange.Checked Then
            ' Range mode checks the start picker before the end picker. If both are empty, focus
            ' therefore lands on the start picker.
            If (Me.bizStartAccount.AEValue = String.Empty) Then
                glbError.SetError(-1563630379, "", "", "")
                Me.bizStartAccount.Focus()
                Return False
            End If
            If (Me.bizEndAccount.AEValue = String.Empty) Then
                glbError.SetError(-1563630379, "", "", "")
                Me.bizEndAccount.Focus()
                Return False
            Else
                ' The filter receives the account numbers of the chosen accounts, not the raw text
                ' of the pickers.
                objFilter.FilterByAccountNumberRange(Me.bizStartAccount.AEGetAccount.AccountNumber, Me.bizEndAccount.AEGetAccount.AccountNumber)
            End If
        End If

        If Me.optSummary.Checked Then
            Return GenerateSummary(objFilter, blnGrid)
        Else
            Return GenerateDetail(objFilter, blnGrid)
        End If
    End Function

    Private Function GenerateSummary(ByVal objFilter As clsReportInventoryFilter, ByVal blnGrid As Boolean) As Boolean
        Dim lst As List(Of clsLinqInventory)

        lst = utlRptLinq.GetReportData_InventorySummary(objFilter)

        ' A Nothing result and an empty list are handled alike: an error is set and False is
        ' returned, and the viewer is left untouched.
        If lst Is Nothing OrElse lst.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        Else
            If blnGrid Then
                ' The grid takes its date from the filter's EndDate, while the paper report takes
                ' the as-at date straight from txtAsAtDate.
                mfrmReportViewer.SetGridReport(utlRptGrids.FillGridInventorySummary(lst, objFilter.EndDate))
            Else
                Call Me.GenerateSummaryAR(lst, Me.txtAsAtDate.AEValue)
            End If
            ' The result is whether the viewer now has content; the return value of
            ' GenerateSummaryAR is ignored.
            Return mfrmReportViewer.HasContent
        End If

    End Function
    Private Function GenerateSummaryAR(ByVal lst As List(Of clsLinqInventory), ByVal dtmAsAtDate As Date) As Boolean
        Dim rpt As New rptInventorySummaryReport

        rpt.DataSource = lst
        rpt.AsAtDate = dtmAsAtDate
        ' Summary and detail reports use the same title message ID.
        mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(985137861, "", "", ""))

        Return mfrmReportViewer.HasContent
    End Function

    Private Function GenerateDetail(ByVal objFilter As clsReportInventoryFilter, ByVal blnGrid As Boolean) As Boolean
        Dim lst As List(Of clsLinqInventory)

        lst = utlRptLinq.GetReportData_Inventory(objFilter)

        If lst Is Nothing OrElse lst.Count = 0 Then
            glbError.SetError(-9501905, "", "", "")
            Return False
        Else
            If blnGrid Then
                ' Unlike the summary grid, the detail grid receives the filter itself along with
                ' its start and end dates.
                mfrmReportViewer.SetGridReport(utlRptGrids.FillGridInventory(lst, objFilter.StartDate, objFilter.EndDate, objFilter))
            Else
                Call Me.GenerateDetailAR(lst, objFilter.StartDate, objFilter.EndDate)
            End If
            Return mfrmReportViewer.HasContent
        End If

    End Function


    Private Function GenerateDetailAR(ByVal lst As List(Of clsLinqInventory), ByVal dtmStart As Date, ByVal dtmEnd As Date) As Boolean
        Dim rpt As New rptInventoryDetailReport

        rpt.DataSource = lst
        rpt.FromDate = dtmStart
        rpt.ToDate = dtmEnd
        mfrmReportViewer.SetActiveReport(rpt, utlMsg.GetString(985137861, "", "", ""))

        Return mfrmReportViewer.HasContent
    End Function

    '-------------------------------------------------------------------------------------------------
    '  CONTROL EVENTS
    '-------------------------------------------------------------------------------------------------
    Private Sub optAccountSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAccountSingle.CheckedChanged
        ' Single mode shows only the start picker and its label, matching GenerateReport, which
        ' reads only bizStartAccount in this mode.
        Me.bizStartAccount.Visible = True
        Me.bizEndAccount.Visible = False
        Me.lblStartAccount.Visible = True
        Me.lblEndAccount.Visible = False
    End Sub

    Private Sub optAccountRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAccountRange.CheckedChanged
        Me.bizStartAccount.Visible = True
        Me.bizEndAccount.Visible = True
        Me.lblStartAccount.Visible = True
        Me.lblEndAccount.Visible = True
    End Sub

    Private Sub optAccountAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAccountAll.CheckedChanged
        ' Picker values left over from earlier choices do no harm once hidden, because
        ' GenerateReport reads neither picker while All is checked.
        Me.bizStartAccount.Visible = False
        Me.bizEndAccount.Visible = False
        Me.lblStartAccount.Visible = False
        Me.lblEndAccount.Visible = False
    End Sub

    Private Sub optSummary_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optSummary.CheckedChanged, optDetail.CheckedChanged
        ' This handler runs for both radio buttons and always reads optSummary. Whichever event
        ' fires, the as-at group shows for summary and the date range group shows for detail,
        ' matching the dates GenerateReport reads.
        If Me.optSummary.Checked Then
            Me.grpDateAsAt.Visible = True
            Me.grpDate.Visible = False
        Else
            Me.grpDateAsAt.Visible = False
            Me.grpDate.Visible = True

        End If

    End Sub

End Class
