''' <summary>
''' This dialog finds backup zips under a folder tree, shows the selected one's date, size and
''' version, and extracts its first entry over a chosen destination file.
''' </summary>
Friend Class frmDbRestoreFile
    Implements IAEForm

#Region " Fields "
    Private mobjDirtyHelper As New DirtyHelperNew()

    ' x64 - Use file system directories
    ''' <summary>The last place GX data files were backed up to. This gives us a good place to start looking.</summary>
    Private ReadOnly mcstrRestoreFromDirectory As String = If(utlGXDatabase.IsConnected, mgrGXSystemSettings.Settings.LastBackedUpLocation, String.Empty)
    ''' <summary>The last opened directory - registry key is defaulted to My Documents.</summary>
    Private ReadOnly mcstrLastOpenDirectory As String = prxFinance.LastOpenDirectory
    ''' <summary>The currently opened data file.</summary>
    Private ReadOnly mcstrCurrentDataFile As String = prxFinance.LastDatabase

    Private ReadOnly mcstrDatabaseExt As String = ".agex"
    Private ReadOnly mcstrAcctDatabaseExt As String = ".agacc"
    Private ReadOnly mcstrBackupExt As String = ".agexbackup"
    Private ReadOnly mcstrAcctBackupExt As String = ".agaccbackup"

    Private ReadOnly mcstrErr As String = "Err"

    ' End x64 hack.

    Private mdtFoundFile As DataTable
    Private mcolFileName As DataColumn

    Private mdvAllBackups As DataView
    Private mdvNewBackups As DataView

    Private mblnSourceValid As Boolean = False
    Private mblnSourceTooNew As Boolean = False
    Private mblnRescanPending As Boolean = False

    'Search
    Private Enum menmSearchStatus
        SearchingFolder
        FoundFile
    End Enum

    ''' <summary>
    ''' This is passed as UserState. Message holds either the folder being scanned or the full path
    ''' of a found backup, depending on Status.
    ''' </summary>
    Private Structure SearchState

        Public Status As menmSearchStatus
        Public Message As String

        Public Sub New(ByVal enmSearchStatus As menmSearchStatus, ByVal strMessage As String)
            Status = enmSearchStatus
            Message = strMessage
        End Sub
    End Structure
#End Region

#Region "IAE interface"
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            AESetupBase(Me)
            AddEventHandlers()
            FormatList()
            SetControls()
            SetGuiStrings()
            Enable()
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function
#End Region

#Region "Form setup"
    Private Sub AddEventHandlers()
        AddHandler lstSourceFiles.SelectedIndexChanged, AddressOf lstSourceFiles_SelectedIndexChanged
    End Sub

    Private Sub FormatList()
        mdtFoundFile = New DataTable()
        mcolFileName = mdtFoundFile.Columns.Add("FileName", GetType(String))

        ' Both views sort by full path, so the list order does not follow the order in which files
        ' were found.
        mdvAllBackups = New DataView(mdtFoundFile, String.Empty, mcolFileName.ColumnName, DataViewRowState.CurrentRows)

        ' This filter keeps only names ending in .agexbackup, so .agaccbackup files are found but
        ' never listed in client mode.
        mdvNewBackups = New DataView(mdtFoundFile, mcolFileName.ColumnName & " LIKE '%" & mcstrBackupExt & "'", mcolFileName.ColumnName, DataViewRowState.CurrentRows)

    End Sub

    Private Sub SetControls()
        pnlScan.Visible = False
        lblScan.agxText = String.Empty
        ' x64 - start
        dirRestoreFrom.AESetup(mcstrRestoreFromDirectory, False)
        dirRestoreTo.AESetup(mcstrLastOpenDirectory, False)
        ' x64 - end

    End Sub

    Private Sub SetGuiStrings()
        Me.Text = utlMsg.GetString(1522656975) ' 	"Restore"
        lblChooseSourceFolder.agxText = utlMsg.GetString(1598385915) ' 	"Choose the location where you keep your backup files."
        lblChooseSourceFile.agxText = utlMsg.GetString(1017563575) ' 	"Choose the data file you would like to restore."
        lblFileCreatedLabel.agxText = utlMsg.GetString(407268737) ' 	"Created:"
        lblFileVersionLabel.agxText = utlMsg.GetString(403515423) ' 	"Version:"
        lblFileSizeLabel.agxText = utlMsg.GetString(94089676) ' 	"Size:"
        lblChooseDestinationFolder.agxText = utlMsg.GetString(1881462190) ' 	"Choose the location where you want to place the restored data file."
        btnRestore.Text = utlMsg.GetString(-1253386073) ' 		"&Restore"
        btnClose.Text = utlMsg.GetString(-78056245) ' 		"&Close"
        btnStop.Text = utlMsg.GetString(-1935001405) ' "&Stop"
        btnStop.Image = My.Resources.imgSlash
    End Sub

    Private Sub Enable()
        ' After ResetSearchResults the list has no DataSource and holds only the placeholder text,
        ' so it stays disabled and that text can't be selected as a backup.
        lstSourceFiles.Enabled = (lstSourceFiles.DataSource IsNot Nothing AndAlso lstSourceFiles.Items.Count > 0)
        ' Restore needs a selection that passed RefreshFileDetails and a non-empty destination.
        btnRestore.Enabled = mblnSourceValid AndAlso dirRestoreTo.AEValue <> String.Empty
    End Sub
#End Region

#Region "Scanning"
    Private Sub ScanBegin()
        If objFileSearchWorker.IsBusy Then
            ScanCancel()
            mblnRescanPending = True
            Exit Sub
        End If
        'Prepare for scan
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.WaitCursor
        ' Old results are cleared before the list is rebound, so rows from a previous scan don't
        ' mix in.
        mdtFoundFile.Clear()
        lstSourceFiles.Enabled = False
        btnRestore.Enabled = False

        'Depending on activation mode (accountant or client), bind data source to the list
        If (mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedClientMode) Then
            lstSourceFiles.DataSource = mdvNewBackups
        Else
            lstSourceFiles.DataSource = mdvAllBackups
        End If

        lstSourceFiles.DisplayMember = mcolFileName.ColumnName
        Windows.Forms.Cursor.Current = Windows.Forms.Cursors.Default

        'Launch the scan
        pnlScan.Visible = True
        objFileSearchWorker.RunWorkerAsync()
    End Sub

    Private Sub ScanCancel()
        mblnRescanPending = False
        objFileSearchWorker.CancelAsync()
    End Sub

    Private Sub ScanEnd()
        ' When the scan found nothing, the bound view is replaced with a single placeholder line.
        If lstSourceFiles.Items.Count = 0 Then ResetSearchResults()
        pnlScan.Visible = False
        lblScan.agxText = String.Empty
        Enable()
    End Sub

    Private Sub ResetSearchResults()
        lstSourceFiles.DataSource = Nothing

        ' Unbinding empties Items, so the placeholder is always added exactly once here.
        If lstSourceFiles.Items.Count = 0 Then
            lstSourceFiles.Items.Add(utlMsg.GetString(-967137762)) '<No files found>
        End If
    End Sub
#End Region

    Private Sub RefreshFileDetails()
        Try
            Me.Cursor = Cursors.WaitCursor
            ' The flag is cleared first so that any failed check or exception leaves Restore
            ' disabled.
            mblnSourceValid = False
            'Reset UI
            lblFileCreated.agxText = String.Empty
            lblFileVersion.agxText = String.Empty
            lblFileSize.agxText = String.Empty

            ' Details are cleared before this exit so nothing stale shows when the selection is
            ' removed.
            If (lstSourceFiles.SelectedIndex = -1) Then
                Exit Sub
            End If

            Dim objFileInfo As IO.FileInfo
            Dim objZipFile As C1.C1Zip.C1ZipFile
            Dim strSelectedItem As String
            Dim strDefaultFilePath As String
            Dim intVersion As Integer
            Dim strExtension As String

            strSelectedItem = CStr(CType(lstSourceFiles.SelectedItem, DataRowView)(0))
            objFileInfo = New IO.FileInfo(strSelectedItem)

            'Check to see if the file exists
            If Not IO.File.Exists(strSelectedItem) Then
                utlMsg.ShowErrorMessage(utlMsg.GetString(201678145))
                Exit Sub
            End If

            'Check to see if the file is a valid zip file
            If Not C1.C1Zip.C1ZipFile.IsZipFile(strSelectedItem) Then
                utlMsg.ShowErrorMessage(utlMsg.GetString(1314631424))
                Exit Sub
            End If

            'Check to see if the file contains at least one zip entry
            objZipFile = New C1.C1Zip.C1ZipFile()
            objZipFile.Open(strSelectedItem)

            If objZipFile.Entries.Count = 0 Then
                utlMsg.ShowErrorMessage(utlMsg.GetString(725940443))
                Exit Sub
            End If

            ' Only the first zip entry is checked and extracted. Accountant mode accepts .agex or
            ' .agacc, any other mode only .agex.
            strExtension = utlCmn.GetExtension(objZipFile.Entries.Item(0).FileName)

            If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode Then
                If (strExtension <> mcstrDatabaseExt And strExtension <> mcstrAcctDatabaseExt) Then
                    utlMsg.ShowErrorMessage(utlMsg.GetString(725940443)) 'Not a valid database file.
                    Exit Sub
                End If
            Else
                If strExtension <> mcstrDatabaseExt Then
                    utlMsg.ShowErrorMessage(utlMsg.GetString(725940443)) 'Not a valid database file
                    Exit Sub
                End If
            End If

            ' The first entry is extracted to the temp folder only so its version can be read.
            strDefaultFilePath = utlCmn.ChangeDirectory(objZipFile.Entries.Item(0).FileName, IO.Path.GetTempPath())

            objZipFile.Entries.Extract(0, strDefaultFilePath)

            'Update the data file creation and size
            lblFileCreated.agxText = objFileInfo.CreationTime.ToShortDateString()
            lblFileSize.agxText = utlCmn.FormatFileSize(objFileInfo.Length, utlCmn.enmFileSizeSuffix.Closest)

            'Update the data file version.
            Try
                intVersion = utlGXDatabase.GetDatabaseVersion(strDefaultFilePath)
            Finally
                IO.File.Delete(strDefaultFilePath)
            End Try
            lblFileVersion.agxText = mgrGXSystemSettings.GetVersionString(intVersion)

            'Check that we can never restore a database file that is newer than what the restoring user is capable of
            If intVersion > 202603 Then
                'Display the error
                mblnSourceTooNew = True
                lblFileVersion.agxForeColor = Color.Red
            Else
                mblnSourceTooNew = False
                lblFileVersion.agxForeColor = Color.Black
            End If

            'Indicate the file is ready to restore
            mblnSourceValid = True

        Catch ex As Exception
            mblnSourceValid = False
            glbError.SetError(ex)
            glbError.ShowError()
        Finally
            Me.Cursor = Cursors.Default
            ' Enable runs after every refresh, including early exits and exceptions, so the
            ' Restore button follows mblnSourceValid.
            Enable()
        End Try
    End Sub

    Private Sub Restore()
        Dim strSource As String
        Dim strDestinationDir As String = String.Empty
        Dim strDestination As String
        Dim strTempFile As String = String.Empty
        Dim objZipFile As C1.C1Zip.C1ZipFile
        Dim blnRestored As Boolean = False
        Dim blnReopenDb As Boolean = False
        Dim strExtension As String

        ' The too-new check runs before the current database is closed, so a refusal leaves it
        ' open.
        If mblnSourceTooNew Then
            utlMsg.ShowErrorMessage(-1347500638) 'Can not Restore the database currently because it's newer than the application version. Exiting.'
            Exit Sub
        End If

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The database is closed before any validation. Every Exit Sub below still runs the
            ' Finally block, which reopens mcstrCurrentDataFile.
            If utlGXDatabase.IsConnected Then
                'close current database
                utlGXDatabase.CloseDatabase()

                blnReopenDb = True
            End If
            'check that they actually selected something
            If (lstSourceFiles.SelectedIndex = -1 Or dirRestoreTo.AEValue = String.Empty) Then
                Exit Sub
            End If

            Dim objDirectoryInfo As IO.DirectoryInfo
            objDirectoryInfo = New IO.DirectoryInfo(dirRestoreTo.AEValue)

            'Check to make sure the destination is not read-only
            If (objDirectoryInfo.Attributes And IO.FileAttributes.ReadOnly) = IO.FileAttributes.ReadOnly Then
                utlMsg.ShowErrorMessage(297414763)
                Exit Sub
            End If

            ' The display member is the full path, so the list text is the source path itself.
            strSource = lstSourceFiles.Text

            ' The restored name comes from the backup's file name, not from the zip entry. For
            ' example "Farm.agaccbackup" becomes "Farm.agacc", and any other extension becomes
            ' ".agex".
            Select Case utlCmn.GetExtension(strSource)
                Case mcstrAcctBackupExt
                    'If we are trying to restore an agacct backupfile ensure we use the agacct extension.
                    strDestinationDir = utlCmn.ChangeExtension(IO.Path.GetFileName(strSource), mcstrAcctDatabaseExt)
                Case Else
                    strDestinationDir = utlCmn.ChangeExtension(IO.Path.GetFileName(strSource), mcstrDatabaseExt)
            End Select

            ' The result is the chosen folder plus the derived file name, e.g.
            ' "D:\Data\Farm.agex".
            strDestination = utlCmn.PathCombine(dirRestoreTo.AEValue, strDestinationDir)

            'Check that the file to restore exists
            If Not IO.File.Exists(strSource) Then
                utlMsg.ShowErrorMessage(201678145)
                Exit Sub
            End If

            If Not C1.C1Zip.C1ZipFile.IsZipFile(strSource) Then
                utlMsg.ShowErrorMessage(utlMsg.GetString(1314631424))
                Exit Sub
            End If

            objZipFile = New C1.C1Zip.C1ZipFile()
            objZipFile.Open(strSource)

            If objZipFile.Entries.Count = 0 Then
                utlMsg.ShowErrorMessage(utlMsg.GetString(725940443))
                Exit Sub
            End If

            strExtension = utlCmn.GetExtension(objZipFile.Entries.Item(0).FileName)

            If mgrGXActivation.ActivationMode = mgrGXStatic.genmActivationMode.ActivatedAccountantMode Then
                If (strExtension <> mcstrDatabaseExt And strExtension <> mcstrAcctDatabaseExt) Then
                    utlMsg.ShowErrorMessage(utlMsg.GetString(725940443)) 'Not a valid database file.
                    Exit Sub
                End If
            Else
                If strExtension <> mcstrDatabaseExt Then
                    utlMsg.ShowErrorMessage(utlMsg.GetString(725940443)) 'Not a valid database file
                    Exit Sub
                End If
            End If

            strTempFile = utlCmn.ChangeDirectory(objZipFile.Entries.Item(0).FileName, IO.Path.GetTempPath())

            objZipFile.Entries.Extract(0, strTempFile)

            'Don't copy if they will lose data
            If ((IO.File.Exists(strDestination)) AndAlso (utlMsg.ShowConfirmation(1566861412) = DialogResult.No)) Then
                Exit Sub
            End If

            'Lets go!
            IO.File.Copy(strTempFile, strDestination, True)

            'Save where we found this data file for next time
            If Not dirRestoreFrom.AEValue.StartsWith("A:") Then prxFinance.RestoreFromDirectory = dirRestoreFrom.AEValue

            ' This is set only after the copy succeeds, so the success message never follows a
            ' failed copy.
            blnRestored = True

        Catch ex As Exception
            glbError.SetError(ex)
            glbError.ShowError()
        Finally
            'we have closed the company, we need to try and reopen it.
            If blnReopenDb Then
                utlGXDatabase.OpenDatabase(mcstrCurrentDataFile, False, True)
            End If
            Me.Cursor = Cursors.Default
            'clean up temp file
            If strTempFile <> String.Empty Then IO.File.Delete(strTempFile)
        End Try

        ' The message is shown after Finally, so the previous data file has already been reopened.
        If (blnRestored) Then utlMsg.ShowSuccess(-879620557) 'Your data file has been successfully restored.
    End Sub

#Region " Control Event Handlers"
    Private Sub frmDbRestore_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The scan starts by itself only when a last backup location was known, which needs a
        ' connected database. Otherwise the user picks a folder first.
        If mcstrRestoreFromDirectory.Length > 0 Then
            If dirRestoreFrom.AEValue <> String.Empty Then
                'This crude hack is to ensure the form refresh.  Doesn't seem to like when we call immediatelly
                System.Windows.Forms.Application.DoEvents()
                ScanBegin()
            Else
                utlMsg.ShowErrorMessage(-1687090359) 'The directory you have selected is invalid
                dirRestoreFrom.AEShowPicker()
            End If
        End If
    End Sub

    Private Sub lblDestinationFile_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Enable()
    End Sub

    Private Sub btnScan_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnStop.Click
        ScanCancel()
    End Sub

    Private Sub lstSourceFiles_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RefreshFileDetails()
    End Sub

    Private Sub btnRestore_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnRestore.Click
        ' CancelAsync only requests a stop, so the scan may still be adding rows while the restore
        ' runs.
        ScanCancel()
        Restore()
    End Sub

    Private Sub btnClose_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub dirRestoreFrom_AEItemSelected(ByVal sender As Object, ByVal e As EventArgs) Handles dirRestoreFrom.AEItemSelected
        ScanBegin()
    End Sub

#End Region

#Region " File Search Worker"
    Private Sub objFileSearchWorker_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles objFileSearchWorker.DoWork
        SearchFolder(dirRestoreFrom.AEValue)
    End Sub

    Private Sub SearchFolder(ByVal strFolderPath As String)

        ' The folder is reported before the cancellation check, so the label keeps updating while
        ' a stop unwinds. Cancellation is only noticed on entry to a folder. Files in the folder
        ' being scanned are still reported, and each remaining subfolder returns at once.
        objFileSearchWorker.ReportProgress(0, New SearchState(menmSearchStatus.SearchingFolder, strFolderPath))

        If objFileSearchWorker.CancellationPending Then Return

        Dim strSubFolders() As String
        Dim strFoundFiles() As String
        Dim strFilePath As String

        'Check for any files
        Try

            'Check for agaccbackup files
            strFoundFiles = IO.Directory.GetFiles(strFolderPath, "*" & mcstrAcctBackupExt)
            ' Any failure listing this folder's files is swallowed, so an unreadable folder is
            ' skipped and its subfolders are still searched.
            For Each strFilePath In strFoundFiles
                objFileSearchWorker.ReportProgress(0, New SearchState(menmSearchStatus.FoundFile, strFilePath))
            Next

            'Check for agexbackup files
            strFoundFiles = IO.Directory.GetFiles(strFolderPath, "*" & mcstrBackupExt)
            For Each strFilePath In strFoundFiles
                objFileSearchWorker.ReportProgress(0, New SearchState(menmSearchStatus.FoundFile, strFilePath))
            Next

        Catch ex As Exception
        End Try

        'Search the sub folders
        Try
            'Get the sub-folders
            strSubFolders = IO.Directory.GetDirectories(strFolderPath)

            If strSubFolders.Length > 0 Then
                For Each strSubFolder As String In strSubFolders
                    SearchFolder(strSubFolder)
                Next
            End If
        Catch ex As Exception
        End Try
    End Sub

    Private Sub objFileSearchWorker_ProgressChanged(ByVal sender As System.Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles objFileSearchWorker.ProgressChanged
        Dim objState As SearchState
        objState = CType(e.UserState, SearchState)

        ' ProgressChanged is raised on the thread that started the worker, so the DataTable and
        ' list are only touched on the UI thread.
        Select Case objState.Status
            Case menmSearchStatus.SearchingFolder
                lblScan.agxText = objState.Message
            Case menmSearchStatus.FoundFile
                ' The handler is detached while the row is added because adding to the bound table
                ' can change the selection and fire RefreshFileDetails. It is re-attached right
                ' after.
                RemoveHandler lstSourceFiles.SelectedIndexChanged, AddressOf lstSourceFiles_SelectedIndexChanged
                mdtFoundFile.Rows.Add(objState.Message)
                ' Selecting nothing stops the binding from auto-selecting the new row. Otherwise
                ' each found file would trigger the zip checks and could pop up error dialogs
                ' during the scan.
                lstSourceFiles.SelectedIndex = -1
                AddHandler lstSourceFiles.SelectedIndexChanged, AddressOf lstSourceFiles_SelectedIndexChanged
        End Select

    End Sub

    Private Sub objFileSearchWorker_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles objFileSearchWorker.RunWorkerCompleted
        ScanEnd()
        If mblnRescanPending Then
            mblnRescanPending = False
            ScanBegin()
        End If
    End Sub
#End Region

End Class
