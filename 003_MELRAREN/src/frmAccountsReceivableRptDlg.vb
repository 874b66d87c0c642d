''' <summary>
''' Dialog that collects accounts-receivable report options (report type, date range, customer,
''' zero-balance and outstanding-invoice flags) and produces one of three reports. InitializeReport
''' prepares the controls and captions. Generate reads the choices, checks that a customer is picked
''' when Single is chosen, and hands off to one of three builders. Each builder fetches a list from
''' utlRptLinq, stops with a message when it is empty, and otherwise binds it to a report object
''' passed to mfrmReportViewer. The option event handlers keep the outstanding-invoices checkbox and
''' the date-range mode in line with the chosen report type.
''' </summary>
Friend Class frmAccountsReceivableRptDlg
    
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()
    End Sub

#Region " AGX OVERRIDES "

    ''' <summary>
    ''' Runs the three setup steps in order; any exception is recorded through glbError and turned
    ''' into a False result instead of propagating to the caller.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean

        Try

            SetControls()
            SetGuiStrings()
            SetDefaults()

        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    Private Sub SetControls()
        ' Limits the contact selector to customer contacts, so AEValue later holds a customer id.
        bizContact.AESetup(mgrGXStatic.genmContactType.Customer, False)
        ' Enables the as-at choice on the date range control; opt_CheckedChanged narrows it to
        ' as-at only when the aged option is selected.
        agxDateRange.agxIncludeAsAt = True
    End Sub

    Private Sub SetGuiStrings()
        ' Captions are looked up by numeric message id; the trailing comments give the text each
        ' one shows.
        Me.grpType.Text = utlMsg.GetString(-1581326471, "", "", "") 'Type 
        Me.optSummary.Text = utlMsg.GetString(-195000433, "", "", "") 'Summary - show total charges and payments 
        Me.optDetailed.Text = utlMsg.GetString(-47974213, "", "", "") 'Detailed - show detailed charges and payments 
        Me.optAged.Text = utlMsg.GetString(-1601296514, "", "", "") 'Aged - show outstanding balances 
        Me.optReconciliation.Text = utlMsg.GetString(2036847006, "", "", "") 'Charge reconciliation - show charges and corresponding payments 
        Me.grpDate.Text = utlMsg.GetString(1355717933, "", "", "") '"Date"
        Me.grpCustomer.Text = utlMsg.GetString(-155507087, "", "", "") 'Customer
        Me.optOneCustomer.Text = utlMsg.GetString(1747370341, "", "", "") 'Single
        Me.optAllCustomers.Text = utlMsg.GetString(-662885155, "", "", "") 'All
        Me.chkAccountsWithZeroBalances.Text = utlMsg.GetString(-675911837, "", "", "") 'Show accounts with zero balances
        Me.chkOutstandingInvoices.Text = utlMsg.GetString(-277799890, "", "", "") 'Show only outstanding invoices
    End Sub

    Private Sub SetDefaults()

    End Sub

    ''' <summary>
    ''' Aged is tested first, then reconciliation; anything else goes to GenerateReport, where
    ''' optSummary.Checked picks the layout, so with Detailed selected blnSummary is False.
    ''' </summary>
    Public Overrides Function Generate() As Boolean

        ' Stays empty when All is chosen, and that empty id is what the builders receive.
        Dim strCustomerID As String = String.Empty
        
        'Customer
        If optOneCustomer.Checked Then
            strCustomerID = bizContact.AEValue
        End If

        'Ensure that we've selected a contact if we selected one customer.
        If optOneCustomer.Checked AndAlso String.IsNullOrEmpty(strCustomerID) Then
            utlMsg.ShowMessage(-9501905, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Return False
        End If
        
        'Run the report
        Dim objDateRange As GARDENIA.AEDateRange = agxDateRange.agxDateRange

        If optAged.Checked Then
            ' The outstanding-invoices flag is not passed here, matching the checkbox being
            ' cleared and disabled for the aged option.
            Return GenerateAgedReport(objDateRange, strCustomerID, chkAccountsWithZeroBalances.Checked)
        ElseIf optReconciliation.Checked Then
            Return GenerateReconciliationReport(objDateRange, strCustomerID, chkAccountsWithZeroBalances.Checked, chkOutstandingInvoices.Checked)
        Else
            Return GenerateReport(optSummary.Checked, objDateRange, strCustomerID, chkAccountsWithZeroBalances.Checked, chkOutstandingInvoices.Checked)
        End If

    End Function

    ''' <summary>
    ''' Same pattern in all three builders: fetch rows, return False after a message when there are
    ''' none, otherwise bind, show, and return the viewer's HasContent.
    ''' </summary>
    Private Function GenerateAgedReport(ByVal objDateRange As GARDENIA.AEDateRange, ByVal strCustomerContactID As String, ByVal blnShowZeroBalances As Boolean) As Boolean
        Dim rptObj As New rptAccountsReceivableAged
        Dim datasource As List(Of clsLinqAccountsPayableReceivableAged) = utlRptLinq.GetReportData_AccountsReceivableAged(objDateRange, strCustomerContactID, blnShowZeroBalances)

        ' A null list and an empty list are handled the same way.
        If datasource Is Nothing OrElse datasource.Count = 0 Then
            utlMsg.ShowErrorMessage(-9501905, "", "")
            Return False
        End If

        rptObj.DataSource = datasource
        rptObj.DateRange = objDateRange

        mfrmReportViewer.SetActiveReport(rptObj, utlMsg.GetString(1872725379, "", "", ""))
        Return mfrmReportViewer.HasContent 

    End Function

    Private Function GenerateReconciliationReport(ByVal objDateRange As GARDENIA.AEDateRange, ByVal strCustomerContactID As String, ByVal blnShowZeroBalances As Boolean, ByVal blnShowOutstandingOnly As Boolean) As Boolean
        Dim rptObj As New rptAccountsReceivableReconciliation
        ' Passes True and False as the last two arguments, where GenerateReport passes False and
        ' its summary flag, so both reports share one query with different settings.
        Dim datasource As List(Of clsLinqAccountsPayableReceivable) = utlRptLinq.GetReportData_AccountsReceivable(objDateRange, strCustomerContactID, blnShowZeroBalances, blnShowOutstandingOnly, True, False)

        If datasource Is Nothing OrElse datasource.Count = 0 Then
            utlMsg.ShowErrorMessage(-9501905, "", "")
            Return False
        End If

        rptObj.DataSource = datasource
        rptObj.DateRange = objDateRange

        mfrmReportViewer.SetActiveReport(rptObj, utlMsg.GetString(1082236990, "", "", ""))
        Return mfrmReportViewer.HasContent
    End Function


    ''' <summary>
    ''' Serves both the summary and detailed layouts; blnSummary goes to the query and to IsSummary
    ''' so the rows and the layout agree.
    ''' </summary>
    Private Function GenerateReport(ByVal blnSummary As Boolean, ByVal objDateRange As GARDENIA.AEDateRange, ByVal strCustomerContactID As String, ByVal blnShowZeroBalances As Boolean, ByVal blnShowOutstandingOnly As Boolean) As Boolean

        Dim rptObj As New rptAccountsReceivable()
        Dim summary As Boolean = blnSummary
        Dim datasource As List(Of clsLinqAccountsPayableReceivable) = utlRptLinq.GetReportData_AccountsReceivable(objDateRange, strCustomerContactID, blnShowZeroBalances, blnShowOutstandingOnly, False, summary)

        If datasource Is Nothing OrElse datasource.Count = 0 Then
            utlMsg.ShowErrorMessage(-9501905, "", "")
            Return False
        End If

        rptObj.DataSource = datasource
        rptObj.IsSummary = blnSummary
        rptObj.DateRange = objDateRange
        rptObj.ShowZeroBalances = blnShowZeroBalances
        rptObj.ShowOutstanding = blnShowOutstandingOnly

        mfrmReportViewer.SetActiveReport(rptObj, utlMsg.GetString(616454860, "", "", ""))
        Return mfrmReportViewer.HasContent

    End Function

#End Region

#Region " REPORT FUNCTIONS "

    ''' <summary>
    ''' Builds the detailed report straight from the caller's values, skipping Generate's
    ''' single-customer check; the Boolean result is dropped, so the caller only sees messages or
    ''' the viewer.
    ''' </summary>
    Public Sub ShowReportQuiet(ByVal objDateRange As GARDENIA.AEDateRange, ByVal strCustomerContactID As String, ByVal blnShowZeroBalances As Boolean, ByVal blnShowOutstanding As Boolean)
        
        Try

            Cursor.Current = Cursors.WaitCursor

            GenerateReport(False, objDateRange, strCustomerContactID, blnShowZeroBalances, blnShowOutstanding)

        Catch ex As Exception

            glbError.SetError(ex, -1, "", "", "")
            glbError.ShowError()

        Finally

            ' Runs in Finally so the cursor is restored even when generation throws.
            Cursor.Current = Cursors.Default

        End Try
        
    End Sub
#End Region

#Region " GUI EVENTS "

    Private Sub optOneCustomer_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optOneCustomer.CheckedChanged
        If optOneCustomer.Checked Then
            bizContact.Visible = True
            ' While SuppressEvents is set, choosing Single only reveals the selector without
            ' opening the picker.
            If Not agxReportSettings.SuppressEvents Then
                bizContact.AEShowPicker()
            End If
        End If
    End Sub

    Private Sub optAllCustomers_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles optAllCustomers.CheckedChanged
        If optAllCustomers.Checked Then
            ' Hiding is enough because Generate reads AEValue only when Single is checked.
            bizContact.Visible = False
        End If
    End Sub


    ''' <summary>
    ''' Updates the enabled state of the outstanding invoices option and 
    ''' switches the date range to as at only for the aged report
    ''' </summary>
    Private Sub opt_CheckedChanged(sender As System.Object, e As System.EventArgs) Handles optAged.CheckedChanged, optDetailed.CheckedChanged, optSummary.CheckedChanged, optReconciliation.CheckedChanged
        ' Select Case True takes the first case whose test holds, that is, the option that raised
        ' the event.
        Select Case True
            Case sender Is optAged
                ' Clearing before disabling stops a previously ticked value from reaching the
                ' query while the box is greyed out.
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


        ' Only the aged option limits the date range to as-at; an event from any other option
        ' lifts that limit.
        agxDateRange.agxAsAtOnly(sender Is optAged)
    End Sub


#End Region

End Class
