' Routes main-menu commands to the application's screens. Each handler builds the matching form
' and opens it in one of three ways: as a modal dialog, as a single-instance MDI child of the main
' form, or as a multi-instance MDI child. Many handlers first call CloseAllForms or CloseSomeForms
' and go on only when every conflicting window has really closed, because a child form can refuse
' to close. The main form must be assigned through MainMenu before any handler runs, since the
' helpers enumerate its MdiChildren. Shared fields track the report console, one non-MDI form and
' the registered report viewers, so the close helpers can reach windows outside the MDI list.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Friend Class glbController

    ''' <summary>
    ''' Holds the viewers added by RegisterReportViewer. CloseNonMdiForms closes the untagged ones
    ''' and then replaces the list with an empty one.
    ''' </summary>
    Private Shared malReportViewers As ArrayList = New ArrayList

    ''' <summary>
    ''' Shared so ShowReportConsole can reuse one console across calls. A console that is no longer
    ''' visible is treated as gone and replaced.
    ''' </summary>
    Public Shared mfrmReportConsole As frmReportConsole
    ''' <summary>
    ''' Non-MDI form closed by CloseNonMdiForms and checked by AreNonMdiFormsOpen, where it counts
    ''' as open only while it is visible.
    ''' </summary>
    Public Shared mfrmCais As Form

    ''' <summary>
    ''' Parent of every MDI child opened here. All the helpers dereference it, so it must be set
    ''' through MainMenu first.
    ''' </summary>
    Private mfrmNewMainForm As frmMainMenu

    ''' <summary>
    ''' Declared WithEvents so that its Closed event can clear this field, which tells TlDashboard
    ''' to build a new dashboard.
    ''' </summary>
    Private WithEvents mfrmNewStartup As frmDashboard


#Region "properties"
    Public WriteOnly Property MainMenu() As frmMainMenu
        Set(ByVal Value As frmMainMenu)
            mfrmNewMainForm = Value
        End Set
    End Property
#End Region

#Region "events"
    Friend Sub mfrmNewStartup_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles mfrmNewStartup.Closed
        ' Clearing the reference makes the next TlDashboard call create a fresh dashboard instead
        ' of bringing a closed one to the front.
        mfrmNewStartup = Nothing
    End Sub
#End Region

#Region "File Menu"

    Friend Sub FiSaveSnapshot()

        mgrGXTip.Show(utlMsgBase.Tips.TipUsingFileSaveSnapshot, "")
        utlGXDatabase.SnapshotSave()

    End Sub

    Friend Sub FiRevertToSnapshot(ByVal strDateFileName As String)

        ' The revert replaces the database under any open screens, so it runs only when every
        ' window has closed. If one refuses to close, nothing is reverted.
        If CloseAllForms() = True Then
            utlGXDatabase.SnapshotRevert(strDateFileName)
        End If

    End Sub

    Friend Sub FiBackup()

        ScreensLaunchDialog(New frmDbBackupFile)

    End Sub


    '****************************************************************************************
    ' Module/Function: FiRestore
    '
    ' Description: Restores a database backup.
    '****************************************************************************************
    Friend Sub FiRestore()
        If CloseAllForms() Then
            ScreensLaunchDialog(New frmDbRestoreFile)
            ' Menu availability and the title bar are recomputed after the restore dialog returns,
            ' so they match the restored database.
            mfrmNewMainForm.MenuEnable()
            mfrmNewMainForm.SetMainTitleBar()
        End If
    End Sub

    Friend Sub FiRebuild()

        If CloseAllForms() = True Then
            ScreensLaunchDialog(New frmDbRebuild)
        End If

    End Sub

    Friend Sub FiExit()
        mfrmNewMainForm.Close()
    End Sub

    Friend Sub FiCreateAccountantsCopy()
        If CloseAllForms() Then
            ScreensLaunchDialog(New frmGXCreateAccountantCopy)
        End If
    End Sub

    Friend Sub mnuFiImportAccountantsCopy()
        If CloseAllForms() Then
            ScreensLaunchDialog(New frmGXSyncAccountantCopy)
        End If
    End Sub

    Friend Sub mnuFiUndoAccountantsCopy()
        If CloseAllForms() Then
            ScreensLaunchDialog(New frmGXUndoAccountantsCopy)
        End If
    End Sub

#End Region

