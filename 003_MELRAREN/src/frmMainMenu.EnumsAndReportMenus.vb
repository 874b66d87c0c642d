' Routes main-window menu and toolbar clicks to the controller held in mobjController. Most report
' items pass one genmReport value to ShowReportConsole, while toolbar report buttons call the
' matching per-report controller methods. The toolbar handler reads each button's image index as a
' menmToolBar value, so the enum values and the toolbar images must stay aligned. Exit and the
' three accountant's-copy actions call SetDbStuff("", True) once the controller returns.
' MassConvert turns each .aga file in one folder into an .agex file in another, and MassUpgrade
' opens every .agex and .agacc file in a folder and lists any failures, while ShowContextHelp
' picks a help topic from the active MDI child.
#Region " Imports "
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Windows.Forms.VisualStyles
Imports System.ComponentModel.Design
Imports DevExpress.XtraBars
Imports C1.Win.C1Command
Imports MivaDex
Imports BarcodeLib.Barcode
Imports System.Drawing.Printing
Imports GrapeCity.ActiveReports.Document
Imports GrapeCity.ActiveReports
Imports DevExpress.XtraEditors
#End Region

Partial Friend Class frmMainMenu
    Inherits frmBase

#Region " Enums "

    ''' <summary>
    ''' Values double as toolbar image indexes, because tlbMain_ButtonClick matches them against
    ''' e.Button.ImageIndex. The explicit assignments leave gaps at 12, 19-20, 26 and 30 and pin
    ''' every member after them. Counting on from SeContacts = 31 gives RpBalanceSheet 32 up to
    ''' TrEdit 53. Inserting or reordering a member shifts every later implicit value, and the
    ''' buttons then run the wrong action.
    ''' </summary>
    Friend Enum menmToolBar
        FiNew
        FiOpen
        FiSaveAs
        FiSaveSnapshot
        FiBackup
        SeChartOfAccounts
        TrEnter
        TrGeneralJournal
        TrPointOfSale
        TrPayroll
        TrProcessGSTReturn
        TrProcessPSTReturn
        TlBankRec = 13
        TlBudget
        TlCashflow
        TlTaxForcasterDeprecated
        TlLoanCalculator
        TlMaFinancialRatios
        TlExportToFieldMaster = 21
        TlExportToCaseWare
        TlQlFieldMasterDeprecated
        HpContentsDeprecated
        TlQlCalculatorDeprecated
        TrPrintQueuedCheques = 27
        TrPrintQueuedInvoices
        TrPrintQueuedStatements
        SeContacts = 31
        RpBalanceSheet
        RpIncomeExpense
        RpNetWorth
        RpChartOfAccounts
        RpTrialBalance
        RpCapitalAssetSchedule
        RpInventory
        RpLoan
        RpRcReceivables
        RpPsPayables
        RpTransactions
        RpGeneralLedger
        RpBank
        RpT2042
        TlBenchmarkingDeprecated
        RpCCASchedule
        RpCashReconciliation
        RpT1163
        TrInventoryAdj
        RpInventoryDet
        TlDashboard
        TrEdit
    End Enum
    ''' <summary>
    ''' Results of GXOpenDatabase, with intSuccess as the implicit 0. MassUpgrade treats every other
    ''' value, intCancelled included, as a failure to list.
    ''' </summary>
    Private Enum menmGXDatabaseResult
        intSuccess
        intCannotOverwrite
        intCancelled
        intNotFound
        intAborted
        intError
    End Enum

#End Region
#Region " Member Variables "

#End Region


#Region " Menu:  File "

    Private Sub mnuFiSaveSnapshot_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuFiSaveSnapshot.ItemClick

        mobjController.FiSaveSnapshot()
    End Sub

    Private Sub mnuFiExit_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuFiExit.ItemClick

        mobjController.FiExit()
        ' SetDbStuff runs only after FiExit has returned. The three accountant's-copy handlers
        ' below keep the same order and arguments.
        SetDbStuff("", True)
    End Sub

#End Region

    Private Sub mnuCascade_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuCascade.ItemClick

        Me.LayoutMdi(Windows.Forms.MdiLayout.Cascade)
    End Sub

    Private Sub mnuFiCreateAccountantsCopy_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuFiCreateAccountantsCopy.ItemClick

        mobjController.FiCreateAccountantsCopy()
        SetDbStuff("", True)
    End Sub

    Private Sub mnuFiImportAccountantsCopy_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuFiImportAccountantsCopy.ItemClick

        mobjController.mnuFiImportAccountantsCopy()
        SetDbStuff("", True)
    End Sub

    Private Sub mnuFiUndoAccountantsCopy_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuFiUndoAccountantsCopy.ItemClick

        mobjController.mnuFiUndoAccountantsCopy()
        SetDbStuff("", True)
    End Sub

    Private Sub mnuRpConsole_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuRpConsole.ItemClick
        mobjController.RpConsole()
    End Sub

    ''' <summary>
    ''' Dispatches a toolbar click by the pressed button's ImageIndex. There is no Case Else, so an
    ''' index with no Case does nothing: this covers the gaps and the members whose names end in
    ''' Deprecated.
    ''' </summary>
    Private Sub tlbMain_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tlbMain.ButtonClick

        Select Case e.Button.ImageIndex
            ' Menu handlers are called directly with Nothing for both sender and e, so any handler
            ' reached from here must not read its arguments.
            Case menmToolBar.FiNew : mnuFiNew_ItemClick(Nothing, Nothing)
            Case menmToolBar.FiOpen : mnuFiOpen_ItemClick(Nothing, Nothing)
            Case menmToolBar.FiSaveAs : mnuFiSaveAs_ItemClick(Nothing, Nothing)
            Case menmToolBar.FiSaveSnapshot : mnuFiSaveSnapshot_ItemClick(Nothing, Nothing)
            Case menmToolBar.FiBackup : mnuFiBackup_ItemClick(Nothing, Nothing)

            Case menmToolBar.SeChartOfAccounts : mnuSeChartOfAccounts_ItemClick(Nothing, Nothing)
            Case menmToolBar.SeContacts : mnuSeContacts_ItemClick(Nothing, Nothing)

            Case menmToolBar.TrEdit : mnuTrEdit_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrEnter : mnuTrEnter_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrGeneralJournal : mnuTrGeneralJournal_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrPointOfSale : mnuTrPointOfSale_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrInventoryAdj : mnuTrInventoryAdj_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrProcessGSTReturn : mnuTrProcessGSTReturn_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrProcessPSTReturn : mnuTrProcessPSTReturn_ItemClick(Nothing, Nothing)
            ' The payroll button runs mnuPaCheques_ItemClick, and TlMaFinancialRatios below runs
            ' the benchmarking handler. The enum names and handler names differ here.
            Case menmToolBar.TrPayroll : mnuPaCheques_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrPrintQueuedCheques : mnuTrPrintQueuedCheques_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrPrintQueuedInvoices : mnuTrPrintQueuedInvoices_ItemClick(Nothing, Nothing)
            Case menmToolBar.TrPrintQueuedStatements : mnuTrPrintQueuedStatements_ItemClick(Nothing, Nothing)

            ' Report buttons bypass the menu handlers and ShowReportConsole and call the
            ' controller's per-report methods instead.
            Case menmToolBar.RpIncomeExpense : mobjController.RpIncomeExpense()
            Case menmToolBar.RpBalanceSheet : mobjController.RpBalanceSheet()
            Case menmToolBar.RpNetWorth : mobjController.RpNetWorth()
            Case menmToolBar.RpT2042 : mobjController.RpT2042()
            Case menmToolBar.RpTrialBalance : mobjController.RpTrialBalance()
            Case menmToolBar.RpTransactions : mobjController.RpTransactions()
            Case menmToolBar.RpGeneralLedger : mobjController.RpGeneralLedger()
            Case menmToolBar.RpChartOfAccounts : mobjController.RpChartOfAccounts()
            Case menmToolBar.RpRcReceivables : mobjController.RpRcReceivables()
            Case menmToolBar.RpPsPayables : mobjController.RpPsPayables()
            Case menmToolBar.RpCCASchedule : mobjController.RpCCASchedule()
            Case menmToolBar.RpCapitalAssetSchedule : mobjController.RpCapitalAssetSchedule()
            Case menmToolBar.RpBank : mobjController.RpBank()
            Case menmToolBar.RpInventory : mobjController.RpInventory()
            Case menmToolBar.RpInventoryDet : mobjController.RpInventoryDet()
            Case menmToolBar.RpLoan : mobjController.RpLoan()
            Case menmToolBar.RpT1163 : mobjController.RpT1163()
            Case menmToolBar.RpCashReconciliation : mobjController.RpCashReconciliation()

            Case menmToolBar.TlBudget : mnuTlBudget_ItemClick(Nothing, Nothing)
            Case menmToolBar.TlCashflow : mnuTlCashflow_ItemClick(Nothing, Nothing)
            Case menmToolBar.TlLoanCalculator : mnuTlLoanCalculator_ItemClick(Nothing, Nothing)
            Case menmToolBar.TlMaFinancialRatios : mnuTlBenchmarking_ItemClick(Nothing, Nothing)
            Case menmToolBar.TlBankRec : mnuTlBankRec_ItemClick(Nothing, Nothing)
            Case menmToolBar.TlExportToCaseWare : mnuTlExportToCaseWare_ItemClick(Nothing, Nothing)
            Case menmToolBar.TlExportToFieldMaster : mnuTlExportToFieldMaster_ItemClick(Nothing, Nothing)
            Case menmToolBar.TlDashboard : mnuTlDashboard_ItemClick(Nothing, Nothing)

        End Select

    End Sub

