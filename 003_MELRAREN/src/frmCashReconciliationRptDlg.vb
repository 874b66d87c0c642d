' Builds a cash reconciliation grid report for a date range and for one account, a span of
' accounts, or all accounts. InitializeReport sets localized captions, then selects the
' all-accounts option, whose handler hides the account pickers. Generate and GenerateGrid both
' call GenerateReport. That method orders the dates, checks them against the fiscal years, and
' works out the account bounds from the chosen option. It then fetches the rows and passes them,
' with readable range text, to the grid builder and the shared report viewer.
Imports AEF.modUtility

Partial Class frmCashReconciliationRptDlg
    Inherits agxReportForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub


#End Region

#Region "Public Class - Data"

#End Region

#Region "Override Properties & Functions"


    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return agxReportForm.ReportStyle.Grid
        End Get
    End Property

    ''' <summary>
    ''' Captions are set before controls, and any exception from either step is recorded and turned
    ''' into a False result.
    ''' </summary>
    Public Overrides Function InitializeReport() As Boolean
        Try
            SetGuiStrings()
            SetControls()
        Catch excep As Exception
            glbError.SetError(excep, -1, "", "", "")
            Return False
        End Try

        Return True
    End Function

    Private Sub SetGuiStrings()
        grpAccountRange.Text = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.grpAccounts), "", "", "")
        optSingle.Text = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.optSingle), "", "", "")
        optRange.Text = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.optRange), "", "", "")
        optAll.Text = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.optAll), "", "", "")

        lblStartAccount.Text = utlMsg.GetStringAddColon(CInt(utlMsgBase.Reports.RptFrom), "")
        lblEndAccount.Text = utlMsg.GetStringAddColon(CInt(utlMsgBase.Reports.RptTo), "")

        grpDateRange.Text = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.grpDateRange), "", "", "")

    End Sub

    ''' <summary>
    ''' Checking optAll fires its handler when the state changes, which hides both pickers and
    ''' labels until another option is chosen.
    ''' </summary>
    Private Sub SetControls()
        optAll.Checked = True
        bizStartAccount.AESetup(mgrGXStatic.genmAccountSearchType.IncomeExpense, False)
        bizEndAccount.AESetup(mgrGXStatic.genmAccountSearchType.IncomeExpense, False)
    End Sub

    Public Overrides Function Generate() As Boolean

        Return GenerateReport()

    End Function

    Public Overrides Function GenerateGrid() As Boolean
        Return GenerateReport()
    End Function

#End Region

#Region "Private Functions"

    Private Function GenerateReport() As Boolean
        Dim rptData As List(Of clsLinqCashReconciliation)
        Dim d1, d2, t As Date
        Dim account1, account2 As Long
        Dim sDateRange As String
        Dim sAccountRange As String

        ' d1 is read from the To date and d2 from the From date, then swapped when d1 is later, so
        ' d1 always ends up the earlier date. For example, From 1 Jan and To 31 Mar give d1 = 31
        ' Mar, which is later, so the swap yields 1 Jan to 31 Mar.
        d1 = AgxDateRange.agxDateTo
        d2 = AgxDateRange.agxDateFrom
        'if start date was chosen to be later than end date then swap dates
        If d1 > d2 Then
            t = d1
            d1 = d2
            d2 = t
        End If

        ' If either date falls outside every fiscal year, historical years included, the report
        ' stops here with False and no error is set in this method.
        If Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(d1, True) _
        Or Not mgrGXFiscalYears.IsValidDateAnyFiscalIncludeHistoricalYear(d2, True) Then
            Return False
        End If

        ' These bounds apply when All is selected, because neither the Single nor the Range branch
        ' below replaces them.
        account1 = 400000
        account2 = 599999

        If optSingle.Checked Then
            If bizStartAccount.AEValue = String.Empty Then
                glbError.SetError(CInt(utlMsgBase.Accounts.ErAcAcctnotfnd), "", "", "")
                bizStartAccount.Focus()
                Return False
            End If

            ' A single account becomes a range of one, with both bounds equal.
            account1 = bizStartAccount.AEGetAccount.AccountNumber
            account2 = bizStartAccount.AEGetAccount.AccountNumber
        End If

        If optRange.Checked Then
            If bizStartAccount.AEValue = String.Empty Then
                glbError.SetError(CInt(utlMsgBase.Accounts.ErAcAcctnotfnd), "", "", "")
                bizStartAccount.Focus()
                Return False
            End If

            If bizEndAccount.AEValue = String.Empty Then
                glbError.SetError(CInt(utlMsgBase.Accounts.ErAcAcctnotfnd), "", "", "")
                bizEndAccount.Focus()
                Return False
            End If

            ' The two bounds are used as entered and, unlike the dates, are not reordered.
            account1 = bizStartAccount.AEGetAccount.AccountNumber
            account2 = bizEndAccount.AEGetAccount.AccountNumber
        End If

        rptData = utlRptLinq.GetReportData_CashReconcilliation(d1, d2, account1, account2)

        'check if no transactions were found
        If rptData.Count = 0 Then
            glbError.SetError(CInt(utlMsgBase.Reports.ErRptNothingtodo), "", "", "")
            Return False
        End If

        sDateRange = utlReport.DateRange(d1, d2)

        ' The Else branch covers the Range option and joins both account numbers with a dash after
        ' the accounts caption.
        If optAll.Checked Then
            sAccountRange = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.optAll), "", "", "")
        ElseIf optSingle.Checked Then
            sAccountRange = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.grpAccounts), "", "", "") & ": " & Me.bizStartAccount.AEGetAccount().AccountNumberString
        Else
            sAccountRange = utlMsg.GetString(CInt(utlMsgBase.frmReportsCashReconciliationRptDlg.grpAccounts), "", "", "") & ": " & Me.bizStartAccount.AEGetAccount().AccountNumberString & " - " & Me.bizEndAccount.AEGetAccount().AccountNumberString
        End If

        mfrmReportViewer.SetGridReport(utlRptGrids.FillGridCashReconciliation(rptData, sDateRange, sAccountRange))

        Return mfrmReportViewer.HasContent

    End Function

    ''' <summary>
    ''' The three option handlers show only the pickers and labels the chosen mode needs: one for
    ''' Single, both for Range, none for All.
    ''' </summary>
    Private Sub optAccountSingle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSingle.CheckedChanged
        bizStartAccount.Visible = True
        bizEndAccount.Visible = False
        lblStartAccount.Visible = True
        lblEndAccount.Visible = False
    End Sub

    Private Sub optAccountRange_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optRange.CheckedChanged
        bizStartAccount.Visible = True
        bizEndAccount.Visible = True
        lblStartAccount.Visible = True
        lblEndAccount.Visible = True
    End Sub

    Private Sub optAccountAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        bizStartAccount.Visible = False
        bizEndAccount.Visible = False
        lblStartAccount.Visible = False
        lblEndAccount.Visible = False
    End Sub

#End Region

End Class
