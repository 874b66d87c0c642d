' Lets the user back up the current data file into a zip archive holding that one file, either
' into a chosen folder or onto CD/DVD through a disc-writing dialog. InitializeForm picks the
' archive extension, then fills the folder picker and the last-backup labels from the saved
' settings before it applies strings and button state. Both backup paths close the database
' connection around the zip step and reopen it afterwards. They then record the new location in
' the settings, so SetLastBackupInfo can refresh the labels. The "CD/DVD" marker links the saved
' setting, SetControls and the Shown handler.
Imports System.IO

Friend Class frmDbBackupFile
    Implements IAEForm

#Region " AE Standard Form Elements "

    Private mobjDirtyHelper As New DirtyHelperNew

    ''' <summary>
    ''' Any failing setup step makes this return False instead of throwing, after the exception is
    ''' handed to glbError. mcstrExt is set first because both backups and dirBackupTo_AEModified
    ''' build archive names from it.
    ''' </summary>
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        Try
            If mgrGXSystemSettings.Settings.IsAccountantCopy Then
                mcstrExt = ".agaccbackup"
            Else
                mcstrExt = ".agexbackup"
            End If
            AESetupBase(Me)
            SetControls()
            SetGuiStrings()
            SetCaptions()
            Enable()
        Catch ex As Exception
            glbError.SetError(ex, -1, "", "", "")
            Return False
        End Try
        Return True
    End Function

#End Region

#Region " Constants "

    ''' <summary>
    ''' Read once when the form instance is created. It is both the file that is zipped and the base
    ''' name of the archive.
    ''' </summary>
    Private ReadOnly mcstrCurrentDataFile As String = prxFinance.LastDatabase
    Private mcstrExt As String

#End Region

#Region " Sub routines "

    Private Sub SetControls()
        SetLastBackupInfo()

        ' The saved location sets the picker's start folder. The "CD/DVD" marker leaves it empty,
        ' no saved location falls back to the local backup path, and any other value reuses that
        ' folder.
        Dim strLastBackupLocation As String = mgrGXSystemSettings.Settings.LastBackedUpLocation

        Select Case strLastBackupLocation
            Case "CD/DVD" : dirBackupTo.AESetup("", False)
            Case String.Empty : dirBackupTo.AESetup(utlLocal.GetLocalBackupPath(""), False)
            Case Else : dirBackupTo.AESetup(strLastBackupLocation, False)
        End Select
    End Sub

    Private Sub SetGuiStrings()
        Text = utlMsg.GetString(1516294233, "", "", "")
        grpLastBackup.Text = utlMsg.GetString(1332088840, "", "", "")
        lblLastBackupDateLabel.agxText = utlMsg.GetString(958666673, "", "", "")
        lblLastBackupLocLabel.agxText = utlMsg.GetString(307186913, "", "", "")
        grpCurrent.Text = utlMsg.GetString(579086973, "", "", "")
        lblChooseBackupDestination.agxText = utlMsg.GetString(-1655568351, "", "", "")
        btnBackUpDisc.Text = utlMsg.GetString(974850790, "", "", "")
        btnBackUp.Text = utlMsg.GetString(1732952831, "", "", "")
        btnClose.Text = utlMsg.GetString(-78056245, "", "", "")
    End Sub

    ''' <summary>
    ''' Must run after SetGuiStrings, because the placeholder is replaced in the title text loaded
    ''' there.
    ''' </summary>
    Private Sub SetCaptions()
        Text = Text.Replace("<CurrentDataFile>", mcstrCurrentDataFile)
    End Sub

    Private Sub Enable()
        ' Folder backup is only possible once the picker holds a value; disc backup does not
        ' depend on it.
        btnBackUp.Enabled = dirBackupTo.AEValue <> String.Empty
    End Sub

    Private Sub SetLastBackupInfo()
        Dim strLastBackupLocation As String = mgrGXSystemSettings.Settings.LastBackedUpLocation
        Dim datLastBackupDate As Date = mgrGXSystemSettings.Settings.LastBackedUpTime

        ' An empty location means no backup has been recorded, so the stored time is not shown.
        If strLastBackupLocation.Length = 0 Then
            lblLastBackupDate.agxText = String.Empty
            lblLastBackupLoc.agxText = String.Empty
        Else
            lblLastBackupDate.agxText = datLastBackupDate.ToShortDateString & " " & datLastBackupDate.ToShortTimeString
            lblLastBackupLoc.agxText = strLastBackupLocation
        End If
    End Sub

    ''--------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 	Runs the Backup of the database.
    ''' </summary>
    Private Function BackUpDisc() As Boolean

        ' Disc backups are staged in the temp folder. For example, "C:\Data\Books.xyz" becomes
        ' "<temp>\Books.agexbackup" when this is not an accountant copy.
        Dim strCompressedFile As String = utlCmn.ChangeExtension(utlCmn.ChangeDirectory(mcstrCurrentDataFile, Path.GetTempPath), mcstrExt)
        Dim finCompressedFile As New FileInfo(strCompressedFile)
        Dim blnSuccess As Boolean = True
        Dim strError As String = String.Empty


        ' The database is closed so the data file can be read into the archive. It is reopened
        ' below whether or not zipping succeeded.
        Cursor.Current = Cursors.WaitCursor
        ''End the current connection
        utlGXDatabase.CloseDatabase()
        Try
            ''Create the Zipfile
            Dim zipBackupDb As New C1.C1Zip.C1ZipFile
            zipBackupDb.Create(strCompressedFile)

            Try
                ''Add the current data file to the list
                zipBackupDb.Entries.Add(mcstrCurrentDataFile)
            Finally
                ' Closing in Finally releases the archive even if adding the entry throws; that
                ' exception still reaches the outer Catch.
                zipBackupDb.Close()
            End Try
            blnSuccess = True
        Catch ex As Exception
            blnSuccess = False
            strError = ex.Message
        Finally
            Cursor.Current = Cursors.Default
        End Try

        ''Open the Connection again.
        utlGXDatabase.OpenDatabase(prxFinance.LastDatabase, False, True)

        If Not blnSuccess Then
            utlMsg.ShowMessage(utlMsg.GetString(622498614, "", "", "") & ControlChars.NewLine & strError, "", utlMsg.MessageButtons.OK, utlMsg.MessageIcons.None, "", "", "", mgrGXStatic.genmCeresLinks.None)
            Return False
        End If
        Try
            ' frmCDMain receives the staged archive path. A failed initialization or a Cancel
            ' returns False, so the last-backup info is left unchanged.
            Using frm As New frmCDMain
                If Not frm.InitializeForm(strCompressedFile, utlMsg.GetString(1673407217, "", "", ""), glbCulture.Language, utlMsg.GetString(501520436, "", "", ""), Nothing) Then Return False

                Dim drsDialog As DialogResult = frm.ShowDialog()

                If drsDialog = Windows.Forms.DialogResult.Cancel Then Return False
            End Using

        Catch ex As Exception
            utlMsg.ShowErrorMessage(utlMsg.GetString(622498614, "", "", "") & ControlChars.NewLine & ex.Message)
            Return False
        End Try

        ''------ Change the last backup info ------------------------
        mgrGXSystemSettings.SetLastBackedUp("CD/DVD")

        Return True

    End Function

    ''--------------------------------------------------------------------------------------------
    ''' <summary>
    ''' 	Runs the Backup of the database.
    ''' </summary>
    Private Function BackUp() As Boolean

        Const Failed As Boolean = False
        Dim blnSuccess As Boolean = True

        Dim strError As String = String.Empty

        'This should never happen because the call to create the folder should create it
        'but just in case if the folder was deleted in the meantime.
        If Not Directory.Exists(dirBackupTo.AEValue) Then
            utlMsg.ShowErrorMessage(25194896, "", "")
            dirBackupTo.AEValue = String.Empty
            Return Failed
        End If

        ' The extension is changed first, then the folder. For example, "C:\Data\Books.xyz" with
        ' picker "D:\Backups" gives "D:\Backups\Books.agexbackup".
        Dim strCompressedFile As String = utlCmn.ChangeDirectory(utlCmn.ChangeExtension(mcstrCurrentDataFile, mcstrExt), dirBackupTo.AEValue)

        ' Refuses when the archive path equals the data file itself, which would make the zip
        ' target the file being zipped.
        If Not strCompressedFile <> mcstrCurrentDataFile Then
            utlMsg.ShowErrorMessage(-1567096257, "", "")
            Return Failed
        End If

        ' An existing archive is replaced only after the user confirms. Answering No returns
        ' before the connection is touched.
        If File.Exists(strCompressedFile) _
            AndAlso utlMsg.ShowConfirmation(2135064687, "", "", "") = Windows.Forms.DialogResult.No Then
            Return Failed
        End If

        Cursor.Current = Cursors.WaitCursor
        glbConnections.Connection.CloseConnection()
        Try
            Dim zipBackupDb As New C1.C1Zip.C1ZipFile
            zipBackupDb.Create(strCompressedFile)
            Try
                zipBackupDb.Entries.Add(mcstrCurrentDataFile)
            Finally
                zipBackupDb.Close()
            End Try
            blnSuccess = True
        Catch ex As Exception
            blnSuccess = False
            strError = ex.Message
        Finally
            Cursor.Current = Cursors.Default
        End Try

        ' Runs on both success and failure, so the application regains its connection either way.
        glbConnections.Connection.ReopenConnection()

        If Not blnSuccess Then
            utlMsg.ShowErrorMessage(utlMsg.GetString(622498614, "", "", "") & ControlChars.NewLine & strError)
            Return Failed
        End If

        ' Stores the folder rather than the file name, so SetControls preselects this folder next
        ' time.
        mgrGXSystemSettings.SetLastBackedUp(Path.GetDirectoryName(strCompressedFile))

        utlMsg.ShowSuccess(-156581036, "", "")

        Return True

    End Function

#End Region

#Region " Event Handlers "

    Private Sub frmDbBackup_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Shown
        ' Focuses the picker only when a folder backup has been recorded but the picker opened
        ' empty, prompting the user to choose a destination.
        If lblLastBackupLoc.agxText.Length > 0 _
            AndAlso lblLastBackupLoc.agxText <> "CD/DVD" _
            AndAlso dirBackupTo.AEValue = String.Empty Then
            dirBackupTo.Focus()
        End If
    End Sub

    Private Sub lblBackupDestination_TextChanged(ByVal sender As Object, ByVal e As EventArgs)
        Enable()
    End Sub

    Private Sub btnBackUpDisc_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnBackUpDisc.Click
        ' The labels are refreshed only on success, since only then have the saved settings
        ' changed.
        If BackUpDisc() Then
            SetLastBackupInfo()
        End If
    End Sub

    Private Sub btnBackUp_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnBackUp.Click
        If BackUp() Then
            SetLastBackupInfo()
        End If
    End Sub

    Private Sub btnClose_agxClick(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        Close()
    End Sub

#End Region

    Private Sub dirBackupTo_AEModified(sender As Object, e As EventArgs) Handles dirBackupTo.AEModified
        Enable()
        ' Shows the full archive path a folder backup would create, built the same way as in
        ' BackUp.
        dirBackupTo.Text = utlCmn.ChangeDirectory(utlCmn.ChangeExtension(mcstrCurrentDataFile, mcstrExt), dirBackupTo.AEValue)
    End Sub
End Class