#Region " Menu:  2. Account "

    Private Sub mnuACImportClientFile_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuACImportClientFile.ItemClick
        mobjController.ACImportClientFile()
    End Sub

    Private Sub mnuACExportClientFile_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuACExportClientFile.ItemClick
        mobjController.mnuACExportClientFile()
    End Sub

    Private Sub mnuACAccountantNotes_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuACAccountantNotes.ItemClick
        mobjController.mnuACAccountantNotes()
    End Sub

    Private Sub mnuACAPartnerProgramLogin_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuACPartnerProgramLogin.ItemClick
        ' Goes through utlForm.ShowHelp with a link identifier rather than through the controller.
        Call utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.PartnerProgramResourceCentre)
    End Sub

#End Region

#Region " MenuClickHandlers:  8. Support "

    ''' <summary>
    ''' Only the top level of the source folder is scanned, since GetFiles is called without a
    ''' search option.
    ''' </summary>
    Private Sub MassConvert()

        Dim dlgSource As New FolderBrowserDialog
        Dim dlgOutput As New FolderBrowserDialog
        Dim sFiles As New List(Of String)

        dlgSource.Description = "Select the folder containing Analyst files to mass convert:"
        dlgOutput.Description = "Select the folder where you want to save the converted files."
        ' AndAlso asks for the output folder only after the source folder is accepted. Cancelling
        ' either dialog ends the method before any form is closed.
        If dlgSource.ShowDialog() = Windows.Forms.DialogResult.OK _
            AndAlso dlgOutput.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' Every open form must close first. If CloseAllForms returns False, no file is
            ' touched.
            If Not mobjController.CloseAllForms(True) Then Exit Sub
            ' A three-letter extension pattern also matches files whose extension only begins with
            ' aga, such as .agacc, so those are skipped below.
            Dim strFiles As String() = IO.Directory.GetFiles(dlgSource.SelectedPath, "*.aga")
            For Each file In strFiles
                If Not IO.Path.GetExtension(file).Equals(".aga", StringComparison.OrdinalIgnoreCase) Then Continue For
                'Set the year end status to done:
                Dim usStatus As String = "Provider=Microsoft.Jet.OLEDB.4.0;Mode=Share Exclusive;Jet OLEDB:Database Password=<db-password>;Data Source=|DBFILE|;Jet OLEDB:System Database=|WKGRPFILE|"
                ' The placeholders are filled in again for each file. The workgroup path is
                ' derived from the data file path by utlCmn.ChangeExtension with mdw.
                usStatus = usStatus.Replace("|DBFILE|", file)
                usStatus = usStatus.Replace("|WKGRPFILE|", utlCmn.ChangeExtension(file, "mdw"))
                Dim imp As New clsImportDataHelper
                ' Share Exclusive fails if the file is open anywhere else. An exception stops this
                ' loop and later files are left unprocessed.
                imp.OpenConnection(usStatus)
                ' Finally closes the connection even when the UPDATE throws, so the file is not
                ' left open on the exclusive connection when the exception propagates.
                Try
                    imp.Execute("UPDATE Year_End_Control SET Mode = 'NORMAL'")
                Finally
                    imp.CloseConnection()
                End Try

                ' The output keeps the source file name. For example, C:\in\farm.aga with output
                ' folder D:\out gives D:\out\farm.aga, which is then given the .agex extension.
                ' GetFullPath normalises the selected folder before the backslash is appended.
                Dim strOut As String = IO.Path.GetFullPath(dlgOutput.SelectedPath) & "\" & IO.Path.GetFileName(file)
                strOut = utlCmn.ChangeExtension(strOut, ".agex")
                Dim objC As New AEDB.AEImport
                ' AEImport.MassConvert receives the source path, the target path and the current
                ' language from glbCulture.
                objC.MassConvert(file, strOut, glbCulture.Language)
            Next
            ' Reached only when every file has been processed without an exception.
            MsgBox("Mass conversion complete")
        End If

    End Sub

    ''' <summary>
    ''' Opens every .agex file and then every .agacc file in the chosen folder and collects each
    ''' path whose result is not intSuccess. A failure does not stop the loop, so one message lists
    ''' all the failures at the end.
    ''' </summary>
    Private Sub MassUpgrade()

        Dim dlgSource As New FolderBrowserDialog
        Dim sFiles As New List(Of String)

        dlgSource.Description = "Select the folder containing Analyst files to mass upgrade:"
        If dlgSource.ShowDialog() = Windows.Forms.DialogResult.OK Then
            If Not mobjController.CloseAllForms(True) Then Exit Sub
            Dim strFiles As String() = IO.Directory.GetFiles(dlgSource.SelectedPath, "*.agex")
            For Each file In strFiles
                If GXOpenDatabase(file, False, False, False) <> menmGXDatabaseResult.intSuccess Then sFiles.Add(" - " & file)
            Next
            ' GXCloseDatabase runs once after each extension's loop, not after each file.
            GXCloseDatabase()
            strFiles = IO.Directory.GetFiles(dlgSource.SelectedPath, "*.agacc")
            For Each file In strFiles
                If GXOpenDatabase(file, False, False, False) <> menmGXDatabaseResult.intSuccess Then sFiles.Add(" - " & file)
            Next
            GXCloseDatabase()
            If sFiles.Count > 0 Then
                ' With two failures, the message is the heading, a blank line, then " -
                ' C:\data\a.agex" and " - C:\data\b.agacc" on separate lines. With none, no
                ' message is shown.
                utlMsg.ShowMessage("The following files had failures:" & vbNewLine & vbNewLine & String.Join(vbNewLine, sFiles.ToArray), "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            End If
            ' The startup screen is shown whether or not any file failed, because all forms were
            ' closed before the upgrade began.
            GXShowStartup()
        End If

    End Sub

#End Region


#Region " Menu: Inventory "

    Private Sub mnuInventoryReport_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuInRptInventory.ItemClick
        mobjController.RpInventory()
    End Sub

    Private Sub mnuAdvancedInventoryReport_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuInRptAdvInvDetail.ItemClick
        mobjController.RpInventoryDet()
    End Sub

#End Region

#Region " Menu: Payroll "

    Private Sub mnuPaPayrollPrintCheques_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuPaPrintPaycheques.ItemClick
        mobjController.TrPrintQueuedCheques()
    End Sub

#End Region

#Region " Menu: Taxes "

    ''' <summary>
    ''' Each Taxes item passes one genmReport value to the console. The same values reappear under
    ''' the Setup, Transactions and Ac menus, so CapitalAssetSchedule, for example, can be reached
    ''' from three menu items.
    ''' </summary>
    Private Sub mnuTxReportsGST_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTxRptGST.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.GSTReport)
    End Sub

    Private Sub mnuTxReportsPST_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTxRptPST.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.PSTReport)
    End Sub

    ''' <summary>
    ''' The combined T1163T1273 menu item opens AgriStabilityT1163.
    ''' </summary>
    Private Sub mnuTxReportsT1163_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTxRptT1163T1273.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.AgriStabilityT1163)
    End Sub

    ''' <summary>
    ''' Despite the handler's name, this runs for the T2042 item and opens the T2042 report.
    ''' </summary>
    Private Sub mnuTxReports1273_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTxRptT2042.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.T2042)
    End Sub

    Private Sub mnuTxReportsCCA_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTxRptCCA.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.CCASchedule)
    End Sub

    Private Sub mnuTxReportsCapAsset_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTxRptCapitalAssets.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.CapitalAssetSchedule)
    End Sub