#Region "Setup Menu"

    Friend Sub SeBusinessInformation()
        Dim frmTemp As frmGXBusinessInformation

        If CloseAllForms() = True Then
            frmTemp = New frmGXBusinessInformation()
            ShowDialogForm(frmTemp)
            ' MenuEnable runs after the dialog returns so the menu reflects whatever was saved in
            ' it.
            mfrmNewMainForm.MenuEnable()
        End If


    End Sub

    Friend Sub SeFiscalYears()
        Dim frmTemp As frmGXFiscalYears

        If CloseAllForms() = True Then
            frmTemp = New frmGXFiscalYears
            ShowDialogForm(frmTemp)
            mfrmNewMainForm.MenuEnable()
        End If

    End Sub

    Friend Sub SeEnterprises()

        Dim frmEnterprises As New frmGXEnterpriseList
        ' If a child with the same Name is already open, ShowSingleChildForm activates that one
        ' and this new instance is never shown.
        ShowSingleChildForm(frmEnterprises)

    End Sub

    Friend Sub SeChartOfAccounts()

        If CloseAllForms() = True Then
            Dim frmTemp As New frmGXAccountList
            frmTemp.ShowDialog()
        End If

    End Sub


#Region "This region was for inventory; tempora non necessatis"
    Friend Sub InInventoryIncExpSetup()

        If CloseAllForms() = True Then
            Dim frmInventoryIncExpSetup As New frmInventoryIncExpSetup
            ' When InitializeForm returns False, glbError.ShowError reports the failure and the
            ' dialog is not opened.
            If Not frmInventoryIncExpSetup.InitializeForm() Then
                glbError.ShowError()
            Else
                frmInventoryIncExpSetup.ShowDialog()
            End If
        End If

    End Sub

    Friend Sub InInventoryAccounts()
        If CloseAllForms() = True Then
            Dim frmInventorySetup As New frmInventorySetup
            If Not frmInventorySetup.InitializeForm Then
                glbError.ShowError()
            Else
                frmInventorySetup.ShowDialog()
            End If
        End If
    End Sub
