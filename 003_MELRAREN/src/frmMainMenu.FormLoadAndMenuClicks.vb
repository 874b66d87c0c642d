' Starts the main menu form and handles its menu and toolbar clicks, most of which pass straight
' to the shared controller in mobjController. On Load the form wires itself and the controller
' into glbSettings, sets language, captions and title, and subscribes to the singleton observer.
' On Shown it starts two background workers and tries to reopen the last database, falling back to
' the startup screen. Observer messages arriving through RefreshData can re-enable menus or open
' screens without any click. Save As picks a new file name, closes the current database, copies
' the file and opens the copy, reopening the original if the copy fails.
#Region "Imports"

Imports System.IO
Imports AECommon.agxFunctions
Imports DevExpress.XtraBars

#End Region

Partial Friend Class frmMainMenu
    Inherits frmBase

#Region "Properties"

#End Region

#Region "Controls"

#End Region

#Region "MainMenu Definition"

#End Region

#Region "Form Load"

    ''' <summary>
    ''' Order matters here: the controller learns about this form, and glbSettings receives the
    ''' controller, before Register subscribes to observer messages. A Refresh raised after
    ''' subscription therefore finds both links in place. Window position is restored last, after
    ''' captions and title are set.
    ''' </summary>
    Private Sub MainMenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mobjController.MainMenu = Me
        ' Shares the same controller instance globally; the GST and PST handlers below reach it
        ' through glbSettings.Controller rather than mobjController.
        glbSettings.Controller = mobjController
        ' Exposes this form's lblGridPeek label through glbSettings so code outside the form can
        ' use it.
        glbSettings.GridPeek = Me.lblGridPeek
        utlForm.SetIcon(Icon)
        utlForm.icoIcon = Icon
        SetLanguage()
        SetCaptions()
        ClearMainTitleBar()
        Register()
        utlForm.GetPosition(Me)

    End Sub

    ''' <summary>
    ''' Runs once the form is visible. The update check and control preloading run on worker threads
    ''' while the last database is opened on the UI thread.
    ''' </summary>
    Private Sub frmMainMenu_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        ' CheckforUpdatesGo runs on the worker thread; its result is handled in CheckForUpdatesEnd
        ' after the worker completes.
        bwCheckForUpdates.RunWorkerAsync()
        bwPreLoadControls.RunWorkerAsync()

        Dim response As menmGXDatabaseResult = GXOpenLastDatabase()

        ' Not found, error and cancelled all lead to the startup screen; any other result leaves
        ' the reopened database in place.
        Select Case response
            Case menmGXDatabaseResult.intNotFound, menmGXDatabaseResult.intError, menmGXDatabaseResult.intCancelled
                GXShowStartup()
        End Select

        ' Checked independently of the Select above, so a matching error code left in glbError
        ' also leads to the startup screen.
        If glbError.ErrorCode = -1326325655 Then GXShowStartup()
    End Sub

#End Region

