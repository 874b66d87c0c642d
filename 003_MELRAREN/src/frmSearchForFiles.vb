' Searches the Windows Search index through the Search.CollatorDSO OLE DB provider for files with
' a fixed set of extensions and shows the hits for each extension in its own grid on its own tab.
' InitializeForm builds the columns of all nine grids first, sets the captions, then calls
' FindFiles. For each extension in turn, FindFiles clears the shared list mlstFoundFiles,
' PerformSearch fills it from one query, and MapToGrid copies it into the grid chosen by that
' extension. One connection is opened by the first search and closed after the last one. Clicking
' a folder cell opens it through the shell, and the print and Excel commands act on the grid of
' the selected tab.
Imports C1.Win.C1FlexGrid
Imports System.Data.OleDb
Imports System.Drawing.Printing

''' <summary>
''' InitializeForm is the form's IAEForm entry point, and that one call builds, fills and sizes
''' every grid.
''' </summary>
Friend NotInheritable Class frmSearchForFiles
    Implements IAEForm


#Region "Class Scope Declarations"

    ''' <summary>
    ''' Buffer shared between PerformSearch, which appends one entry per index row, and MapToGrid,
    ''' which reads every entry; FindFiles clears it before each extension so rows of one extension
    ''' never reach another extension's grid.
    ''' </summary>
    Private mlstFoundFiles As List(Of clsFileSearchProperties)

    ''' <summary>
    ''' Column positions in each grid; they match the property order in mcolsGeneral and the field
    ''' indexes PerformSearch assigns, so reordering one means reordering all three. Only
    ''' intItemDisplayName is read, as the initial sort column.
    ''' </summary>
    Private Enum menmFilePropertiesCols As Integer
        intItemDisplayName
        intFolderPath
        intDateModified
        intSize
        intFileName
    End Enum

    ''' <summary>
    ''' One search hit, with every value already turned into display text so it can go straight into
    ''' grid cells.
    ''' </summary>
    Private Class clsFileSearchProperties

        Public strFileName As String = String.Empty
        Public strFolderPath As String = String.Empty
        Public strSize As String = String.Empty
        Public strFileExtension As String = String.Empty
        Public strItemDisplayName As String = String.Empty
        Public strDateModified As String = String.Empty

    End Class

    Public mstrPath As String
    ''' <summary>
    ''' Column list for the SELECT; its order fixes the reader field indexes 0 to 4 that
    ''' PerformSearch maps to display name, folder path, date modified, size and file name.
    ''' </summary>
    Private mcolsGeneral As String = """System.ItemNameDisplay"", ""System.ItemFolderPathDisplay"", ""System.DateModified"", ""System.Size""," & _
                                     """System.FileName"""
    ''' <summary>
    ''' Created by the first PerformSearch call that finds it Nothing and reused by every later
    ''' search; FindFiles closes it and sets it back to Nothing once all extensions are done.
    ''' </summary>
    Private mconnectionWDS As OleDbConnection
    ''' <summary>
    ''' True as soon as ConnectWDS has stored a connection object, even if opening it then failed,
    ''' which is why PerformSearch also checks State.
    ''' </summary>
    Private ReadOnly Property ISConnectedWDS As Boolean
        Get
            Return Not mconnectionWDS Is Nothing
        End Get
    End Property
#End Region

#Region "Form Initialization"
    Public ReadOnly Property FilePath As String
        Get
            Return mstrPath
        End Get
    End Property

    '*******************************************************************************
    'This form has been optimised to avoide connecting to WDS, to return results and
    'to parse the results more often than we needed.  We are now only calling WDS and
    'parsing once for every file extension
    '******************************************************************************
    Public Function InitializeForm() As Boolean Implements IAEForm.InitializeForm
        AESetupBase(Me)
        ' Every grid gets its columns before FindFiles runs, because MapToGrid writes cells by
        ' column index 0 to 4 into grids these calls set up.
        FormatAgexGrid()
        FormatAgexBackupGrid()
        FormatAgexTransferGrid()
        FormatAgexSnapshotGrid()
        FormatAgaccGrid()
        FormatAgAccBackupGrid()
        FormatAgAccTransferGrid()
        FormatAgaccSnapshotGrid()
        FormatAgaGrid()
        ' Captions come before the search, and SetControls after it picks the first tab once all
        ' grids are filled.
        SetGUIStrings()
        ' Initialization does not return until every extension has been searched and mapped, so
        ' the index query time is spent here.
        FindFiles()
        SetControls()
        AESetupResize()
        ' Returns True in every case; a failed index connection only shows a message and leaves
        ' the grids empty.
        Return True
    End Function

#End Region

#Region "Local Subroutines"

    ''' <summary>
    ''' Selects the first tab page each time the form is initialized.
    ''' </summary>
    Private Sub SetControls()


        ' Defaults
        tabMain.SelectedTabPageIndex = 0

    End Sub

    ''' <summary>
    ''' Loads the form title, the nine tab captions and the two toolbar texts from utlMsg by message
    ''' number.
    ''' </summary>
    Private Sub SetGUIStrings()
        Me.Text = utlMsg.GetString(-199683580, "", "", "") 'File Search 
        tbpAgex.Text = utlMsg.GetString(-562886667, "", "", "")
        tbpAgexBackup.Text = utlMsg.GetString(1261113611, "", "", "")
        tbpAgexSnapshot.Text = utlMsg.GetString(1851780173, "", "", "")
        tbpAgexTransfer.Text = utlMsg.GetString(620504894, "", "", "")
        tbpAgAcc.Text = utlMsg.GetString(-1380506655, "", "", "")
        tbpAgaccBackup.Text = utlMsg.GetString(-2131192301, "", "", "")
        tbpAgaccSnapshot.Text = utlMsg.GetString(53729017, "", "", "")
        tbpAgaccTransfer.Text = utlMsg.GetString(1937232250, "", "", "")
        tbpAga.Text = utlMsg.GetString(1985174673, "", "", "")
        '-------------------------------------------------------------------------------
        ' Toolbar
        '-------------------------------------------------------------------------------
        cmlExcel.Text = utlMsg.GetString(-5899980, "", "", "") 'Open in "&Excel"
        cmlPrint.Text = utlMsg.GetString(398971459, "", "", "")  'Print...
    End Sub

    ''' <summary>
    ''' Runs one index query for a single extension and appends one clsFileSearchProperties per
    ''' returned row to mlstFoundFiles; it never clears the list, so the caller must do that before
    ''' each call.
    ''' </summary>
    Private Sub PerformSearch(ByVal strFileExtension As String)
        Dim objDataReader As OleDbDataReader
        If Not ISConnectedWDS Then
            Try
                ConnectWDS()
            Catch ex As Exception
                ' Shown only on the call that first fails to connect; the stored closed connection
                ' makes later calls skip this block.
                MessageBox.Show("Problem connecting to WDS.")
                Return
            End Try

        End If
        ' A connection that failed to open stays set but closed, so later extensions get no rows
        ' without a second message.
        If mconnectionWDS.State <> ConnectionState.Open Then Return

        '-------------------------------------------------------------------------
        'In the word dialect an asteriske * is used as a wildcared as well as %
        '--------------------------------------------------------------------------
        Dim CMD As OleDbCommand = New OleDbCommand()
        CMD.Connection = mconnectionWDS
        ' Selects the five columns of mcolsGeneral for items whose extension equals the argument
        ' exactly, leaving out email and communication items. Example: ".agex" matches a.agex but
        ' not a.agexbackup, because this is an equality test and not a pattern.
        CMD.CommandText = String.Format("SELECT {0} from systemindex WHERE System.FileExtension = '{1}' " & _
                                        "AND System.Kind != 'email' " & _
                                        "AND System.Kind != 'communication'", mcolsGeneral, strFileExtension)
        ' Opening the reader on an already open connection means only the first extension pays the
        ' connection cost.
        objDataReader = CMD.ExecuteReader()
        '------------------------------------------------------------------------------
        Do While objDataReader.Read
            Dim objProperties As New clsFileSearchProperties
            ' Each field is first turned into display text, then stored by its position; that
            ' mapping relies on the column order in mcolsGeneral.
            For intFields As Integer = 0 To objDataReader.FieldCount - 1
                Try
                    Dim strValue As String
                    Dim strValues() As String
                    Dim intSizeKB As Integer
                    Select Case True
                        ' DBNull becomes an empty string, so the cell is blank instead of showing
                        ' the DBNull text.
                        Case objDataReader.IsDBNull(intFields)
                            strValue = String.Empty
                        ' Multi-valued properties come back as string arrays; one element is used
                        ' as it is, and several are joined with a comma and space, so {"a", "b"}
                        ' becomes "a, b".
                        Case TypeOf objDataReader.GetValue(intFields) Is String()
                            strValues = CType(objDataReader.GetValue(intFields), String())
                            If strValues.GetLength(0) = 1 Then
                                strValue = strValues(0)
                            Else
                                strValue = String.Join(", ", strValues)
                            End If
                        ' Decimal values are read as byte counts and shown in whole kilobytes;
                        ' Convert.ToInt32 rounds to the nearest integer with ties to even, so 1536
                        ' bytes (1.5) shows "2 KB" and 2560 bytes (2.5) also shows "2 KB". A value
                        ' too large for Int32 throws, and the Catch below leaves strSize empty.
                        Case TypeOf objDataReader.GetValue(intFields) Is Decimal
                            intSizeKB = Convert.ToInt32(Decimal.Divide(CDec(objDataReader.GetValue(intFields)), 1024D))
                            strValue = intSizeKB.ToString & " KB"
                        ' Everything else, such as the modified date, uses its own ToString, so
                        ' the date text follows the current culture.
                        Case Else
                            strValue = objDataReader.GetValue(intFields).ToString
                    End Select
                    ' Positions 0 to 4 follow mcolsGeneral; a field past position 4 would be
                    ' converted but not stored.
                    Select Case True
                        Case intFields = 0
                            objProperties.strItemDisplayName = strValue
                        Case intFields = 1
                            objProperties.strFolderPath = strValue
                        Case intFields = 2
                            objProperties.strDateModified = strValue
                        Case intFields = 3
                            objProperties.strSize = strValue
                        Case intFields = 4
                            objProperties.strFileName = strValue
                    End Select
                Catch ex As Exception
                    ' A failure on one field leaves only that property at its empty default, and
                    ' the rest of the row and later rows still load.
                    ex.ToString()
                End Try
            Next
            ' The row is added even if some fields failed, so a grid row can show blank cells.
            mlstFoundFiles.Add(objProperties)
        Loop
        ' Only the reader is closed here; the connection stays open for the next extension.
        objDataReader.Close()
        CMD.Dispose()
        '-----------------------------------------------------------------------------
    End Sub

    ''' <summary>
    ''' Runs the clear, search and map cycle once per extension listed below, each one filling the
    ''' grid that MapToGrid picks for it. The Clear must come before each PerformSearch, because
    ''' MapToGrid copies whatever the shared list holds.
    ''' </summary>
    Private Sub FindFiles()
        ' The list is created here, so PerformSearch and MapToGrid can only be used once FindFiles
        ' has started.
        mlstFoundFiles = New List(Of clsFileSearchProperties)
        mlstFoundFiles.Clear()
        PerformSearch(".agex")
        MapToGrid((".agex"))
        mlstFoundFiles.Clear()
        PerformSearch(".agacc")
        MapToGrid((".agacc"))
        mlstFoundFiles.Clear()
        PerformSearch(".agexbackup")
        MapToGrid((".agexbackup"))
        mlstFoundFiles.Clear()
        PerformSearch(".agaccbackup")
        MapToGrid((".agaccbackup"))
        mlstFoundFiles.Clear()
        PerformSearch(".aga")
        MapToGrid((".aga"))
        mlstFoundFiles.Clear()
        PerformSearch(".agexsnapshot")
        MapToGrid((".agexsnapshot"))

        mlstFoundFiles.Clear()
        PerformSearch(".agaccsnapshot")
        MapToGrid((".agaccsnapshot"))

        mlstFoundFiles.Clear()
        PerformSearch(".agextransfer")
        MapToGrid((".agextransfer"))

        mlstFoundFiles.Clear()
        PerformSearch(".agacctransfer")
        MapToGrid((".agacctransfer"))

        mlstFoundFiles.Clear()
        PerformSearch(".aga")
        MapToGrid((".aga"))
        ' Setting the field back to Nothing makes ISConnectedWDS False, so a later FindFiles would
        ' open a fresh connection.
        If ISConnectedWDS Then
            mconnectionWDS.Close()
            mconnectionWDS = Nothing
        End If
        '------------------------------------------------------------
        flxAgexFiles.AutoSizeCols()
        ' Sizing here, after all rows are loaded, fits the columns to the data; the AutoSizeCols
        ' calls in the Format methods ran on empty grids.
        flxAgexBackupFiles.AutoSizeCols()
        flxAgexSnapshotFiles.AutoSizeCols()
        flxAgExTransfer.AutoSizeCols()
        flxAgaccFiles.AutoSizeCols()
        flxAgaccBackup.AutoSizeCols()
        flxAgaccSnapshot.AutoSizeCols()
        flxAgAccTransfer.AutoSizeCols()
        flxAga.AutoSizeCols()
        '--------------------------------------------------------


    End Sub

    ''' <summary>
    ''' Application=Windows in the connection string targets the Windows Search index. The field is
    ''' assigned before Open, so when Open throws, the exception reaches PerformSearch with a closed
    ''' connection already stored.
    ''' </summary>
    Private Sub ConnectWDS()
        Dim strConnectionstring As String = "Provider=Search.CollatorDSO;Extended Properties='Application=Windows'"
        mconnectionWDS = New OleDbConnection()
        mconnectionWDS.ConnectionString = strConnectionstring
        mconnectionWDS.Open()
    End Sub

    ''' <summary>
    ''' Writes one hit into row intRow of the grid chosen by extension, one cell per column in the
    ''' order the Format methods created. For an extension not listed, objGrid stays the new
    ''' agxFlexGrid created on its declaration line.
    ''' </summary>
    Private Sub MapToGrid(ByVal intRow As Integer, ByRef obj As clsFileSearchProperties, ByVal strFileExtension As String)
        Dim objGrid As New agxFlexGrid
        Select Case strFileExtension
            Case ".agex"
                objGrid = flxAgexFiles
            Case ".agexbackup"
                objGrid = flxAgexBackupFiles
            Case ".agexsnapshot"
                objGrid = flxAgexSnapshotFiles
            Case ".agextransfer"
                objGrid = flxAgExTransfer
            Case ".agacc"
                objGrid = flxAgaccFiles
            Case ".agaccbackup"
                objGrid = flxAgaccBackup
            Case ".agaccsnapshot"
                objGrid = flxAgaccSnapshot
            Case ".agacctransfer"
                objGrid = flxAgAccTransfer
            Case ".aga"
                objGrid = flxAga

        End Select

        '-------------------------------------------------------------------
        objGrid(intRow, 0) = obj.strItemDisplayName
        ' Column 1 holds the folder path that flxFiles_Click opens on a click, and column 4 puts
        ' the file name into the zero-width hidden column.
        objGrid(intRow, 1) = obj.strFolderPath
        objGrid(intRow, 2) = obj.strDateModified
        objGrid(intRow, 3) = obj.strSize
        objGrid(intRow, 4) = obj.strFileName
    End Sub

    ''' <summary>
    ''' Rebuilds one grid from mlstFoundFiles: it sets the row count, adds and fills one row per
    ''' entry through the four-argument overload, then sorts by display name and commits.
    ''' </summary>
    Private Sub MapToGrid(ByVal strFileExtension As String)
        Dim objGrid As New agxFlexGrid
        Dim intRow As Integer = 0
        Select Case strFileExtension
            Case ".agex"
                objGrid = flxAgexFiles
            Case ".agexbackup"
                objGrid = flxAgexBackupFiles
            Case ".agexsnapshot"
                objGrid = flxAgexSnapshotFiles
            Case ".agextransfer"
                objGrid = flxAgExTransfer
            Case ".agacc"
                objGrid = flxAgaccFiles
            Case ".agaccbackup"
                objGrid = flxAgaccBackup
            Case ".agaccsnapshot"
                objGrid = flxAgaccSnapshot
            Case ".agacctransfer"
                objGrid = flxAgAccTransfer
            Case ".aga"
                objGrid = flxAga

        End Select

        With objGrid
            ' intRow is still 0 at this point, so agxSetRowCount receives 0 before any rows are
            ' added.
            .agxSetRowCount(intRow)
            'reset so we can use it
            intRow = .agxFirstRow
            '-------------------------------------------------------------------
            For Each objFile As clsFileSearchProperties In mlstFoundFiles
                ' The row is added before the write so that row intRow exists; each new row is
                ' expected to land at agxFirstRow plus the number of rows already written.
                .agxAddRow()
                MapToGrid(intRow, objFile, strFileExtension)
                intRow = intRow + 1
            Next
            '-------------------------------------------------------------------
            .Sort(SortFlags.Ascending, 0)
            .agxCommitChange()
        End With

    End Sub

#End Region

#Region "Grid Formatting"

    ''' <summary>
    ''' Splits one comma-separated message into the column captions; it must give at least four
    ''' parts, or strCols(3) throws. All nine Format methods build the same five columns, read-only
    ''' apart from the hyperlink folder column, and differ only in the target grid.
    ''' </summary>
    Private Sub FormatAgaGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAga
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            ' flxFiles_Click compares the column style name with iHyperlink to decide whether a
            ' click opens the path, so this column must keep that style.
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            ' Zero width plus the False argument hide the file name, while index 4 stays free for
            ' MapToGrid to write into.
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            ' The enum value is column 0, the same key MapToGrid sorts on again after loading.
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub

    ''' <summary>
    ''' Builds the flxAgexFiles grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgexGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgexFiles
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub

    ''' <summary>
    ''' Builds the flxAgaccFiles grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgaccGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgaccFiles
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub
    ''' <summary>
    ''' Builds the flxAgaccBackup grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgAccBackupGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgaccBackup
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub
    ''' <summary>
    ''' Builds the flxAgexSnapshotFiles grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgexSnapshotGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgexSnapshotFiles
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub

    ''' <summary>
    ''' Builds the flxAgaccSnapshot grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgaccSnapshotGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgaccSnapshot
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub

    ''' <summary>
    ''' Builds the flxAgExTransfer grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgexTransferGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgExTransfer
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub

    ''' <summary>
    ''' Builds the flxAgAccTransfer grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgAccTransferGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgAccTransfer
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub

    ''' <summary>
    ''' Builds the flxAgexBackupFiles grid the same way as FormatAgaGrid.
    ''' </summary>
    Private Sub FormatAgexBackupGrid()
        Dim strCols() As String
        strCols = Split(utlMsg.GetString(-723886943, "", "", ""), ",")

        Const ciintNillColumnWidth As Integer = 0
        Const ciintDefaultColumnWidth As Integer = 30
        With flxAgexBackupFiles
            .agxInitializeGrid() 'Grid needs to be initialized before doing anything else
            ' Add Columns 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(0), ciintDefaultColumnWidth, True) ' Item Display Name 
            .agxAddCol(agxFlexGrid.meStyle.iHyperlink, strCols(1), ciintDefaultColumnWidth, True)   ' Folder Path 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(2), ciintDefaultColumnWidth, True)  'Date modified 
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, strCols(3), ciintDefaultColumnWidth, True) 'Size
            .agxAddCol(agxFlexGrid.meStyle.iStringReadOnly, String.Empty, ciintNillColumnWidth, False) ' Hidden as filename property is not being used in the grid
            ' Grid Settings and Width
            .AutoSizeCols()
            .SelectionMode = SelectionModeEnum.Row
            .Sort(SortFlags.Ascending, menmFilePropertiesCols.intItemDisplayName)
        End With
    End Sub


#End Region

#Region "Event Handlers"

    ''' <summary>
    ''' Maps the selected tab page to its grid for the print and Excel commands; if no page matches,
    ''' it returns the new agxFlexGrid created on the declaration line.
    ''' </summary>
    Private Function GetCurrentGrid() As agxFlexGrid
        Dim objGrid As New agxFlexGrid
        Select Case True
            Case tabMain.SelectedTabPage Is tbpAgex
                objGrid = flxAgexFiles
            Case tabMain.SelectedTabPage Is tbpAgexBackup
                objGrid = flxAgexBackupFiles
            Case tabMain.SelectedTabPage Is tbpAgexSnapshot
                objGrid = flxAgexSnapshotFiles
            Case tabMain.SelectedTabPage Is tbpAgexTransfer
                objGrid = flxAgExTransfer
            Case tabMain.SelectedTabPage Is tbpAgAcc
                objGrid = flxAgaccFiles
            Case tabMain.SelectedTabPage Is tbpAgAcc
                objGrid = flxAgaccFiles
            Case tabMain.SelectedTabPage Is tbpAgaccBackup
                objGrid = flxAgaccBackup
            Case tabMain.SelectedTabPage Is tbpAgaccSnapshot
                objGrid = flxAgaccSnapshot

            Case tabMain.SelectedTabPage Is tbpAgaccTransfer
                objGrid = flxAgAccTransfer
            Case tabMain.SelectedTabPage Is tbpAga
                objGrid = flxAga


        End Select
        Return objGrid

    End Function

    ''' <summary>
    ''' Shared by all nine grids; the grid comes from sender, and only a click on a data row in
    ''' column 1 with the hyperlink style starts the shell on that cell's text.
    ''' </summary>
    Private Sub flxFiles_Click(ByVal sender As Object, _
                               ByVal e As System.EventArgs) _
        Handles flxAgexFiles.Click, flxAgexBackupFiles.Click, flxAgexSnapshotFiles.Click, flxAgAccTransfer.Click,
                flxAgExTransfer.Click, flxAgaccFiles.Click, flxAgaccSnapshot.Click, flxAgaccBackup.Click, flxAga.Click
        Dim obj As agxFlexGrid
        obj = DirectCast(sender, agxFlexGrid)
        Dim strFileName As String = String.Empty
        Dim intRow As Integer = obj.MouseRow
        Dim intCol As Integer = obj.MouseCol

        Try
            With obj
                ' Row 0 is the header, and a click outside any cell gives a negative MouseRow, so
                ' both are ignored, as is any row past the last one.
                If intRow < 1 Or intRow > (.Rows.Count - 1) Then Exit Sub
                ' A negative MouseCol means the click was not on a column.
                If intCol < 0 Then Exit Sub

                If intCol = 1 Then
                    If obj.Cols(intCol).Style.Name Is agxFlexGrid.meStyle.iHyperlink.ToString _
                        And intRow > 0 Then
                        strFileName = String.Empty
                        Dim str As String = obj(intRow, 1).ToString
                        ' The wait cursor covers the shell launch; if Process.Start throws, the
                        ' Catch restores the default cursor before showing the message.
                        Me.Cursor = Cursors.WaitCursor
                        ' The cell holds a folder path, so the shell opens that folder in
                        ' Explorer. Any failure is reported by the Catch below.
                        Process.Start(str)
                        Me.Cursor = Cursors.Default
                    End If
                End If
            End With
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Prints the selected tab's grid through a preview dialog in landscape. PageSettings margins
    ''' are in hundredths of an inch, so 75 gives 0.75 inch at top and bottom and 50 gives 0.5 inch
    ''' at the sides.
    ''' </summary>
    Private Sub cmdPrint_Click(sender As Object, e As C1.Win.C1Command.ClickEventArgs) Handles cmdPrint.Click
        Dim objGrid As agxFlexGrid = GetCurrentGrid()

        ' set the page settings.
        With objGrid.PrintParameters.PrintDocument.DefaultPageSettings
            .Landscape = True
            .Margins.Top = 75
            .Margins.Bottom = 75
            .Margins.Left = 50
            .Margins.Right = 50
        End With

        ' set the font for the report header and footer.
        objGrid.PrintParameters.HeaderFont = New Font("Arial", 12, FontStyle.Bold)
        objGrid.PrintParameters.FooterFont = New Font("Arial", 9, FontStyle.Regular)

        ' show/hide date on footer
        If mgrGXPreferences.Settings.ShowPrintDateOnReports = True Then
            objGrid.PrintGrid(Me.Text, PrintGridFlags.ShowPreviewDialog, Me.Text, "Page {0} of {1}" & vbTab & vbTab & System.DateTime.Now.ToShortDateString & " " & System.DateTime.Now.ToShortTimeString)
        Else
            objGrid.PrintGrid(Me.Text, PrintGridFlags.ShowPreviewDialog, Me.Text, "Page {0} of {1}")
        End If

    End Sub

    ''' <summary>
    ''' Sends the selected tab's grid to Excel; if agxOpenInExcel returns False, the error is shown
    ''' through glbError.ShowError.
    ''' </summary>
    Private Sub cmdExcel_Click(sender As Object, e As C1.Win.C1Command.ClickEventArgs) Handles cmdExcel.Click
        Dim objGrid As agxFlexGrid = GetCurrentGrid()

        If objGrid.agxOpenInExcel = False Then
            glbError.ShowError()
        End If
    End Sub

End Class
