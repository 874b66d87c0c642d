''' <summary>
''' Shows a laid-out report document (Viewer1) and prints it. Shown with ShowDialog, it closes
''' with Yes once the document has been sent to the printer, which the print screens take as
''' "printed".
''' </summary>
Friend Class frmReportViewer

    Public Event Unloading()

    ''' <summary>
    ''' The report behind the document (a clone taken before its run), kept for drill-downs.
    ''' </summary>
    Private mobjReport As IAEActiveReport

    Public Sub New()
        InitializeComponent()
        btnPrint.Text = utlMsg.GetString(1424568884, "", "", "")
    End Sub

    Public Property Report As IAEActiveReport
        Get
            Return mobjReport
        End Get
        Set(value As IAEActiveReport)
            mobjReport = value
        End Set
    End Property

    ''' <summary>
    ''' True when the viewer holds a document with at least one page.
    ''' </summary>
    Public ReadOnly Property HasContent As Boolean
        Get
            Return Viewer1.Document IsNot Nothing AndAlso Viewer1.Document.Pages.Count > 0
        End Get
    End Property

    Private Sub frmReportViewer_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' A modal viewer is closed by its caller, so it is marked (Tag) and not tracked for
        ' closing with the other windows.
        If Me.Modal Then Me.Tag = Me.Modal
        glbController.RegisterReportViewer(Me)
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        If Viewer1.Print(True, prxLanguage.IsEnglish()) AndAlso Me.Modal Then
            Me.DialogResult = DialogResult.Yes
        End If
    End Sub

    ''' <summary>
    ''' Follows a report line's link, "kind;values..." as the reports write it (the kind as its
    ''' genmDrilldownReportType number, dates in the current culture), to the detail behind it.
    ''' Kinds that no dialog can show (payroll slips and summaries, AgriStability) do nothing.
    ''' </summary>
    Private Sub Viewer1_HyperLink(sender As Object, e As GrapeCity.ActiveReports.Viewer.Win.HyperLinkEventArgs) Handles Viewer1.HyperLink
        Dim strValues As String() = e.HyperLink.Split(";"c)
        Dim frmToShow As agxReportViewer = Nothing

        Select Case CType(CInt(strValues(0)), glbConstants.genmDrilldownReportType)
            Case glbConstants.genmDrilldownReportType.GL
                Dim frmDlg As New frmGeneralLedgerRptDlg
                frmDlg.ShowReportQuiet(AccountNumber(strValues(1)), True)
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.GLByDate
                Dim frmDlg As New frmGeneralLedgerRptDlg
                frmDlg.ShowReportQuiet(AccountNumber(strValues(1)), True, CDate(strValues(2)))
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.GLByMinMaxDate, glbConstants.genmDrilldownReportType.GLByMinMaxDateCash
                Dim intAcctNo As Integer = AccountNumber(strValues(1))
                Dim frmDlg As New frmGeneralLedgerRptDlg
                frmDlg.ShowReportQuiet(intAcctNo, intAcctNo, CInt(strValues(0)) = glbConstants.genmDrilldownReportType.GLByMinMaxDate, CDate(strValues(2)), CDate(strValues(3)))
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.GLByList, glbConstants.genmDrilldownReportType.GlByListCash
                ' The accounts come as a comma list of account numbers, then the fiscal year.
                Dim lstAccounts As List(Of Integer) = strValues(1).Split({","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) CInt(s)).ToList()
                Dim frmDlg As New frmGeneralLedgerRptDlg
                frmDlg.ShowReportQuiet(lstAccounts, strValues(2), CInt(strValues(0)) = glbConstants.genmDrilldownReportType.GLByList)
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.TransDetail
                Dim frmDlg As New frmTransactionRptDlg
                frmDlg.ShowReportQuiet(CInt(strValues(1)), True)
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.TransEdit
                ' The transaction opens in its own edit dialog, by its ID.
                glbError.ClearError()
                If Not mgrGXTransactions.EditTransaction(strValues(1)) AndAlso glbError.HasError Then glbError.ShowError()

            Case glbConstants.genmDrilldownReportType.APDetail
                Dim frmDlg As New frmAccountsPayableRptDlg
                frmDlg.ShowReportQuiet(GARDENIA.AEDateRange.Create(strValues(1)), strValues(2), CBool(strValues(3)), CBool(strValues(4)))
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.ARDetail
                Dim frmDlg As New frmAccountsReceivableRptDlg
                frmDlg.ShowReportQuiet(GARDENIA.AEDateRange.Create(strValues(1)), strValues(2), CBool(strValues(3)), CBool(strValues(4)))
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.InventoryDetail
                ' The account ID, then the as-at date's year, month and day.
                Dim frmDlg As New frmInventoryRptDlg
                frmDlg.ShowReportQuiet(strValues(1), New Date(CInt(strValues(2)), CInt(strValues(3)), CInt(strValues(4))))
                frmToShow = frmDlg.ReportViewer

            Case glbConstants.genmDrilldownReportType.AccountReference, glbConstants.genmDrilldownReportType.AccountReferenceCash
                ' The T1163 line code, then the fiscal year.
                Dim frmDlg As New frmAccountReferenceRptDlg
                frmDlg.ShowReportQuiet(CInt(strValues(0)) = glbConstants.genmDrilldownReportType.AccountReferenceCash, CInt(strValues(1)), strValues(2))
                frmToShow = frmDlg.ReportViewer

        End Select

        If frmToShow IsNot Nothing AndAlso frmToShow.HasContent Then frmToShow.Show()
    End Sub

    ''' <summary>
    ''' An account number as the links carry it: the number (501000), as printed with its
    ''' sub-account ("5010-00"), or as printed without one ("5010", a multiple of 100).
    ''' </summary>
    Private Shared Function AccountNumber(strText As String) As Integer
        If strText.Contains("-") Then Return CInt(strText.Replace("-", ""))
        If strText.Length <= 4 Then Return CInt(strText) * 100
        Return CInt(strText)
    End Function

    Private Sub frmReportViewer_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        RaiseEvent Unloading()
    End Sub

End Class