#Region "Observer Pattern"

    ''' <summary>
    ''' Subscribes RefreshData to the process-wide observer. The singleton holds this delegate, and
    ''' with it the form, until Unregister removes it.
    ''' </summary>
    Private Sub Register()

        'moving to singleton pattern for observer
        AddHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData

    End Sub

    ''' <summary>
    ''' AddressOf RefreshData builds a delegate equal to the one added in Register, so RemoveHandler
    ''' detaches that same subscription.
    ''' </summary>
    Private Sub Unregister()

        'moving to singleton pattern for observer
        RemoveHandler mgrGXObserver.GetObserver.Refresh, AddressOf RefreshData

    End Sub

    ''' <summary>
    ''' Dispatches observer broadcasts. The message kind travels in Sender as an enmObserverMessages
    ''' value, not as the sending object, and Args matters only for iLaunchScreen. For example,
    ''' iPreferencesChanged and iPayrollSettingsChanged both end in MenuEnable, while iLaunchScreen
    ''' with ImportEmail opens the email import as if its menu item had been clicked.
    ''' </summary>
    Private Sub RefreshData(ByVal Sender As Object, ByVal Args As ObserverEventArgs)

        Try

            ' If Sender cannot be converted to the enum, CType throws and the empty Catch swallows
            ' the exception, so such a message is ignored.
            Select Case CType(Sender, mgrGXObserver.enmObserverMessages)

                Case mgrGXObserver.enmObserverMessages.iPreferencesChanged

                    MenuEnable()

                Case mgrGXObserver.enmObserverMessages.iActivate

                    ActivateApplication()

                Case mgrGXObserver.enmObserverMessages.iActivatePayroll

                    ' Opens the same payroll setup screen as mnuPaSetup.
                    mobjController.SePaSetup()

                Case mgrGXObserver.enmObserverMessages.iCheckForCommodities

                    mobjController.TrCommodities()

                Case mgrGXObserver.enmObserverMessages.iBusinessSetupChanged

                    ' Only this message re-runs SetGSTPSTNames.
                    SetGSTPSTNames()

                Case mgrGXObserver.enmObserverMessages.iPayrollSettingsChanged
                    MenuEnable()

                Case mgrGXObserver.enmObserverMessages.iRefreshRecentReports
                    SetMostRecentReportsMenu()

                Case mgrGXObserver.enmObserverMessages.iLaunchScreen
                    ' Args.LaunchScreen selects the screen. ChartOfAccounts goes through
                    ' LaunchChartOfAccounts so that SetDbStuff also runs; the other entries call
                    ' the controller directly. Values not listed do nothing.
                    Select Case Args.LaunchScreen
                        Case mgrGXObserver.enmObserverLaunch.ChartOfAccounts
                            LaunchChartOfAccounts()
                        Case mgrGXObserver.enmObserverLaunch.ImportEmail
                            mobjController.TlImportFromemailClient()
                        Case mgrGXObserver.enmObserverLaunch.ImportQuickbooks
                            mobjController.TlImportFromQuickbooks()
                        Case mgrGXObserver.enmObserverLaunch.ImportSimply
                            mobjController.TlImportFromSimply()
                        Case mgrGXObserver.enmObserverLaunch.PrintPaycheques
                            mobjController.TrPrintQueuedCheques()

                        Case Else
                    End Select
                Case Else

            End Select

        Catch ex As Exception
        End Try

    End Sub

#End Region

#Region "MenusClick - Setup"

    ''' <summary>
    ''' SetDbStuff("", False) runs after the controller call returns. The same pair follows fiscal
    ''' years, chart of accounts and opening balances, but not enterprises, contacts or assets.
    ''' </summary>
    Private Sub mnuSeBusinessInformation_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeBusinessInformation.ItemClick
        mobjController.SeBusinessInformation()
        SetDbStuff("", False)
    End Sub
    Private Sub mnuSeFiscalYears_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeFiscalYears.ItemClick
        mobjController.SeFiscalYears()
        SetDbStuff("", False)
    End Sub

    ''' <summary>
    ''' Toolbar twin of mnuSeFiscalYears; both make the same two calls, so keep them in step.
    ''' </summary>
    Private Sub btnFiscalYears_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles btnFiscalYears.ItemClick
        mobjController.SeFiscalYears()
        SetDbStuff("", False)
    End Sub

    Private Sub mnuSeEnterprises_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeEnterprises.ItemClick
        mobjController.SeEnterprises()
    End Sub

    Private Sub mnuSeChartOfAccounts_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeChartofAccounts.ItemClick
        LaunchChartOfAccounts()
    End Sub

    ''' <summary>
    ''' Shared by the menu item and the observer's ChartOfAccounts launch, so both paths end with
    ''' SetDbStuff.
    ''' </summary>
    Private Sub LaunchChartOfAccounts()
        mobjController.SeChartOfAccounts()
        SetDbStuff("", False)
    End Sub

    Private Sub mnuSeContacts_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeContacts.ItemClick
        mobjController.SeContacts()
    End Sub

    Private Sub mnuSeOpeningBalances_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeOpeningBalances.ItemClick
        mobjController.SeOpeningBalances()
        SetDbStuff("", False)
    End Sub

    Private Sub mnuSeCapitalAssets_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeCapitalAssets.ItemClick
        mobjController.SeCapitalAssets()
    End Sub

    Private Sub mnuSeCCASchedule_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSeCCASchedule.ItemClick
        mobjController.SeCCASchedule()
    End Sub

    ''' <summary>
    ''' The handler name says Tl but the Handles clause binds mnuMgFairMarketValue; the Handles
    ''' clause is what counts.
    ''' </summary>
    Private Sub mnuTlFairMarketValue_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuMgFairMarketValue.ItemClick
        mobjController.SeFairMarketValue()
    End Sub

    Private Sub mnuTxOptMandInvAdj_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTxOptMandInvAdj.ItemClick
        mobjController.SeOptMandInvAdj()
    End Sub
    Private Sub mnuSePreferences_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuSePreferences.ItemClick
        mobjController.SePreferences()
    End Sub

#End Region

#Region "MenuItems - Inventory"
    Private Sub mnuInInventoryIncExpSetup_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuInInventoryIncExpSetup.ItemClick
        mobjController.InInventoryIncExpSetup()
    End Sub

    Private Sub mnuInInventoryAccounts_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuInInventoryAccounts.ItemClick
        mobjController.InInventoryAccounts()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached elsewhere with AddHandler.
    ''' </summary>
    Private Sub InInventoryDetail_ItemClick(sender As System.Object, e As ItemClickEventArgs)
        mobjController.InInventoryDetail()
    End Sub