#End Region

    Friend Sub InInventoryDetail()
        Dim frmInventoryDetail As New frmInventoryDetailEdit
        If Not frmInventoryDetail.InitializeForm Then
            glbError.ShowError()
            Exit Sub
        End If
        frmInventoryDetail.ShowDialog()
    End Sub

    Friend Sub SeContacts()

        Dim frmContacts As New frmContactList()
        ShowSingleChildForm(frmContacts)

    End Sub

    Friend Sub SeOpeningBalances()

        If CloseAllForms() Then
            Dim frmTemp As Form = New Form ' Dummy initialization to avoid compiler warning
            frmTemp = New frmOpeningBalances
            frmTemp.ShowDialog()
        End If

    End Sub

    Friend Sub SeCapitalAssets()

        Using frmTemp As New frmCapitalAssetSetup()
            ' The form must implement IAEForm or this CType throws InvalidCastException.
            ' ScreensLaunchDialog disposes the form after the dialog, and Using disposes it again
            ' on exit.
            ScreensLaunchDialog(CType(frmTemp, IAEForm))
        End Using

    End Sub

    Friend Sub SeCCASchedule()

        Dim frmTemp As New frmCapitalCostAllowanceSetup()
        ShowSingleChildForm(frmTemp)

    End Sub
    Friend Sub SePaSetup()

        Dim frmTemp As New frmPayrollWizard
        ' An upper bound of 4 gives five slots, indexes 0 to 4, one for each form name below.
        Dim iasBadChildren(4) As String

        iasBadChildren(0) = "frmPayrollEntry"
        iasBadChildren(1) = "frmPayrollRemit"
        iasBadChildren(2) = "frmDeductionEdit"
        iasBadChildren(3) = "frmBenefitEdit"
        iasBadChildren(4) = "frmPayTypeEdit"

        ' The wizard opens only after every listed payroll screen has closed. If one refuses,
        ' CloseSomeForms returns False and nothing opens.
        If CloseSomeForms(iasBadChildren) = True Then
            ShowSingleChildForm(frmTemp)
        End If

    End Sub

    Public Sub SeFairMarketValue()
        Dim frmChild As frmFairMarketValue
        Dim frmTemp As Form = New Form
        Dim blnOpen As Boolean = False

        ' Unlike ShowSingleChildForm, the loop keeps going after a match, so every child with this
        ' name is activated. A new form is built only when none matched.
        For Each frmTemp In mfrmNewMainForm.MdiChildren
            If frmTemp.Name = "frmFairMarketValue" Then
                frmTemp.Activate()
                blnOpen = True
            End If
        Next frmTemp

        If Not blnOpen Then
            frmChild = New frmFairMarketValue
            ' Here SetFormProperties runs before InitializeForm, whereas ShowForm calls it only
            ' after initialization succeeds.
            utlForm.SetFormProperties(frmChild, mfrmNewMainForm)
            If Not frmChild.InitializeForm() Then
                glbError.ShowError()
            Else
                frmChild.Show()
            End If
        End If
    End Sub

    Friend Sub SeOptMandInvAdj()
        Dim frmTemp As New frmOptionalMandatoryInventoryAdjustments
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub SePreferences()
        Dim frmTemp As New frmGXPreferences
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TrCommodities()
        ' All three conditions must hold: commodity transactions shown, benchmarking shown, and
        ' the application not in Accountant mode. Otherwise the command does nothing.
        If mgrGXPreferences.Settings.ShowTransactionsCommodities _
        And mgrGXPreferences.Settings.ShowBenchmarking = True _
        AndAlso mgrGXSystemSettings.Settings.ApplicationMode <> mgrGXStatic.genmApplicationMode.Accountant Then

            Dim frmTemp As New frmCommodityDetailEdit

            ' The dialog opens only when InitializeFormMostRecent returns True. A False result
            ' shows no error here.
            If frmTemp.InitializeFormMostRecent() = True Then
                ShowDialogForm(frmTemp)
            End If
        End If
    End Sub

    Friend Sub TrEnter()

        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor

        Dim frmTransEdit As New frmTransactionEdit

        frmTransEdit.InitializeForm()
        ' A multi-instance child: an existing transaction window is activated and a tip shown, but
        ' a new window still opens.
        ShowMultiChildForm(frmTransEdit)

    End Sub


    Friend Sub TrGeneralJournal()

        Dim frmTemp As New frmGXGeneralJournal

        frmTemp.InitializeForm()
        ShowMultiChildForm(frmTemp)

    End Sub

    Friend Sub TrPointOfSale()

        Dim frmTemp As New frmTransactionPointOfSale

        frmTemp.InitializeForm()
        ShowMultiChildForm(frmTemp)

    End Sub


    Public Sub TrInventoryAdj()
        Dim frmInventoryAdj As New frmInventoryAdj
        ShowSingleChildForm(frmInventoryAdj)
    End Sub

    Friend Sub TrEdit()

        Dim frmTransactionHistory As New frmGXTransactionHistory
        ShowSingleChildForm(frmTransactionHistory)

    End Sub

    Friend Sub TrProcessTaxReturn(ByVal intTaxRemitType As mgrGXStatic.genmTaxRemittanceType)

        Dim frmTransRemit As frmTransactionsProcessTax

        For Each frmChild As Form In mfrmNewMainForm.MdiChildren
            ' The tag is "TrProcess" followed by the remittance type's enum name. This allows one
            ' window per type: an open window for the same type is activated, while a window for a
            ' different type does not block a new one.
            If CStr(frmChild.Tag) = "TrProcess" & intTaxRemitType.ToString Then
                frmChild.Activate()
                Exit Sub
            End If
        Next frmChild

        frmTransRemit = New frmTransactionsProcessTax
        frmTransRemit.Tag = "TrProcess" & intTaxRemitType.ToString
        utlForm.SetFormProperties(frmTransRemit, mfrmNewMainForm)

        ' If initialization fails, the form is not shown and, unlike ShowForm, no error is
        ' displayed.
        If frmTransRemit.InitializeForm(intTaxRemitType) Then
            frmTransRemit.Show()
        End If

    End Sub
    Friend Sub TrPayroll()


        Dim frmTemp As New frmPayrollEntry
        ' Payroll entry cannot be open alongside the payroll wizard or the editors for pay types,
        ' deductions, benefits or employee profiles, so these are closed first.
        Dim iasBadChildren(4) As String
        iasBadChildren(0) = "frmPayrollWizard"
        iasBadChildren(1) = "frmPayTypeEdit"
        iasBadChildren(2) = "frmDeductionEdit"
        iasBadChildren(3) = "frmBenefitEdit"
        iasBadChildren(4) = "frmEmployeeProfileEdit"

        If CloseSomeForms(iasBadChildren) = True Then
            ShowSingleChildForm(frmTemp)
        End If

    End Sub

    Friend Sub TrPayrollRemit()

        Dim frmTemp As New frmPayrollRemit
        ' Uses the same conflict list as TrPayroll.
        Dim iasBadChildren(4) As String
        iasBadChildren(0) = "frmPayrollWizard"
        iasBadChildren(1) = "frmPayTypeEdit"
        iasBadChildren(2) = "frmDeductionEdit"
        iasBadChildren(3) = "frmBenefitEdit"
        iasBadChildren(4) = "frmEmployeeProfileEdit"

        If CloseSomeForms(iasBadChildren) = True Then
            ShowSingleChildForm(frmTemp)

        End If


    End Sub

    Friend Sub TrPrintQueuedCheques()

        Dim frmTemp As New frmGXChequePrint
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TrPrintQueuedInvoices()

        Dim frmTemp As New frmGXInvoicePrint
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TrPrintQueuedStatements()

        Dim frmTemp As New frmGXStatementPrint
        ShowSingleChildForm(frmTemp)

    End Sub

