Imports System.IO
Imports DevExpress.XtraEditors
Imports DevExpress.XtraBars
Imports AEDB
Imports AEEnumerationsClasses
Imports MELRAREN.My.Resources


Partial Friend Class frmMainMenu
    Inherits frmBase

    ''' <summary>
    ''' Set the tooltips in the toolbar.
    ''' </summary>
    Private Sub SetToolbarTips()
        '******************************************************************************************
        'File
        '******************************************************************************************

        mtlbFiNew.ToolTipText = Replace(Replace(utlMsg.GetString(-1342256372, "", "", ""), "&", ""), "...", "")
        ' The "&" and "..." are stripped from each message string, so a text such as "&Open..."
        ' shows as "Open" in the tooltip. Every line below follows the same rule.
        mtlbFiOpen.ToolTipText = Replace(Replace(utlMsg.GetString(-61097882, "", "", ""), "&", ""), "...", "")
        mtlbFiSaveAs.ToolTipText = Replace(Replace(utlMsg.GetString(-1389440011, "", "", ""), "&", ""), "...", "")
        mtlbFiSaveSnapshot.ToolTipText = Replace(Replace(utlMsg.GetString(-266099213, "", "", ""), "&", ""), "...", "")
        mtlbFiBackup.ToolTipText = Replace(Replace(utlMsg.GetString(244091336, "", "", ""), "&", ""), "...", "")
        '******************************************************************************************
        '******************************************************************************************

        '******************************************************************************************
        'Setup
        '******************************************************************************************
        mtlbSeChartOfAccounts.ToolTipText = Replace(Replace(utlMsg.GetString(626041192, "", "", ""), "&", ""), "...", "")
        '******************************************************************************************


        '******************************************************************************************
        'Transactions
        '******************************************************************************************
        mtlbTrEnter.ToolTipText = Replace(Replace(utlMsg.GetString(-196270993, "", "", ""), "&", ""), "...", "")
        mtlbTrGeneralJournal.ToolTipText = Replace(Replace(utlMsg.GetString(-1736276338, "", "", ""), "&", ""), "...", "")
        mtlbTrPointOfSale.ToolTipText = Replace(Replace(utlMsg.GetString(-2135417723, "", "", ""), "&", ""), "...", "")
        mtlbTrInventoryAdj.ToolTipText = Replace(Replace(utlMsg.GetString(900586268, "", "", ""), "&", ""), "...", "")
        mtlbPaCheques.ToolTipText = Replace(Replace(utlMsg.GetString(-909479048, "", "", ""), "&", ""), "...", "")

        mtlbTrProcessGSTReturn.ToolTipText = Replace(Replace(utlMsg.GetString(-826542486, "", "", ""), "&", ""), "...", "")
        mtlbTrProcessPSTReturn.ToolTipText = Replace(Replace(utlMsg.GetString(-850158247, "", "", ""), "&", ""), "...", "")

        '******************************************************************************************
        '******************************************************************************************


        '******************************************************************************************
        'Tools
        '******************************************************************************************
        mtlbTlBankRec.ToolTipText = Replace(Replace(utlMsg.GetString(1385067691, "", "", ""), "&", ""), "...", "")
        mtlbTlBudget.ToolTipText = Replace(Replace(utlMsg.GetString(-1449896254, "", "", ""), "&", ""), "...", "")
        mtlbTlCashflow.ToolTipText = Replace(Replace(utlMsg.GetString(-1836754780, "", "", ""), "&", ""), "...", "")
        mtlbTlLoanCalculator.ToolTipText = Replace(Replace(utlMsg.GetString(1032061753, "", "", ""), "&", ""), "...", "")
        mtlbTlMaFinancialRatios.ToolTipText = Replace(Replace(utlMsg.GetString(-1275019872, "", "", ""), "&", ""), "...", "")

        '******************************************************************************************
        '******************************************************************************************


        '******************************************************************************************
        'Reports
        '******************************************************************************************
        mtlbRpT1163.ToolTipText = Replace(Replace(utlMsg.GetString(-1316909698, "", "", ""), "&", ""), "...", "")
        mtlbTrPrintQueuedCheques.ToolTipText = Replace(Replace(utlMsg.GetString(-730611857, "", "", ""), "&", ""), "...", "")
        mtlbTrPrintQueuedInvoices.ToolTipText = Replace(Replace(utlMsg.GetString(-2100813939, "", "", ""), "&", ""), "...", "")
        mtlbTrPrintQueuedStatements.ToolTipText = Replace(Replace(utlMsg.GetString(-324478979, "", "", ""), "&", ""), "...", "")

        mtlbTrEdit.ToolTipText = Replace(Replace(utlMsg.GetString(1114224499, "", "", ""), "&", ""), "...", "")
        mtlbSeContacts.ToolTipText = Replace(Replace(utlMsg.GetString(1858116722, "", "", ""), "&", ""), "...", "")

        mtlbRpBalanceSheet.ToolTipText = Replace(Replace(utlMsg.GetString(182818542, "", "", ""), "&", ""), "...", "")
        mtlbRpIncomeExpense.ToolTipText = Replace(Replace(utlMsg.GetString(-1899910402, "", "", ""), "&", ""), "...", "")
        mtlbRpNetWorth.ToolTipText = Replace(Replace(utlMsg.GetString(-672671868, "", "", ""), "&", ""), "...", "")

        mtlbRpChartOfAccounts.ToolTipText = Replace(Replace(utlMsg.GetString(968731938, "", "", ""), "&", ""), "...", "")
        mtlbRpTrialBalance.ToolTipText = Replace(Replace(utlMsg.GetString(1342263843, "", "", ""), "&", ""), "...", "")
        mtlbRpCapitalAssetSchedule.ToolTipText = Replace(Replace(utlMsg.GetString(-1824002696, "", "", ""), "&", ""), "...", "")
        mtlbRpInventory.ToolTipText = Replace(Replace(utlMsg.GetString(9150089, "", "", ""), "&", ""), "...", "")
        mtlbRpInventoryDet.ToolTipText = Replace(Replace(utlMsg.GetString(1240617736, "", "", ""), "&", ""), "...", "")
        mtlbRpLoan.ToolTipText = Replace(Replace(utlMsg.GetString(1285179551, "", "", ""), "&", ""), "...", "")

        mtlbRpRcReceivables.ToolTipText = Replace(Replace(utlMsg.GetString(914771061, "", "", ""), "&", ""), "...", "")
        mtlbRpPsPayables.ToolTipText = Replace(Replace(utlMsg.GetString(451738589, "", "", ""), "&", ""), "...", "")
        mtlbRpTransactions.ToolTipText = Replace(Replace(utlMsg.GetString(95365360, "", "", ""), "&", ""), "...", "")

        mtlbRpGeneralLedger.ToolTipText = Replace(Replace(utlMsg.GetString(-1730415062, "", "", ""), "&", ""), "...", "")
        mtlbRpBank.ToolTipText = Replace(Replace(utlMsg.GetString(-1726028875, "", "", ""), "&", ""), "...", "")
        mtlbRpT2042.ToolTipText = Replace(Replace(utlMsg.GetString(-1337112513, "", "", ""), "&", ""), "...", "")


        mtlbTlBenchmarking.ToolTipText = Replace(Replace(utlMsg.GetString(-1699152846, "", "", ""), "&", ""), "...", "")

        mtlbRpCCASchedule.ToolTipText = Replace(Replace(utlMsg.GetString(-44328909, "", "", ""), "&", ""), "...", "")
        mtlbRpCashReconciliation.ToolTipText = Replace(Replace(utlMsg.GetString(-859811075, "", "", ""), "&", ""), "...", "")

        mtlbTlExportToCaseWare.ToolTipText = Replace(Replace(utlMsg.GetString(1905715767, "", "", ""), "&", ""), "...", "")
        mtlbTlDashboard.ToolTipText = Replace(Replace(utlMsg.GetString(-1235530575, "", "", ""), "&", ""), "...", "")

        '******************************************************************************************
        '******************************************************************************************
    End Sub
    Private Sub MainMenu_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        Static intCount As Integer = 0

        ' Key code 19 sets mbNoBalanceCheck whatever modifiers are held, and nothing in this
        ' handler ever sets it back to False.
        If e.KeyValue = 19 Then mbNoBalanceCheck = True

        ' The shortcuts below only fire with Ctrl, Shift and Alt all held together.
        If e.Control And e.Shift And e.Alt And e.KeyCode = Keys.S Then
            frmSupport.ShowSupportOptions()
        ElseIf e.Control And e.Shift And e.Alt And e.KeyCode = Keys.L Then
            ' Switching language rebuilds captions, tooltips and tax names, and swaps the toolbar
            ' image list to match the new culture.
            If glbCulture.IsEnglish Then
                glbCulture.SetLanguage("fr")
                Me.tlbMain.ImageList = imgMainFr
                Me.SetCaptions()
                Me.SetToolbarTips()
                Me.SetGSTPSTNames()
                ' The sample file is reopened after the switch. Passing False means a missing
                ' sample shows no message, and the startup screen is shown instead.
                If GXOpenDatabase(utlLocal.GetLocalSamplePath(), False) <> menmGXDatabaseResult.intSuccess Then
                    Me.GXShowStartup()
                End If
            Else
                glbCulture.SetLanguage("en")
                Me.tlbMain.ImageList = imgMain
                Me.SetCaptions()
                Me.SetToolbarTips()
                Me.SetGSTPSTNames()
                If GXOpenDatabase(utlLocal.GetLocalSamplePath(), False) <> menmGXDatabaseResult.intSuccess Then
                    Me.GXShowStartup()
                End If
            End If
        ElseIf e.Control And e.Shift And e.Alt And e.KeyCode = Keys.C Then     ' C
            MassConvert()
        ElseIf e.Control And e.Shift And e.Alt And e.KeyCode = Keys.U Then   'u for update
            MassUpgrade()
        ElseIf e.Control And e.Shift And e.Alt And e.KeyCode = Keys.A Then   ' a for ActivationInfoFile
            Try
                ' Explorer is opened on the common application data folder, and the activation XML
                ' is then shown. Any exception from either step goes through glbError rather than
                ' escaping the key handler.
                System.Diagnostics.Process.Start("explorer.exe", Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData))
                utlMsg.ShowMessage(mgrGXActivation.Activation.GetXML(), "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Catch ex As Exception
                glbError.SetError(ex, -1, "", "", "")
                glbError.ShowError()
            End Try
        End If


    End Sub
    Private Function GXCloseDatabase() As Boolean
        ' Returns True when no database is connected, so callers can use it without checking the
        ' connection first.
        If utlGXDatabase.IsConnected = True Then
            If utlGXDatabase.CloseDatabase = False Then
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' This sub is to be called before doing a major open/close of GX.
    ''' 1. Closes the database, prompting to save changes.
    ''' 2. Closes all forms.
    ''' </summary>
    ''' <param name="blnCloseDatabase">True to close the database.
    ''' This should include all times except when reverting to a snapshot or when doing an upgrade (see below)</param>
    ''' <returns>True if backup was checked, false if user pressed Cancel.</returns>
    Private Function GXCleanUpApplication(ByVal blnCloseDatabase As Boolean, ByVal blnCheckBackup As Boolean) As Boolean
        ' Forms are closed first, so a Cancel here leaves the database and its connection
        ' untouched.
        If mobjController.CloseAllForms(True) = False Then Return False

        'Clear errors at this point so that if closing the database errors out
        'we know if the existing error is from the upcoming operation instead of from closing the database
        glbError.ClearError()

        '23-1996: Remind the user to do a backup if it has been a while
        If blnCheckBackup Then GXCheckBackup()

        'Close the database so that it is not locked while going to backup/WebUpdate
        If blnCloseDatabase Then
            ' The backup reminder must run before this close, because GXCheckBackup exits at once
            ' when no database is connected.
            If GXCloseDatabase() = False Then glbError.ShowError() : Return False
        End If

        SetDbStuff("", True)

        Return True
    End Function

    ''' <summary>
    ''' Checks if the backup is old and asks if the user wants to perform a backup now
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub GXCheckBackup()
        ' No reminder is shown for a closed database, the sample file, or accountant mode.
        If utlGXDatabase.IsConnected = False Then Exit Sub

        If mgrGXSystemSettings.Settings.IsSample Then Exit Sub

        If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode Then Exit Sub

        Dim strMessage As String = String.Empty
        If mgrGXSystemSettings.Settings.LastBackedUpTime = Nothing Then
            strMessage = utlMsg.GetString(-1676232357, "", "", "")
        Else
            Dim intDiff As Long
            ' DateDiff with DateInterval.Day counts day boundaries crossed, not full 24-hour
            ' periods. With BackupReminderDays = 7 and a last backup 10 days ago, intDiff is 10,
            ' 10 >= 7, and the message is built with "10". The test is inclusive, so exactly 7
            ' days also triggers it.
            intDiff = DateDiff(DateInterval.Day, mgrGXSystemSettings.Settings.LastBackedUpTime, Now)
            If intDiff >= mgrGXPreferences.Settings.BackupReminderDays Then
                strMessage = utlMsg.GetString(-1940368275, CStr(intDiff), "", "")
            End If
        End If

        ' An empty message means the backup is recent enough.
        If strMessage = String.Empty Then Exit Sub

        ' Any answer other than OK skips the backup. The database stays open either way.
        If utlMsg.ShowConfirmationCustomOKCustomCancel(strMessage, utlMsg.GetString(-563074401, "", "", ""), utlMsg.GetString(1569977275, "", "", "")) <> System.Windows.Forms.DialogResult.OK Then Exit Sub
        mobjController.FiBackup()
    End Sub
    ''' <summary>Run a conversion from GX to GX</summary>
    ''' <returns>
    ''' True if Convert has completed successfully.
    ''' NOTE: This can only return false if the user clicks Cancel on the initial screen.
    ''' </returns>
    Private Function GXConvert() As Boolean
        ' Using disposes the convert form even when InitializeForm fails and the function returns
        ' early.
        Using objConvert As New frmGXConvert
            If objConvert.InitializeForm = False Then
                glbError.ShowError()
                Return False
            End If

            Return objConvert.ShowDialog() = System.Windows.Forms.DialogResult.OK
        End Using

    End Function

    ''' <summary>Shows an open dialog and opens the file selected</summary>
    ''' <returns>
    ''' Success if the file opened successfully. 
    ''' <para>NotFound, Aborted and Error should be ignored (generally) as database is already smart enough to handle that situation.</para>
    ''' </returns>
    ''' <remarks>
    ''' <list type="bullet">
    ''' <listheader>Does the following:</listheader>
    ''' <item>1. If not successful opening the database, shows an error message.</item>
    ''' <item>2. Closes the database if connected.</item>
    ''' <item>3. Clears the history and closes all the open forms.</item>
    ''' <item>4. Sets the last open directory dialog so it is used as the starting location in future Open and Save dialogs</item>
    ''' <item>5. Sets the title of the main window</item>
    ''' <item>6. Adds the file to the recent files list</item>
    ''' <item>Does NOT enable / disable menu items</item>
    ''' </list>
    ''' </remarks>
    Private Function GXOpenDatabase() As menmGXDatabaseResult
        Dim dlgFile As New OpenFileDialog

        dlgFile.InitialDirectory = utlGXDatabase.GetLastOpenDirectory()
        ' Accountant mode passes a second extension to the filter string; other modes pass only
        ' ".agex".
        If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode Then
            dlgFile.Filter = utlMsg.GetString(866905808, ".agex", ".agacc", "")
        Else
            dlgFile.Filter = utlMsg.GetString(128088430, ".agex", "", "")
        End If

        If dlgFile.ShowDialog = System.Windows.Forms.DialogResult.OK Then
            Return GXOpenDatabase(dlgFile.FileName, True)
        End If

        ' Cancelling the dialog returns intCancelled. The database state depends on what the
        ' caller did before this call.
        Return menmGXDatabaseResult.intCancelled
    End Function

    ''' <param name="blnNotFoundIsError">If True, Return value will show an error message and the NotFound return value
    ''' is not used (the message becomes redundant). If False, this GXOpenDatabase will not show a message and will
    ''' return NotFound instead of Error so that the message may be shown by the client procedure.</param>
    ''' <returns>Same as Open Database but returns NotFound</returns>
    ''' <remarks></remarks>
    Private Function GXOpenDatabase(ByVal strFileName As String, ByVal blnNotFoundIsError As Boolean, Optional ByVal blnRequirePassword As Boolean = True, Optional ByVal blnConfirmConvert As Boolean = True) As menmGXDatabaseResult
        ' The error is cleared first, so the ErrorCode checks below only reflect this open
        ' attempt.
        glbError.ClearError()

        ' The missing-file check runs before clean-up, so a bad path leaves the current database
        ' open and its forms in place.
        If File.Exists(strFileName) = False Then
            If blnNotFoundIsError = True Then
                utlMsg.ShowErrorMessage(590784640, "", "")
            End If
            Return menmGXDatabaseResult.intNotFound
        End If

        ' No backup reminder is shown here. Callers that want one run GXCleanUpApplication with
        ' True before calling this function.
        If GXCleanUpApplication(True, False) = False Then         'If clean up failed, return aborted result
            Return menmGXDatabaseResult.intAborted
        End If

        'Repaint screen before beginning a very timeconsuming health check so user can immediately see impact of closing forms
        System.Windows.Forms.Application.DoEvents()

        ' On failure, a cancel shows nothing, write-protection and licence errors show the
        ' glbError message, and anything else shows the generic message with the exception text.
        ' In every case the result is intError.
        If utlGXDatabase.OpenDatabase(strFileName, blnRequirePassword, blnConfirmConvert) = False Then
            'If GXCloseDatabase() returned the "User cannot save GX" issue, avoid showing an overriding message
            'Only show an error if ShowConfirmation of convert showed an error that the user cannot save the database
            If glbError.ErrorCode <> glbError.enmErrorCode.DataAccessOperationCancelled Then
                If glbError.ErrorCode = glbError.enmErrorCode.DatabaseWriteProtected Or glbError.ErrorCode = glbError.enmErrorCode.GX_LicenseNotCurrent Then
                    glbError.ShowError()
                Else
                    utlMsg.ShowErrorMessage(405441868, glbError.ExceptionMessage, "")
                End If
            End If
            Return menmGXDatabaseResult.intError
        End If

        Dim blnAbort As Boolean  'If this is set to true, it will show the user what it thinks is unopenable and database will close
        ' A failed health check always shows its error. It only stops the open when blnAbort is
        ' set; otherwise the database stays open so the user can try to fix it.
        If utlGXHealthCheck.HealthCheck(blnAbort) = False Then
            'Note that if return value is FALSE, we always show the error BUT
            'return True if we are not allowing the user to proceed to open and return false ONLY if we allow them to open & try to fix
            glbError.ShowError()

            If blnAbort = True Then
                Return menmGXDatabaseResult.intError
            End If
        End If

        ' Main-window state and the last-open record are only updated after the health check has
        ' passed or been allowed through.
        SetDbStuff(strFileName, True)

        utlGXDatabase.SetLastOpen(True)

        ActivateCheck()
        Return menmGXDatabaseResult.intSuccess
    End Function

    Private Function GXOpenLastDatabase() As menmGXDatabaseResult
        ' An empty name means no database was recorded. NotFound is then returned without closing
        ' anything.
        Dim strFileName As String = utlGXDatabase.GetLastOpenedDatabase()
        If strFileName = String.Empty Then Return menmGXDatabaseResult.intNotFound
        ' Passing False means a missing last file returns NotFound silently, so the caller chooses
        ' whether to show a message.
        Return GXOpenDatabase(strFileName, False)
    End Function

    ''' <summary>
    ''' Shows the startup screen until a database is opened or the user quits
    ''' </summary>
    Private Sub GXShowStartup()

        ' All forms are closed before the loop. The loop only ends when a database opens,
        ' conversion succeeds, or the main form is closed.
        mobjController.CloseAllForms(True)

        Do
            Using objStartup As frmStartup = New frmStartup

            If objStartup.InitializeForm = False Then
                glbError.ShowError()
                Return
            End If

            ' Closing or cancelling the startup screen closes the main form, which ends the
            ' application's main window.
            If objStartup.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
                Me.Close()
                Return
            End If

            Select Case objStartup.Action
                Case frmStartup.enmAction.intNew
                    If Me.GXNewDatabase() = menmGXDatabaseResult.intSuccess Then Return
                Case frmStartup.enmAction.intOpen
                    If Me.GXOpenDatabase() = menmGXDatabaseResult.intSuccess Then Return
                Case frmStartup.enmAction.intRestore
                    ' Restore has no result check, so the startup screen is shown again after it.
                    Me.FiRestore()
                Case frmStartup.enmAction.intSample
                    If Me.GXOpenDatabase(utlLocal.GetLocalSamplePath(), True) = menmGXDatabaseResult.intSuccess Then Return
                Case frmStartup.enmAction.intConvert
                    ' A successful conversion refreshes the database state before leaving the
                    ' loop.
                    If GXConvert() Then SetDbStuff("", True) : Return
                Case frmStartup.enmAction.intRecent
                    If Me.FiRecent(objStartup.RecentFileName) = menmGXDatabaseResult.intSuccess Then Return
                Case Else
                    Me.Close()
                    Return
            End Select
            End Using
        Loop
    End Sub

    Private Function GXNewDatabase() As menmGXDatabaseResult
        Dim strFileName As String = String.Empty
        ' The file name is asked for before clean-up, so cancelling the Save As leaves the current
        ' database open.
        If utlForm.SaveAsNoOverwrite(utlMsg.GetString(928659455, "", "", ""), strFileName) = False Then Return menmGXDatabaseResult.intCancelled
        If GXCleanUpApplication(True, False) = False Then Return menmGXDatabaseResult.intAborted

        If AEDB.AEDatabase.Create(strFileName, glbCulture.Language, False) = False Then
            glbError.ShowError()
            Return menmGXDatabaseResult.intError
        End If

        ' The new file is opened with no password and no conversion prompt.
        If utlGXDatabase.OpenDatabase(strFileName, False, False) = False Then
            If glbError.ErrorCode <> glbError.enmErrorCode.DataAccessOperationCancelled Then
                If glbError.ErrorCode = glbError.enmErrorCode.DatabaseWriteProtected Or glbError.ErrorCode = glbError.enmErrorCode.GX_LicenseNotCurrent Then
                    glbError.ShowError()
                Else
                    utlMsg.ShowErrorMessage(405441868, glbError.ExceptionMessage, "")
                End If
            End If
            Return menmGXDatabaseResult.intError
        End If


        Dim objNewDatabase As frmNewDatabase
        objNewDatabase = New frmNewDatabase
        ' Cancelling the setup form closes and deletes the new file, so no half-set-up database is
        ' left on disk.
        If objNewDatabase.ShowDialog <> System.Windows.Forms.DialogResult.OK Then
            utlGXDatabase.CloseDatabase()
            utlGXDatabase.DeleteFile(strFileName)
            Return menmGXDatabaseResult.intCancelled
        End If

        SetDbStuff("", True)

        utlGXDatabase.SetLastOpen(True)

        Return menmGXDatabaseResult.intSuccess
    End Function

    Private Sub mnuFiNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiNew.ItemClick

        If GXCleanUpApplication(True, True) = False Then Exit Sub
        ' By now the old database has been closed, so a failed or cancelled create falls back to
        ' the startup screen.
        If Me.GXNewDatabase() <> menmGXDatabaseResult.intSuccess Then Me.GXShowStartup()

    End Sub

    Private Sub mnuFiOpen_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiOpen.ItemClick

        If GXCleanUpApplication(True, True) = False Then Exit Sub
        ' The database was already closed by clean-up, so cancelling the open dialog also leads to
        ' the startup screen.
        If Me.GXOpenDatabase() <> menmGXDatabaseResult.intSuccess Then Me.GXShowStartup()
        SetDbStuff("", True)

    End Sub
    Private Sub mnuFiRevertToSnapshot_ItemClick(sender As System.Object, e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiRevertToSnapshot.ItemClick

        ' The file name is read before clean-up, because clean-up closes the connection it comes
        ' from.
        Dim strDB = glbConnections.Connection.FileName

        'Don't check for backup on close because the "Backup" will include all the changes the user has made
        If GXCleanUpApplication(True, False) = False Then Exit Sub

        mobjController.FiRevertToSnapshot(strDB)

        ' The last opened database is reopened after the revert, since clean-up closed it.
        GXOpenLastDatabase()
        SetDbStuff("", True)
    End Sub
    Private Sub mnuFiConvert_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiConvert.ItemClick
        If GXCleanUpApplication(True, True) = False Then Exit Sub
        ' Clean-up closed the database, so a cancelled conversion reopens the last one.
        If Not GXConvert() Then GXOpenLastDatabase() 'if escaped from the conversion, open last open database

        SetDbStuff("", True)
    End Sub

    Private Sub mnuHpCustomerCare_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuHpCustomerCare.ItemClick

        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.Support)

    End Sub

    Private Sub mnuHpOnlineCommunity_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuHpOnlineCommunity.ItemClick

        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.Community)

    End Sub

    Private Sub mnuHpWhatsNew_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuHpWhatsNew.ItemClick

        utlForm.ShowHelp(mgrGXStatic.genmCeresLinks.WhatsNew)

    End Sub

    Private Sub mnuFiSample_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiSample.ItemClick
        If GXCleanUpApplication(True, True) = False Then Exit Sub
        If Me.GXOpenDatabase(utlLocal.GetLocalSamplePath(), True) <> menmGXDatabaseResult.intSuccess Then Me.GXShowStartup()

    End Sub

    Private Sub tbtRecentFiles_ListItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ListItemClickEventArgs) Handles mnuFiRecentFilesList.ListItemClick

        ' The list holds the full file names, indexed in the same order as the clicked item.
        Dim strFile As String = CType(mnuFiRecentFilesList.Strings.Item(e.Index), System.String)

        'Trying to open a recent file that is open is the same as trying to open the file that is open
        If utlGXDatabase.IsConnected = True AndAlso strFile = glbConnections.Connection.FileName Then
            utlMsg.ShowMessage(-622537074, "", "", "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None)
            Exit Sub
        End If

        If GXCleanUpApplication(True, True) = False Then Exit Sub
        ' A failed open falls back to the startup screen, because clean-up has already closed the
        ' previous database.
        If Me.FiRecent(strFile) <> menmGXDatabaseResult.intSuccess Then Me.GXShowStartup() Else SetDbStuff("", True)

    End Sub

    Private Function FiRecent(ByVal strFileName As String) As menmGXDatabaseResult
        'Error messages handled within OpenDatabase
        Return Me.GXOpenDatabase(strFileName, True)
    End Function

    Private Sub mnuFiSaveAs_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiSaveAs.ItemClick

        'Do not close the database as user can continue to use the same database after "Save As"
        If mobjController.CloseAllForms(False) = False Then Exit Sub

        Me.FiSaveAs()
        SetDbStuff("", True)

    End Sub

    Private Sub mnuFiBackup_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiBackup.ItemClick
        mobjController.FiBackup()
    End Sub

    Private Sub mnuFiRestore_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiRestore.ItemClick
        mobjController.FiRestore()
        SetDbStuff("", True)
    End Sub

    Private Sub mnuFiRebuild_ItemClick(ByVal sender As System.Object, ByVal e As DevExpress.XtraBars.ItemClickEventArgs) Handles mnuFiRebuild.ItemClick
        mobjController.FiRebuild()
    End Sub

End Class