#End Region

#Region "MenuClicks - Transactions"

    Private Sub mnuTrEdit_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTransEdit.ItemClick
        mobjController.TrEdit()
    End Sub

    Private Sub mnuTrEnter_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrEnter.ItemClick
        mobjController.TrEnter()
    End Sub

    Private Sub mnuTrGeneralJournal_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrGeneralJournal.ItemClick
        mobjController.TrGeneralJournal()
    End Sub

    Private Sub mnuTrPointOfSale_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrPointOfSale.ItemClick
        mobjController.TrPointOfSale()
    End Sub

    Private Sub mnuTrInventoryAdj_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuInInventoryAdj.ItemClick
        mobjController.TrInventoryAdj()
    End Sub

    ''' <summary>
    ''' Uses glbSettings.Controller, which MainMenu_Load set to the same object as mobjController.
    ''' GST and PST share TrProcessTaxReturn and differ only in the remittance type passed.
    ''' </summary>
    Private Sub mnuTrProcessGSTReturn_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTxProcessGSTReturn.ItemClick
        glbSettings.Controller.TrProcessTaxReturn(mgrGXStatic.genmTaxRemittanceType.GST)
    End Sub

    Private Sub mnuTrProcessPSTReturn_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTxProcessPSTReturn.ItemClick
        glbSettings.Controller.TrProcessTaxReturn(mgrGXStatic.genmTaxRemittanceType.PST)
    End Sub

    Private Sub mnuTrPrintQueuedCheques_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrPrintQueuedCheques.ItemClick
        mobjController.TrPrintQueuedCheques()
    End Sub

    Private Sub mnuTrPrintQueuedInvoices_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrPrintQueuedInvoices.ItemClick
        mobjController.TrPrintQueuedInvoices()
    End Sub

    Private Sub mnuTrPrintQueuedStatements_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrPrintQueuedStatements.ItemClick
        mobjController.TrPrintQueuedStatements()
    End Sub

#End Region

#Region "Menu Clicks - Payroll"

    Private Sub mnuPaSetup_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuPaSetup.ItemClick
        mobjController.SePaSetup()
    End Sub

    Private Sub mnuPaCheques_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuPaCheques.ItemClick
        mobjController.TrPayroll()
    End Sub

    Private Sub mnuPaRemit_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuPaRemit.ItemClick
        mobjController.TrPayrollRemit()
    End Sub

#End Region

#Region "Menu Clicks - Payroll Reports"
    ''' <summary>
    ''' Each payroll report handler opens the same report console and picks the report with a
    ''' genmReport value. These handlers take System.EventArgs rather than ItemClickEventArgs.
    ''' </summary>
    Private Sub mnuPaPayrollSetupDetailsReport_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaPayrollSetupDetailsReport.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.PayrollSetupDetails)
    End Sub

    Private Sub mnuPaEmployeeListingReport_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaEmployeeListingReport.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.EmployeeListing)
    End Sub

    Private Sub mnuPaEmployeeEarningsDeductionsReport_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaEmployeeEarningsDeductionsReport.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.EmployeeEarningsDeductions)
    End Sub

    Private Sub mnuPaEmployeeYearToDateReport_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaEmployeeYearToDateReport.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.EmployeeYearToDate)
    End Sub

    Private Sub mnuPaRemittanceReport_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaRemittanceReport.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.Remittance)
    End Sub

    Private Sub mnuPaT4Report_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaT4Report.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.T4)
    End Sub

    Private Sub mnuPaRL1Report_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuPaRL1Report.ItemClick
        mobjController.ShowReportConsole(mgrGXStatic.genmReport.RL1)
    End Sub

