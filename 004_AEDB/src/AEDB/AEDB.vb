' Three data-access classes map the SynchronizationLog, SynchronizationReports and SystemSettings
' tables to and from their matching objects. Each one builds SQL text from the object's values,
' formatted by utlData, and runs it through the shared glbConnections.Connection. Reads go from
' GetSelectString, which fixes the column order, to GetDataReader, then to MapToObject, which
' copies columns by position, and finally into a List, ArrayList, Hashtable or Dictionary. Writes
' fill empty string keys with new GUIDs on Insert, and Update finds its row through
' GetPkWhereClause. The SystemSettings class also keeps one shared cached record, which its Update
' clears so that the next GetRecord reads the table again.
Imports System.Data.SqlClient
Imports System.Collections.Generic

Namespace AEDB
''' <summary>
''' Shared-only helper for the SynchronizationLog table, keyed on the integer SequenceID; BatchID
''' and RowID are strings that Insert fills with GUIDs when they are empty.
''' </summary>
Friend Class prvGXSynchronizationLog
    ''' <summary>
    ''' Returns the affected-row count from Execute, so a caller can treat 1 as success and 0 as
    ''' nothing written, as QuickInsert does.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXSynchronizationLog) As Integer
        Dim intRows As Integer
        Dim strSQL As String
    
        ' Auto-generate primary key values if required.
        If obj.BatchID = String.Empty Then obj.BatchID = glbConnections.Connection.GetGuid()
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
    
        ' Build SQL string.
        strSQL = "INSERT INTO [SynchronizationLog] ("
        ' SequenceID is not in the column list and is never read back, so obj.SequenceID keeps
        ' whatever value it had before; Update and Delete key on it, so reload the row before
        ' calling them.
        strSQL = strSQL & "[BatchID],"
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[DBTableID],"
        strSQL = strSQL & "[TransactionType]) VALUES ("
        ' Each value goes through utlData.DbString, so the VALUES list holds SQL literals in the
        ' same order as the column list above; adding a column means adding it in both places.
        strSQL = strSQL & utlData.DbString(obj.BatchID) & ","
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.DBTableID) & ","
        strSQL = strSQL & utlData.DbString(obj.TransactionType) & ");"
    
        ' Execute SQL.
        intRows = glbConnections.Connection.Execute(strSQL)
        
        ' Return
        Insert = intRows
    End Function
    
    ''' <summary>
    ''' Writes only DBTableID and TransactionType; BatchID and RowID are left unchanged, and the
    ''' target row is chosen by obj.SequenceID.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXSynchronizationLog) As Integer
        Dim intRows As Integer
        Dim strSQL As String = "UPDATE [SynchronizationLog] SET "
        strSQL = strSQL & "[DBTableID] = " & utlData.DbString(obj.DBTableID) & ","
        strSQL = strSQL & "[TransactionType] = " & utlData.DbString(obj.TransactionType)
        ' The clause starts with a space, which separates it from the last SET value that has no
        ' trailing comma.
        strSQL = strSQL & GetPkWhereClause(obj)
        intRows = glbConnections.Connection.Execute(strSQL)
        Update = intRows
    End Function
    
    ''' <summary>
    ''' Builds the row-limited query by reusing the two-argument form and cutting off its first 7
    ''' characters, which are exactly "SELECT ". For example, with 5 rows, "SELECT [SequenceID], ...
    ''' FROM [SynchronizationLog]" becomes "SELECT TOP(5) [SequenceID], ...". This only works while
    ''' the base query starts with that exact prefix.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        GetSelectString = strSQL
    End Function
    
    ''' <summary>
    ''' strWhere and strOrderBy are added to the query as given, so they must be valid SQL fragments
    ''' without the WHERE and ORDER BY keywords. Len returns 0 for both an empty string and Nothing,
    ''' so either one leaves the clause out.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
    
        ' This column order sets the ordinals that MapToObject reads, from 0 for SequenceID to 4
        ' for TransactionType; reordering here without changing MapToObject puts values into the
        ' wrong properties.
        strSQL = strSQL & "[SequenceID], [BatchID], [RowID], [DBTableID], [TransactionType] "
        strSQL = strSQL & "FROM [SynchronizationLog]"
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If
        GetSelectString = strSQL
    End Function
    
    ''' <summary>
    ''' Checks by counting the rows that match the key, not by loading the row.
    ''' </summary>
    Public Shared Function Exists(ByVal intSequenceID As Integer) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[SequenceID] = " & utlData.DbString(intSequenceID)
        Exists = (Count(strWhere) > 0)
    End Function
    
    ''' <summary>
    ''' The filter text is passed to the connection's Count together with the table name; an empty
    ''' filter counts the whole table, which is how CountAll works.
    ''' </summary>
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Dim intRows As Integer
        intRows = glbConnections.Connection.Count("[SynchronizationLog]", strWhere)
        Count = intRows
    End Function
    
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXSynchronizationLog) As String
        Dim strSQL As String = " WHERE "
        strSQL = strSQL & "[SequenceID] = " & utlData.DbString(obj.SequenceID)
        GetPkWhereClause = strSQL
    End Function
    
    ''' <summary>
    ''' The returned reader is still open, so the caller has to Close it, as every collection method
    ''' below does once its loop ends.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Dim rdr As clsDbReader
        rdr = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
        GetDataReader = rdr
    End Function
    
    ''' <summary>
    ''' Same as the two-argument form, but limited to intRows rows through the TOP variant of
    ''' GetSelectString.
    ''' </summary>
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Dim rdr As clsDbReader
        rdr = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
        GetDataReader = rdr
    End Function
    
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Dim ds As DataSet
        ds = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
        GetDataSet = ds
    End Function
    
    ''' <summary>
    ''' Builds a new object from the reader's current row, so it must only be called after Read has
    ''' returned True; the positions 0 to 4 follow the SELECT list in GetSelectString.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXSynchronizationLog
        Dim obj As New clsGXSynchronizationLog
        With obj
        rdr.MapValue(.SequenceID, 0)
        rdr.MapValue(.BatchID, 1)
        rdr.MapValue(.RowID, 2)
        rdr.MapValue(.DBTableID, 3)
        rdr.MapValue(.TransactionType, 4)
        End With
        
        MapToObject = obj
    End Function
    
    ''' <summary>
    ''' Returns Nothing in two cases, when IsValidForInsertUpdateGen rejects the object and when
    ''' Insert affects no rows; otherwise it returns the same object, with any generated keys now
    ''' filled in.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXSynchronizationLog) As clsGXSynchronizationLog
        Dim blnOK As Boolean
    
        If Not obj.IsValidForInsertUpdateGen Then Return Nothing
        blnOK = (Insert(obj) > 0)
        If blnOK Then
            QuickInsert = obj
        Else
            QuickInsert = Nothing
        End If
    End Function
    
    ''' <summary>
    ''' Keys each row by GetListKey; Hashtable.Add throws if two rows give the same key, so the keys
    ''' must be unique within the result.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim obj As New Hashtable
        Dim objItem As clsGXSynchronizationLog
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objItem = MapToObject(rdr)
            obj.Add(objItem.GetListKey(), objItem)
        End While
        rdr.Close()
        GetHashTable = obj
    End Function
    
    ''' <summary>
    ''' Returns the mapped objects in reader order, so an ordering given in strOrderBy is kept.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim obj As New ArrayList
        Dim objItem As clsGXSynchronizationLog
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objItem = MapToObject(rdr)
            obj.Add(objItem)
        End While
        rdr.Close()
        GetArrayList = obj
    End Function
    
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXSynchronizationLog)
        Dim obj As New List(Of clsGXSynchronizationLog)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj.Add(MapToObject(rdr))
        End While
        rdr.Close()
        GetList = obj
    End Function
    
    ''' <summary>
    ''' Returns at most intRows objects; which ones depends on strOrderBy, because TOP without an
    ''' ORDER BY takes any matching rows.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXSynchronizationLog)
        Dim obj As New List(Of clsGXSynchronizationLog)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            obj.Add(MapToObject(rdr))
        End While
        rdr.Close()
        GetTopList = obj
    End Function
    
    Public Shared Function GetListAll() As List(Of clsGXSynchronizationLog)
        ' Reads the whole table, ordered by SequenceID.
        GetListAll = GetList("", "[SequenceID]")
    End Function
    
    ''' <summary>
    ''' Typed counterpart of GetHashTable; Dictionary.Add also throws on a duplicate GetListKey
    ''' value.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXSynchronizationLog)
        Dim obj As New Dictionary(Of String, clsGXSynchronizationLog)
        Dim objItem As clsGXSynchronizationLog
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objItem = MapToObject(rdr)
            obj.Add(objItem.GetListKey(), objItem)
        End While
        rdr.Close()
        GetDictionary = obj
    End Function
    
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXSynchronizationLog)
        GetDictionaryAll = GetDictionary("", "[SequenceID]")
    End Function
    
    Public Shared Function CountAll() As Integer
        CountAll = Count("")
    End Function
    
    ''' <summary>
    ''' Returns Nothing when no row has the given SequenceID; the loop keeps the last row read, so
    ''' if more than one row matched, the last one would be returned.
    ''' </summary>
    Public Shared Function GetByKey(ByVal intSequenceID As Integer) As clsGXSynchronizationLog
        Dim objItem As clsGXSynchronizationLog = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        
        strWhere = "[SequenceID] = " & utlData.DbString(intSequenceID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read
            objItem = MapToObject(rdr)
        End While
        rdr.Close()
        GetByKey = objItem
    End Function
    
    ''' <summary>
    ''' Private, so callers delete through Delete or DeleteWhere, which both end up here with a
    ''' single SequenceID.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal intSequenceID As Integer) As Integer
        Dim intRows As Integer
        Dim strSQL As String = "DELETE FROM [SynchronizationLog] WHERE "
        strSQL = strSQL & "[SequenceID] = " & utlData.DbString(intSequenceID)
    
        intRows = glbConnections.Connection.Execute(strSQL)
        DeleteByKey = intRows
    End Function
    
    ''' <summary>
    ''' Uses only obj.SequenceID; the object's other fields do not affect which row is removed.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXSynchronizationLog) As Integer
        Dim intRows As Integer
        intRows = DeleteByKey(obj.SequenceID)
        Delete = intRows
    End Function
    
    ''' <summary>
    ''' First loads every matching row into a list, which closes the reader, and then deletes them
    ''' one at a time by key, adding up the affected counts. For example, a filter matching 3 rows
    ''' returns 3 when all three deletes succeed. An empty filter matches every row.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intCount As Integer
        Dim obj As clsGXSynchronizationLog
        For Each obj In GetList(strWhere, "")
            intCount = intCount + Delete(obj)
        Next obj
        DeleteWhere = intCount
    End Function
    
    ''' <summary>
    ''' Deletes every row through DeleteWhere with an empty filter and returns the total number of
    ''' rows removed.
    ''' </summary>
    Public Shared Function DeleteAll() As Integer
        DeleteAll = DeleteWhere("")
    End Function

