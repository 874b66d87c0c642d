' Keeps the main menu form's status bar, menus and toolbar in step with the open database, its
' application mode and the user's preferences. MenuEnable does the main pass: it rebuilds the
' toolbar from the saved comma-separated button list, sets Enabled and Visible on menu links and
' toolbar buttons, then refreshes the recent-reports list and the GST/PST captions. ToolBarLoad
' hands each new button to SetToolBarButton, which stores it in a named field so that MenuEnable's
' later assignments reach the button now on the toolbar. SetDbStuff runs this pass after a
' database change, and the Closing and Closed handlers shut down in order.
Option Explicit On
Option Strict On

Partial Friend Class frmMainMenu
    Inherits MELRAREN.frmBase

#Region "Routines to handle StatusBar and TitleBar"
    ''' <summary>
    ''' Fills the two status-bar buttons from the current connection and mode. With no connection
    ''' both buttons are emptied and hidden, the same end state that ClearStatusBar produces.
    ''' </summary>
    Private Sub SetStatusBar()
        ' The numeric literal is formatted with a custom pattern that puts a hyphen before its
        ' last two digits, and the result is appended to the localized accountant title.
        btnAbout.Caption = utlMsg.GetString(utlMsgBase.AccountantSync.MainMenuTitleAccountant) & " " & 202603.ToString("####-##")
        If utlGXDatabase.IsConnected Then
            ' The fiscal-year text comes from whichever year the business settings report as
            ' current, so it changes when that setting changes.
            btnFiscalYears.Caption = mgrGXBusinessInformation.Settings.GetCurrentFiscalYear().FiscalYearStringStatusBar
            btnFiscalYears.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
        Else
            btnFiscalYears.Caption = String.Empty
            btnFiscalYears.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If

        If utlGXDatabase.IsConnected Then
            ' Each mode uses its own label. The accountant mode shows the client's dividing date,
            ' and a client with a set date shows the accountant's label. Both use the same stored
            ' DividerDate in short-date ("d") form. A mode that matches no case leaves the button
            ' as it was.
            Select Case mgrGXSystemSettings.Settings.ApplicationMode
                Case Is = mgrGXStatic.genmApplicationMode.Accountant
                    btnYearEnd.Caption = utlMsg.GetString(utlMsgBase.frmMainMenu.ClientDividingDate) & " " & Format(mgrGXSystemSettings.Settings.DividerDate, "d")
                    btnYearEnd.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                Case Is = mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
                    btnYearEnd.Caption = utlMsg.GetString(utlMsgBase.frmMainMenu.AccountantsDividingDate) & " " & Format(mgrGXSystemSettings.Settings.DividerDate, "d")
                    btnYearEnd.Visibility = DevExpress.XtraBars.BarItemVisibility.Always
                ' A client copy without a dividing date has no date to show, so the button is
                ' hidden.
                Case Is = mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
                    btnYearEnd.Caption = String.Empty
                    btnYearEnd.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
            End Select
        Else
            btnYearEnd.Caption = String.Empty
            btnYearEnd.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        End If
    End Sub

    ''' <summary>
    ''' Sets the window title to the bare accountant title without the numeric suffix that
    ''' SetStatusBar adds to the About button, then hides both status-bar buttons.
    ''' </summary>
    Public Sub ClearMainTitleBar()
        Me.Text = utlMsg.GetString(utlMsgBase.AccountantSync.MainMenuTitleAccountant)
        ClearStatusBar()
    End Sub

    ''' <summary>
    ''' Leaves the About button alone and blanks and hides only the two database-dependent buttons.
    ''' </summary>
    Public Sub ClearStatusBar()
        btnFiscalYears.Caption = String.Empty
        btnFiscalYears.Visibility = DevExpress.XtraBars.BarItemVisibility.Never
        btnYearEnd.Caption = String.Empty
        btnYearEnd.Visibility = DevExpress.XtraBars.BarItemVisibility.Never

    End Sub

    ''' <summary>
    ''' Clears the list first so that repeated calls replace the recent-files entries and never add
    ''' to them.
    ''' </summary>
    Private Sub SetMostRecentFilesMenu()
        mnuFiRecentFilesList.Strings.Clear()
        mnuFiRecentFilesList.Strings.AddRange(prxFinance.GetMostRecentlyUsedFiles().ToArray)
    End Sub

#End Region

#Region "Launch Special Directly"

    ''' <summary>
    ''' Public entry point that lets outside code open transaction editing through the form's
    ''' controller, without going through a menu click.
    ''' </summary>
    Public Sub LaunchTransactionEdit()

        mobjController.TrEdit()

    End Sub

    ''' <summary>
    ''' Public entry point for the payroll remittance screen, passed straight to the controller.
    ''' </summary>
    Public Sub LaunchPayrollRemit()

        mobjController.TrPayrollRemit()

    End Sub


