''' <summary>
''' Reads and writes the SystemSettings table through the shared connection, with every value
''' embedded in the SQL text through utlData helpers. A shared field caches one settings object:
''' GetRecord fills it from the first row of GetListAll, SetRecord replaces it, and ResetRecord
''' clears it. Update calls ResetRecord after each write, so the next GetRecord reads the table
''' again. Insert gives empty RowID, SystemSettingID and DatabaseID values new GUIDs, while Update
''' leaves those three untouched and matches on SystemSettingID. The GetOther functions run
''' single-value queries through a clsDbHelper passed in, not the shared connection.
''' </summary>
Friend Class prvGXSystemSettings

#Region "Members"

    ''' <summary>
    ''' Shared by all callers; Nothing means the record has not been loaded yet or has been cleared.
    ''' </summary>
    Private Shared mobjSystemSettings As clsGXSystemSettings = Nothing

#End Region

#Region "Public Functions"

    Public Shared Function Insert(ByRef obj As clsGXSystemSettings) As Integer
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.SystemSettingID = String.Empty Then obj.SystemSettingID = glbConnections.Connection.GetGuid()
        ' DatabaseID is generated here as well, so a new settings row always carries a non-empty
        ' value for it.
        If obj.DatabaseID = String.Empty Then obj.DatabaseID = glbConnections.Connection.GetGuid()
        Dim strSQL As String = "INSERT INTO [SystemSettings] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[SystemSettingID],"
        strSQL = strSQL & "[DatabaseID],"
        strSQL = strSQL & "[VersionNumber],"
        strSQL = strSQL & "[LastBackedUpTime],"
        strSQL = strSQL & "[LastBackedUpLocation],"
        strSQL = strSQL & "[IsSample],"
        strSQL = strSQL & "[AccountantNotes],"
        strSQL = strSQL & "[DividerDate],"
        strSQL = strSQL & "[IsBetaVersion],"
        strSQL = strSQL & "[IsAccountantCopy],"
        strSQL = strSQL & "[AccountantCopyID]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.SystemSettingID) & ","
        strSQL = strSQL & utlData.DbString(obj.DatabaseID) & ","
        strSQL = strSQL & utlData.DbString(obj.VersionNumber) & ","
        ' LastBackedUpTime goes through DbStringDateTime, whereas DividerDate below goes through
        ' plain DbString.
        strSQL = strSQL & utlData.DbStringDateTime(obj.LastBackedUpTime) & ","
        strSQL = strSQL & utlData.DbString(obj.LastBackedUpLocation) & ","
        strSQL = strSQL & utlData.DbString(obj.IsSample) & ","
        strSQL = strSQL & utlData.DbString(obj.AccountantNotes) & ","
        strSQL = strSQL & utlData.DbString(obj.DividerDate) & ","
        strSQL = strSQL & utlData.DbString(obj.IsBetaVersion) & ","
        strSQL = strSQL & utlData.DbString(obj.IsAccountantCopy) & ","
        strSQL = strSQL & utlData.DbString(obj.AccountantCopyID) & ");"
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    ''' <summary>
    ''' RowID, SystemSettingID and DatabaseID are never written here; only the remaining columns
    ''' change.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXSystemSettings) As Integer
        Dim strSQL As String = "UPDATE [SystemSettings] SET "
        strSQL = strSQL & "[VersionNumber] = " & utlData.DbString(obj.VersionNumber) & ","
        strSQL = strSQL & "[LastBackedUpTime] = " & utlData.DbStringDateTime(obj.LastBackedUpTime) & ","
        strSQL = strSQL & "[LastBackedUpLocation] = " & utlData.DbString(obj.LastBackedUpLocation) & ","
        strSQL = strSQL & "[IsSample] = " & utlData.DbString(obj.IsSample) & ","
        strSQL = strSQL & "[AccountantNotes] = " & utlData.DbString(obj.AccountantNotes) & ","
        strSQL = strSQL & "[DividerDate] = " & utlData.DbString(obj.DividerDate) & ","
        strSQL = strSQL & "[IsBetaVersion] = " & utlData.DbString(obj.IsBetaVersion) & ","
        strSQL = strSQL & "[IsAccountantCopy] = " & utlData.DbString(obj.IsAccountantCopy) & ","
        strSQL = strSQL & "[AccountantCopyID] = " & utlData.DbString(obj.AccountantCopyID)
        strSQL = strSQL & GetPkWhereClause(obj)
        Dim cres As Integer = glbConnections.Connection.Execute(strSQL)
        ' The cache is cleared whatever Execute returned, even when no row matched, so the next
        ' GetRecord reads from the database.
        Call ResetRecord()
        Return cres
    End Function

    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        ' Same prefix swap as in the base query: the first seven characters "SELECT " are replaced
        ' by "SELECT TOP(n) ".
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
        ' The column order must match the ordinals 0 to 11 in MapToObject.
        strSQL = strSQL & "[RowID], [SystemSettingID], [DatabaseID], [VersionNumber], [LastBackedUpTime], [LastBackedUpLocation], [IsSample], [AccountantNotes], [DividerDate], [IsBetaVersion], [IsAccountantCopy], [AccountantCopyID] "
        strSQL = strSQL & "FROM [SystemSettings]"
        If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy
        Return strSQL
    End Function

    Public Shared Function Exists(strSystemSettingID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[SystemSettingID] = " & utlData.DbString(strSystemSettingID)
        Return Count(strWhere) > 0
    End Function

    Public Shared Function ExistsByRowID(strRowID As String) As Boolean
        ' Needs exactly one matching row; zero or several give False.
        Return glbConnections.Connection.Count("[SystemSettings]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(strWhere As String) As Integer
        Return glbConnections.Connection.Count("[SystemSettings]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXSystemSettings) As String
        Return " WHERE " & "[SystemSettingID] = " & utlData.DbString(obj.SystemSettingID)
    End Function

    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXSystemSettings
        Dim obj As New clsGXSystemSettings
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.SystemSettingID, 1)
        rdr.MapValue(obj.DatabaseID, 2)
        rdr.MapValue(obj.VersionNumber, 3)
        rdr.MapValue(obj.LastBackedUpTime, 4)
        rdr.MapValue(obj.LastBackedUpLocation, 5)
        rdr.MapValue(obj.IsSample, 6)
        rdr.MapValue(obj.AccountantNotes, 7)
        rdr.MapValue(obj.DividerDate, 8)
        rdr.MapValue(obj.IsBetaVersion, 9)
        rdr.MapValue(obj.IsAccountantCopy, 10)
        rdr.MapValue(obj.AccountantCopyID, 11)
        Return obj
    End Function

    ''' <summary>
    ''' Reads the table without reading or filling the cache. GetListAll has no ORDER BY, so with
    ''' several rows the first returned depends on the database.
    ''' </summary>
    Public Shared Function GetRecordNoCache() As clsGXSystemSettings
        Dim lst As List(Of clsGXSystemSettings) = GetListAll()
        If lst.Count > 0 Then
            Return lst(0)
        Else
            Return Nothing
        End If
    End Function

    Public Shared Function GetRecord() As clsGXSystemSettings
        ' When the table is empty, the cache stays Nothing and the next call queries again.
        If mobjSystemSettings Is Nothing Then
            Dim lst As List(Of clsGXSystemSettings) = GetListAll()
            If lst.Count > 0 Then
                mobjSystemSettings = lst(0)
                Return lst(0)
            Else
                Return Nothing
            End If
        Else
            Return mobjSystemSettings
        End If
    End Function

    ''' <summary>
    ''' Replaces the cache without writing anything to the database; passing Nothing has the same
    ''' effect as ResetRecord.
    ''' </summary>
    Public Shared Sub SetRecord(obj As clsGXSystemSettings)
        mobjSystemSettings = obj
    End Sub

    Public Shared Function ResetRecord() As Boolean
        ' Clears the cache and always returns True.
        mobjSystemSettings = Nothing
        Return True
    End Function

    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXSystemSettings)
        Dim rdr As clsDbReader
        Dim lst As New List(Of clsGXSystemSettings)
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            lst.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return lst
    End Function

    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXSystemSettings)
        Dim rdr As clsDbReader
        Dim lst As New List(Of clsGXSystemSettings)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read()
            lst.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return lst
    End Function

    Public Shared Function GetListAll() As List(Of clsGXSystemSettings)
        ' No filter and no ordering; the cache functions rely on this to find the single settings
        ' row.
        Return GetList("", "")
    End Function

    Public Shared Function GetVersionNumber() As Integer
        ' Queries the table directly and ignores the cached record.
        Return glbConnections.Connection.GetItemInteger("SELECT [VersionNumber] FROM [SystemSettings];")
    End Function

    ''' <summary>
    ''' Runs against the helper supplied by the caller, so it can read a database other than the
    ''' shared connection.
    ''' </summary>
    Public Shared Function GetOtherVersionNumber(obj As clsDbHelper) As Integer
        Dim strSQL As String
        strSQL = "SELECT [VersionNumber] FROM [SystemSettings]"
        Return obj.GetItemInteger(strSQL)
    End Function

    ''' <summary>
    ''' The value comes back through the helper's GetItemDateTime.
    ''' </summary>
    Public Shared Function GetOtherDataFileDividerDate(obj As clsDbHelper) As DateTime
        Dim strSQL As String
        strSQL = "SELECT [DividerDate] FROM [SystemSettings]"
        Return obj.GetItemDateTime(strSQL)
    End Function

    ''' <summary>
    ''' The value comes back through the helper's GetItemString.
    ''' </summary>
    Public Shared Function GetOtherDataFileAccountantCopyID(obj As clsDbHelper) As String
        Dim strSQL As String
        strSQL = "SELECT [AccountantCopyID] FROM [SystemSettings]"
        Return obj.GetItemString(strSQL)
    End Function

#End Region

End Class
