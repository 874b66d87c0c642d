Imports System.Data.SqlServerCe
Imports System.IO


Friend Class frmDbRebuild
    Implements IAEForm

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        
    End Sub


#End Region

    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        '----------------------------------------------------------------------------------
        '   Purpose:    Initialize the rebuild form.
        '
        '   Returns:    True if no errors. 
        '----------------------------------------------------------------------------------
        Try

            'Setup base class and form for tooltips
            AESetupBase(Me)
            utlForm.SetTabOnEnter(Me)

            'Set GUI strings
            SetCaptions()

            'Set up the edit controls
            SetControls()

            'Set up the data in the form
            SetupForm()

        Catch eError As Exception

            glbError.SetError(eError, -1, "", "", "")
            Return False

        End Try

        Return True
    End Function

    Private Sub SetControls()

        'Import file picker
        filData.AESetup(utlCmn.FileFilter(".agex", ".agacc"), String.Empty, _
                        utlGXLocal.GetLocalPath(utlGXLocal.menmLocalFolders.iData), False)

    End Sub

    Private Sub SetupForm()
        filData.AEValue = utlGXDatabase.GetLastOpenedDatabase()
    End Sub

    Private Sub btnRebuild_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRebuild.Click
        RebuildData()
    End Sub

    Private Function RebuildData() As Boolean
        ' Saved before closing because the file being rebuilt may not be the open database, and
        ' the open one is reopened afterwards.
        Dim strCurrentDb As String = glbConnections.Connection.FileName

        btnRebuild.Enabled = False
        btnCancel.Enabled = False

        ' The database is closed first so the file can be copied and overwritten during the
        ' rebuild.
        If utlGXDatabase.CloseDatabase() = False Then
            glbError.ShowError()
            btnRebuild.Enabled = True
            btnCancel.Enabled = True
            Return False
        End If
        ' Lets the form repaint the disabled buttons before the blocking rebuild starts.
        System.Windows.Forms.Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor

        ' Rebuild database
        Dim blnResult As Boolean = CompactRepair(filData.AEValue)

        ' Reopened whether or not the rebuild succeeded, so the session keeps its database after a
        ' failure.
        utlGXDatabase.OpenDatabase(strCurrentDb, False, True)
        If blnResult = True Then
            utlMsg.ShowInformation(-1656013584, "", "") 'Data file successfully compacted and repaired.
        Else
            If Not glbError.ErrorCode = -1326325655 Then
                glbError.ShowError()
            End If
        End If

        btnRebuild.Enabled = True
        btnCancel.Enabled = True

        Return blnResult

    End Function

    ''' <summary>
    ''' Works on a copy in the temp folder. The chosen file is overwritten only after Compact
    ''' succeeds, so a failure in the copy or the compact leaves it unchanged.
    ''' </summary>
    Public Shared Function CompactRepair(strFileName As String) As Boolean
        Dim strOrigFileName As String = "Repair.001"
        Dim strDBOrigFile As String = "Flush Interval=1;Data Source="
        Dim strTempPath As String = Path.GetTempPath
        Dim strRepairFile As String = Path.Combine(strTempPath, strOrigFileName)
        Dim strConnInfo As String = strDBOrigFile & strRepairFile
        Try
            ' File.Copy below does not overwrite, so a leftover copy from an earlier run must be
            ' removed first. Delete does not throw when the file is absent.
            File.Delete(strRepairFile)
            File.Copy(strFileName, strRepairFile)

            Using SqlCeEng As SqlCeEngine = New SqlCeEngine(strConnInfo)
                SqlCeEng.Compact(strConnInfo)
            End Using

            ' The temp copy is left behind and is removed at the start of the next run.
            File.Copy(strRepairFile, strFileName, True)
        Catch eError As Exception
            ' Any exception is reduced to this one code, so the caller never sees its message.
            glbError.SetError(1788769802, "", "", "")
            Return False
        End Try
        Return True
    End Function

    Private Sub SetCaptions()
        Text = utlMsg.GetString(2083656975, "", "", "")
        btnRebuild.Text = utlMsg.GetString(-762780692, "", "", "") '&Rebuild
        btnCancel.Text = utlMsg.GetString(203774813, "", "", "") '&Cancel
        lblSourceCaption.Text = utlMsg.GetString(795988748, "", "", "") 'Choose the file to rebuild:
        lblRebuildDescription.Text = utlMsg.GetString(1908104608, "", "", "") 'The rebuild utility finds invalid data stored in the database and compresses the database file
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DialogResult = DialogResult.Cancel
        Close()
    End Sub

End Class
