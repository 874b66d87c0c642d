' Grid-style report dialog that lists activity for one bank or credit card account over a date
' range. InitializeReport sets the captions, fills the account picker and then preselects the
' preferred chequing account. GenerateGrid passes the chosen account and dates to GenerateReport,
' which fills the report viewer's grid. Generate always returns False, so output comes only
' through the grid path.
Option Explicit On
Option Strict On

Friend Class frmBankRptDlg
    Inherits agxReportForm

#Region "Public Methods"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region

#Region "Private Methods"

#End Region

#Region "Public Override Methods"

    Public Overrides ReadOnly Property Style() As agxReportForm.ReportStyle
        Get
            Return agxReportForm.ReportStyle.Grid
        End Get
    End Property

    Public Overrides Function InitializeReport() As Boolean
        Try
            ' LoadCombos must run before SetControls, because SetControls assigns and then tests
            ' the picker's value.
            SetGuiStrings()
            LoadCombos()
            SetControls()
        Catch ex As Exception
            ' Any setup exception is recorded and turned into a False result instead of
            ' propagating.
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function


    Public Overrides Function Generate() As Boolean
        Return False
    End Function

    Public Overrides Function GenerateGrid() As Boolean
        Return GenerateReport()
    End Function

#End Region

#Region "GUI Events"

#End Region

    Private Sub LoadCombos()
        bizBankAccount.AESetup(mgrGXStatic.genmAccountSearchType.UserPostableBankAndCreditCard, False)
    End Sub

    Private Sub SetControls()
        bizBankAccount.AEValue = mgrGXPreferences.Settings.ChequingAccountID
        ' If the picker still holds an empty value, its first entry is selected so a report can
        ' run without a user choice.
        If bizBankAccount.AEValue = String.Empty Then
            bizBankAccount.AESelectFirst()
        End If
    End Sub

#Region "Public Report Method"
    Public Function GenerateReport() As Boolean
        Dim strAcc As String = bizBankAccount.AEValue
        Dim acct As clsGXAccounts = mgrGXAccounts.GetAccount(strAcc)

        Dim rpt As List(Of clsLinqBank) = utlRptLinq.GetReportData_Bank(strAcc, agxDateRange.agxDateFrom, agxDateRange.agxDateTo)
        ' With no rows, a message is shown, False is returned and the viewer is left unchanged.
        If rpt.Count <= 0 Then
            utlMsg.ShowMessage(-9501905)
            Return False
        End If

        mfrmReportViewer.SetGridReport(utlRptGrids.FillGridBank(rpt))
        ' Success means the viewer holds content after the grid is set, not merely that rows were
        ' found.
        Return mfrmReportViewer.HasContent
    End Function
#End Region

#Region "GuiStrings"

    Private Sub SetGuiStrings()
        grpAccounts.Text = utlMsg.GetString(929994638)
        grpDate.Text = utlMsg.GetString(650091732)
    End Sub

#End Region

End Class