End Class

''' <summary>
''' Shared-only helper for the SynchronizationReports table, keyed on the string
''' SynchronizationReportID; unlike the other classes, it sends ReportData as a command parameter.
''' </summary>
Friend Class prvGXSynchronizationReports
    Public Shared Function Insert(ByRef obj As clsGXSynchronizationReports) As Integer
        Dim intRows As Integer
        Dim cmd As clsDbCommand
        Dim strSQL As String
    
        ' Auto-generate primary key values if required.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        ' Both GUIDs are generated on demand, so a caller can set either key itself, and a key
        ' that was already set is left alone.
        If obj.SynchronizationReportID = String.Empty Then obj.SynchronizationReportID = glbConnections.Connection.GetGuid()
    
        ' Build SQL string.
        strSQL = "INSERT INTO [SynchronizationReports] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[SynchronizationReportID],"
        strSQL = strSQL & "[ReportData],"
        strSQL = strSQL & "[DateCreated]) VALUES ("
        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.SynchronizationReportID) & ","
        ' ReportData is the only column written as the named parameter @ParamReportData instead of
        ' inline text; the other values are still built as literals by DbString.
        strSQL = strSQL & "@ParamReportData,"
        strSQL = strSQL & utlData.DbString(obj.DateCreated) & ");"
    
        ' Execute SQL.
        cmd = glbConnections.Connection.GetCommand(strSQL)
        ' The parameter name must match the placeholder in strSQL exactly, or the command has no
        ' value for it.
        cmd.AddParameter("@ParamReportData", obj.ReportData)
        intRows = cmd.ExecuteNonQuery()
        
        ' Return
        Insert = intRows
    End Function
    
    ''' <summary>
    ''' Updates ReportData and DateCreated only; RowID is not written, and the row is found by
    ''' SynchronizationReportID through GetPkWhereClause.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXSynchronizationReports) As Integer
        Dim intRows As Integer
        Dim cmd As clsDbCommand
        Dim strSQL As String = "UPDATE [SynchronizationReports] SET "
        strSQL = strSQL & "[ReportData] = @ParamReportData,"
        strSQL = strSQL & "[DateCreated] = " & utlData.DbString(obj.DateCreated)
        strSQL = strSQL & GetPkWhereClause(obj)
        cmd = glbConnections.Connection.GetCommand(strSQL)
        ' Binds the same placeholder as Insert, so ReportData goes through the parameter and not
        ' through the SQL text.
        cmd.AddParameter("@ParamReportData", obj.ReportData)
        intRows = cmd.ExecuteNonQuery()
        Update = intRows
    End Function
    
    ''' <summary>
    ''' Cuts the leading "SELECT " (7 characters) from the base query and puts in "SELECT TOP(n) ",
    ''' the same as in the SynchronizationLog class.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        GetSelectString = strSQL
    End Function
    
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
    
        ' Ordinals 0 to 3 here are the positions MapToObject reads: RowID,
        ' SynchronizationReportID, ReportData and DateCreated.
        strSQL = strSQL & "[RowID], [SynchronizationReportID], [ReportData], [DateCreated] "
        strSQL = strSQL & "FROM [SynchronizationReports]"
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If
        GetSelectString = strSQL
    End Function
    
    ''' <summary>
    ''' Counts the rows that have the given report ID; true when at least one matches.
    ''' </summary>
    Public Shared Function Exists(ByVal strSynchronizationReportID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[SynchronizationReportID] = " & utlData.DbString(strSynchronizationReportID)
        Exists = (Count(strWhere) > 0)
    End Function
    
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Dim intRows As Integer
        intRows = glbConnections.Connection.Count("[SynchronizationReports]", strWhere)
        Count = intRows
    End Function
    
    ''' <summary>
    ''' The leading space lets this be appended straight after the last SET value.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXSynchronizationReports) As String
        Dim strSQL As String = " WHERE "
        strSQL = strSQL & "[SynchronizationReportID] = " & utlData.DbString(obj.SynchronizationReportID)
        GetPkWhereClause = strSQL
    End Function
    
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Dim rdr As clsDbReader
        rdr = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
        GetDataReader = rdr
    End Function
    
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Dim rdr As clsDbReader
        rdr = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
        GetDataReader = rdr
    End Function
    
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Dim ds As DataSet
        ds = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
        GetDataSet = ds
    End Function
    
    ''' <summary>
    ''' Must be called only on a row after Read returns True; the indices follow the SELECT list
    ''' above.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXSynchronizationReports
        Dim obj As New clsGXSynchronizationReports
        With obj
        rdr.MapValue(.RowID, 0)
        rdr.MapValue(.SynchronizationReportID, 1)
        rdr.MapValue(.ReportData, 2)
        rdr.MapValue(.DateCreated, 3)
        End With
        
        MapToObject = obj
    End Function
    
    ''' <summary>
    ''' Returns the inserted object when IsValidForInsertUpdateGen passes and Insert affects at
    ''' least one row; otherwise it returns Nothing.
    ''' </summary>
    Public Shared Function QuickInsert(ByRef obj As clsGXSynchronizationReports) As clsGXSynchronizationReports
        Dim blnOK As Boolean
    
        If Not obj.IsValidForInsertUpdateGen Then Return Nothing
        blnOK = (Insert(obj) > 0)
        If blnOK Then
            QuickInsert = obj
        Else
            QuickInsert = Nothing
        End If
    End Function
    
    ''' <summary>
    ''' Hashtable.Add throws if two rows share a GetListKey value.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim obj As New Hashtable
        Dim objItem As clsGXSynchronizationReports
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objItem = MapToObject(rdr)
            obj.Add(objItem.GetListKey(), objItem)
        End While
        rdr.Close()
        GetHashTable = obj
    End Function
    
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim obj As New ArrayList
        Dim objItem As clsGXSynchronizationReports
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objItem = MapToObject(rdr)
            obj.Add(objItem)
        End While
        rdr.Close()
        GetArrayList = obj
    End Function
    
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXSynchronizationReports)
        Dim obj As New List(Of clsGXSynchronizationReports)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj.Add(MapToObject(rdr))
        End While
        rdr.Close()
        GetList = obj
    End Function
    
    ''' <summary>
    ''' Returns at most intRows reports, and which ones depends on strOrderBy.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXSynchronizationReports)
        Dim obj As New List(Of clsGXSynchronizationReports)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            obj.Add(MapToObject(rdr))
        End While
        rdr.Close()
        GetTopList = obj
    End Function
    
    ''' <summary>
    ''' Whole table ordered by DateCreated, so the oldest reports come first.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXSynchronizationReports)
        GetListAll = GetList("", "[DateCreated]")
    End Function
    
    ''' <summary>
    ''' Dictionary.Add throws on a duplicate GetListKey value, just as Hashtable.Add does in
    ''' GetHashTable.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXSynchronizationReports)
        Dim obj As New Dictionary(Of String, clsGXSynchronizationReports)
        Dim objItem As clsGXSynchronizationReports
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            objItem = MapToObject(rdr)
            obj.Add(objItem.GetListKey(), objItem)
        End While
        rdr.Close()
        GetDictionary = obj
    End Function
    
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXSynchronizationReports)
        GetDictionaryAll = GetDictionary("", "[DateCreated]")
    End Function
    
    Public Shared Function CountAll() As Integer
        CountAll = Count("")
    End Function
    
    ''' <summary>
    ''' Returns Nothing for an empty ID without running a query, and also when no row matches;
    ''' otherwise it returns the last row the reader gives.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strSynchronizationReportID As String) As clsGXSynchronizationReports
        Dim objItem As clsGXSynchronizationReports = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        
        If strSynchronizationReportID = String.Empty Then Return Nothing
        strWhere = "[SynchronizationReportID] = " & utlData.DbString(strSynchronizationReportID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read
            objItem = MapToObject(rdr)
        End While
        rdr.Close()
        GetByKey = objItem
    End Function
    
    ''' <summary>
    ''' Looks up by RowID instead of the key column; there is no empty-string check here, so an
    ''' empty RowID still runs the query.
    ''' </summary>
    Public Shared Function GetByRowID(strRowID As String) As clsGXSynchronizationReports
        Dim objItem As clsGXSynchronizationReports = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty
        
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")
        While rdr.Read
            objItem = MapToObject(rdr)
        End While
        rdr.Close()
        GetByRowID = objItem
    End Function
    
    ''' <summary>
    ''' Private; Delete and DeleteWhere call it with the report ID taken from each object.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strSynchronizationReportID As String) As Integer
        Dim intRows As Integer
        Dim strSQL As String = "DELETE FROM [SynchronizationReports] WHERE "
        strSQL = strSQL & "[SynchronizationReportID] = " & utlData.DbString(strSynchronizationReportID)
    
        intRows = glbConnections.Connection.Execute(strSQL)
        DeleteByKey = intRows
    End Function
    
    Public Shared Function Delete(ByRef obj As clsGXSynchronizationReports) As Integer
        Dim intRows As Integer
        intRows = DeleteByKey(obj.SynchronizationReportID)
        Delete = intRows
    End Function
    
    ''' <summary>
    ''' Reads every matching report into a list before deleting any of them, then removes each one
    ''' by SynchronizationReportID and returns the sum of affected rows.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intCount As Integer
        Dim obj As clsGXSynchronizationReports
        For Each obj In GetList(strWhere, "")
            intCount = intCount + Delete(obj)
        Next obj
        DeleteWhere = intCount
    End Function
    
    Public Shared Function DeleteAll() As Integer
        DeleteAll = DeleteWhere("")
    End Function

End Class

''' <summary>
''' Data access for the SystemSettings table, plus a shared in-memory copy of one settings record
''' that GetRecord fills and Update, SetRecord and ResetRecord change.
''' </summary>
Friend Class prvGXSystemSettings
    ''' <summary>
    ''' Shared across the whole process; Nothing means the next GetRecord call reloads from the
    ''' database.
    ''' </summary>
    Private Shared mobjSystemSettings As clsGXSystemSettings = Nothing
    
    ''' <summary>
    ''' Fills each of its three string keys with a new GUID when it is empty. It does not touch the
    ''' cached record, so a cached GetRecord result may not show this insert.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXSystemSettings) As Integer
        Dim intRows As Integer
        Dim strSQL As String
    
        ' Auto-generate primary key values if required.
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        If obj.SystemSettingID = String.Empty Then obj.SystemSettingID = glbConnections.Connection.GetGuid()
        If obj.DatabaseID = String.Empty Then obj.DatabaseID = glbConnections.Connection.GetGuid()
    
        ' Build SQL string.
        strSQL = "INSERT INTO [SystemSettings] ("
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
        ' LastBackedUpTime is formatted with DbStringDateTime, while DividerDate below goes
        ' through plain DbString.
        strSQL = strSQL & utlData.DbStringDateTime(obj.LastBackedUpTime) & ","
        strSQL = strSQL & utlData.DbString(obj.LastBackedUpLocation) & ","
        strSQL = strSQL & utlData.DbString(obj.IsSample) & ","
        strSQL = strSQL & utlData.DbString(obj.AccountantNotes) & ","
        strSQL = strSQL & utlData.DbString(obj.DividerDate) & ","
        strSQL = strSQL & utlData.DbString(obj.IsBetaVersion) & ","
        strSQL = strSQL & utlData.DbString(obj.IsAccountantCopy) & ","
        strSQL = strSQL & utlData.DbString(obj.AccountantCopyID) & ");"
    
        ' Execute SQL.
        intRows = glbConnections.Connection.Execute(strSQL)
        
        ' Return
        Insert = intRows
    End Function
    
    ''' <summary>
    ''' Rewrites every non-key column for the row with obj.SystemSettingID; RowID and DatabaseID are
    ''' not changed.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXSystemSettings) As Integer
        Dim intRows As Integer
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
        intRows = glbConnections.Connection.Execute(strSQL)
        ' Clears the cache after the write, so the next GetRecord reloads from the table instead
        ' of returning the stale copy.
        ResetRecord()
        Update = intRows
    End Function
    
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String
        strSQL = GetSelectString(strWhere, strOrderBy)
        ' Removes the 7-character "SELECT " prefix from the base query and puts in "SELECT TOP(n)
        ' " in its place.
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)
        GetSelectString = strSQL
    End Function
    
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String = "SELECT "
    
        ' The twelve columns are listed in the order MapToObject reads them, from RowID at 0 to
        ' AccountantCopyID at 11.
        strSQL = strSQL & "[RowID], [SystemSettingID], [DatabaseID], [VersionNumber], [LastBackedUpTime], [LastBackedUpLocation], [IsSample], [AccountantNotes], [DividerDate], [IsBetaVersion], [IsAccountantCopy], [AccountantCopyID] "
        strSQL = strSQL & "FROM [SystemSettings]"
        If Len(strWhere) > 0 Then
            strSQL = strSQL & " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL = strSQL & " ORDER BY " & strOrderBy
        End If
        GetSelectString = strSQL
    End Function
    
    ''' <summary>
    ''' Checks whether a row with this SystemSettingID exists by counting matches; true for one or
    ''' more.
    ''' </summary>
    Public Shared Function Exists(ByVal strSystemSettingID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere = "[SystemSettingID] = " & utlData.DbString(strSystemSettingID)
        Exists = (Count(strWhere) > 0)
    End Function
    
    Public Shared Function Count(ByVal strWhere As String) As Integer
        Dim intRows As Integer
        intRows = glbConnections.Connection.Count("[SystemSettings]", strWhere)
        Count = intRows
    End Function
    
    ''' <summary>
    ''' The leading space separates WHERE from the last SET value that Update appends.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXSystemSettings) As String
        Dim strSQL As String = " WHERE "
        strSQL = strSQL & "[SystemSettingID] = " & utlData.DbString(obj.SystemSettingID)
        GetPkWhereClause = strSQL
    End Function
    
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        Dim rdr As clsDbReader
        rdr = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
        GetDataReader = rdr
    End Function
    
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        Dim rdr As clsDbReader
        rdr = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
        GetDataReader = rdr
    End Function
    
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        Dim ds As DataSet
        ds = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
        GetDataSet = ds
    End Function
    
    ''' <summary>
    ''' Positions 0 to 11 must stay in step with the SELECT list in GetSelectString; call this only
    ''' after Read returns True.
    ''' </summary>
    Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXSystemSettings
        Dim obj As New clsGXSystemSettings
        With obj
        rdr.MapValue(.RowID, 0)
        rdr.MapValue(.SystemSettingID, 1)
        rdr.MapValue(.DatabaseID, 2)
        rdr.MapValue(.VersionNumber, 3)
        rdr.MapValue(.LastBackedUpTime, 4)
        rdr.MapValue(.LastBackedUpLocation, 5)
        rdr.MapValue(.IsSample, 6)
        rdr.MapValue(.AccountantNotes, 7)
        rdr.MapValue(.DividerDate, 8)
        rdr.MapValue(.IsBetaVersion, 9)
        rdr.MapValue(.IsAccountantCopy, 10)
        rdr.MapValue(.AccountantCopyID, 11)
        End With
        
        MapToObject = obj
    End Function
    
    ''' <summary>
    ''' Returns the cached record when there is one; otherwise it loads all rows and caches the
    ''' first. GetListAll gives no ORDER BY, so with several rows the database decides which comes
    ''' first. With an empty table it returns Nothing and caches nothing, so the next call queries
    ''' again.
    ''' </summary>
    Public Shared Function GetRecord() As clsGXSystemSettings
        Dim objList As List(Of clsGXSystemSettings)
    
        If mobjSystemSettings IsNot Nothing Then Return mobjSystemSettings
        
        objList = GetListAll()
        If objList.Count > 0 Then
            mobjSystemSettings = objList(0)
            GetRecord = objList(0)
        Else
            GetRecord = Nothing
        End If
    End Function

    
    ''' <summary>
    ''' Replaces the cached record without writing to the database; GetRecord returns this object
    ''' until ResetRecord or Update clears it.
    ''' </summary>
    Public Shared Sub SetRecord(obj As clsGXSystemSettings)
        mobjSystemSettings = obj
    End Sub
    
    
    ''' <summary>
    ''' Always returns True; its only effect is clearing the cache.
    ''' </summary>
    Public Shared Function ResetRecord() As Boolean
        mobjSystemSettings = Nothing
        ResetRecord = True
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXSystemSettings)
        Dim obj As New List(Of clsGXSystemSettings)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            obj.Add(MapToObject(rdr))
        End While
        rdr.Close()
        GetList = obj
    End Function
    
    ''' <summary>
    ''' Returns at most intRows settings rows, chosen by strOrderBy.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXSystemSettings)
        Dim obj As New List(Of clsGXSystemSettings)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            obj.Add(MapToObject(rdr))
        End While
        rdr.Close()
        GetTopList = obj
    End Function
    
    ''' <summary>
    ''' No filter and no ordering, so rows come back in whatever order the database returns them.
    ''' </summary>
    Public Shared Function GetListAll() As List(Of clsGXSystemSettings)
        GetListAll = GetList("", "")
    End Function
    
    ''' <summary>
    ''' Reads VersionNumber through the shared connection with GetItemInteger, without a WHERE
    ''' clause, so it assumes the table holds the single settings row.
    ''' </summary>
    Public Shared Function GetVersionNumber() As Integer
        Dim strSQL As String
        Dim intVersion As Integer
    
        strSQL = "SELECT [VersionNumber] FROM [SystemSettings];"
        intVersion = glbConnections.Connection.GetItemInteger(strSQL)
        GetVersionNumber = intVersion
    End Function
    
    ''' <summary>
    ''' Runs the same query against the clsDbHelper passed in, not the shared connection, so it can
    ''' read the version of a different data file.
    ''' </summary>
    Public Shared Function GetOtherVersionNumber(ByVal obj As clsDbHelper) As Integer
        Dim strSQL As String
    
        strSQL = "SELECT [VersionNumber] FROM [SystemSettings]"
        GetOtherVersionNumber = obj.GetItemInteger(strSQL)
    End Function
    
    ''' <summary>
    ''' Reads DividerDate from the data file behind the given helper, through GetItemDateTime.
    ''' </summary>
    Public Shared Function GetOtherDataFileDividerDate(ByVal obj As clsDbHelper) As DateTime
        Dim strSQL As String
    
        strSQL = "SELECT [DividerDate] FROM [SystemSettings]"
        GetOtherDataFileDividerDate = obj.GetItemDateTime(strSQL)
    End Function
    
    ''' <summary>
    ''' Reads AccountantCopyID from the data file behind the given helper, returned as a string
    ''' through GetItemString.
    ''' </summary>
    Public Shared Function GetOtherDataFileAccountantCopyID(ByVal obj As clsDbHelper) As String
        Dim strSQL As String
    
        strSQL = "SELECT [AccountantCopyID] FROM [SystemSettings]"
        GetOtherDataFileAccountantCopyID = obj.GetItemString(strSQL)
    End Function
    
End Class

End Namespace