#End Region

#Region "Tools Menu"

    Friend Sub TlBudget()

        Dim frmTemp As New frmBudget
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TlCashflow()

        Dim frmTemp As New frmCashFlowSelect
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TlMaAssetDepreciation()

        Dim frmTemp As New frmAssetDepreciation
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TlBankRec()

        Dim frmTemp As New frmGXBankReconcilliation
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TlExportToCaseWare()

        Dim frmTemp As New frmCaseWareExport
        ' Opened modally without calling InitializeForm first.
        frmTemp.ShowDialog()

    End Sub
    Friend Sub TlExportToDrill()

        Dim frmTemp As New frmDrillExport
        frmTemp.ShowDialog()

    End Sub

    Friend Sub TlExportToFieldMaster()

        Dim frmTemp As New frmFMProFixedCostExport
        frmTemp.ShowDialog()

    End Sub

    Friend Sub TlExportToEagle()

        Dim frmTemp As New frmEagleExport
        If Not frmTemp.InitializeForm Then
            glbError.ShowError()
        Else
            frmTemp.ShowDialog()
        End If

    End Sub

    Friend Sub TlImportFromSimply()

        With New frmCompetitorWizard
            ' Mode must be set before ShowDialog, because it selects which import source the
            ' wizard handles.
            .Mode = frmCompetitorWizard.enmMode.intSimply
            .ShowDialog()
        End With

    End Sub

    Friend Sub TlImportFromQuickbooks()

        With New frmCompetitorWizard
            .Mode = frmCompetitorWizard.enmMode.intQuickbooks
            .ShowDialog()
        End With

    End Sub

    Friend Sub TlImportFromemailClient()
        Dim oForm As New frmEmailContactsWizard
        oForm.ShowDialog()
    End Sub

    Friend Sub TlImportFromApp()
        Dim oForm As New frmAnalystAppImport
        oForm.ShowDialog()
    End Sub

    Friend Sub TlImportFromFMPRO()
        Dim oForm As New frmFMPro
        oForm.ShowDialog()
    End Sub

    Friend Sub TlImportFromBank()
        ShowSingleChildForm(New frmTransactionImport)
    End Sub

    Friend Sub Benchmarking()

        Dim frmTemp As New frmBenchmarking
        ShowSingleChildForm(frmTemp)

    End Sub

    Friend Sub TlQlAnalyst2012()

        utlForm.MainMenuAnalyst2012()

    End Sub


    Friend Sub TlCaisSupplemental()
        ' The wait cursor is set before the form is built and initialized inside
        ' ShowSingleChildForm.
        Cursor.Current = Cursors.WaitCursor
        ShowSingleChildForm(New frmCAIS)

    End Sub

    Friend Sub InAgristabilityCodes()


        Dim frmTemp As New frmAgriStabilityCommodityList
        ShowSingleChildForm(frmTemp)


    End Sub

#End Region

