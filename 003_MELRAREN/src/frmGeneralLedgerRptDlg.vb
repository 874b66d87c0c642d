' A dialog for the general ledger report. It collects a date range, an account choice (single,
' range or all) and cash, opening-balance and date-sort options, validates them, and turns them
' into a clsReportGeneralLedgerFilter. InitializeReport prepares captions and defaults before use.
' Generate checks the account choice and passes the filter to GenerateReport, which fetches rows
' through utlRptLinq and hands a configured rptGeneralLedger to the viewer. The ShowReportQuiet
' overloads reuse GenerateReport with filters built straight from their arguments, bypassing the
' dialog's controls. The CheckedChanged handlers keep the account pickers' visibility in step with
' the selected option.
Imports GARDENIA
Imports System.Collections.Generic

Friend Class frmGeneralLedgerRptDlg
    Inherits agxReportForm

#Region " initialize Report Form "
    ''' <summary>
    ''' Any exception raised while setting strings or controls is passed to glbError with code -1,
    ''' and the method returns False instead of throwing, so the caller sees a plain failure.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            'to prevent the designer from including the strings in the deploy modules
            'we do not do them in the designer
            SetGUIStrings()
            SetControls()
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True

    End Function

    ''' <summary>
    ''' Captions come from utlMsg at run time rather than from designer values, which keeps the
    ''' strings out of the designer-generated code.
    ''' </summary>
    Private Sub SetGUIStrings()
        'Caption and Text Strings
        With Me
            'NOTE: form caption is set in the designer
            grpDate.Text = utlMsg.GetString(utlMsgBase.Reports.grpDate, "", "", "")
            grpAccounts.Text = utlMsg.GetString(utlMsgBase.Reports.grpAccount, "", "", "")
            optAccountSingle.Text = utlMsg.GetString(utlMsgBase.Reports.optAccountSingle, "", "", "")
            optAccountRange.Text = utlMsg.GetString(utlMsgBase.Reports.optAccountRange, "", "", "")
            optAccountAll.Text = utlMsg.GetString(utlMsgBase.Reports.optAccountAll, "", "", "")

            lblStartAccount.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptFrom, String.Empty)
            lblEndAccount.Text = utlMsg.GetStringAddColon(utlMsgBase.Reports.RptTo, "")

            chkDateSort.Text = utlMsg.GetString(utlMsgBase.frmReportsGeneralLedgerRptDlg.chkSort, "", "", "")
            chkCash.Text = utlMsg.GetString(utlMsgBase.frmReportsGeneralLedgerRptDlg.chkCash, "", "", "")
            chkIncOpenBalance.Text = utlMsg.GetString(utlMsgBase.frmReportsGeneralLedgerRptDlg.chkOpeningBalance, "", "", "")


        End With
    End Sub

    ''' <summary>
    ''' Checking All raises optAccountAll_CheckedChanged when the state actually changes, which
    ''' hides both pickers and their labels. Both pickers use the Postable account search type.
    ''' </summary>
    Private Sub SetControls()
        ctlDateRange.agxSetupControl(False)  'let the date range set its own dates

        optAccountAll.Checked = True
        bizStartAccount.AESetup(mgrGXStatic.genmAccountSearchType.Postable, False)
        bizEndAccount.AESetup(mgrGXStatic.genmAccountSearchType.Postable, False)
    End Sub

    ''' <summary>
    ''' Returns False without building a report when a required account is blank, after recording an
    ''' error and moving focus to the empty picker.
    ''' </summary>
    Public Overrides Function Generate() As Boolean
        With ctlDateRange
            Dim dteStart As Date = .agxDateFrom
            Dim dteEnd As Date = .agxDateTo

            ' The third argument is the accrual flag, so it is the inverse of the Cash box. For
            ' example, ticking Cash passes False here, and GenerateReport then sets IsCash = Not
            ' False = True.
            Dim objFilter As New clsReportGeneralLedgerFilter(.agxDateFrom, .agxDateTo, Not chkCash.AEValue)
            objFilter.IsOpeningBalanceOnly = chkIncOpenBalance.AEValue
            objFilter.IsSortedByDate = chkDateSort.AEValue
            'now set filter according to what the user selected.
            If optAccountSingle.Checked Then
                If bizStartAccount.AEValue = String.Empty Then
                    glbError.SetError(utlMsgBase.Accounts.ErAcAcctnotfnd, "", "", "")
                    bizStartAccount.Focus()
                    Return False
                End If
                '// Account number is sent to sproc (not the account object id which is stored in textbox)
                objFilter.FilterByAccountNumber(bizStartAccount.AEGetAccount.AccountNumber)
            ElseIf optAccountRange.Checked Then
                ' Both ends of a range are required. The start is checked first, so if both are
                ' blank, focus goes to the start picker.
                If bizStartAccount.AEValue = String.Empty Then
                    glbError.SetError(utlMsgBase.Accounts.ErAcAcctnotfnd, "", "", "")
                    bizStartAccount.Focus()
                    Return False
                End If
                If bizEndAccount.AEValue = String.Empty Then
                    glbError.SetError(utlMsgBase.Accounts.ErAcAcctnotfnd, "", "", "")
                    bizEndAccount.Focus()
                    Return False
                End If

                ' The two account numbers are passed in the order the user picked them, with no
                ' reordering here.
                objFilter.FilterByAccountNumberRange(bizStartAccount.AEGetAccount.AccountNumber, bizEndAccount.AEGetAccount.AccountNumber)
            End If

            'And then generate the report using the filter.
            Return GenerateReport(objFilter)

        End With
    End Function

    ''' <summary>
    ''' Shared by Generate and every ShowReportQuiet overload. A Nothing or empty result shows a
    ''' nothing-to-report message and returns False before any report is created. Otherwise the
    ''' result is whatever the viewer reports through HasContent after the report is set.
    ''' </summary>
    Private Function GenerateReport(ByVal objFilter As clsReportGeneralLedgerFilter) As Boolean
        Dim lstLinqItems As List(Of clsLinqGeneralLedger)
        lstLinqItems = utlRptLinq.GetReportData_GeneralLedger(objFilter)

        If lstLinqItems Is Nothing OrElse lstLinqItems.Count = 0 Then
            utlMsg.ShowMessage(utlMsgBase.Reports.ErRptNothingtodo, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If
        Dim newReport As New rptGeneralLedger
        newReport.DataSource = lstLinqItems

        ' The account dimensions take cash or accrual into account (from 2015.3.0 onwards)
        Select Case objFilter.FilterBy
            ' Only the account setter matching FilterBy is called. A filter with no account
            ' selection reaches none of these cases and leaves the report's account settings
            ' untouched.
            Case clsReportGeneralLedgerFilter.enmFilterBy.AccountNumber
                newReport.SetAccountNumber(objFilter.AccountNumberStart)
            Case clsReportGeneralLedgerFilter.enmFilterBy.AccountRange
                newReport.SetAccountRange(objFilter.AccountNumberStart, objFilter.AccountNumberEnd)
            Case clsReportGeneralLedgerFilter.enmFilterBy.AccountList
                newReport.SetAccountList(objFilter.AccountNumberList)
        End Select
        newReport.DateStart = objFilter.StartDate
        newReport.DateEnd = objFilter.EndDate
        ' The report stores the cash flag, which is the inverse of the filter's accrual flag.
        newReport.IsCash = Not objFilter.IsAccrual

        mfrmReportViewer.SetActiveReport(newReport, utlMsg.GetString(utlMsgBase.rptGeneralLedger.Title, "", "", ""))
        Return mfrmReportViewer.HasContent
    End Function

    ''' <summary>
    ''' Each quiet overload skips the dialog's controls and validation, builds the filter from its
    ''' arguments and discards GenerateReport's result. This overload passes only the accrual flag
    ''' to the filter constructor, so the dates come from the constructor.
    ''' </summary>
    Public Sub ShowReportQuiet(ByVal intAcctNo As Integer, ByVal blnAccrual As Boolean)
        Dim objFilter As New clsReportGeneralLedgerFilter(blnAccrual)
        objFilter.FilterByAccountNumber(intAcctNo)
        GenerateReport(objFilter)
    End Sub

    Public Sub ShowReportQuiet(ByVal intAcctNo As Integer, ByVal blnAccrual As Boolean, dteAsAt As DateTime)
        ' The as-at date is given to the filter constructor together with the accrual flag.
        Dim objFilter As New clsReportGeneralLedgerFilter(dteAsAt, blnAccrual)
        objFilter.FilterByAccountNumber(intAcctNo)
        GenerateReport(objFilter)
    End Sub

    Public Sub ShowReportQuiet(ByVal intMinAcctNo As Integer, intMaxAcctNo As Integer, ByVal blnAccrual As Boolean)
        Dim objFilter As New clsReportGeneralLedgerFilter(blnAccrual)
        objFilter.FilterByAccountNumberRange(intMinAcctNo, intMaxAcctNo)
        GenerateReport(objFilter)
    End Sub

    ''' <summary>
    ''' Same as the range overload above, but with an as-at date passed to the constructor.
    ''' </summary>
    Public Sub ShowReportQuiet(ByVal intMinAcctNo As Integer, intMaxAcctNo As Integer, ByVal blnAccrual As Boolean, dteAsAt As DateTime)
        Dim objFilter As New clsReportGeneralLedgerFilter(dteAsAt, blnAccrual)
        objFilter.FilterByAccountNumberRange(intMinAcctNo, intMaxAcctNo)
        GenerateReport(objFilter)
    End Sub

    ''' <summary>
    ''' Explicit start and end dates use the same three-argument constructor that Generate uses.
    ''' </summary>
    Public Sub ShowReportQuiet(ByVal intMinAcctNo As Integer, intMaxAcctNo As Integer, ByVal blnAccrual As Boolean, dteMinDate As DateTime, dteMaxDate As DateTime)
        Dim objFilter As New clsReportGeneralLedgerFilter(dteMinDate, dteMaxDate, blnAccrual)
        objFilter.FilterByAccountNumberRange(intMinAcctNo, intMaxAcctNo)
        GenerateReport(objFilter)
    End Sub

    ' 2016.9.0 added overloads so ...
    ' ... a list of accounts for a Fiscal Year can be reported on
    Public Sub ShowReportQuiet(ByVal lstAccounts As List(Of Integer), ByVal strFiscalYearID As String, ByVal blnAccrual As Boolean)
        ' The fiscal year is looked up by its ID, and its begin and end dates become the report's
        ' date range.
        Dim objFiscalYear As clsGXFiscalYears = mgrGXFiscalYears.GetFiscalYears(strFiscalYearID)
        Dim objFilter As New clsReportGeneralLedgerFilter(objFiscalYear.FiscalYearBegin, objFiscalYear.FiscalYearEnd, blnAccrual)
        objFiscalYear = Nothing 'release reference
        objFilter.FilterByAccountNumberList(lstAccounts)
        GenerateReport(objFilter)
    End Sub

    ' ... a list of accounts for a Date Range can be reported on
    Public Sub ShowReportQuiet(ByVal lstAccounts As List(Of Integer), ByVal objDateRange As GARDENIA.AEDateRange, ByVal blnAccrual As Boolean)
        ' The date range object's start and end dates feed the same three-argument constructor.
        Dim objFilter As New clsReportGeneralLedgerFilter(objDateRange.StartDate, objDateRange.EndDate, blnAccrual)
        objFilter.FilterByAccountNumberList(lstAccounts)
        GenerateReport(objFilter)
    End Sub

#End Region

    ''' <summary>
    ''' Single account mode shows only the start picker and its label.
    ''' </summary>
    Private Sub optAccountSingle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAccountSingle.CheckedChanged
        Me.bizStartAccount.Visible = True
        Me.bizEndAccount.Visible = False
        Me.lblStartAccount.Visible = True
        Me.lblEndAccount.Visible = False
    End Sub

    ''' <summary>
    ''' Range mode shows both pickers and both labels.
    ''' </summary>
    Private Sub optAccountRange_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAccountRange.CheckedChanged
        Me.bizStartAccount.Visible = True
        Me.bizEndAccount.Visible = True
        Me.lblStartAccount.Visible = True
        Me.lblEndAccount.Visible = True
    End Sub

    ''' <summary>
    ''' All-accounts mode hides both pickers and labels, matching Generate, which reads neither
    ''' picker in this mode.
    ''' </summary>
    Private Sub optAccountAll_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAccountAll.CheckedChanged
        Me.bizStartAccount.Visible = False
        Me.bizEndAccount.Visible = False
        Me.lblStartAccount.Visible = False
        Me.lblEndAccount.Visible = False
    End Sub

End Class