#End Region

#Region "MenuClicks - Planning & Analysis"

    Private Sub mnuTlBudget_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuMgBudget.ItemClick
        mobjController.TlBudget()
    End Sub

    Private Sub mnuTlCashflow_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuMgCashFlow.ItemClick
        mobjController.TlCashflow()
    End Sub

    Private Sub mnuTlLoanCalculator_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlLoanCalculator.ItemClick
        ' Opens a help link through utlForm instead of a controller screen.
        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.LoanCalculators)
    End Sub

    Private Sub mnuTlMaAssetDepreciation_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuMgAssetDepreciation.ItemClick
        mobjController.TlMaAssetDepreciation()
    End Sub

    Private Sub mnuTlBankRec_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlBankRec.ItemClick
        mobjController.TlBankRec()
    End Sub

    Private Sub mnuTlExportToCaseWare_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlExportToCaseWare.ItemClick
        mobjController.TlExportToCaseWare()
    End Sub

    Private Sub mnuTlExportToFieldMaster_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlExportToFMPro.ItemClick
        mobjController.TlExportToFieldMaster()
    End Sub

    Private Sub mnuTlExportToEagle_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlExportToEagle.ItemClick
        mobjController.TlExportToEagle()
    End Sub

    Private Sub mnuTlExportToDrill_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlExportToDrill.ItemClick
        mobjController.TlExportToDrill()
    End Sub

    Private Sub mnuTlQlAnalyst2012_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlQlAnalyst2012.ItemClick
        mobjController.TlQlAnalyst2012()
    End Sub

    Private Sub mnuTlDashboard_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlDashboard.ItemClick
        mobjController.TlDashboard()
    End Sub

    Private Sub mnuTlImportFromSimply_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlImportFromSimply.ItemClick
        mobjController.TlImportFromSimply()
    End Sub
    Private Sub mnuTlImportFromQuickbooks_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlImportFromQuickBooks.ItemClick
        mobjController.TlImportFromQuickbooks()
    End Sub

    Private Sub mnuTlImportFromApp_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrImportFromApp.ItemClick
        mobjController.TlImportFromApp()
    End Sub

    Private Sub mnuTlImportFromFMPRO_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlImportFromFMPRO.ItemClick
        mobjController.TlImportFromFMPRO()
    End Sub

    ''' <summary>
    ''' The handler name differs from the item it handles (mnuInAgriStability); the binding comes
    ''' from Handles.
    ''' </summary>
    Private Sub mnuTlCaisSupplemental_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuInAgriStability.ItemClick
        mobjController.TlCaisSupplemental()
    End Sub

    Private Sub mnuInAgriStabilityGrades_ItemClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles mnuInAgriStabilityGrades.ItemClick
        mobjController.InAgristabilityCodes()
    End Sub

    Private Sub mnuTlBenchmarking_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuMgBenchmarking.ItemClick
        mobjController.Benchmarking()
    End Sub

    Private Sub mnuTlImportFromBank_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTrImportFromBank.ItemClick
        mobjController.TlImportFromBank()
    End Sub

    Private Sub mnuTlImportFromEmailClient_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlImportFromEmailClient.ItemClick
        mobjController.TlImportFromemailClient()
    End Sub

#End Region

