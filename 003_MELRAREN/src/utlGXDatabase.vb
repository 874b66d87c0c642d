Imports System.IO

''' <summary>
''' The open data file. The main file is the connection "MAIN" of glbConnections and another file
''' read beside it (an import source) is "OTHER". Failures return False with the reason in
''' glbError: enmErrorCode.DataAccessOperationCancelled when the user cancelled,
''' DatabaseWriteProtected for a read-only file, GX_LicenseNotCurrent for a file the activation
''' does not cover.
''' </summary>
Friend Class utlGXDatabase

#Region "Declarations"

    Private Const mcstrMainConnection As String = "MAIN"
    Private Const mcstrOtherConnection As String = "OTHER"
    ''' <summary>
    ''' A snapshot is a copy of the data file beside it, its extension followed by this text
    ''' (farm.agex gives farm.agexsnapshot), the names the file search looks for.
    ''' </summary>
    Private Const mcstrSnapshotSuffix As String = "snapshot"

#End Region

#Region "Main Data File"

    Public Shared Function IsConnected() As Boolean
        Dim objHelper As clsDbHelper = glbConnections.GetConnection(mcstrMainConnection)
        Return objHelper IsNot Nothing AndAlso objHelper.IsDBOpen
    End Function

    ''' <summary>
    ''' Closes the file that is open and opens strFileName as the current connection. With
    ''' blnRequirePassword a file whose preferences hold a password opens only after frmPassword
    ''' accepts it. A file of an older version is converted, after asking when blnConfirmConvert
    ''' is set; a newer one is refused.
    ''' </summary>
    Public Shared Function OpenDatabase(ByVal strFileName As String, ByVal blnRequirePassword As Boolean, ByVal blnConfirmConvert As Boolean) As Boolean
        Dim objHelper As New clsDbHelper
        Dim intVersion As Integer

        glbError.ClearError()

        If Not File.Exists(strFileName) Then
            glbError.SetError(utlMsgBase.Database.FileDoesNotExist, strFileName)
            Return False
        End If

        If (File.GetAttributes(strFileName) And FileAttributes.ReadOnly) = FileAttributes.ReadOnly Then
            glbError.SetError(glbError.enmErrorCode.DatabaseWriteProtected, strFileName)
            Return False
        End If

        If CloseDatabase() = False Then Return False

        Try
            objHelper.OpenConnection(strFileName)
        Catch ex As UnauthorizedAccessException
            glbError.SetError(glbError.enmErrorCode.DatabaseWriteProtected, strFileName)
            Return False
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.ErrorOpeningDatabase)
            Return False
        End Try

        glbConnections.AddConnection(mcstrMainConnection, objHelper)
        mgrDbCommon.ResetSettings()

        Try
            intVersion = mgrGXSystemSettings.GetVersionNumber()
            ' A file from a later version may hold what this one cannot read, so it is not
            ' opened at all.
            If intVersion > glbConstants.cniDbVersion Then
                glbError.SetError(utlMsgBase.Database.VersionTooRecent, mgrGXSystemSettings.GetVersionString(intVersion), mgrGXSystemSettings.GetVersionString(glbConstants.cniDbVersion))
                Return CloseAfterFailure()
            End If

            ' The settings below are read with this version's columns, so an older file is converted
            ' first.
            If intVersion < glbConstants.cniDbVersion Then
                If blnConfirmConvert AndAlso utlMsg.ShowConfirmation(utlMsgBase.Database.ConvertToLatest, mgrGXSystemSettings.GetVersionString(intVersion), mgrGXSystemSettings.GetVersionString(glbConstants.cniDbVersion)) <> DialogResult.Yes Then
                    glbError.SetError(glbError.enmErrorCode.DataAccessOperationCancelled)
                    Return CloseAfterFailure()
                End If
                If utlConvert.ConvertDatabase(True) = False Then Return CloseAfterFailure()
                mgrDbCommon.ResetSettings()
            End If

            If blnRequirePassword AndAlso AskPassword(strFileName) = False Then Return CloseAfterFailure()

            ' An accountant's copy opens only under an accountant activation, the one mode whose
            ' menus and dialogs handle it.
            If mgrGXSystemSettings.Settings.IsAccountantCopy AndAlso mgrGXActivation.ActivationMode <> mgrGXStatic.genmActivationMode.ActivatedAccountantMode Then
                glbError.SetError(glbError.enmErrorCode.GX_LicenseNotCurrent)
                Return CloseAfterFailure()
            End If

            mgrGXSystemSettings.ResetSession()
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.ErrorOpeningDatabase)
            Return CloseAfterFailure()
        End Try

        Return True
    End Function

    ''' <summary>
    ''' Closes the main file and drops the cached settings records. True when no file is open.
    ''' </summary>
    Public Shared Function CloseDatabase() As Boolean
        Dim objHelper As clsDbHelper = glbConnections.GetConnection(mcstrMainConnection)

        If objHelper Is Nothing Then Return True

        Try
            objHelper.CloseConnection()
            glbConnections.RemoveConnection(mcstrMainConnection)
            mgrDbCommon.ResetSettings()
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    Public Shared Function DeleteFile(ByVal strFileName As String) As Boolean
        Try
            File.Delete(strFileName)
        Catch ex As Exception
            glbError.SetError(ex)
            Return False
        End Try

        Return True
    End Function

    ''' <summary>
    ''' The version stored in strFileName, read without opening it as the main file. 0 when it
    ''' cannot be read, with the exception in glbError.
    ''' </summary>
    Public Shared Function GetDatabaseVersion(ByVal strFileName As String) As Integer
        Dim objHelper As New clsDbHelper

        Try
            objHelper.OpenConnection(strFileName)
            Return mgrGXSystemSettings.GetOtherVersionNumber(objHelper)
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.ErrorOpeningDatabase)
            Return 0
        Finally
            objHelper.CloseConnection()
        End Try
    End Function

    Private Shared Function CloseAfterFailure() As Boolean
        Dim objHelper As clsDbHelper = glbConnections.GetConnection(mcstrMainConnection)

        If objHelper IsNot Nothing Then
            objHelper.CloseConnection()
            glbConnections.RemoveConnection(mcstrMainConnection)
        End If
        mgrDbCommon.ResetSettings()

        Return False
    End Function

    ''' <summary>
    ''' Asks for the password of the current connection's file when its preferences hold one.
    ''' frmPassword compares the entry with Preferences.Password and gives up after three wrong
    ''' tries.
    ''' </summary>
    Private Shared Function AskPassword(ByVal strFileName As String) As Boolean
        If mgrGXPreferences.Settings.Password = String.Empty Then Return True

        Using frmAsk As New frmPassword
            frmAsk.FileName = strFileName
            If frmAsk.ShowDialog() = DialogResult.OK Then Return True
        End Using

        glbError.SetError(glbError.enmErrorCode.DataAccessOperationCancelled)
        Return False
    End Function

#End Region

#Region "Last Opened"

    ''' <summary>
    ''' The file to open at start: the one open when the program last closed, or the one named on
    ''' the command line.
    ''' </summary>
    Public Shared Function GetLastOpenedDatabase() As String
        Return prxFinance.CurrentDatabase
    End Function

    ''' <summary>
    ''' The folder the file dialogs start in; the data folder until a file has been opened.
    ''' </summary>
    Public Shared Function GetLastOpenDirectory() As String
        Dim strDirectory As String = prxFinance.LastOpenDirectory

        If strDirectory = String.Empty OrElse Not Directory.Exists(strDirectory) Then strDirectory = utlLocal.GetLocalDataPath()

        Return strDirectory
    End Function

    ''' <summary>
    ''' With blnIsOpen, records the open file as the one to reopen at the next start, its folder
    ''' and its place at the top of the recent files; otherwise the next start opens nothing.
    ''' </summary>
    Public Shared Sub SetLastOpen(ByVal blnIsOpen As Boolean)
        If blnIsOpen AndAlso IsConnected() Then
            Dim strFileName As String = glbConnections.GetConnection(mcstrMainConnection).FileName

            prxFinance.SetPaths(strFileName)
            prxFinance.LastDatabase = strFileName
        Else
            prxFinance.CurrentDatabase = String.Empty
        End If
    End Sub

