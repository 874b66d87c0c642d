''' <summary>
''' Collects the loan report options (date range, zero-balance flag, summary or detail layout, and
''' single, range or all account scope), turns them into a clsReportLoanFilter, and hands the
''' fetched loan rows to mfrmReportViewer as a grid or a paper report. InitializeReport sets
''' captions and defaults before any generation. Generate and GenerateGrid both funnel into
''' GenerateReport, differing only in the grid flag. GenerateReport checks the account entry for the
''' chosen scope and then dispatches to the summary or detail pair. That pair applies the same
''' empty-data check before rendering. Failures are recorded in glbError and returned as False.
''' </summary>
Friend Class frmLoanRptDlg

    ''' <summary>
    ''' Combining Grid and Paper with Or lets the form offer both outputs, which Generate and
    ''' GenerateGrid serve.
    ''' </summary>
    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return agxReportForm.ReportStyle.Grid Or agxReportForm.ReportStyle.Paper
        End Get
    End Property


    ''' <summary>
    ''' Any exception while setting captions or controls is recorded in glbError and turned into
    ''' False instead of propagating.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean

        Try
            SetGuiStrings()
            SetControls()
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True

    End Function

    Private Sub SetGuiStrings()

        grpDate.Text = utlMsg.GetString(824841496) '!!Date
        chkShowZero.Text = utlMsg.GetString(1369963083) '!!Show loans with zero balances
        optSummary.Text = utlMsg.GetString(-258494610) '!!Summary - show totals for each loan
        optDetail.Text = utlMsg.GetString(119014925) '!!Detail - show all loan transactions
        grpAccounts.Text = utlMsg.GetString(274341507) '!!Account
        optAccountSingle.Text = utlMsg.GetString(-1575546389) '!!Single
        optAccountRange.Text = utlMsg.GetString(-1204511286)    '!!Range
        optAccountAll.Text = utlMsg.GetString(-340383256)       '!!All
        lblStartAccount.Text = utlMsg.GetStringAddColon(-1111508329) '!!From
        lblEndAccount.Text = utlMsg.GetStringAddColon(-1937064792) '!!To

    End Sub

    ''' <summary>
    ''' Checking All starts the form in the all-accounts scope, so no account filter applies until
    ''' Single or Range is picked.
    ''' </summary>
    Private Sub SetControls()

        Me.optAccountAll.Checked = True

        ' Both account pickers search only postable loan accounts.
        bizStartAccount.AESetup(mgrGXStatic.genmAccountSearchType.PostableLoan)
        bizEndAccount.AESetup(mgrGXStatic.genmAccountSearchType.PostableLoan)

    End Sub

    Public Overrides Function Generate() As Boolean

        Return GenerateReport(False)

    End Function

    Public Overrides Function GenerateGrid() As Boolean

        Return GenerateReport(True)

    End Function

    ''' <summary>
    ''' When blnGrid is True the output goes to a grid, otherwise to a paper report. Each validation
    ''' failure returns False before any data is fetched.
    ''' </summary>
    Public Function GenerateReport(ByVal blnGrid As Boolean) As Boolean


        Dim dtFrom As Date = Me.ctlDateRange.agxDateFrom
        Dim dtTo As Date = Me.ctlDateRange.agxDateTo


        ' The summary choice and the show-zero flag go into the filter as well as the dates.
        Dim objFilter As New clsReportLoanFilter(ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo, optSummary.Checked, chkShowZero.Checked)

        ' Single needs only the start account. Range needs both accounts. All falls through with
        ' no account filter.
        If optAccountSingle.Checked Then
            If Me.bizStartAccount.AEValue = "" Then
                glbError.SetError(-1563630379) '!!Please enter an account
                ' Focus moves to the empty box so the user can correct it straight away.
                bizStartAccount.Focus()
                Return False
            End If
            objFilter.FilterByAccountNumber(bizStartAccount.AEGetAccount.AccountNumber)
        ElseIf optAccountRange.Checked Then
            If Me.bizStartAccount.AEValue = "" Then
                glbError.SetError(-1563630379) '!!Please enter an account
                bizStartAccount.Focus()
                Return False
            End If
            If Me.bizEndAccount.AEValue = "" Then
                glbError.SetError(-1563630379) '!!Please enter an account
                bizEndAccount.Focus()
                Return False
            End If
            ' The range is passed start first, then end, exactly as entered.
            objFilter.FilterByAccountNumberRange(bizStartAccount.AEGetAccount.AccountNumber, bizEndAccount.AEGetAccount.AccountNumber)

        End If

        If optSummary.Checked Then
            Return GenerateSummary(objFilter, blnGrid)
        Else
            Return GenerateDetail(objFilter, blnGrid)
        End If

    End Function

    Private Function GenerateSummary(ByVal objFilter As clsReportLoanFilter, ByVal blnGrid As Boolean) As Boolean

        ' An empty result records an error and returns False without touching the viewer.
        Dim objLst As List(Of clsLinqLoan) = utlRptLinq.GetReportData_Loan(objFilter)
        If objLst.Count = 0 Then
            glbError.SetError(-9501905) '!!No data available for report
            Return False
        End If

        If blnGrid Then
            ' The grid builder receives the date range together with the rows.
            mfrmReportViewer.SetGridReport(utlRptGrids.FillGridLoanSummary(objLst, ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo))
        Else
            ' This resolves to the list overload of the same name by parameter type, which builds
            ' the paper report.
            GenerateSummary(objLst)
        End If

        ' The result reflects whether the viewer actually received content, not just that the call
        ' was made.
        Return mfrmReportViewer.HasContent

    End Function

    Private Function GenerateDetail(ByVal objFilter As clsReportLoanFilter, ByVal blnGrid As Boolean) As Boolean
        Dim objLst As List(Of clsLinqLoan) = utlRptLinq.GetReportData_Loan(objFilter)
        If objLst.Count = 0 Then
            glbError.SetError(-9501905) '!!No data available for report
            Return False
        End If

        If blnGrid Then
            mfrmReportViewer.SetGridReport(utlRptGrids.FillGridLoan(objLst, ctlDateRange.agxDateFrom, ctlDateRange.agxDateTo))
        Else
            ' This calls the list overload, which renders rptLoanDetailReport.
            GenerateDetail(objLst)
        End If

        Return mfrmReportViewer.HasContent

    End Function

    Private Function GenerateSummary(ByVal lst As List(Of clsLinqLoan)) As Boolean

        Dim objRpt As New rptLoanSummaryReport
        ' The report reads the same rows the filter produced, and the dates are copied from the
        ' range control.
        objRpt.DataSource = lst
        objRpt.FromDate = Me.ctlDateRange.agxDateFrom
        objRpt.ToDate = Me.ctlDateRange.agxDateTo

        mfrmReportViewer.SetActiveReport(objRpt, utlMsg.GetString(-1600136869)) '!!Loan Summary

        Return mfrmReportViewer.HasContent

    End Function

    Private Function GenerateDetail(ByVal lst As List(Of clsLinqLoan)) As Boolean

        Dim objRpt As New rptLoanDetailReport
        objRpt.DataSource = lst
        objRpt.FromDate = Me.ctlDateRange.agxDateFrom
        objRpt.ToDate = Me.ctlDateRange.agxDateTo

        mfrmReportViewer.SetActiveReport(objRpt, utlMsg.GetString(-1600136869)) '!!Loan Summary

        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' In Single scope only the start account box and its label are shown.
    ''' </summary>
    Private Sub optAccountSingle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAccountSingle.CheckedChanged
        bizStartAccount.Visible = True
        bizEndAccount.Visible = False
        lblStartAccount.Visible = True
        lblEndAccount.Visible = False
    End Sub

    ''' <summary>
    ''' Range scope shows both account boxes and labels.
    ''' </summary>
    Private Sub optAccountRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAccountRange.CheckedChanged
        bizStartAccount.Visible = True
        bizEndAccount.Visible = True
        lblStartAccount.Visible = True
        lblEndAccount.Visible = True
    End Sub

    ''' <summary>
    ''' All scope hides every account control, matching the lack of validation for it in
    ''' GenerateReport.
    ''' </summary>
    Private Sub optAccountAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAccountAll.CheckedChanged
        bizStartAccount.Visible = False
        bizEndAccount.Visible = False
        lblStartAccount.Visible = False
        lblEndAccount.Visible = False
    End Sub
End Class