#End Region

#Region " Menu: Setup "

    Private Sub mnuSeRptCOA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSeRptCOA.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.ChartofAccounts)
    End Sub

    Private Sub mnuSeRptAcctRef_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSeRptAcctRef.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.AccountReferences)
    End Sub

    Private Sub mnuSeRptContactLabels_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSeRptContactLabels.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.ContactsLabels)
    End Sub

    Private Sub mnuSeRptCapitalAssets_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSeRptCapitalAssets.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.CapitalAssetSchedule)
    End Sub

    Private Sub mnuSeRptCCA_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuSeRptCCA.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.CCASchedule)
    End Sub

#End Region

#Region " Menu: Transactions "

    Private Sub mnTrRptTransactions_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptTransactions.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Transactions)
    End Sub

    Private Sub mnuTrRptGeneralLedger_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTrRptGeneralLedger.ItemClick
        ' The general ledger item opens GeneralLedgerAccountSummary, as mnuAcRptGeneralLedger also
        ' does.
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.GeneralLedgerAccountSummary)
    End Sub

    Private Sub mnuTrRptIncomeExpense_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptIncomeExpense.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.IncomeExpense)
    End Sub

    Private Sub mnuTrRptBalanceSheet_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptBalanceSheet.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.BalanceSheet)
    End Sub

    Private Sub mnuTrRptTrialBalance_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTrRptTrialBalance.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.TrialBalance)
    End Sub

    Private Sub mnuTrRptNetWorth_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptNetWorth.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.NetWorth)
    End Sub


    Private Sub mnuTrRptLoan_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptLoan.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Loan)
    End Sub

    Private Sub mnuTrRptReceivables_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptReceivables.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Receivables)
    End Sub

    Private Sub mnuTrRptPayables_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptPayables.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Payables)
    End Sub


    Private Sub mnuTrRptBank_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptBank.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Bank)
    End Sub

    Private Sub mnuTrRptBankRecHistory_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptBankRecHistory.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.BankRecHistory)
    End Sub

    Private Sub mnuTrRptPurchases_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuTrRptPurchases.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Purchases)
    End Sub

    Private Sub mnuTrRptSales_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuTrRptSales.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Sales)
    End Sub

    Private Sub mnuTrRptAccountantChanges_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs)
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.AccountantsChanges)
    End Sub

    Private Sub mnuTrRptCoverPage_ItemClick(sender As Object, e As ItemClickEventArgs)
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.CoverPage)
    End Sub