#Region "MenuClicks - Help"

    ''' <summary>
    ''' The toolbar editor gets the English or French image list depending on the current language.
    ''' Menus are refreshed only when the dialog returns OK, so a cancelled edit triggers no
    ''' MenuEnable. Using disposes the dialog afterwards.
    ''' </summary>
    Private Sub mnuTlCustomizeToolbar_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuTlCustomizeToolbar.ItemClick

        Using frmToolbar As New frmToolBarEdit

        If prxLanguage.IsEnglish Then
            frmToolbar.imgToolBar = imgMain
        Else
            frmToolbar.imgToolBar = imgMainFr
        End If
        frmToolbar.ShowDialog()

        If frmToolbar.DialogResult = System.Windows.Forms.DialogResult.OK Then

            MenuEnable()

        End If
        End Using

    End Sub

    Private Sub mnuHpSearch_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuHpSearch.ItemClick
        utlForm.ShowHelpSearch()
    End Sub

    Private Sub mnuHpAbout_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuHpAbout.ItemClick
        mobjController.HpAbout()
    End Sub


    ''' <summary>
    ''' Toolbar twin of mnuHpAbout.
    ''' </summary>
    Private Sub btnAbout_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles btnAbout.ItemClick
        mobjController.HpAbout()
    End Sub

    ''' <summary>
    ''' Has no Handles clause, so it runs only if attached elsewhere with AddHandler.
    ''' </summary>
    Private Sub mnuHpManual_ItemClick(sender As System.Object, e As ItemClickEventArgs)
        utlCmn.LaunchManual()
    End Sub

    Private Sub mnuHpActivate_ItemClick(sender As System.Object, e As ItemClickEventArgs) Handles mnuHpActivate.ItemClick
        ActivateApplication()
    End Sub


    ''' <summary>
    ''' Shared by the Help menu, the observer's iActivate message and ActivateCheck. Only an OK
    ''' result from the activation dialog shows the confirmation message and calls SetDbStuff with
    ''' True, unlike the False used after setup screens.
    ''' </summary>
    Private Sub ActivateApplication()

        If mobjController.HpActivate() = System.Windows.Forms.DialogResult.OK Then

            utlMsg.ShowMessage(-739511361, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            SetDbStuff("", True)
        End If

    End Sub

#End Region

#Region "File Check for Updates"

    ''' <summary>
    ''' Runs on the worker thread, so it only stores the result in mobjCeresUpdate and touches no
    ''' controls; all UI work waits for CheckForUpdatesEnd. When the copy is not activated, or the
    ''' check throws, the field is left as it was.
    ''' </summary>
    Private Sub CheckforUpdatesGo() Handles bwCheckForUpdates.DoWork

        Try

            'do not check for version if we are not activated
            If mgrGXActivation.ActivationMode <> mgrGXStatic.genmActivationMode.NotActivated Then
                mobjCeresUpdate = mgrGXActivation.CheckForUpdate()
            End If

        Catch
            'do nothing users can operate with no activation
        End Try

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork finishes, so it can open forms. Nothing happens when no
    ''' update object was stored.
    ''' </summary>
    Private Sub CheckForUpdatesEnd() Handles bwCheckForUpdates.RunWorkerCompleted

        If Not (mobjCeresUpdate Is Nothing) Then

            Select Case mobjCeresUpdate.Action

                ' The download dialog opens only when InitializeForm accepts the free update URI.
                Case clsCeresUpdate.menmCeresUpdateAction.OfferUpdate


                    Dim frmDownloadUpdate As New frmDownloadUpdate
                    If frmDownloadUpdate.InitializeForm(mobjCeresUpdate.FreeUpdateDownloadURI) Then
                        frmDownloadUpdate.ShowDialog()
                    End If

                ' This branch calls InitializeForm and shows glbError when it returns False; it
                ' makes no ShowDialog call itself. Action values not listed do nothing.
                Case clsCeresUpdate.menmCeresUpdateAction.InformNewVersion

                    Dim frmAnalystAdvertisement As New frmAnalystAdvertisement
                    If frmAnalystAdvertisement.InitializeForm(mobjCeresUpdate) = False Then
                        glbError.ShowError()
                    End If
            End Select

        End If

    End Sub

#End Region

#Region "File Save As..."

    ''' <summary>
    ''' Returns the chosen path, or String.Empty on cancel, which FiSaveAs detects by its length.
    ''' Filter and extension follow the copy type: accountant copies use .agacc and all others
    ''' .agex. OverwritePrompt is off because ValidateSave asks its own overwrite question.
    ''' </summary>
    Private Function GetSaveName() As String
        Using SaveFile As SaveFileDialog = New System.Windows.Forms.SaveFileDialog

            Try

                ' ValidateSave runs on FileOk, before the dialog closes, and can keep it open. The
                ' Finally removes the handler even if ShowDialog throws.
                AddHandler SaveFile.FileOk, AddressOf ValidateSave

                SaveFile.InitialDirectory = prxFinance.LastOpenDirectory

                SaveFile.Title = utlMsg.GetString(13447191, "", "", "")

                If mgrGXSystemSettings.Settings.IsAccountantCopy Then
                    SaveFile.Filter = utlMsg.GetString(-252849693, ".agacc", "", "")
                    SaveFile.DefaultExt = ".agacc"
                Else
                    SaveFile.Filter = utlMsg.GetString(128088430, ".agex", "", "")
                    SaveFile.DefaultExt = ".agex"
                End If

                SaveFile.RestoreDirectory = True

                SaveFile.OverwritePrompt = False

                If SaveFile.ShowDialog() = DialogResult.OK Then
                    Return SaveFile.FileName
                End If
                Return String.Empty

            Finally

                RemoveHandler SaveFile.FileOk, AddressOf ValidateSave

            End Try


        End Using


    End Function

    ''' <summary>
    ''' FileOk handler. It first forces the default extension, then refuses the open database as the
    ''' target, then confirms overwriting any other existing file. DefaultExt is read without its
    ''' leading dot, so with .agex, "x.txt" becomes "x.txt.agex" while "x.agex" is left unchanged.
    ''' </summary>
    Private Sub ValidateSave(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim objSaveDialog As SaveFileDialog
        objSaveDialog = CType(sender, SaveFileDialog)

        If Path.GetExtension(objSaveDialog.FileName).Trim("."c) <> objSaveDialog.DefaultExt Then
            objSaveDialog.FileName = objSaveDialog.FileName & "." & objSaveDialog.DefaultExt
        End If

        ' Setting e.Cancel keeps the dialog open so the user can pick another name; a Yes on the
        ' overwrite question lets the existing file be replaced.
        If objSaveDialog.FileName = prxFinance.LastDatabase Then
            utlMsg.ShowErrorMessage(-781767338, "", "")
            e.Cancel = True
        ElseIf File.Exists(objSaveDialog.FileName) Then
            If utlMsg.ShowConfirmation(-1217408026, objSaveDialog.FileName, "", "") <> DialogResult.Yes Then
                e.Cancel = True
            End If
        End If

        objSaveDialog = Nothing
    End Sub

    ''' <summary>
    ''' The open database is closed before copying, so the copy is taken from the closed file.
    ''' File.Copy may overwrite because ValidateSave has already confirmed. If the copy fails, the
    ''' original is reopened and an error is shown; on success the copy is opened, so work continues
    ''' in the new file.
    ''' </summary>
    Private Sub FiSaveAs()
        Dim strToName As String
        Dim strFromName As String

        strToName = GetSaveName()

        ' A zero length means the dialog was cancelled, and the current database stays open.
        If strToName.Length > 0 Then
            GXCleanUpApplication(True, False)
            strFromName = prxFinance.LastDatabase
            Try
                File.Copy(strFromName, strToName, True)
            Catch ex As Exception
                GXOpenDatabase(strFromName, False, True, True)
                utlMsg.ShowErrorMessage(-724547624, "", "")
                Exit Sub
            End Try
            GXOpenDatabase(strToName, True, True, True)
        End If
    End Sub

    ''' <summary>
    ''' Offers activation only when a database is connected, the copy is not activated, and the
    ''' transaction limit has been passed. VB And evaluates both operands, so the limit is read even
    ''' when the copy is activated.
    ''' </summary>
    Private Sub ActivateCheck()

        'Display the Activation Form if applicable
        If utlGXDatabase.IsConnected Then
            If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated _
            And mgrGXActivation.IsOverTransactionLimitToRequestActivation Then

                ActivateApplication()

            End If
        End If
    End Sub

#End Region

#Region "MainTitleBar"

    ''' <summary>
    ''' Returns at once on a disposed form. The title is the short file name plus the title string
    ''' when connected, or the title string alone when not. The recent-files menu and status bar are
    ''' refreshed with it.
    ''' </summary>
    Public Sub SetMainTitleBar()
        If Me.IsDisposed Then Exit Sub
        If utlGXDatabase.IsConnected Then
            Me.Text = glbConnections.Connection.FileNameShort & " - " & utlMsg.GetString(240779858, "", "", "")
        Else
            Me.Text = utlMsg.GetString(240779858, "", "", "")
        End If
        SetMostRecentFilesMenu()
        SetStatusBar()
    End Sub

#End Region

End Class
