''' <summary>
''' Maps rows of the [AgriStabilityPEIPerishableSales] table to clsGXAgriStabilityPEIPerishableSales
''' objects and back by building SQL text and running it through glbConnections.Connection. Every
''' read goes through GetSelectString, then GetDataReader, then MapToObject, whose column positions
''' 0 to 3 follow the select list order. The list, dictionary and hashtable builders differ only in
''' the container they fill. Update and delete find a row by TransactionDetailID. Insert, Update and
''' Delete each write a synchronization log entry keyed by the row's RowID after running their
''' statement, and bulk deletes go row by row through Delete so that each removed row is logged.
''' </summary>
Friend Class prvGXAgriStabilityPEIPerishableSales


  ''' <summary>
  ''' Returns whatever Execute reports for the INSERT; the caller's object keeps any RowID assigned
  ''' here.
  ''' </summary>
  Public Shared Function Insert(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As Integer

    ' The RowID is filled in before the SQL is built because the same value is written to the
    ' table and passed to the synchronization log below.
    If (obj.RowID = String.Empty) Then obj.RowID = glbConnections.Connection.GetGuid()

    Dim strSQL As String
    ' The column list and the VALUES list are built in the same order, so adding a column means
    ' adding it at the same position in both.
    strSQL = "INSERT INTO [AgriStabilityPEIPerishableSales] ("
    strSQL &= "[RowID],"
    strSQL &= "[TransactionDetailID],"
    strSQL &= "[FiscalYearID],"
    strSQL &= "[PaymentDate]) VALUES ("
    strSQL &= utlData.DbString(obj.RowID) & ","
    strSQL &= utlData.DbStringFK(obj.TransactionDetailID) & ","
    strSQL &= utlData.DbStringFK(obj.FiscalYearID) & ","
    strSQL &= utlData.DbString(obj.PaymentDate) & ");"
    Insert = glbConnections.Connection.Execute(strSQL)
    ' The log call runs after Execute returns and reads obj.RowID, which was settled above.
    mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales, obj.RowID)
  End Function

  ''' <summary>
  ''' Only FiscalYearID and PaymentDate are rewritten; TransactionDetailID is used to locate the row
  ''' and RowID is not touched, so changing either on the object has no effect here.
  ''' </summary>
  Public Shared Function Update(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As Integer
    Dim strSQL As String
    strSQL = "UPDATE [AgriStabilityPEIPerishableSales] SET "
    strSQL &= "[FiscalYearID] = " & utlData.DbStringFK(obj.FiscalYearID) & ","
    strSQL &= "[PaymentDate] = " & utlData.DbString(obj.PaymentDate)
    ' GetPkWhereClause begins with " WHERE " including the leading space, which separates it from
    ' the PaymentDate value just appended.
    strSQL &= GetPkWhereClause(obj)
    Update = glbConnections.Connection.Execute(strSQL)
    mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales, obj.RowID)
  End Function

  ''' <summary>
  ''' Builds the plain select and swaps its leading "SELECT " (seven characters) for a TOP form:
  ''' with intRows = 5, "SELECT [RowID], ..." becomes "SELECT TOP(" &amp; DbString(5) &amp; ")
  ''' [RowID], ...". This depends on the two-argument overload starting with exactly "SELECT ".
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
    GetSelectString = GetSelectString(strWhere, strOrderBy)
    GetSelectString = "SELECT TOP(" & utlData.DbString(intRows) & ") " & GetSelectString.Substring(7)
  End Function

  ''' <summary>
  ''' MapToObject reads columns by position, so this column order and its ordinals must change
  ''' together. Len returns 0 for both an empty string and Nothing, so either one leaves out the
  ''' WHERE or ORDER BY clause; an empty strWhere selects every row. Both arguments are appended as
  ''' given.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    Dim strSQL As String
    strSQL = "SELECT "
    strSQL &= "[RowID], [TransactionDetailID], [FiscalYearID], [PaymentDate] "
    strSQL &= "FROM [AgriStabilityPEIPerishableSales]"
    If (Len(strWhere) > 0) Then strSQL &= " WHERE " & strWhere
    If (Len(strOrderBy) > 0) Then strSQL &= " ORDER BY " & strOrderBy
    Return strSQL
  End Function

  ''' <summary>
  ''' True when one or more rows carry this TransactionDetailID.
  ''' </summary>
  Public Shared Function Exists(ByVal strTransactionDetailID As String) As Boolean
    Dim strWhereClause As String
    strWhereClause = String.Empty
    strWhereClause &= "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)

    Exists = Count(strWhereClause) > 0
  End Function

  ''' <summary>
  ''' Unlike Exists, this is True only when exactly one row has the RowID; zero matches or several
  ''' matches both give False.
  ''' </summary>
  Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
    Return (glbConnections.Connection.Count("[AgriStabilityPEIPerishableSales]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
  End Function

  ''' <summary>
  ''' An empty strWhere is passed straight to Connection.Count; CountAll relies on this to count the
  ''' whole table.
  ''' </summary>
  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityPEIPerishableSales]", strWhere)
  End Function

  ''' <summary>
  ''' Returned with a leading space so Update can append it directly after its SET list.
  ''' </summary>
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As String
    Dim strWhereClause As String
    strWhereClause = " WHERE "
    strWhereClause &= "[TransactionDetailID] = " & utlData.DbString(obj.TransactionDetailID)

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
  ''' A new object is built for every row, with ordinals 0 to 3 matching the select list in
  ''' GetSelectString.
  ''' </summary>
  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityPEIPerishableSales
    Dim obj As New clsGXAgriStabilityPEIPerishableSales
    With obj
      rdr.MapValue(.RowID, 0)
      rdr.MapValue(.TransactionDetailID, 1)
      rdr.MapValue(.FiscalYearID, 2)
      rdr.MapValue(.PaymentDate, 3)
    End With
    MapToObject = obj
  End Function

  ''' <summary>
  ''' Keys come from each object's GetListKey. Hashtable.Add throws on a repeated key, so two rows
  ''' with the same key stop the load before the reader is closed.
  ''' </summary>
  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    GetHashTable = New Hashtable
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      Dim obj As clsGXAgriStabilityPEIPerishableSales = MapToObject(rdr)
      GetHashTable.Add(obj.GetListKey, obj)
    End While
    rdr.Close()
  End Function

  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    GetArrayList = New ArrayList
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      Dim obj As clsGXAgriStabilityPEIPerishableSales = MapToObject(rdr)
      GetArrayList.Add(obj)
    End While
    rdr.Close()
  End Function

  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.List(Of clsGXAgriStabilityPEIPerishableSales)
    GetList = New Generic.List(Of clsGXAgriStabilityPEIPerishableSales)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      GetList.Add(MapToObject(rdr))
    End While
    rdr.Close()
  End Function

  ''' <summary>
  ''' Limits the rows through the TOP form of the select; strOrderBy decides which rows make up the
  ''' first intRows.
  ''' </summary>
  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As Generic.List(Of clsGXAgriStabilityPEIPerishableSales)
    GetTopList = New List(Of clsGXAgriStabilityPEIPerishableSales)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
    While rdr.Read()
      GetTopList.Add(MapToObject(rdr))
    End While
    rdr.Close()
  End Function

  Public Shared Function GetListAll() As Generic.List(Of clsGXAgriStabilityPEIPerishableSales)
    Return GetList("", "")
  End Function

  ''' <summary>
  ''' Same keying as GetHashTable, and Dictionary.Add also throws when two rows yield the same
  ''' GetListKey.
  ''' </summary>
  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.Dictionary(Of String, clsGXAgriStabilityPEIPerishableSales)
    GetDictionary = New Generic.Dictionary(Of String, clsGXAgriStabilityPEIPerishableSales)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      Dim obj As clsGXAgriStabilityPEIPerishableSales = MapToObject(rdr)
      GetDictionary.Add(obj.GetListKey, obj)
    End While
    rdr.Close()
  End Function

  Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXAgriStabilityPEIPerishableSales)
    Return GetDictionary("", "")
  End Function

  Public Shared Function CountAll() As Integer
    Return Count("")
  End Function

  ''' <summary>
  ''' An empty key returns Nothing without a query. If several rows match, each read overwrites the
  ''' result, so the last row read is returned; with no match the result stays Nothing.
  ''' </summary>
  Public Shared Function GetByKey(ByVal strTransactionDetailID As String) As clsGXAgriStabilityPEIPerishableSales
    GetByKey = Nothing
    Dim strWhereClause As String = String.Empty
    If (strTransactionDetailID = String.Empty) Then Return Nothing Else strWhereClause &= "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)
    Dim rdr As clsDbReader = GetDataReader(strWhereClause, "")
    While rdr.Read()
      GetByKey = MapToObject(rdr)
    End While
    rdr.Close()
  End Function

  ''' <summary>
  ''' Has no empty-value shortcut, so an empty strRowID is still queried; the last matching row read
  ''' is returned.
  ''' </summary>
  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAgriStabilityPEIPerishableSales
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
  ''' Removes every row with this TransactionDetailID and writes no log entry, so public deletes go
  ''' through Delete.
  ''' </summary>
  Private Shared Function DeleteByKey(ByVal strTransactionDetailID As String) As Integer
    Dim strSQL As String
    strSQL = "DELETE FROM [AgriStabilityPEIPerishableSales] WHERE "
    strSQL &= "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID)
    DeleteByKey = glbConnections.Connection.Execute(strSQL)
  End Function

  Public Shared Function Delete(ByRef obj As clsGXAgriStabilityPEIPerishableSales) As Integer
    Delete = DeleteByKey(obj.TransactionDetailID)
    ' The log uses the RowID held by the passed object, not one read back from the table.
    mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.AgriStabilityPEIPerishableSales, obj.RowID)
  End Function

  ''' <summary>
  ''' Loads the matching rows first, then deletes each through Delete so every row gets its own log
  ''' entry; the result is the sum of the Delete results. An empty strWhere deletes the whole table,
  ''' which DeleteAll uses.
  ''' </summary>
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    For Each obj As clsGXAgriStabilityPEIPerishableSales In GetList(strWhere, "")
      DeleteWhere += Delete(obj)
    Next
  End Function

  Public Shared Function DeleteAll() As Integer
    Return DeleteWhere("")
  End Function

  Public Shared Function CountByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityPEIPerishableSales]", "[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))
  End Function

  Public Shared Function GetListByTransactionDetailID(ByVal strTransactionDetailID As String) As Generic.List(Of clsGXAgriStabilityPEIPerishableSales)
    GetListByTransactionDetailID = GetList("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")
  End Function

  Public Shared Function GetDictionaryByTransactionDetailID(ByVal strTransactionDetailID As String) As Generic.Dictionary(Of String, clsGXAgriStabilityPEIPerishableSales)
    GetDictionaryByTransactionDetailID = GetDictionary("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")
  End Function

  ''' <summary>
  ''' Goes through DeleteWhere rather than a single DELETE statement so each removed row is logged.
  ''' </summary>
  Public Shared Function DeleteByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
    DeleteByTransactionDetailID = DeleteWhere("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))
  End Function

  Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityPEIPerishableSales]", "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

  Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As Generic.List(Of clsGXAgriStabilityPEIPerishableSales)
    GetListByFiscalYearID = GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
  End Function

  Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Generic.Dictionary(Of String, clsGXAgriStabilityPEIPerishableSales)
    GetDictionaryByFiscalYearID = GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), "")
  End Function

  Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    ' Same row-by-row path as DeleteByTransactionDetailID, matching on FiscalYearID instead.
    DeleteByFiscalYearID = DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

End Class