#End Region

#Region " Recently Used Reports (MRU List of reports) "

    Private Sub mnuRpRecentReportsList_ListItemClick(sender As Object, e As ListItemClickEventArgs) Handles mnuRpRecentReportsList.ListItemClick
        ' The clicked entry's caption, taken from Strings at e.Index, is the key into
        ' mdicRecentReports. The list captions and the dictionary keys must therefore stay
        ' identical, or the lookup fails.
        mobjController.ShowReportConsole(mdicRecentReports(mnuRpRecentReportsList.Strings(e.Index)))
    End Sub

#End Region

    ''' <summary>
    ''' Here AdvancedInventoryDetail goes through ShowReportConsole, whereas the Inventory menu's
    ''' advanced item calls the controller's RpInventoryDet directly.
    ''' </summary>
    Private Sub mnuAcRptAdvancedInventoryDetail_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuAcRptAdvancedInventoryDetail.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.AdvancedInventoryDetail)
    End Sub

    Private Sub mnuAcRptBalanceSheet_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuAcRptBalanceSheet.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.BalanceSheet)
    End Sub

    Private Sub mnuAcRptCapitalAsset_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuAcRptCapitalAsset.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.CapitalAssetSchedule)
    End Sub

    Private Sub mnuAcRptGeneralLedger_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuAcRptGeneralLedger.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.GeneralLedgerAccountSummary)
    End Sub

    Private Sub mnuAcRptIncomeExpense_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuAcRptIncomeExpense.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.IncomeExpense)
    End Sub

    Private Sub mnuAcRptInventory_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuAcRptInventory.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Inventory)
    End Sub

    Private Sub mnuAcRptTrialBalance_ItemClick(sender As Object, e As ItemClickEventArgs) Handles mnuAcRptTrialBalance.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.TrialBalance)
    End Sub

