Friend Class prvGXSynchronizationReports

#Region "Public Functions"

    Public Shared Function Insert(ByRef obj As clsGXSynchronizationReports) As Integer
        ' Empty keys are replaced before the SQL is built, so the caller's object ends up holding
        ' the keys that were actually written.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.SynchronizationReportID = String.Empty Then obj.SynchronizationReportID = glbConnections.Connection.GetGuid()
        Dim strSQL As String = "INSERT INTO [SynchronizationReports] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[SynchronizationReportID],"
        strSQL = strSQL & "[ReportData],"
        strSQL = strSQL & "[DateCreated]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.SynchronizationReportID) & ","
        ' ReportData is sent as a command parameter rather than embedded text; this placeholder
        ' name must match the one passed to AddParameter below.
        strSQL = strSQL & "@ParamReportData,"
        strSQL = strSQL & utlData.DbString(obj.DateCreated) & ");"
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand(strSQL)
        cmd.AddParameter("@ParamReportData", obj.ReportData)
        ' The result of ExecuteNonQuery is passed back unchanged to the caller.
        Return cmd.ExecuteNonQuery
    End Function

    ''' <summary>
    ''' Only ReportData and DateCreated are rewritten; RowID and SynchronizationReportID stay as
    ''' stored, and an ID with no matching row changes nothing.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXSynchronizationReports) As Integer
        Dim strSQL As String = "UPDATE [SynchronizationReports] SET "
        strSQL = strSQL & "[ReportData] = @ParamReportData,"
        strSQL = strSQL & "[DateCreated] = " & utlData.DbString(obj.DateCreated)
        ' GetPkWhereClause begins with a space, so no separator is needed after the DateCreated
        ' value.
        strSQL = strSQL & GetPkWhereClause(obj)
        Dim cmd As clsDbCommand = glbConnections.Connection.GetCommand(strSQL)
        cmd.AddParameter("@ParamReportData", obj.ReportData)
        Return cmd.ExecuteNonQuery
    End Function

    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the seven characters "SELECT " from the base query and puts "SELECT
        ' TOP(n) " in their place. Changing the prefix of the two-argument overload would break
        ' this.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        Return strSQL
    End Function

    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
        ' The column order here must match the ordinals 0 to 3 used in MapToObject.
        strSQL = strSQL & "[RowID], [SynchronizationReportID], [ReportData], [DateCreated] "
        strSQL = strSQL & "FROM [SynchronizationReports]"
        ' Empty or Nothing arguments give Len 0, so no WHERE or ORDER BY is added. Non-empty
        ' arguments are appended as raw SQL text.
        If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy
        Return strSQL
    End Function

    Public Shared Function Exists(strSynchronizationReportID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[SynchronizationReportID] = " & utlData.DbString(strSynchronizationReportID)
        ' True when one or more rows share the ID.
        Return Count(strWhere) > 0
    End Function

    Public Shared Function ExistsByRowID(strRowID As String) As Boolean
        ' Unlike Exists, this uses DbStringFK and needs exactly one match, so duplicate RowIDs
        ' give False.
        Return glbConnections.Connection.Count("[SynchronizationReports]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(strWhere As String) As Integer
        Return glbConnections.Connection.Count("[SynchronizationReports]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXSynchronizationReports) As String
        Return " WHERE " & "[SynchronizationReportID] = " & utlData.DbString(obj.SynchronizationReportID)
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

    ''' <summary>
    ''' Reads the reader's current row by ordinal; the caller must already have called Read and
    ''' remains responsible for closing the reader.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXSynchronizationReports
        Dim obj As New clsGXSynchronizationReports
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.SynchronizationReportID, 1)
        rdr.MapValue(obj.ReportData, 2)
        rdr.MapValue(obj.DateCreated, 3)
        Return obj
    End Function

    Public Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
        Dim rdr As clsDbReader
        Dim tbl As New Hashtable
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Dim obj As clsGXSynchronizationReports = MapToObject(rdr)
            ' Hashtable.Add throws if two rows produce the same GetListKey.
            tbl.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
        Return tbl
    End Function

    Public Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
        Dim rdr As clsDbReader
        Dim lst As New ArrayList
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Dim obj As clsGXSynchronizationReports = MapToObject(rdr)
            lst.Add(obj)
        Loop
        rdr.Close()
        Return lst
    End Function

    Public Shared Function GetList(strWhere As String, strOrderBy As String) As List(Of clsGXSynchronizationReports)
        Dim rdr As clsDbReader
        Dim lst As New List(Of clsGXSynchronizationReports)
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            lst.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return lst
    End Function

    Public Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As List(Of clsGXSynchronizationReports)
        Dim rdr As clsDbReader
        Dim lst As New List(Of clsGXSynchronizationReports)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read()
            lst.Add(MapToObject(rdr))
        Loop
        rdr.Close()
        Return lst
    End Function

    Public Shared Function GetListAll() As List(Of clsGXSynchronizationReports)
        ' Returns every row ordered by DateCreated.
        Return GetList("", "[DateCreated]")
    End Function

    Public Shared Function GetDictionary(strWhere As String, strOrderBy As String) As Dictionary(Of String, clsGXSynchronizationReports)
        Dim rdr As clsDbReader
        Dim lst As New Dictionary(Of String, clsGXSynchronizationReports)
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read()
            Dim obj As clsGXSynchronizationReports = MapToObject(rdr)
            ' Dictionary.Add throws on a repeated GetListKey, as the Hashtable version does.
            lst.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()
        Return lst
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXSynchronizationReports)
        Return GetDictionary("", "[DateCreated]")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(strSynchronizationReportID As String) As clsGXSynchronizationReports
        Dim strWhere As String = String.Empty
        Dim rdr As clsDbReader
        Dim item As clsGXSynchronizationReports = Nothing
        strWhere = "[SynchronizationReportID] = " & utlData.DbString(strSynchronizationReportID)
        ' An empty ID returns Nothing without querying, even though the filter above has already
        ' been built.
        If strSynchronizationReportID = String.Empty Then
            Return Nothing
        Else
            rdr = GetDataReader(strWhere, "")
        End If
        ' If several rows match, the last one read is the one returned.
        Do While rdr.Read()
            item = MapToObject(rdr)
        Loop
        rdr.Close()
        Return item
    End Function

    ''' <summary>
    ''' Unlike GetByKey there is no empty check, so an empty RowID still runs a query.
    ''' </summary>
    Public Shared Function GetByRowID(strRowID As String) As clsGXSynchronizationReports
        Dim strWhere As String = String.Empty
        Dim rdr As clsDbReader
        Dim item As clsGXSynchronizationReports = Nothing
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read()
            item = MapToObject(rdr)
        Loop
        rdr.Close()
        Return item
    End Function

    ''' <summary>
    ''' Private; callers delete through Delete, which supplies the key from an object.
    ''' </summary>
    Private Shared Function DeleteByKey(strSynchronizationReportID As String) As Integer
        Dim strSQL As String = "DELETE FROM [SynchronizationReports] WHERE "
        strSQL = strSQL & "[SynchronizationReportID] = " & utlData.DbString(strSynchronizationReportID)
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXSynchronizationReports) As Integer
        Return DeleteByKey(obj.SynchronizationReportID)
    End Function

    Public Shared Function DeleteWhere(strWhere As String) As Integer
        Dim intCount As Integer
        ' GetList has already read and closed its reader before the loop starts. Each row is then
        ' deleted by its key and the per-row counts are summed. An empty filter deletes every row,
        ' which is how DeleteAll works.
        For Each obj As clsGXSynchronizationReports In GetList(strWhere, "")
            intCount += Delete(obj)
        Next
        Return intCount
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

#End Region

End Class
