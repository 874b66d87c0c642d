' Keeps the finance application's per-user settings in one XML file, which the shared constructor
' loads once into a shared DataSet. Each section is a DataTable holding a single row, and each
' setting is a column of that row. GetText and SetText are the only low-level reader and writer
' the typed properties use. Every SetText call saves the whole file unless told not to, writing a
' temp file first and then swapping it in. Recently used files and reports are stored as column
' names whose order is their recency, newest last, capped at five.
Imports System.IO
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Data

Friend Class prxFinance

    ''' <summary>
    ''' Shared store for all settings; its initializer runs before the shared constructor body, so
    ''' LoadSettings has a dataset to read into.
    ''' </summary>
    Private Shared mobjDataset As New DataSet(mcstrRoot)
    Private Shared ReadOnly mcstrSettingsXMLPath As String
    Private Const mcstrMainScreen As String = "frmMainMenu"
    Private Const mcstrRoot As String = "TEXT"
    ''' <summary>
    ''' Placeholder column name; SetText and AddMostRecentlyUsedFile drop it from a section before
    ''' adding real columns.
    ''' </summary>
    Private Const mcstrEmpty As String = "EMPTY"

    Private Const mcstrXMLGroupMR As String = "MOSTRECENTFILE"
    Private Const mcstrXMLGroupReports As String = "MOSTRECENTREPORTS"
    Private Const mcstrShowUploadFileOnLoad As String = "SHOWUPLOADFILEONLOAD"
    ''' <summary>
    ''' Cap on columns kept in the recent-files section; AddMostRecentlyUsedFile trims from the
    ''' oldest end, index 0.
    ''' </summary>
    Private Const mcintMRUMax As Integer = 5
    Private Const mcintMobilePathsMax As Integer = 5
    ''' <summary>
    ''' Cap on columns kept in the recent-reports section, enforced the same way by
    ''' AddMostRecentlyUsedReport.
    ''' </summary>
    Private Const mcintReportsMax As Integer = 5

    ''' <summary>
    ''' Runs on first use of any member: it fixes the settings path and then loads, migrates or
    ''' creates the data, so every property below reads loaded settings.
    ''' </summary>
    Shared Sub New()
        mcstrSettingsXMLPath = utlLocal.GetLocalSettingsPath("Finance.xml", True)
        LoadSettings()
    End Sub

    Public Shared Property CurrentDatabase() As String
        Get
            Return GetText("DATABASE", "CurrentDatabase")
        End Get
        Set(value As String)
            SetText("DATABASE", "CurrentDatabase", value)
        End Set
    End Property

    Public Shared Property LastDatabase() As String
        Get
            Try
                ' The newest entry is the last column, because AddMostRecentlyUsedFile appends
                ' there; a missing section or zero columns (index -1) throws, and the getter
                ' returns an empty string instead.
                Return mobjDataset.Tables(mcstrXMLGroupMR).Columns(ColCount(mcstrXMLGroupMR) - 1).ColumnName
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
        Set(value As String)
            ' Setting this moves the name to the newest end of the recent-files list and saves the
            ' file.
            AddMostRecentlyUsedFile(value)
        End Set
    End Property

    Public Shared ReadOnly Property LastDatabaseFile() As String
        Get
            Dim strReturn As String
            Dim strLastDatabase As String
            strLastDatabase = LastDatabase
            If (strLastDatabase <> String.Empty) Then
                ' InStrRev gives the 1-based position of the last backslash, which as a 0-based
                ' start is the character after it: for C:\Data\Books.dat it returns 8, and
                ' Substring(8) gives Books.dat; with no backslash it returns 0, so the whole
                ' string comes back.
                strReturn = strLastDatabase.Substring(InStrRev(strLastDatabase, "\"))
            Else
                strReturn = String.Empty
            End If
            Return strReturn
        End Get
    End Property

    Public Shared Property LastOpenDirectory() As String
        Get
            Return GetText("DATABASE", "LastOpenDirectory")
        End Get
        Set(value As String)
            SetText("DATABASE", "LastOpenDirectory", value)
        End Set
    End Property

    Public Shared Property LastReportExportFormat() As String
        Get
            Dim strFormat As String

            ' An unset format reads as PDF without being stored.
            strFormat = GetText("DATABASE", "LastReportExportFormat")
            If strFormat <> String.Empty Then
                Return strFormat
            Else
                Return "PDF"
            End If
        End Get
        Set(value As String)
            SetText("DATABASE", "LastReportExportFormat", value)
        End Set
    End Property

    Public Shared Property LastReportExportDirectory() As String
        Get
            Dim strFolder As String

            strFolder = GetText("DATABASE", "LastReportExportDirectory")
            ' A stored folder that no longer exists on disk falls back to the desktop, the same as
            ' an unset one.
            If strFolder <> String.Empty AndAlso Directory.Exists(strFolder) Then
                Return strFolder
            Else
                Return Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If
        End Get
        Set(value As String)
            SetText("DATABASE", "LastReportExportDirectory", value)
        End Set
    End Property

    Public Shared Property LastBankStatementImportDirectory() As String
        Get
            Dim strFolder As String

            strFolder = GetText("DATABASE", "LastBankStatementImportDirectory")
            If strFolder <> String.Empty AndAlso Directory.Exists(strFolder) Then
                Return strFolder
            Else
                Return Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            End If
        End Get
        Set(value As String)
            SetText("DATABASE", "LastBankStatementImportDirectory", value)
        End Set
    End Property

    Public Shared Property LastAccountantDirectory() As String
        Get
            Dim strFolder As String

            strFolder = GetText("DATABASE", "LastAccountantDirectory")
            ' Unlike the export and import folders, this stored folder is not checked for
            ' existence.
            If strFolder = String.Empty Then
                Return Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
            Else
                Return strFolder
            End If
        End Get
        Set(value As String)
            ' A last segment containing a dot is taken as a file, so C:\Out\ledger.zip stores
            ' C:\Out, while C:\Out\Archive is stored as given.
            If InStr(Path.GetFileName(value), ".") > 0 Then
                'If a file was sent in then we save the path.
                SetText("DATABASE", "LastAccountantDirectory", Path.GetDirectoryName(value))
            Else
                SetText("DATABASE", "LastAccountantDirectory", value)
            End If
        End Set
    End Property

    Public Shared Property RestoreFromDirectory() As String
        Get
            Return GetText("DATABASE", "RestoreFromDirectory")
        End Get
        Set(value As String)
            SetText("DATABASE", "RestoreFromDirectory", value)
        End Set
    End Property

    Public Shared Property ReportZoom() As Single
        Get
            Dim fltValue As Single
            ' Missing or unparseable text gives a zoom of 1.
            If Single.TryParse(GetText("DATABASE", "ReportZoom"), fltValue) Then
                Return fltValue
            Else
                Return 1
            End If
        End Get
        Set(value As Single)
            SetText("DATABASE", "ReportZoom", CStr(value))
        End Set
    End Property

    Public Shared Property FMPro() As String
        Get
            Return GetText("DATABASE", "FMPro")
        End Get
        Set(value As String)
            SetText("DATABASE", "FMPro", value)
        End Set
    End Property

    Public Shared Property ShowUploadFileOnLoad() As String
        Get
            Return prxFinance.GetText("DATABASE", mcstrShowUploadFileOnLoad)
        End Get
        Set(value As String)
            prxFinance.SetText("DATABASE", mcstrShowUploadFileOnLoad, value)
        End Set
    End Property

    Public Shared Property ShowTip(strTipName As String) As Boolean
        Get
            Dim strData As String
            ' Reading an unset tip records it as shown and saves, so the first read writes the
            ' file; only a stored "Y" counts as true.
            strData = GetText("TIPS", strTipName)
            If strData = String.Empty Then
                strData = "Y"
                SetText("TIPS", strTipName, strData)
            End If
            Return strData = "Y"
        End Get
        Set(value As Boolean)
            SetText("TIPS", strTipName, If(value, "Y", "N"))
        End Set
    End Property

    Public Shared Sub ResetTips()
        ' Dropping the section makes every tip read as unset, so each one shows again and is
        ' re-recorded on its next read.
        RemoveSection("TIPS")
    End Sub

    Public Shared Property ShowOptional(strMessageName As String) As Boolean
        Get
            Dim strData As String
            strData = GetText("OPTIONALMESSAGES", strMessageName)
            ' Unlike ShowTip, an unset message reads as shown without being written back.
            If strData = String.Empty Then strData = "Y"
            Return strData = "Y"
        End Get
        Set(value As Boolean)
            SetText("OPTIONALMESSAGES", strMessageName, If(value, "Y", "N"))
        End Set
    End Property

    Public Shared Sub ResetOptional()
        RemoveSection("OPTIONALMESSAGES")
    End Sub

    Public Shared Property ToolbarButtons As String
        Get
            Return GetText("Toolbar", "Displayed")
        End Get
        Set(value As String)
            SetText("Toolbar", "Displayed", value)
        End Set
    End Property

    Public Shared Property ToolbarHidden As Boolean
        Get
            ' Only a stored "Y" hides the toolbar; unset reads as visible.
            Return GetText("Toolbar", "Hide") = "Y"
        End Get
        Set(value As Boolean)
            SetText("Toolbar", "Hide", If(value, "Y", "N"))
        End Set
    End Property

    Public Shared Property FormPosition(strFormName As String) As String
        Get
            Return GetText("FormPositions", strFormName)
        End Get
        Set(value As String)
            SetText("FormPositions", strFormName, value)
        End Set
    End Property

    Public Shared Property DialogSize(strFormName As String) As String
        Get
            Return GetText("DialogSize", strFormName)
        End Get
        Set(value As String)
            SetText("DialogSize", strFormName, value)
        End Set
    End Property


    Public Shared Property WindowState(strFormName As String) As FormWindowState
        Get
            'If found in the settings file then we use that, otherwise the main screen starts maximized
            Dim wsState As FormWindowState = FormWindowState.Normal
            Try
                ' Parse ignores case; an unset name yields an empty string, which makes Parse
                ' throw, so unset and unreadable values both take the fallback below.
                wsState = DirectCast([Enum].Parse(GetType(FormWindowState), GetText("FormWindowStates", strFormName), True), FormWindowState)
            Catch ex As Exception
                Try
                    ' Only the main menu form falls back to maximized; every other form stays
                    ' Normal.
                    If strFormName = mcstrMainScreen Then wsState = FormWindowState.Maximized
                Catch
                End Try
            End Try
            Return wsState
        End Get
        Set(value As FormWindowState)
            SetText("FormWindowStates", strFormName, value.ToString)
        End Set
    End Property

    Private Shared Function GetText(sSection As String, sName As String) As String
        Try
            ' A missing section, row or column lands in the catch and reads as an empty string,
            ' which the properties treat as unset.
            Return mobjDataset.Tables(sSection).Rows(0)(sName).ToString
        Catch ex As Exception
            Return String.Empty
        End Try
    End Function

    Private Shared Sub SetText(sSection As String, sName As String, sValue As String, Optional blnFlush As Boolean = True)
        Try
            ' Creates the section and the column on demand; each section keeps one row, added by
            ' the first write and overwritten after that.
            If Not mobjDataset.Tables.Contains(sSection) Then mobjDataset.Tables.Add(sSection)
            If mobjDataset.Tables(sSection).Columns.Contains(mcstrEmpty) Then mobjDataset.Tables(sSection).Columns.Remove(mcstrEmpty)
            If Not mobjDataset.Tables(sSection).Columns.Contains(sName) Then mobjDataset.Tables(sSection).Columns.Add(sName, GetType(String))
            If mobjDataset.Tables(sSection).Rows.Count = 0 Then
                mobjDataset.Tables(sSection).Rows.Add(sValue)
            Else
                mobjDataset.Tables(sSection).Rows(0)(sName) = sValue
            End If
            ' Saves the whole file on each call unless blnFlush is False, which InitSettings uses
            ' so its defaults are written once.
            If blnFlush Then SaveSettings()

        Catch ex As Exception
            ' Failures are shown to the user and not rethrown, so property setters return
            ' normally.
            Call glbError.SetError(ex)
            Call glbError.ShowError()
        End Try
    End Sub

    Public Shared Sub RemoveSection(sSection As String)
        Try
            ' Saves only when the section existed, so removing an absent section leaves the file
            ' untouched.
            If mobjDataset.Tables.Contains(sSection) Then
                mobjDataset.Tables.Remove(sSection)
                SaveSettings()
            End If
        Catch ex As Exception
            Call glbError.SetError(ex)
            Call glbError.ShowError()
        End Try
    End Sub

    Private Shared Function ColCount(strSection As String) As Integer
        Try
            ' A missing section counts as zero columns.
            Return mobjDataset.Tables(strSection).Columns.Count
        Catch
            Return 0
        End Try
    End Function

    'Normal settings load on startup to the Documents directory (with default filename)
    Private Shared Sub LoadSettings()

        Try

            ' Order matters here. An existing file wins. Otherwise settings are copied from an
            ' earlier sibling folder and then cleaned. Defaults are written and saved only when no
            ' earlier file is found. CleanSettings saves only if the SPLASHSCREENS section was
            ' present; otherwise the copied data stays in memory until the next save.
            If File.Exists(mcstrSettingsXMLPath) Then
                'Load the file's data into the dataset
                mobjDataset.ReadXml(mcstrSettingsXMLPath)
            ElseIf Not FindSettings() Then
                'Create the data
                'Save the data
                InitSettings()
                SaveSettings()
            Else : CleanSettings()
            End If
        Catch ex As Exception
            Call glbError.SetError(ex)
            Call glbError.ShowError()
        End Try


    End Sub

    ''' <summary>
    ''' Remove settings that have troublesome data in certain releases. These will regenerate even if past sections are removed.
    ''' </summary>
    Private Shared Sub CleanSettings()
        Call RemoveSection("SPLASHSCREENS")
    End Sub

    Private Shared Sub SaveSettings()
        Try
            ' Writing to a side file first means the old file is deleted only after the new
            ' content is fully written; File.Delete does not fail when the file is absent, which
            ' covers the very first save.
            Dim strTempPath As String = mcstrSettingsXMLPath & ".tmp"
            mobjDataset.WriteXml(strTempPath)
            'Remove old data file
            File.Delete(mcstrSettingsXMLPath)
            File.Move(strTempPath, mcstrSettingsXMLPath)
        Catch ex As Exception
            Call glbError.SetError(ex)
            Call glbError.ShowError()
        End Try
    End Sub

    ''' <summary>
    ''' DEVAID-635: Try to transfer the settings from previous versions into current settings file
    ''' </summary>
    ''' <returns></returns>
    Private Shared Function FindSettings() As Boolean

        Dim strSettingsFile As String = String.Empty
        Dim lstMonths As New ArrayList
        ' Parent is the folder holding the settings file, and Parent.Parent is the folder whose
        ' subfolders, its siblings, are scanned for earlier copies.
        Dim dir As New DirectoryInfo(mcstrSettingsXMLPath)

        For Each subdir In dir.Parent.Parent.GetDirectories

            'Make sure it is a real Year-Month directory
            If subdir.Name < (202603).ToString("####-##") Then
                'Check for valid values by converting to number and back
                If subdir.Name = Format(Val(subdir.Name.Replace("-", "")), "####-##") Then lstMonths.Add(subdir.FullName)
            End If

        Next

        ' The full paths share one parent, so sorting them orders them by folder name, and the
        ' last entry is the highest.
        lstMonths.Sort()

        'Start backwards until we find the most recent
        For i = lstMonths.Count - 1 To 0 Step -1
            'If a config exists at most recent directory then copy the settings over
            strSettingsFile = System.IO.Path.Combine(lstMonths(i).ToString, "Finance.xml")
            ' The first match from the top wins; ReadXml loads it into the dataset, and True tells
            ' LoadSettings to clean instead of initialising.
            If File.Exists(strSettingsFile) Then
                'Load the file's data into the dataset
                mobjDataset.ReadXml(strSettingsFile)
                Return True
            End If
        Next

        Return False

    End Function

    Private Shared Sub InitSettings()
        ' Starts from an empty dataset, then writes the toolbar defaults without flushing;
        ' LoadSettings saves them once afterwards.
        mobjDataset.Clear()
        SetText("Toolbar", "Displayed", "1,3,6,7,8,9,50,10,11,5,33,32,34,40,41,42,43,38,37,13,14,15,18,17,25,23,4,52,24", False)
        SetText("Toolbar", "Hide", "N", False)
    End Sub

    Public Shared Function GetMostRecentlyUsedFiles() As List(Of String)
        Dim lstFiles As New List(Of String)
        Try
            If Not mobjDataset.Tables.Contains(mcstrXMLGroupMR) Then
                Return lstFiles
            Else
                'Get all the file names, ignoring the key field
                For Each dcColumn As DataColumn In mobjDataset.Tables(mcstrXMLGroupMR).Columns
                    ' Skips the TEXT_Id key column and any name ending in .aga; the list is then
                    ' reversed so the newest file, the last column, comes first.
                    If dcColumn.ColumnName <> "TEXT_Id" AndAlso dcColumn.ColumnName.Substring(dcColumn.ColumnName.Length - 4) <> ".aga" Then
                        lstFiles.Add(dcColumn.ColumnName)
                    End If
                Next
            End If
        Catch ex As Exception
            ' Errors here are rethrown to the caller, unlike the setters, which report them.
            Throw
        End Try
        'Put it in reverse order for simplicity.
        lstFiles.Reverse()
        Return lstFiles
    End Function

    Public Shared Sub AddMostRecentlyUsedFile(strFileName As String)
        Dim intColumns As Integer
        Try
            ' Creates the recent-files section on first use.
            If mobjDataset.Tables.IndexOf(mcstrXMLGroupMR) = -1 Then
                mobjDataset.Tables.Add(mcstrXMLGroupMR)
            End If
            With mobjDataset.Tables(mcstrXMLGroupMR)
                'Remove old columns
                If .Columns.Contains(mcstrEmpty) Then .Columns.Remove(mcstrEmpty)
                'Check is it's already in
                If .Columns.Contains(strFileName) Then .Columns.Remove(strFileName)

                ' Removing an existing name before re-adding it moves that file to the newest end
                ' instead of duplicating it.
                .Columns.Add(strFileName, GetType(String))
                'Only one row of data for this group
                If .Rows.Count = 0 Then
                    'Create the required blank key field
                    .Rows.Add(String.Empty)
                Else
                    ' The file name lives in the column name; its row value stays empty.
                    .Rows(0)(strFileName) = String.Empty
                End If
                'Check number of columns
                intColumns = ColCount(mcstrXMLGroupMR)
                ' With a cap of 5 and 6 columns after the add, the loop runs once (5 to 5) and
                ' removes index 0, the oldest; with 7 columns it removes two.
                If intColumns > mcintMRUMax Then
                    For intLoop As Integer = mcintMRUMax To intColumns - 1
                        .Columns.RemoveAt(0)
                    Next
                End If
            End With
            ' Saves even when nothing was trimmed.
            SaveSettings()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    Public Shared Function GetMostRecentlyUsedReports() As List(Of mgrGXStatic.genmReport)
        Dim lstReports As New List(Of mgrGXStatic.genmReport)
        Try
            If Not mobjDataset.Tables.Contains(mcstrXMLGroupReports) Then
                Return lstReports
            Else
                ' Old numeric entries are renamed or dropped first, so the column names can match
                ' genmReport members.
                ConvertRecentReports()
                'Get all the report names
                For Each dcColumn As DataColumn In mobjDataset.Tables(mcstrXMLGroupReports).Columns
                    Try
                        ' A name that is not a genmReport member is skipped without failing the
                        ' whole list; the list is then reversed so the newest report comes first.
                        lstReports.Add(DirectCast([Enum].Parse(GetType(mgrGXStatic.genmReport), dcColumn.ColumnName), mgrGXStatic.genmReport))
                    Catch ex As Exception
                    End Try
                Next
            End If
            'Put it in reverse order for simplicity.
            lstReports.Reverse()
        Catch ex As Exception
            Throw
        End Try
        Return lstReports
    End Function

    Public Shared Sub AddMostRecentlyUsedReport(ByVal intReportID As Integer)

        ' An ID with no matching member still casts, and its name is then the number as text.
        Dim enmReportID As mgrGXStatic.genmReport = CType(intReportID, mgrGXStatic.genmReport)

        Try
            'Add table if not exists
            If Not mobjDataset.Tables.Contains(mcstrXMLGroupReports) Then
                mobjDataset.Tables.Add(mcstrXMLGroupReports)
            End If
            ' Converts old entries first, so a re-added report is found under its current name and
            ' moved rather than duplicated.
            ConvertRecentReports()

            With mobjDataset.Tables(mcstrXMLGroupReports)
                'Remove old columns
                If .Columns.Contains(enmReportID.ToString) Then .Columns.Remove(enmReportID.ToString)
                'Add columns
                .Columns.Add(enmReportID.ToString)
                'Add row
                If .Rows.Count = 0 Then
                    'Create the required blank key field
                    .Rows.Add(.NewRow)
                End If
                ' The row value carries nothing; only the column name and its position matter.
                .Rows(0)(enmReportID.ToString) = String.Empty
                'Remove oversized columns
                Do While .Columns.Count > mcintReportsMax
                    .Columns.RemoveAt(0)
                Loop
                'Accept changes
                .AcceptChanges()
            End With 'mobjDataset.Tables(mcstrXMLGroupReports)

            'Save settings
            SaveSettings()

        Catch ex As Exception
            Throw
        End Try

    End Sub

    Private Shared Sub ConvertRecentReports()

        ' The section must already exist; both callers make sure of this before calling.
        With mobjDataset.Tables(mcstrXMLGroupReports)
            Dim intID As Integer
            Dim enmReportID As mgrGXStatic.genmReport?

            ' Walks from the newest column backwards and stops at the first name that is not an
            ' integer, so only a trailing run of old numeric IDs is converted; walking backwards
            ' also keeps RemoveAt from shifting columns not yet visited.
            For i = .Columns.Count - 1 To 0 Step -1
                If Not Integer.TryParse(.Columns(i).ColumnName, intID) Then Exit For
                ' A mapped ID is renamed to its current report name and an unmapped one is
                ' removed: with columns Alpha, 12, 40, the entries 40 and 12 are handled, and
                ' Alpha ends the walk.
                enmReportID = utlReport.GetNewReportFromOldID(intID)
                If enmReportID.HasValue Then
                    .Columns(i).ColumnName = enmReportID.ToString
                Else
                    .Columns.RemoveAt(i)
                End If
            Next
        End With

    End Sub


    ''' <summary>
    ''' Saves the last database and directory to the settings file.
    ''' </summary>
    ''' <param name="sDatabaseNameFullWithPath">Database name, extension and path</param>
    Public Shared Sub SetPaths(ByVal sDatabaseNameFullWithPath As String)
        Dim sLastDirectory As String

        ' The directory is stored before the full path; each setter saves the file, so this call
        ' writes it twice.
        sLastDirectory = Path.GetDirectoryName(sDatabaseNameFullWithPath)
        LastOpenDirectory = sLastDirectory
        CurrentDatabase = sDatabaseNameFullWithPath
    End Sub

End Class