#End Region

    ''' <summary>
    ''' Brings every menu and toolbar item in line with the activation mode, application mode and
    ''' preferences. The accountant submenu is set even without a database. Everything else runs
    ''' only while connected, and the items keep their previous state otherwise.
    ''' </summary>
    Public Sub MenuEnable()

        Dim blnAccountantMode As Boolean

        blnAccountantMode = mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode

        subAccountant.Links(0).Visible = blnAccountantMode

        If utlGXDatabase.IsConnected Then
            Dim clsPreferences As New clsGXPreferences
            ' This preferences object is read once here, and the Show flags below all come from
            ' that one read.
            clsPreferences = mgrGXPreferences.Settings()

            ' The toolbar must be rebuilt before the toolbar Enabled and Visible assignments
            ' further down. SetToolBarButton refreshes the mtlb fields only for buttons it has
            ' just added.
            ToolBarLoad()

            Select Case mgrGXActivation.ActivationMode
                ' License mode

            End Select

            ' Exactly one of these three flags is true when ApplicationMode holds one of the three
            ' listed modes.
            Dim blnAC As Boolean = mgrGXSystemSettings.Settings.ApplicationMode = mgrGXStatic.genmApplicationMode.Accountant
            Dim blnCW As Boolean = mgrGXSystemSettings.Settings.ApplicationMode = mgrGXStatic.genmApplicationMode.ClientDividingDateIsSet
            Dim blnCN As Boolean = mgrGXSystemSettings.Settings.ApplicationMode = mgrGXStatic.genmApplicationMode.ClientDividingDateIsNotSet
            ' Whether the current fiscal year is valid, used below to gate opening balances.
            Dim blnCurFyIsValid As Boolean = mgrGXFiscalYears.IsCurrentFirstValid
            Dim bln2HJ As Boolean = mgrGXPreferences.Settings.IsPayrollOn()

            Dim Freq As mgrGXStatic.genmRemittanceCRA = CType(mgrGXPayrollSettings.Settings.RemittanceFrequency, mgrGXStatic.genmRemittanceCRA)
            Dim FreqWCB As mgrGXStatic.genmRemittanceWCB = CType(mgrGXPayrollSettings.Settings.WCBRemittanceFrequency, mgrGXStatic.genmRemittanceWCB)
            Dim blnQC As Boolean = mgrGXBusinessInformation.Settings.Province = "QC"
            ' An accountant's copy can only be created from a client file that has no dividing
            ' date yet. Import and undo need a client file whose dividing date is set.
            mnuFiCreateAccountantsCopy.Enabled = blnCN

            mnuFiImportAccountantsCopy.Enabled = blnCW      ' If this is the Client's copy, make sure importing is enabled
            mnuFiUndoAccountantsCopy.Enabled = blnCW

            ' Opening balances can be edited only when the current fiscal year is valid and the
            ' file is not in accountant mode. For example, a valid year in client mode enables the
            ' item, and a valid year in accountant mode disables it.
            mnuSeOpeningBalances.Enabled = (blnCurFyIsValid And Not blnAC)

            ' The payroll submenu appears only when the payroll preference is on. Its setup,
            ' cheque and remittance items are then disabled in accountant mode.
            subPayroll.Links(0).Visible = bln2HJ
            mnuPaSetup.Enabled = Not blnAC
            mnuPaCheques.Enabled = Not blnAC
            mtlbPaCheques.Enabled = Not blnAC
            mnuPaRemit.Enabled = Not blnAC

            mnuPaRemit.Enabled = Not blnAC
            mnuTxProcessPSTReturn.Enabled = Not blnAC
            mtlbTrProcessPSTReturn.Enabled = Not blnAC
            ' This report button is hidden and disabled only when the business province is exactly
            ' "QC". Any other province value shows it.
            mtlbRpT1163.Visible = Not blnQC
            mtlbRpT1163.Enabled = Not blnQC
            mnuTxProcessGSTReturn.Enabled = Not blnAC
            mtlbTrProcessGSTReturn.Enabled = Not blnAC
            mnuMgBudget.Enabled = Not blnAC
            mtlbTlBudget.Enabled = Not blnAC
            mnuMgCashFlow.Enabled = Not blnAC
            mtlbTlCashflow.Enabled = Not blnAC
            mnuTlBankRec.Enabled = Not blnAC
            mtlbTlBankRec.Enabled = Not blnAC


            mnuSeEnterprises.Links(0).Visible = clsPreferences.ShowEnterprises
            ' One preference drives every capital-asset and CCA item, in the setup menu, the
            ' reports and the toolbar. They are shown or hidden together.
            If clsPreferences.ShowCapitalAssets = True Then
                mnuSeCCASchedule.Links(0).Visible = True
                mtlbRpCCASchedule.Visible = True
                mnuSeCCASchedule.Links(0).Visible = True
                mnuSeCapitalAssets.Links(0).Visible = True
                mtlbRpCapitalAssetSchedule.Visible = True
                mnuSeRptCapitalAssets.Links(0).Visible = True
                Me.mnuSeRptCCA.Links(0).Visible = True
            Else
                mnuSeCCASchedule.Links(0).Visible = False
                mtlbRpCCASchedule.Visible = False
                mnuSeCCASchedule.Links(0).Visible = False
                mnuSeCapitalAssets.Links(0).Visible = False
                mtlbRpCapitalAssetSchedule.Visible = False
                mnuSeRptCapitalAssets.Links(0).Visible = False
                Me.mnuSeRptCCA.Links(0).Visible = False
            End If
            'mtlbTrPointOfSale.Visible and Enabled cannot be set false since it will remain always
            'visible according to accountant's change request. It is being handled as a special case.
            mnuTrPointOfSale.Links(0).Visible = clsPreferences.ShowPOS
            mnuTlBankRec.Links(0).Visible = clsPreferences.ShowBankRec
            mnuTrPrintQueuedInvoices.Links(0).Visible = clsPreferences.ShowPOS
            mnuTrPrintQueuedCheques.Links(0).Visible = clsPreferences.ShowCheques
            mnuTrPrintQueuedStatements.Links(0).Visible = clsPreferences.ShowStatements

            ' The print-queue submenu hides only when all three of its children are hidden. If any
            ' one of cheques, statements or POS is on, it stays visible.
            If clsPreferences.ShowCheques = False AndAlso clsPreferences.ShowStatements = False AndAlso clsPreferences.ShowPOS = False Then
                subTrPrintQueue.Links(0).Visible = False
            Else
                subTrPrintQueue.Links(0).Visible = True
            End If

            mnuTrRptBankRecHistory.Links(0).Visible = clsPreferences.ShowBankRec
            mnuTrRptPurchases.Links(0).Visible = clsPreferences.ShowPSA
            mnuTrRptSales.Links(0).Visible = clsPreferences.ShowPSA

            ' The detailed-inventory preference controls the AgriStability items, the inventory
            ' accounts item and the advanced inventory detail report and button as a group.
            If clsPreferences.ShowDetailedInventory Then
                mnuInAgriStability.Links(0).Visible = True
                mnuInAgriStabilityGrades.Links(0).Visible = True
                mtlbRpInventoryDet.Visible = True
                mnuInInventoryAccounts.Links(0).Visible = True
                mnuInRptAdvInvDetail.Links(0).Visible = True

            Else
                mnuInAgriStability.Links(0).Visible = False
                mnuInAgriStabilityGrades.Links(0).Visible = False
                mtlbRpInventoryDet.Visible = False
                mnuInInventoryAccounts.Links(0).Visible = False
                mnuInRptAdvInvDetail.Links(0).Visible = False
            End If

            ' PST items are shown only for a positive PST rate, so a rate of 0 hides both the PST
            ' return and the PST report. ToolBarLoad and SetMostRecentReportsMenu apply the same
            ' zero-rate test.
            mnuTxProcessPSTReturn.Links(0).Visible = mgrGXBusinessInformation.Settings.PSTRate > 0D
            mnuTxOptMandInvAdj.Links(0).Visible = clsPreferences.ShowOptMandInventory
            mnuTxRptPST.Links(0).Visible = mgrGXBusinessInformation.Settings.PSTRate > 0D
            mnuTxRptCapitalAssets.Links(0).Visible = clsPreferences.ShowCapitalAssets
            mnuTxRptCCA.Links(0).Visible = clsPreferences.ShowCapitalAssets

            ' The management submenu stays visible if any one of its five feature preferences is
            ' on. Each child item below then follows its own preference.
            subManagement.Links(0).Visible = clsPreferences.ShowAssetDepreciation _
                                            OrElse clsPreferences.ShowBudget _
                                            OrElse clsPreferences.ShowCashflow _
                                            OrElse clsPreferences.ShowBenchmarking _
                                            OrElse clsPreferences.ShowFMV
            mnuMgBenchmarking.Links(0).Visible = clsPreferences.ShowBenchmarking
            mnuMgBudget.Links(0).Visible = clsPreferences.ShowBudget
            mnuMgCashFlow.Links(0).Visible = clsPreferences.ShowCashflow
            mnuMgAssetDepreciation.Links(0).Visible = clsPreferences.ShowAssetDepreciation
            mnuMgFairMarketValue.Links(0).Visible = clsPreferences.ShowFMV

            mnuTlLoanCalculator.Links(0).Visible = clsPreferences.ShowLoanCalculator

            subTlExportTo.Links(0).Visible = clsPreferences.ShowDataExport
            subTlImportFrom.Links(0).Visible = clsPreferences.ShowDataImport


            mnuAcRptAdvancedInventoryDetail.Links(0).Visible = clsPreferences.ShowDetailedInventory
            mnuAcRptCapitalAsset.Links(0).Visible = clsPreferences.ShowCapitalAssets
            ' SetGSTPSTNames also rebuilds the recent-reports list, so the list is built twice in
            ' one MenuEnable pass. Both builds clear the list first, so it holds no duplicates.
            SetMostRecentReportsMenu()
            SetGSTPSTNames()


        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the recent-reports menu and the caption-to-report lookup used when an entry is
    ''' picked. Reports whose features are switched off are skipped, so the list can be shorter than
    ''' the stored history.
    ''' </summary>
    Private Sub SetMostRecentReportsMenu()

        Dim strReport As String = String.Empty

        ' Both the visible list and the dictionary are cleared together so that they stay
        ' one-to-one for the entries added below.
        mnuRpRecentReportsList.Strings.Clear()
        mdicRecentReports.Clear()

        For Each eleReport As mgrGXStatic.genmReport In prxFinance.GetMostRecentlyUsedReports
            ' Each report value, cast to Integer, is used as an index into the static report table
            ' to get its display text.
            Dim eleGXReport As clsGXReports = mgrGXStatic.StReports(CInt(eleReport))
            Dim Pref As clsGXPreferences = mgrGXPreferences.Settings()
            ' With Select Case True, only the first case whose condition holds is checked. A
            ' report in none of these groups is always listed.
            Select Case True
                Case eleReport = mgrGXStatic.genmReport.PSTReport
                    ' A zero PST rate means the PST report is dropped, in line with the PST menu
                    ' items hidden in MenuEnable.
                    If mgrGXBusinessInformation.Settings.PSTRate = 0D Then
                        Continue For
                    End If
                Case (eleReport = mgrGXStatic.genmReport.CapitalAssetSchedule _
                      OrElse eleReport = mgrGXStatic.genmReport.CCASchedule)
                    If Not Pref.ShowCapitalAssets Then
                        Continue For
                    End If
                Case (eleReport = mgrGXStatic.genmReport.EmployeeEarningsDeductions _
                      OrElse eleReport = mgrGXStatic.genmReport.EmployeeListing _
                      OrElse eleReport = mgrGXStatic.genmReport.EmployeeYearToDate _
                      OrElse eleReport = mgrGXStatic.genmReport.PayrollSetupDetails _
                      OrElse eleReport = mgrGXStatic.genmReport.Remittance _
                      OrElse eleReport = mgrGXStatic.genmReport.T4 _
                      OrElse eleReport = mgrGXStatic.genmReport.RL1)
                    ' All of these payroll-related reports, including the T4 and RL1 slips,
                    ' disappear from the list when payroll is off.
                    If Not Pref.IsPayrollOn() Then
                        Continue For
                    End If
                Case eleReport = mgrGXStatic.genmReport.AdvancedInventoryDetail
                    If Not Pref.ShowDetailedInventory Then
                        Continue For
                    End If
                Case (eleReport = mgrGXStatic.genmReport.Purchases _
                      OrElse eleReport = mgrGXStatic.genmReport.Sales)
                    If Not Pref.ShowPSA Then
                        Continue For
                    End If
            End Select
            ' The preferences object is only used by the filtering block above, so it is released
            ' before the caption is built.
            Pref = Nothing
            Select Case True
                ' GST and PST reports take their captions from localized menu strings, not from
                ' the report table, so that they match the tax menu wording. An ellipsis is
                ' appended to every caption.
                Case eleReport = mgrGXStatic.genmReport.GSTReport
                    strReport = utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTxRptGSTReport) & "..."
                Case eleReport = mgrGXStatic.genmReport.PSTReport
                    strReport = utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTxRptPSTReport) & "..."
                Case Else
                    strReport = eleGXReport.Text & "..."
            End Select
            mnuRpRecentReportsList.Strings.Add(strReport)
            ' The caption is the key for finding the report when an entry is picked; a repeated
            ' caption maps to the last report listed with it.
            mdicRecentReports(strReport) = eleReport
        Next

    End Sub

    ''' <summary>
    ''' Reapplies the localized GST and PST captions to the tax menu items and toolbar tooltips,
    ''' then refreshes the recent-reports list so that its GST/PST entries use the same wording.
    ''' </summary>
    Private Sub SetGSTPSTNames()

        With Me
            .mnuTxProcessGSTReturn.Caption = utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTrProcessGSTReturn)
            .mnuTxProcessPSTReturn.Caption = utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTrProcessPSTReturn)
            .mnuTxRptGST.Caption = utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTxRptGSTReport) & "..."
            .mnuTxRptPST.Caption = utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTxRptPSTReport) & "..."
            ' Tooltips drop the menu accelerator ampersand and the trailing ellipsis from the menu
            ' text. For example, "&Process...Return..." would become "ProcessReturn", because
            ' every "..." is removed and not just the last one.
            .mtlbTrProcessGSTReturn.ToolTipText = Replace(Replace(utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTrProcessGSTReturn), "&", String.Empty), "...", String.Empty)
            .mtlbTrProcessPSTReturn.ToolTipText = Replace(Replace(utlMsg.GetString(utlMsgBase.frmMainMenu.mnuTrProcessPSTReturn), "&", String.Empty), "...", String.Empty)
            SetMostRecentReportsMenu()
        End With
    End Sub

    ''' <summary>
    ''' Closed fires after Closing, so the backup check and unregister step in BaseForm_Closing
    ''' still run against an open database before it is closed here.
    ''' </summary>
    Private Sub MainMenu_Closed(sender As Object, e As System.EventArgs) Handles Me.Closed
        GXCloseDatabase()
    End Sub

    ''' <summary>
    ''' Non-English sessions switch the toolbar to the alternate image list. Because button IDs are
    ''' used directly as image indexes, both lists must keep images at the same positions.
    ''' </summary>
    Private Sub SetLanguage()
        If Not prxLanguage.IsEnglish Then
            Me.tlbMain.ImageList = imgMainFr
        End If

    End Sub

    ''' <summary>
    ''' Runs before the form closes. It checks the backup first, then unregisters, then saves the
    ''' window position for the next launch.
    ''' </summary>
    Private Sub BaseForm_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        GXCheckBackup()
        Unregister()
        utlForm.SetPosition(Me)
    End Sub

    ''' <summary>
    ''' Refreshes the form after a database is opened or changed. Nothing runs if the form has
    ''' already been disposed, because MenuEnable would touch its controls.
    ''' </summary>
    Private Sub SetDbStuff(Optional ByVal strFileName As String = "", Optional ByVal blnShowDashboard As Boolean = True)
        If Not Me.IsDisposed Then
            MenuEnable()
            SetMainTitleBar()
            ' With the default empty file name the tip check is skipped. An accountant's copy
            ' (".agacc") shows a tip that includes the dividing date in short-date form.
            If strFileName <> String.Empty AndAlso utlCmn.GetExtension(strFileName) = ".agacc" Then
                mgrGXTip.Show(utlMsgBase.Tips.TipAccountCopyOpen, mgrGXSystemSettings.Settings.DividerDate.ToShortDateString)
            End If

            ' The dashboard opens only when the caller allows it, a database is connected and the
            ' startup-screen preference is on. The connection is checked again here because
            ' MenuEnable does not fail when it is missing.
            If blnShowDashboard _
            AndAlso utlGXDatabase.IsConnected() _
            AndAlso mgrGXPreferences.Settings.ShowStartupScreen Then
                mobjController.TlDashboard()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Rebuilds the main toolbar from the saved button ID list. Fixed IDs and IDs whose feature is
    ''' switched off are skipped, and each remaining ID becomes a button whose image index equals
    ''' that ID.
    ''' </summary>
    Private Sub ToolBarLoad()
        Dim tbbButton As ToolBarButton

        Dim sToolBarButtons() As String
        Try
            'Prevent flickering while MenuEnable fires multiple times
            utlCmn.RefreshOff(Me)
            ' The old buttons are cleared first, so every call produces a fresh set in the saved
            ' order.
            tlbMain.Buttons.Clear()
            sToolBarButtons = ToolBarSettings()
            ' An empty saved setting splits into a single empty element, so a blank first entry
            ' means no buttons and leaves the toolbar hidden.
            If sToolBarButtons(0) <> String.Empty Then
                For intCtr As Integer = 0 To UBound(sToolBarButtons)
                    ' CInt throws on a non-numeric entry. The Finally block still turns redrawing
                    ' back on before the exception leaves this method.
                    Select Case CInt(sToolBarButtons(intCtr))
                        ' These IDs are never added as toolbar buttons, whatever the saved list
                        ' holds.
                        Case 46, 16, 25, 23, 24
                        Case Else
                            Dim Pref As clsGXPreferences = mgrGXPreferences.Settings
                            ' Each feature check here matches the visibility rule MenuEnable uses
                            ' for the matching menu item. For example, ID TrPrintQueuedInvoices
                            ' follows ShowPOS, just like its menu link does.
                            Select Case CInt(sToolBarButtons(intCtr))
                                Case mgrGXStaticMenuItems.genmButtonID.PaBudget
                                    If Not Pref.ShowBudget Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.PaCashFlow
                                    If Not Pref.ShowCashflow Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.TrPointOfSale
                                    If Not Pref.ShowPOS Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.TrProcessPSTReturn
                                    If mgrGXBusinessInformation.Settings.PSTRate = 0D Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.TlBankReconciliation
                                    If Not Pref.ShowBankRec Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.TrPrintQueuedCheques
                                    If Not Pref.ShowCheques Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.TrPrintQueuedInvoices
                                    If Not Pref.ShowPOS Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.TrPrintQueuedStatements
                                    If Not Pref.ShowStatements Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.RpCapitalAssetSchedule
                                    If Not Pref.ShowCapitalAssets Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.RpCCASchedule
                                    If Not Pref.ShowCapitalAssets Then
                                        Continue For
                                    End If
                                Case mgrGXStaticMenuItems.genmButtonID.TlExportToCaseWare
                                    If Not Pref.ShowDataExport Then
                                        Continue For
                                    End If

                                Case mgrGXStaticMenuItems.genmButtonID.TlExportToFieldMaster
                                    If Not Pref.ShowDataExport Then
                                        Continue For
                                    End If

                                Case mgrGXStaticMenuItems.genmButtonID.TlLoanCalculator
                                    If Not Pref.ShowLoanCalculator Then
                                        Continue For
                                    End If

                                Case mgrGXStaticMenuItems.genmButtonID.TrPayPayroll
                                    If Not Pref.IsPayrollOn() Then
                                        Continue For
                                    End If

                                Case mgrGXStaticMenuItems.genmButtonID.TlMaFinancialRatios
                                    If Not Pref.ShowBenchmarking Then
                                        Continue For
                                    End If

                            End Select
                            ' Only buttons that pass the filter reach this point. Continue For
                            ' skips both the creation and the field assignment.
                            tbbButton = New ToolBarButton()
                            tbbButton.ImageIndex = CInt(sToolBarButtons(intCtr))
                            tlbMain.Buttons.Add(tbbButton)
                            SetToolBarButton(tbbButton)
                    End Select


                Next intCtr
            End If
            ' Both conditions are evaluated. The toolbar shows only when the user has not hidden
            ' it and the saved list is not blank.
            If prxFinance.ToolbarHidden = False And sToolBarButtons(0) <> String.Empty Then
                tlbMain.Visible = True
            Else
                tlbMain.Visible = False
            End If

            SetToolbarTips()
        Catch ex As Exception
            Throw ex
        Finally
            ' Runs on both success and failure so that the form never stays with redrawing
            ' switched off.
            utlCmn.RefreshOn(Me)
        End Try
    End Sub

    ''' <summary>
    ''' Stores each newly created button in the form field for its ID, so later code such as
    ''' MenuEnable can enable or hide that button. For example, ID 9 becomes mtlbPaCheques. The
    ''' listed IDs with no field are deliberately left unassigned.
    ''' </summary>
    Private Sub SetToolBarButton(ByVal btn As ToolBarButton)

        Select Case btn.ImageIndex
            Case 0 : mtlbFiNew = btn
            Case 1 : mtlbFiOpen = btn
            Case 2 : mtlbFiSaveAs = btn
            Case 3 : mtlbFiSaveSnapshot = btn
            Case 5 : mtlbSeChartOfAccounts = btn
            Case 31 : mtlbSeContacts = btn
            Case 6 : mtlbTrEnter = btn
            Case 7 : mtlbTrGeneralJournal = btn
            Case 8 : mtlbTrPointOfSale = btn
            Case 50 : mtlbTrInventoryAdj = btn
            Case 10 : mtlbTrProcessGSTReturn = btn
            Case 11 : mtlbTrProcessPSTReturn = btn
            Case 9 : mtlbPaCheques = btn
            Case 27 : mtlbTrPrintQueuedCheques = btn
            Case 28 : mtlbTrPrintQueuedInvoices = btn
            Case 29 : mtlbTrPrintQueuedStatements = btn
            Case 53 : mtlbTrEdit = btn
            Case 33 : mtlbRpIncomeExpense = btn
            Case 32 : mtlbRpBalanceSheet = btn
            Case 34 : mtlbRpNetWorth = btn
            Case 45 : mtlbRpT2042 = btn
            Case 36 : mtlbRpTrialBalance = btn
            Case 42 : mtlbRpTransactions = btn
            Case 43 : mtlbRpGeneralLedger = btn
            Case 35 : mtlbRpChartOfAccounts = btn
            Case 40 : mtlbRpRcReceivables = btn
            Case 41 : mtlbRpPsPayables = btn
            Case 47 : mtlbRpCCASchedule = btn
            Case 37 : mtlbRpCapitalAssetSchedule = btn
            Case 44 : mtlbRpBank = btn
            Case 38 : mtlbRpInventory = btn
            Case 51 : mtlbRpInventoryDet = btn
            Case 39 : mtlbRpLoan = btn
            Case 49 : mtlbRpT1163 = btn
            Case 48 : mtlbRpCashReconciliation = btn
            Case 14 : mtlbTlBudget = btn
            Case 15 : mtlbTlCashflow = btn
            Case 16 : mtlbTlTaxForcaster = btn
            Case 25 : mtlbTlQlCalculator = btn
            Case 17 : mtlbTlLoanCalculator = btn
            Case 18 : mtlbTlMaFinancialRatios = btn
            Case 13 : mtlbTlBankRec = btn
            Case 22 : mtlbTlExportToCaseWare = btn
            Case 21 : mtlbTlExportToFieldMaster = btn
            Case 23 : mtlbTlQlFieldMaster = btn
            Case 52 : mtlbTlDashboard = btn
            Case 4 : mtlbFiBackup = btn
            Case 24 : mtlbHpContents = btn
            Case 12, 19, 20, 26, 30, 46
        End Select

    End Sub

    ''' <summary>
    ''' Returns the saved toolbar setting split into ID strings, for example "5,6,7" gives "5", "6"
    ''' and "7". An empty setting gives a one-element array holding an empty string, never an empty
    ''' array.
    ''' </summary>
    Private Function ToolBarSettings() As String()
        Dim sToolBarButtons() As String
        Dim sDetails As String
        Dim cDelimiters As Char() = ",".ToCharArray

        sToolBarButtons = Nothing
        sDetails = prxFinance.ToolbarButtons
        ' It splits on every comma, so each entry gets its own element.
        sToolBarButtons = sDetails.Split(cDelimiters)
        Return sToolBarButtons
    End Function

    ''' <summary>
    ''' Opens the restore dialog only when it initializes successfully and disposes it once it
    ''' closes. If initialization fails, the recorded error is shown instead.
    ''' </summary>
    Private Sub FiRestore()

        Dim frmDbRestoreFile As New frmDbRestoreFile

        If frmDbRestoreFile.InitializeForm() Then

            frmDbRestoreFile.ShowDialog()
            frmDbRestoreFile.Dispose()

        Else
            frmDbRestoreFile = Nothing
            glbError.ShowError()
        End If

    End Sub

#Region "Chart Report"


    ''' <summary>
    ''' Shows the given form modally and passes its DialogResult back to the caller.
    ''' </summary>
    Private Function ShowDialogForm(ByVal frmNewDialog As Form) As DialogResult
        Return frmNewDialog.ShowDialog
    End Function

#End Region

End Class
