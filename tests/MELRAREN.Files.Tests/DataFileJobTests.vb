Imports System.IO
Imports System.Threading

''' <summary>
''' The data file jobs of the File menu through the code their handlers call: the backup
''' and restore dialogs' own routines, frmDbRebuild.CompactRepair, utlGXDatabase.SnapshotSave and
''' SnapshotRevert, and the Save As copy.
''' </summary>
Public Class DataFileJobTests

    ''' <summary>
    ''' The restore dialog as File > Restore opens it, shown without waiting on it; its folder scan
    ''' (started when it shows, in the last backup folder) has finished when this returns.
    ''' </summary>
    Private Shared Function ShowRestore() As frmDbRestoreFile
        ' Installs a Windows Forms synchronization context on the test thread, so that work the
        ' form posts back to this thread during its folder scan runs when the loop below pumps
        ' messages with DoEvents.
        SynchronizationContext.SetSynchronizationContext(New WindowsFormsSynchronizationContext())
        Dim frm As New frmDbRestoreFile
        Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
        frm.Show()
        ' Polls for at most 20 seconds. The scan counts as finished once the source list is
        ' enabled and the scan panel is hidden. On timeout the form is still returned, and the
        ' caller's assertions then fail.
        Dim dtmLimit As Date = Now.AddSeconds(20)
        Do
            Application.DoEvents()
        Loop Until (frm.lstSourceFiles.Enabled AndAlso Not frm.pnlScan.Visible) OrElse Now > dtmLimit
        Return frm
    End Function

    ''' <summary>Backs up the open file to strFolder as File > Backup's Back Up button does.</summary>
    Private Shared Sub BackUp(ByVal strFolder As String)
        Using frm As New frmDbBackupFile
            Assert.True(frm.InitializeForm(), glbError.ErrorMessage)
            frm.Show()
            ' The folder is set before the click, so the backup is written there and not to the
            ' dialog's default folder.
            frm.dirBackupTo.AEValue = strFolder
            ' Exactly one message box is expected during the backup; Answering accepts it with its
            ' default button.
            Assert.Equal(1, Answering(Sub() frm.btnBackUp.PerformClick()))
        End Using
    End Sub

    <Fact>
    Public Sub Backup_ZipsTheFile_RestoreBringsBackTheSameData()
        Dim strBackups As String = NewFolder(), strRestored As String = NewFolder()
        ' Restore extracts into the temp folder, so the farm's file is kept in a folder of its own.
        Dim strFarm As String = Path.Combine(NewFolder(), "Farm.agex")
        Using objFile As New NewDataFile
            Assert.True(InsertDeposit(New Date(2025, 3, 1)), glbError.ErrorMessage)
            ' The file is closed so that the copy is complete. The copy is then opened, so the
            ' backup takes its name from Farm.agex: Farm.agex becomes Farm.agexbackup.
            Assert.True(utlGXDatabase.CloseDatabase())
            File.Copy(objFile.FileName, strFarm)
            Assert.True(utlGXDatabase.OpenDatabase(strFarm, False, False), glbError.ErrorMessage)
            utlGXDatabase.SetLastOpen(True)

            BackUp(strBackups)
            Dim strBackup As String = Path.Combine(strBackups, "Farm.agexbackup")
            Assert.True(File.Exists(strBackup))
            ' The backup also stores its folder in the system settings. ShowRestore scans that
            ' folder, which is why this backup is the first and only entry listed.
            Assert.Equal(strBackups, mgrGXSystemSettings.Settings.LastBackedUpLocation)
            ' A backup leaves the data file connected.
            Assert.True(utlGXDatabase.IsConnected())

            Using frm As frmDbRestoreFile = ShowRestore()
                frm.lstSourceFiles.SelectedIndex = 0
                Assert.Equal(strBackup, frm.lstSourceFiles.Text)
                frm.dirRestoreTo.AEValue = strRestored
                Assert.True(frm.btnRestore.Enabled)
                ' Restoring shows one message box. It writes the extracted file into dirRestoreTo
                ' and does not switch the connection.
                Assert.Equal(1, Answering(Sub() frm.btnRestore.PerformClick()))
            End Using
            ' The connection still points at the farm file, so the restored copy has to be opened
            ' explicitly to check its data.
            Assert.Equal(strFarm, glbConnections.Connection.FileName)

            Assert.True(utlGXDatabase.OpenDatabase(Path.Combine(strRestored, "Farm.agex"), False, False), glbError.ErrorMessage)
            ' The company name and the single deposit show that the restored copy holds the data
            ' that was backed up.
            Assert.Equal("Test Farm", mgrGXBusinessInformation.Settings.CompanyName)
            Assert.Equal(1, TransactionCount())
        End Using
    End Sub

    <Fact>
    Public Sub Restore_RefusesABackupThatHoldsNoDataFile_ListsAndTakesAnAccountantsBackupInTheAccountantEditionOnly()
        Dim strBackups As String = NewFolder()
        Using objFile As New NewDataFile
            Dim objSettings As clsGXSystemSettings = mgrGXSystemSettings.Settings.Clone
            ' Pointing LastBackedUpLocation at this folder makes the restore dialog scan it.
            objSettings.LastBackedUpLocation = strBackups
            Assert.True(mgrGXSystemSettings.UpdateSystemSettings(objSettings), glbError.ErrorMessage)
            ' Three backups follow: a is not a zip, b holds only a text file, and c is an
            ' .agaccbackup that holds a copy of the data file.
            File.WriteAllText(Path.Combine(strBackups, "a.agexbackup"), "not a zip")
            Dim strNotes As String = Path.Combine(NewFolder(), "farm.txt")
            File.WriteAllText(strNotes, "notes")
            Dim zip As New C1.C1Zip.C1ZipFile
            zip.Create(Path.Combine(strBackups, "b.agexbackup")) : zip.Entries.Add(strNotes) : zip.Close()
            Dim strCopy As String = Path.Combine(NewFolder(), "farm.agacc")
            ' The file is closed while it is copied, so the copy is whole, and then reopened.
            utlGXDatabase.CloseDatabase()
            File.Copy(objFile.FileName, strCopy)
            Assert.True(utlGXDatabase.OpenDatabase(objFile.FileName, False, False))
            zip = New C1.C1Zip.C1ZipFile
            zip.Create(Path.Combine(strBackups, "c.agaccbackup")) : zip.Entries.Add(strCopy) : zip.Close()

            ' Which backups are listed and which can be restored follow the edition.
            Dim dicValid As New Dictionary(Of mgrGXStatic.genmActivationMode, Boolean()) From {
                {mgrGXStatic.genmActivationMode.NotActivated, {False, False, False}},
                {mgrGXStatic.genmActivationMode.ActivatedClientMode, {False, False}},
                {mgrGXStatic.genmActivationMode.ActivatedAccountantMode, {False, False, True}}}
            ' Each value holds one flag per listed backup, in the order the dialog lists them.
            ' Client mode lists only two, so the .agaccbackup is not shown there. Only accountant
            ' mode enables Restore, and only for that backup.
            For Each kvp In dicValid
                mgrGXActivation.Activation.ActivationMode = kvp.Key
                Try
                    Using frm As frmDbRestoreFile = ShowRestore()
                        frm.dirRestoreTo.AEValue = NewFolder()
                        Dim lstValid As New List(Of Boolean)
                        For intIndex As Integer = 0 To frm.lstSourceFiles.Items.Count - 1
                            ' Selecting an entry may raise a message box about an unusable backup.
                            ' It is answered so that the loop does not block, and the count is
                            ' ignored.
                            Answering(Sub() frm.lstSourceFiles.SelectedIndex = intIndex)
                            ' Whether Restore is enabled is taken as whether the dialog accepts
                            ' the selected backup.
                            lstValid.Add(frm.btnRestore.Enabled)
                        Next
                        Assert.Equal(kvp.Value, lstValid)
                    End Using
                Finally
                    ' Resetting the mode in Finally keeps the shared activation state out of later
                    ' tests, even when an assertion fails.
                    mgrGXActivation.Activation.ActivationMode = mgrGXStatic.genmActivationMode.NotActivated
                End Try
            Next
        End Using
    End Sub

    <Fact>
    Public Sub Rebuild_CompactsTheFile_ItOpensWithTheSameRows_AMissingFileIsRefused()
        Using objFile As New NewDataFile
            Assert.True(InsertDeposit(New Date(2025, 3, 1)), glbError.ErrorMessage)
            ' The accounts are counted while the file is open, because reading them needs a
            ' connection. CompactRepair then runs on the closed file.
            Dim intAccounts As Integer = prvGXAccounts.GetListAll().Count
            Assert.True(utlGXDatabase.CloseDatabase())

            Assert.True(frmDbRebuild.CompactRepair(objFile.FileName), glbError.ErrorMessage)
            Assert.True(utlGXDatabase.OpenDatabase(objFile.FileName, False, False), glbError.ErrorMessage)
            Assert.Equal(1, TransactionCount())
            Assert.Equal(intAccounts, prvGXAccounts.GetListAll().Count)

            ' A path that does not exist makes CompactRepair return False and set ErRebuildFailed.
            Assert.False(frmDbRebuild.CompactRepair(objFile.FileName & ".missing"))
            Assert.Equal(CInt(utlMsgBase.Database.ErRebuildFailed), glbError.ErrorCode)
        End Using
    End Sub

    <Fact>
    Public Sub Snapshot_RevertBringsBackTheFileAsSaved()
        Using objFile As New NewDataFile
            ' Saving a snapshot shows two message boxes, both accepted, and leaves the file
            ' connected.
            Assert.Equal(2, Answering(Sub() utlGXDatabase.SnapshotSave()))
            Assert.True(utlGXDatabase.IsConnected())
            ' This deposit is entered after the snapshot, so a successful revert must drop it.
            Assert.True(InsertDeposit(New Date(2025, 3, 1)), glbError.ErrorMessage)
            Assert.True(utlGXDatabase.CloseDatabase())

            Dim blnReverted As Boolean
            ' Answering takes an Action, so the result is captured through a local variable. The
            ' revert shows one message box.
            Assert.Equal(1, Answering(Sub() blnReverted = utlGXDatabase.SnapshotRevert(objFile.FileName)))
            Assert.True(blnReverted)
            Assert.True(utlGXDatabase.OpenDatabase(objFile.FileName, False, False), glbError.ErrorMessage)
            ' No transactions means the file is back to its state when the snapshot was taken.
            Assert.Equal(0, TransactionCount())
        End Using
    End Sub

    <Fact>
    Public Sub SnapshotRevert_RefusesAMissingSnapshot_AndOneTakenBeforeTheAccountantsCopy()
        Using objFile As New NewDataFile
            ' The flag starts as True, so the assertion proves that the call itself returned
            ' False.
            Dim blnReverted As Boolean = True
            Answering(Sub() blnReverted = utlGXDatabase.SnapshotRevert(objFile.FileName & ".missing"))
            Assert.False(blnReverted)

            Answering(Sub() utlGXDatabase.SnapshotSave())
            Dim strZip As String = String.Empty
            ' The accountant's copy is made after the snapshot and sets the file's divider date.
            Assert.True(New mgrGXSyncUtils().CreateAccountantsCopy(New Date(2025, 6, 30), NewFolder(), strZip), glbError.ErrorMessage)
            Assert.True(utlGXDatabase.CloseDatabase())

            blnReverted = True
            ' One message box is shown, and the revert is refused because the snapshot predates
            ' the accountant's copy.
            Assert.Equal(1, Answering(Sub() blnReverted = utlGXDatabase.SnapshotRevert(objFile.FileName)))
            Assert.False(blnReverted)
            Assert.True(utlGXDatabase.OpenDatabase(objFile.FileName, False, False), glbError.ErrorMessage)
            ' The divider date is still set, which shows that the refused revert left the file
            ' untouched.
            Assert.Equal(New Date(2025, 6, 30), mgrGXSystemSettings.Settings.DividerDate)
        End Using
    End Sub

    <Fact>
    Public Sub SaveAs_TheCopyBecomesTheOpenFileWithTheSameData()
        Using objFile As New NewDataFile
            Assert.True(InsertDeposit(New Date(2025, 3, 1)), glbError.ErrorMessage)
            Dim strCopy As String = Path.Combine(NewFolder(), "Copy.agex")
            ' Save As: the file is closed, copied and the copy opened (frmMainMenu.FiSaveAs).
            Assert.True(utlGXDatabase.CloseDatabase())
            ' Overwrite is allowed, though the folder is new and empty.
            File.Copy(objFile.FileName, strCopy, True)
            Assert.True(utlGXDatabase.OpenDatabase(strCopy, True, True), glbError.ErrorMessage)
            utlGXDatabase.SetLastOpen(True)

            ' SetLastOpen records the copy, so it becomes the file reported as last opened.
            Assert.Equal(strCopy, utlGXDatabase.GetLastOpenedDatabase())
            Assert.Equal(1, TransactionCount())
            Assert.Equal("Test Farm", mgrGXBusinessInformation.Settings.CompanyName)
        End Using
    End Sub

    <Fact>
    Public Sub Sample_IsCopiedFromTheCommonFolderAndOpens()
        Using objFile As New NewDataFile
            Assert.True(utlGXDatabase.CloseDatabase())
            ' The installed sample sits in the common settings folder until first opened.
            Dim strCommon As String = CStr(GetType(utlLocal).GetMethod("GetCommonSamplePath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).Invoke(Nothing, Nothing))
            ' The common folder may not exist yet on a clean machine.
            Directory.CreateDirectory(Path.GetDirectoryName(strCommon))
            File.Copy(objFile.FileName, strCommon, True)
            Dim strSample As String = String.Empty
            Try
                ' The local sample path must hold the data placed in the common folder; the
                ' company name checked below proves it.
                strSample = utlLocal.GetLocalSamplePath()
                Assert.True(utlGXDatabase.OpenDatabase(strSample, True, True), glbError.ErrorMessage)
                Assert.Equal("Test Farm", mgrGXBusinessInformation.Settings.CompanyName)
            Finally
                ' Cleanup runs even on failure, so later tests never find a sample in either
                ' folder. The empty check covers a failure in GetLocalSamplePath.
                utlGXDatabase.CloseDatabase()
                File.Delete(strCommon)
                If strSample <> String.Empty Then File.Delete(strSample)
            End Try
        End Using
    End Sub

End Class
