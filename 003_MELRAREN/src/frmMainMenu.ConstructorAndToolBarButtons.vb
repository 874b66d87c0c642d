' Builds the main menu form, switches it to double-buffered painting and frees its designer
' components on disposal. It also declares the form's toolbar buttons, a controller object and a
' string-keyed store of recent reports, all created once for each form instance when it is
' constructed.
Partial Friend Class frmMainMenu
    Inherits frmBase

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' The base form is built first, then the designer controls, and only then is the form-level
    ''' painting flag set.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Painting goes through an off-screen buffer, which cuts flicker when the many toolbar and
        ' menu controls redraw.
        Me.DoubleBuffered = True
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Managed components are released only on an explicit Dispose; a finalizer call, with
        ' disposing False, skips them.
        If disposing Then
            ' The components container can be Nothing when the designer created no disposable
            ' components, so it is checked before use.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form's cleanup runs on both paths, whether or not disposing is True.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

    Private mtlbFiNew As New ToolBarButton
    ''' <summary>
    ''' Field initializers run right after MyBase.New, so every button object already exists before
    ''' InitializeComponent runs.
    ''' </summary>
    Private mtlbFiOpen As New ToolBarButton
    Private mtlbFiSaveAs As New ToolBarButton
    Private mtlbFiSaveSnapshot As New ToolBarButton
    Private mtlbSeChartOfAccounts As New ToolBarButton
    Private mtlbSeContacts As New ToolBarButton
    Private mtlbTrEnter As New ToolBarButton
    Private mtlbTrGeneralJournal As New ToolBarButton
    Private mtlbTrPointOfSale As New ToolBarButton
    Private mtlbTrInventoryAdj As New ToolBarButton
    Private mtlbTrProcessGSTReturn As New ToolBarButton
    Private mtlbTrProcessPSTReturn As New ToolBarButton
    Private mtlbPaCheques As New ToolBarButton
    Private mtlbTrPrintQueuedCheques As New ToolBarButton
    Private mtlbTrPrintQueuedInvoices As New ToolBarButton
    Private mtlbTrPrintQueuedStatements As New ToolBarButton
    Private mtlbTrEdit As New ToolBarButton
    Private mtlbRpIncomeExpense As New ToolBarButton
    Private mtlbRpBalanceSheet As New ToolBarButton
    Private mtlbRpNetWorth As New ToolBarButton
    Private mtlbRpT2042 As New ToolBarButton
    Private mtlbRpTrialBalance As New ToolBarButton
    Private mtlbRpTransactions As New ToolBarButton
    Private mtlbRpGeneralLedger As New ToolBarButton
    Private mtlbRpChartOfAccounts As New ToolBarButton
    Private mtlbRpRcReceivables As New ToolBarButton
    Private mtlbRpPsPayables As New ToolBarButton
    Private mtlbRpCCASchedule As New ToolBarButton
    Private mtlbRpCapitalAssetSchedule As New ToolBarButton
    Private mtlbTlBenchmarking As New ToolBarButton
    Private mtlbRpBank As New ToolBarButton
    Private mtlbRpInventory As New ToolBarButton
    Private mtlbRpInventoryDet As New ToolBarButton
    Private mtlbRpLoan As New ToolBarButton
    Private mtlbRpT1163 As New ToolBarButton
    Private mtlbRpCashReconciliation As New ToolBarButton
    Private mtlbTlBudget As New ToolBarButton
    Private mtlbTlCashflow As New ToolBarButton
    Private mtlbTlTaxForcaster As New ToolBarButton
    Private mtlbTlQlCalculator As New ToolBarButton
    Private mtlbTlLoanCalculator As New ToolBarButton
    Private mtlbTlMaFinancialRatios As New ToolBarButton
    Private mtlbTlBankRec As New ToolBarButton
    Private mtlbTlExportToCaseWare As New ToolBarButton
    Private mtlbTlExportToFieldMaster As New ToolBarButton
    Private mtlbTlQlFieldMaster As New ToolBarButton
    Private mtlbTlDashboard As New ToolBarButton
    Private mtlbFiBackup As New ToolBarButton
    Private mtlbHpContents As New ToolBarButton

#End Region

    ''' <summary>
    ''' Each menu form gets its own controller instance, created along with the fields.
    ''' </summary>
    Private mobjController As New glbController
    ''' <summary>
    ''' Starts empty; a dictionary holds each string key only once, so one report entry per key.
    ''' </summary>
    Private mdicRecentReports As New Dictionary(Of String, mgrGXStatic.genmReport)

End Class
