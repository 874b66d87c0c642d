''' <summary>
''' Maps rows of the [AgriStabilityPEIResaleAccounts] table to clsGXAgriStabilityPEIResaleAccounts
''' objects and back by building SQL text and running it through glbConnections.Connection. A row is
''' located by the pair AccountID and FiscalYearID, used together in Exists, GetByKey and
''' DeleteByKey. Reads flow from GetSelectString through GetDataReader to MapToObject, whose
''' ordinals 0 to 2 follow the select list. Insert and Delete write a synchronization log entry
''' keyed by RowID, and the filtered and bulk deletes go row by row through Delete so each removed
''' row is logged.
''' </summary>
Friend Class prvGXAgriStabilityPEIResaleAccounts


  ''' <summary>
  ''' Returns the result of Execute for the INSERT; the caller's object keeps any RowID assigned
  ''' here.
  ''' </summary>
  Public Shared Function Insert(ByRef obj As clsGXAgriStabilityPEIResaleAccounts) As Integer

    ' The RowID must be settled before the SQL text is built because the same value goes into the
    ' row and into the log call below.
    If (obj.RowID = String.Empty) Then obj.RowID = glbConnections.Connection.GetGuid()

    Dim strSQL As String
    strSQL = "INSERT INTO [AgriStabilityPEIResaleAccounts] ("
    strSQL &= "[RowID],"
    strSQL &= "[AccountID],"
    strSQL &= "[FiscalYearID]) VALUES ("
    strSQL &= utlData.DbString(obj.RowID) & ","
    strSQL &= utlData.DbStringFK(obj.AccountID) & ","
    strSQL &= utlData.DbStringFK(obj.FiscalYearID) & ");"
    Insert = glbConnections.Connection.Execute(strSQL)
    ' Logged after Execute returns, using the RowID written above.
    mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts, obj.RowID)
  End Function

  ''' <summary>
  ''' Replaces the first seven characters, "SELECT ", with "SELECT TOP(" &amp; DbString(intRows)
  ''' &amp; ") "; for intRows = 10 the result starts "SELECT TOP(" &amp; DbString(10) &amp; ")
  ''' [RowID], ...". This only works while the other overload starts with exactly "SELECT ".
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
    GetSelectString = GetSelectString(strWhere, strOrderBy)
    GetSelectString = "SELECT TOP(" & utlData.DbString(intRows) & ") " & GetSelectString.Substring(7)
  End Function

  ''' <summary>
  ''' MapToObject reads these three columns by position, so their order here and the ordinals there
  ''' must change together. An empty or Nothing argument gives Len 0 and leaves out that clause.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    Dim strSQL As String
    strSQL = "SELECT "
    strSQL &= "[RowID], [AccountID], [FiscalYearID] "
    strSQL &= "FROM [AgriStabilityPEIResaleAccounts]"
    If (Len(strWhere) > 0) Then strSQL &= " WHERE " & strWhere
    If (Len(strOrderBy) > 0) Then strSQL &= " ORDER BY " & strOrderBy
    Return strSQL
  End Function

  ''' <summary>
  ''' Both parts of the key are always included and joined with AND, so a row matches only when
  ''' AccountID and FiscalYearID both match; True for one or more such rows.
  ''' </summary>
  Public Shared Function Exists(ByVal strAccountID As String, ByVal strFiscalYearID As String) As Boolean
    Dim strWhereClause As String
    strWhereClause = String.Empty
    strWhereClause &= "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
    strWhereClause &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)

    Exists = Count(strWhereClause) > 0
  End Function

  ''' <summary>
  ''' True only when exactly one row has the RowID; no match and several matches both give False.
  ''' </summary>
  Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
    Return (glbConnections.Connection.Count("[AgriStabilityPEIResaleAccounts]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
  End Function

  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityPEIResaleAccounts]", strWhere)
  End Function

  ''' <summary>
  ''' Begins with a space so it can be appended directly after other SQL text.
  ''' </summary>
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityPEIResaleAccounts) As String
    Dim strWhereClause As String
    strWhereClause = " WHERE "
    strWhereClause &= "[AccountID] = " & utlData.DbString(obj.AccountID) & " AND "
    strWhereClause &= "[FiscalYearID] = " & utlData.DbString(obj.FiscalYearID)

    GetPkWhereClause = strWhereClause
  End Function

  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
    GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As System.Data.DataSet
    GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Builds a new object per row, reading columns 0 to 2 in select-list order.
  ''' </summary>
  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityPEIResaleAccounts
    Dim obj As New clsGXAgriStabilityPEIResaleAccounts
    With obj
      rdr.MapValue(.RowID, 0)
      rdr.MapValue(.AccountID, 1)
      rdr.MapValue(.FiscalYearID, 2)
    End With
    MapToObject = obj
  End Function

  ''' <summary>
  ''' Keys come from GetListKey; Hashtable.Add throws on a repeated key, which stops the load before
  ''' the reader is closed.
  ''' </summary>
  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    GetHashTable = New Hashtable
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      Dim obj As clsGXAgriStabilityPEIResaleAccounts = MapToObject(rdr)
      GetHashTable.Add(obj.GetListKey, obj)
    End While
    rdr.Close()
  End Function

  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    GetArrayList = New ArrayList
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      Dim obj As clsGXAgriStabilityPEIResaleAccounts = MapToObject(rdr)
      GetArrayList.Add(obj)
    End While
    rdr.Close()
  End Function

  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.List(Of clsGXAgriStabilityPEIResaleAccounts)
    GetList = New Generic.List(Of clsGXAgriStabilityPEIResaleAccounts)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      GetList.Add(MapToObject(rdr))
    End While
    rdr.Close()
  End Function

  ''' <summary>
  ''' Uses the TOP form of the select; strOrderBy decides which intRows rows come first.
  ''' </summary>
  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As Generic.List(Of clsGXAgriStabilityPEIResaleAccounts)
    GetTopList = New List(Of clsGXAgriStabilityPEIResaleAccounts)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
    While rdr.Read()
      GetTopList.Add(MapToObject(rdr))
    End While
    rdr.Close()
  End Function

  Public Shared Function GetListAll() As Generic.List(Of clsGXAgriStabilityPEIResaleAccounts)
    Return GetList("", "")
  End Function

  ''' <summary>
  ''' Dictionary.Add throws if two rows give the same GetListKey, just as the Hashtable version
  ''' does.
  ''' </summary>
  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.Dictionary(Of String, clsGXAgriStabilityPEIResaleAccounts)
    GetDictionary = New Generic.Dictionary(Of String, clsGXAgriStabilityPEIResaleAccounts)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      Dim obj As clsGXAgriStabilityPEIResaleAccounts = MapToObject(rdr)
      GetDictionary.Add(obj.GetListKey, obj)
    End While
    rdr.Close()
  End Function

  Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXAgriStabilityPEIResaleAccounts)
    Return GetDictionary("", "")
  End Function

  Public Shared Function CountAll() As Integer
    Return Count("")
  End Function

  ''' <summary>
  ''' Either key part being empty returns Nothing at once with no query. The first part ends in "
  ''' AND " so the second can be appended. When several rows match, the last one read is returned.
  ''' </summary>
  Public Shared Function GetByKey(ByVal strAccountID As String, ByVal strFiscalYearID As String) As clsGXAgriStabilityPEIResaleAccounts
    GetByKey = Nothing
    Dim strWhereClause As String = String.Empty
    If (strAccountID = String.Empty) Then Return Nothing Else strWhereClause &= "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
    If (strFiscalYearID = String.Empty) Then Return Nothing Else strWhereClause &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
    Dim rdr As clsDbReader = GetDataReader(strWhereClause, "")
    While rdr.Read()
      GetByKey = MapToObject(rdr)
    End While
    rdr.Close()
  End Function

  ''' <summary>
  ''' An empty strRowID is still queried; the last matching row read is returned.
  ''' </summary>
  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAgriStabilityPEIResaleAccounts
    GetByRowID = Nothing
    Dim strWhereClause As String = String.Empty
    strWhereClause &= "[RowID] = " & utlData.DbString(strRowID)
    Dim rdr As clsDbReader = GetDataReader(strWhereClause, "")
    While rdr.Read()
      GetByRowID = MapToObject(rdr)
    End While
    rdr.Close()
  End Function

  ''' <summary>
  ''' Deletes by the full key pair with no log entry, so callers go through Delete, which logs.
  ''' </summary>
  Private Shared Function DeleteByKey(ByVal strAccountID As String, ByVal strFiscalYearID As String) As Integer
    Dim strSQL As String
    strSQL = "DELETE FROM [AgriStabilityPEIResaleAccounts] WHERE "
    strSQL &= "[AccountID] = " & utlData.DbString(strAccountID) & " AND "
    strSQL &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)
    DeleteByKey = glbConnections.Connection.Execute(strSQL)
  End Function

  Public Shared Function Delete(ByRef obj As clsGXAgriStabilityPEIResaleAccounts) As Integer
    Delete = DeleteByKey(obj.AccountID, obj.FiscalYearID)
    ' The log entry takes the RowID from the passed object, not from the deleted row.
    mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.AgriStabilityPEIResaleAccounts, obj.RowID)
  End Function

  ''' <summary>
  ''' Reads the matching rows first, then deletes each one through Delete so each gets a log entry,
  ''' and sums the results. An empty strWhere deletes the whole table, as DeleteAll does.
  ''' </summary>
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    For Each obj As clsGXAgriStabilityPEIResaleAccounts In GetList(strWhere, "")
      DeleteWhere += Delete(obj)
    Next
  End Function

  Public Shared Function DeleteAll() As Integer
    Return DeleteWhere("")
  End Function

  Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityPEIResaleAccounts]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
  End Function

  Public Shared Function GetListByAccountID(ByVal strAccountID As String) As Generic.List(Of clsGXAgriStabilityPEIResaleAccounts)
    GetListByAccountID = GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
  End Function

  Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Generic.Dictionary(Of String, clsGXAgriStabilityPEIResaleAccounts)
    GetDictionaryByAccountID = GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
  End Function

  ''' <summary>
  ''' Matches on AccountID alone, so every fiscal year row for that account is removed, each one
  ''' logged.
  ''' </summary>
  Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
    DeleteByAccountID = DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
  End Function

  Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityPEIResaleAccounts]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

  Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As Generic.List(Of clsGXAgriStabilityPEIResaleAccounts)
    GetListByFiscalYearID = GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
  End Function

  Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Generic.Dictionary(Of String, clsGXAgriStabilityPEIResaleAccounts)
    GetDictionaryByFiscalYearID = GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
  End Function

  Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    ' Matches on FiscalYearID alone, removing that year's rows for every account, one logged
    ' Delete at a time.
    DeleteByFiscalYearID = DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

End Class