#End Region

#Region "Other Data File"

    ''' <summary>
    ''' Opens strFileName as the connection "OTHER" and makes it the current one; callers switch
    ''' back with glbConnections.SetMainConnection.
    ''' </summary>
    Public Shared Function OpenOtherDatabase(ByVal strFileName As String, ByVal blnRequirePassword As Boolean) As Boolean
        Dim objHelper As New clsDbHelper

        CloseOtherDatabase()

        Try
            objHelper.OpenConnection(strFileName)
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.ErrorOpeningDatabase)
            Return False
        End Try

        glbConnections.AddConnection(mcstrOtherConnection, objHelper)

        If blnRequirePassword Then
            ' The password is the other file's, so its preferences are read afresh and dropped
            ' again for the main file.
            prvGXPreferences.ResetRecord()
            Dim blnAccepted As Boolean = AskPassword(strFileName)
            prvGXPreferences.ResetRecord()
            If Not blnAccepted Then
                CloseOtherDatabase()
                Return False
            End If
        End If

        Return True
    End Function

    Public Shared Sub CloseOtherDatabase()
        Dim objHelper As clsDbHelper = glbConnections.GetConnection(mcstrOtherConnection)

        If objHelper Is Nothing Then Exit Sub

        objHelper.CloseConnection()
        glbConnections.RemoveConnection(mcstrOtherConnection)
    End Sub