#Region "Dashboard Menu"

    Friend Sub TlDashboard()

        ' The dashboard is reused while it is open. After its Closed event clears the field, a new
        ' one is built.
        If mfrmNewStartup Is Nothing Then
            mfrmNewStartup = New frmDashboard
            ShowSingleChildForm(mfrmNewStartup)
        Else
            mfrmNewStartup.BringToFront()
        End If
        ' RefreshData runs on both paths, so a reused dashboard also shows current figures.
        mfrmNewStartup.RefreshData()

    End Sub


#End Region

#Region "Help Menu"

    Friend Sub HpAbout()

        Dim frmTemp As New frmAbout
        frmTemp.ShowDialog()

    End Sub

    Friend Function HpActivate() As DialogResult

        Dim rtn As DialogResult
        Dim blnNormal As Boolean = True ' Register by normal means (serial number)
        'Register by normal form means (serial number) or phone
        Do
            ' Reset on each pass so a form that fails InitializeForm ends the loop with Cancel
            ' instead of repeating the last result.
            rtn = DialogResult.Cancel
            If blnNormal Then
                Dim frmTemp As New frmRegister
                If frmTemp.InitializeForm Then
                    rtn = frmTemp.ShowDialog
                End If
            Else
                Dim frmTemp As New frmRegisterPhone
                If frmTemp.InitializeForm Then
                    rtn = frmTemp.ShowDialog
                End If
            End If
            ' A Retry from either form switches to the other: Retry on the serial-number form
            ' opens the phone form, and Retry there goes back. Any other result ends the loop and
            ' is returned.
            If rtn = DialogResult.Retry Then
                blnNormal = Not blnNormal
            End If
        Loop Until rtn <> DialogResult.Retry

        Return rtn

    End Function

#End Region

#Region "Accountant Menu"


    Friend Sub ACImportClientFile()

        ScreensLaunchDialog(New frmGXImportClientCopy)

    End Sub

    Friend Sub mnuACExportClientFile()
        ScreensLaunchDialog(New frmGXExportClientCopy)
    End Sub

    Friend Sub mnuACAccountantNotes()
        ScreensLaunchDialog(New frmGXAccountantNotes)
    End Sub
#End Region