#Region "Form Events and Functional Events "

    ''' <summary>
    ''' Constructs a GARDENIA.AEFont and discards it immediately. The empty Catch swallows any
    ''' failure, so this handler never raises an error from its DoWork event.
    ''' </summary>
    Private Sub bwPreLoadControls_DoWork() Handles bwPreLoadControls.DoWork
        Try
            Dim TinyMsgBox = New GARDENIA.AEFont()
        Catch
            'Suppress errors in this
        Finally

        End Try
    End Sub

#End Region

#Region "ContextHelp"
    ''' <summary>
    ''' Setting Handled stops the help request from being passed on to the parent control once
    ''' context help has been shown.
    ''' </summary>
    Public Overrides Sub Form_HelpRequested(sender As Object, hlpevent As HelpEventArgs)
        Call ShowContextHelp()
        hlpevent.Handled = True
    End Sub

    ''' <summary>
    ''' The icon button and the text button share this handler.
    ''' </summary>
    Private Sub btnContextHelp_ItemClick(sender As Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles btnContextHelpIcon.ItemClick, btnContextHelpText.ItemClick
        Call ShowContextHelp()
    End Sub

    ''' <summary>
    ''' With no active MDI child, this falls back to a help search. Otherwise it passes a form name
    ''' and a help parameter to utlForm.ShowHelp.
    ''' </summary>
    Private Sub ShowContextHelp()

        Dim docAct As Form = Me.ActiveMdiChild

        If docAct Is Nothing Then
            'No forms open - use help search
            utlForm.ShowHelpSearch()
        Else
            Dim strFormName As String = String.Empty
            Dim strFormId As String = String.Empty

            ' For a report console, the name comes from AEGetReportFormName instead of the
            ' console's own Name, so the help name depends on the report it holds.
            If TypeOf docAct Is frmReportConsole Then
                strFormName = DirectCast(docAct, frmReportConsole).AEGetReportFormName()
            Else
                strFormName = docAct.Name
            End If

            ' frmBase is tested before frmBaseDevX. A child that is neither keeps the empty help
            ' id.
            If TypeOf docAct Is frmBase Then
                strFormId = DirectCast(docAct, frmBase).AEGetHelpParam()
            ElseIf TypeOf docAct Is frmBaseDevX Then
                strFormId = DirectCast(docAct, frmBaseDevX).AEGetHelpParam()
            End If

            utlForm.ShowHelp(strFormName, strFormId)

        End If

    End Sub

#End Region

End Class