#End Region

#Region "Snapshot"

    ''' <summary>
    ''' Copies the open file to its snapshot, replacing an earlier one, after the user confirms.
    ''' The connection is closed for the copy and reopened after it.
    ''' </summary>
    Public Shared Sub SnapshotSave()
        If Not IsConnected() Then Exit Sub

        Dim objHelper As clsDbHelper = glbConnections.GetConnection(mcstrMainConnection)
        Dim strFileName As String = objHelper.FileName

        If utlMsg.ShowConfirmation(utlMsgBase.Database.SnapshotDialogSave, objHelper.FileNameShort) <> DialogResult.Yes Then Exit Sub

        Try
            objHelper.CloseConnection()
            File.Copy(strFileName, strFileName & mcstrSnapshotSuffix, True)
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.SnapShotFailed)
            glbError.ShowError()
            Exit Sub
        Finally
            objHelper.ReopenConnection()
        End Try

        utlMsg.ShowInformation(utlMsgBase.Database.SnapshotIsSaved, objHelper.FileNameShort)
    End Sub

    ''' <summary>
    ''' Copies the snapshot of strFileName over it; the file must be closed. A snapshot of another
    ''' version, of another accountant's copy or with another dividing date is refused, since
    ''' going back to it would undo what the accountant synchronization relies on.
    ''' </summary>
    Public Shared Function SnapshotRevert(ByVal strFileName As String) As Boolean
        Dim strSnapshot As String = strFileName & mcstrSnapshotSuffix
        Dim intMessage As Integer = 0

        If Not File.Exists(strSnapshot) Then
            utlMsg.ShowErrorMessage(utlMsgBase.Database.SnapshotCantOpen, Path.GetFileName(strSnapshot))
            Return False
        End If

        Dim objSnapshot As New clsDbHelper
        Dim objFile As New clsDbHelper
        Try
            objSnapshot.OpenConnection(strSnapshot)
            objFile.OpenConnection(strFileName)

            Dim dtmSnapshotDivider As Date = mgrGXSystemSettings.GetOtherDataFileDividerDate(objSnapshot)
            Dim dtmFileDivider As Date = mgrGXSystemSettings.GetOtherDataFileDividerDate(objFile)
            Dim blnSnapshotDivider As Boolean = IsDateSet(dtmSnapshotDivider)
            Dim blnFileDivider As Boolean = IsDateSet(dtmFileDivider)

            If mgrGXSystemSettings.GetOtherVersionNumber(objSnapshot) <> mgrGXSystemSettings.GetOtherVersionNumber(objFile) Then
                intMessage = utlMsgBase.Database.SnapshotVersionIsDifferent
            ElseIf mgrGXSystemSettings.GetOtherDataFileAccountantsCopyID(objSnapshot) <> mgrGXSystemSettings.GetOtherDataFileAccountantsCopyID(objFile) Then
                intMessage = utlMsgBase.Database.SnapshotAccountantsIDDifferent
            ElseIf blnSnapshotDivider AndAlso Not blnFileDivider Then
                intMessage = utlMsgBase.Database.SnapshotDividerDateOnClientOff
            ElseIf blnFileDivider AndAlso Not blnSnapshotDivider Then
                intMessage = utlMsgBase.Database.SnapshotDividerDateOffClientOn
            ElseIf blnSnapshotDivider AndAlso dtmSnapshotDivider <> dtmFileDivider Then
                intMessage = utlMsgBase.Database.SnapshotDividerDateDifferent
            End If
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.SnapshotCantOpen, Path.GetFileName(strSnapshot))
            glbError.ShowError()
            Return False
        Finally
            objSnapshot.CloseConnection()
            objFile.CloseConnection()
        End Try

        If intMessage <> 0 Then
            utlMsg.ShowErrorMessage(intMessage)
            Return False
        End If

        If utlMsg.ShowConfirmation(utlMsgBase.Database.SnapshotDialogRevert, Path.GetFileName(strFileName), File.GetLastWriteTime(strSnapshot).ToString()) <> DialogResult.Yes Then Return False

        Try
            File.Copy(strSnapshot, strFileName, True)
        Catch ex As Exception
            glbError.SetError(ex, utlMsgBase.Database.SnapShotFailed)
            glbError.ShowError()
            Return False
        End Try

        Return True
    End Function

    Private Shared Function IsDateSet(ByVal dtmDate As Date) As Boolean
        Return dtmDate <> Nothing AndAlso dtmDate <> glbConstants.cndtEmptyDate
    End Function

#End Region

End Class