#Region "Utility Functions"


    ''' <summary>
    ''' Opens an IAEForm modally only when InitializeForm succeeds, and reports the error otherwise.
    ''' </summary>
    Private Sub ScreensLaunchDialog(ByVal frm As IAEForm)

        If Not frm.InitializeForm Then
            frm = Nothing
            glbError.ShowError()
        Else
            CType(frm, Form).ShowDialog()
            ' Disposed right after the modal dialog, because closing a form shown with ShowDialog
            ' does not dispose it.
            CType(frm, Form).Dispose()
        End If

    End Sub
    Private Function ShowDialogForm(ByVal frmNewDialog As Form) As DialogResult

        Return frmNewDialog.ShowDialog

    End Function


    ''' <summary>
    ''' Matches by Name, not by type or reference. If a child with the same Name exists, it is
    ''' activated and frmNewChild is left unshown. Otherwise ShowForm initializes and shows it.
    ''' </summary>
    Private Sub ShowSingleChildForm(ByVal frmNewChild As Form)

        Dim frmTemp As Form

        For Each frmTemp In mfrmNewMainForm.MdiChildren
            If frmTemp.Name = frmNewChild.Name Then
                frmTemp.Activate()
                Exit Sub
            End If
        Next frmTemp

        ShowForm(frmNewChild)

    End Sub

    Private Sub ShowMultiChildForm(ByVal frmNewChild As Form)

        ' Can have multiple instance of this form displayed
        ' Check if we already have one open and warn user
        Dim frmTemp As Form = New Form
        Dim blnOpen As Boolean = False

        ' Every match is activated, and the flag only decides whether a tip appears. The new form
        ' is always shown afterwards.
        For Each frmTemp In mfrmNewMainForm.MdiChildren
            If frmTemp.Name = frmNewChild.Name Then
                frmTemp.Activate()
                blnOpen = True
            End If
        Next frmTemp

        If blnOpen Then
            ' The tip is chosen by form name. Names not listed here get no tip.
            Select Case frmNewChild.Name
                Case "frmTransactionEdit"
                    mgrGXTip.Show(utlMsgBase.Tips.TipMultTran, "")
                Case "TransactionPointOfSale"
                    mgrGXTip.Show(utlMsgBase.Tips.TipMultPOS, "")
                Case "frmGXGeneralJournal"
                    mgrGXTip.Show(utlMsgBase.Tips.TipMultGJ, "")
            End Select

        End If

        ShowForm(frmNewChild)

    End Sub

    Private Sub ShowForm(ByVal frmNewChild As Form, ByVal sTag As String)
        Dim oForm As IAEForm

        oForm = TryCast(frmNewChild, IAEForm)
        ' A form that does not implement IAEForm is shown without initialization. An IAEForm form
        ' is shown only if InitializeForm returns True. OrElse keeps InitializeForm from being
        ' called on Nothing.
        If oForm Is Nothing OrElse oForm.InitializeForm Then
            utlForm.SetFormProperties(frmNewChild, mfrmNewMainForm)
            ' The parameterless overload passes String.Empty, so only explicit callers give the
            ' child a non-empty tag.
            frmNewChild.Tag = sTag
            frmNewChild.Show()
        Else
            glbError.ShowError()
        End If


    End Sub
    Private Sub ShowForm(ByVal frmNewChild As Form)
        ShowForm(frmNewChild, String.Empty)
    End Sub

#Region "Report Viewer Helpers"

    Public Shared Sub RegisterReportViewer(ByVal frm As frmReportViewer)
        ' Adding and then pruning keeps only untagged viewers in the list, and those are the ones
        ' CloseNonMdiForms closes.
        malReportViewers.Add(frm)
        CleanReportsViewer()
    End Sub

    Private Shared Sub CleanReportsViewer()
        Dim i As Integer
        ' Iterates backwards so RemoveAt never shifts an item that has not been checked yet. For
        ' example, with Count 3, removing index 1 still leaves index 0 to visit.
        For i = malReportViewers.Count - 1 To 0 Step -1
            If CType(malReportViewers(i), frmReportViewer).Tag IsNot Nothing Then
                malReportViewers.RemoveAt(i)
            End If
        Next
    End Sub
#End Region

    Friend Function CloseSomeForms(ByVal saForms() As String) As Boolean

        Dim frmTest As Form
        ' MdiChildren returns an array, so closing a form inside the loop does not disturb the
        ' enumeration.
        For Each frmTest In mfrmNewMainForm.MdiChildren
            For Each sForm As String In saForms
                If frmTest.Name = sForm Then
                    frmTest.Close()
                End If
            Next sForm
        Next frmTest


        ' A second pass catches forms whose close was cancelled. Any surviving named form makes
        ' the result False. An empty name array always gives True.
        For Each frmTest In mfrmNewMainForm.MdiChildren
            For Each sForm As String In saForms
                If frmTest.Name = sForm Then
                    Return False
                End If
            Next sForm
        Next frmTest
        Return True

    End Function
    Friend Function CloseAllForms(Optional ByVal blnCloseDashboard As Boolean = False) As Boolean

        Dim oForm As Form

        For Each oForm In mfrmNewMainForm.MdiChildren
            ' The dashboard stays open unless blnCloseDashboard is True.
            If blnCloseDashboard OrElse Not TypeOf oForm Is frmDashboard Then
                oForm.Close()
            End If
        Next oForm

        CloseNonMdiForms()

        ' The result reflects which windows actually survived the close requests above, not
        ' whether they were asked to close.
        If AreOtherFormsOpen(blnCloseDashboard) Then
            Return False
        Else
            Return True
        End If

    End Function

    Private Sub CloseNonMdiForms()

        If mfrmCais IsNot Nothing Then
            mfrmCais.BringToFront()
            mfrmCais.Close()
        End If
        Dim frm As frmReportViewer
        For Each frm In malReportViewers
            ' Only untagged viewers are closed. Tagged ones are left open.
            If frm.Tag Is Nothing Then
                frm.BringToFront()
                frm.Close()
            End If
        Next frm
        ' For dialog form closure
        malReportViewers = New ArrayList
    End Sub

    Private Function AreOtherFormsOpen(ByVal blnCloseDashboard As Boolean) As Boolean

        If mfrmNewMainForm.MdiChildren.Length > 0 Then
            If blnCloseDashboard Then
                Return True
            Else
                ' With the dashboard allowed to stay, a lone dashboard child does not count. For
                ' example, [dashboard] gives no open forms, while [dashboard, frmBudget] has
                ' Length 2 and returns True.
                If mfrmNewMainForm.MdiChildren.Length > 1 OrElse TypeOf mfrmNewMainForm.MdiChildren(0) IsNot frmDashboard Then
                    Return True
                End If
            End If

        End If

        ' Report viewers are not checked here. Only mfrmCais is.
        If AreNonMdiFormsOpen() Then
            Return True
        End If

        Return False

    End Function

    Private Function AreNonMdiFormsOpen() As Boolean

        ' An unset or hidden mfrmCais counts as closed.
        If mfrmCais IsNot Nothing AndAlso mfrmCais.Visible Then
            Return True
        Else
            Return False
        End If

    End Function

#End Region

#Region "Reporting"

    Friend Sub RpConsole()

        ShowReportConsole()

    End Sub

    Friend Sub RpCashReconciliation()

        ShowReportConsole(mgrGXStatic.genmReport.CashReconciliation)

    End Sub

    Friend Sub RpIncomeExpense()

        ShowReportConsole(mgrGXStatic.genmReport.IncomeExpense)

    End Sub


    Friend Sub RpBalanceSheet()

        ShowReportConsole(mgrGXStatic.genmReport.BalanceSheet)

    End Sub

    Friend Sub RpNetWorth()

        ShowReportConsole(mgrGXStatic.genmReport.NetWorth)

    End Sub

    Friend Sub RpT2042()

        ShowReportConsole(mgrGXStatic.genmReport.T2042)

    End Sub

    Friend Sub RpTrialBalance()

        ShowReportConsole(mgrGXStatic.genmReport.TrialBalance)

    End Sub

    Friend Sub RpTransactions()

        ShowReportConsole(mgrGXStatic.genmReport.Transactions)

    End Sub

    Friend Sub RpGeneralLedger()

        ShowReportConsole(mgrGXStatic.genmReport.GeneralLedgerAccountSummary)

    End Sub

    Friend Sub RpChartOfAccounts()

        ShowReportConsole(mgrGXStatic.genmReport.ChartofAccounts)

    End Sub

    Friend Sub RpRcReceivables()

        ShowReportConsole(mgrGXStatic.genmReport.Receivables)

    End Sub

    Friend Sub RpPsPayables()

        ShowReportConsole(mgrGXStatic.genmReport.Payables)

    End Sub

    Friend Sub RpCCASchedule()

        ShowReportConsole(mgrGXStatic.genmReport.CCASchedule)

    End Sub

    Friend Sub RpCapitalAssetSchedule()

        ShowReportConsole(mgrGXStatic.genmReport.CapitalAssetSchedule)

    End Sub

    Friend Sub RpBank()

        ShowReportConsole(mgrGXStatic.genmReport.Bank)

    End Sub
    Friend Sub RpInventory()

        ShowReportConsole(mgrGXStatic.genmReport.Inventory)

    End Sub
    Friend Sub RpInventoryDet()

        ShowReportConsole(mgrGXStatic.genmReport.AdvancedInventoryDetail)

    End Sub
    Friend Sub RpLoan()

        ShowReportConsole(mgrGXStatic.genmReport.Loan)

    End Sub

    Friend Sub RpT1163()
        ' The T1163 report is skipped entirely when TypeOfBusiness is "C".
        If Not mgrGXBusinessInformation.Settings.TypeOfBusiness = "C" Then
            ShowReportConsole(mgrGXStatic.genmReport.AgriStabilityT1163)
        End If
    End Sub

    Friend Sub ShowReportConsole(Optional ByVal enmReport As mgrGXStatic.genmReport? = Nothing)
        ' A hidden console is treated the same as none: a new one is built and stored.
        ' ShowSingleChildForm may still activate an existing child with the same Name instead.
        If mfrmReportConsole Is Nothing OrElse mfrmReportConsole.Visible = False Then
            mfrmReportConsole = New frmReportConsole
            ShowSingleChildForm(mfrmReportConsole)
        Else
            mfrmReportConsole.BringToFront()
        End If
        ' With no value the console just opens. A value also selects that report in it.
        If enmReport.HasValue Then
            mfrmReportConsole.ShowReport(enmReport.Value)
        End If
    End Sub

#End Region

#Region "Miscellaneous"

    Friend Sub RefreshMainScreen()

        mfrmNewMainForm.Refresh()

    End Sub

#End Region

End Class
