''' <summary>
''' Maps clsGXCashFlowBeginningCash objects to and from the CashFlowBeginningCash table, where each
''' row ties a BeginningCash value to a FiscalYearID. Queries come from GetSelectString, and
''' MapToObject reads its four columns by position. Every method that opens a reader closes it in a
''' Finally block, so the reader is released even when mapping or a duplicate-key Add throws.
''' Inserts and updates send all values as SQL text through DbString and DbStringFK and run them
''' with Execute. A set of FiscalYearID helpers counts, lists, looks up and deletes rows for one
''' fiscal year, and deletion goes through DeleteWhere's row-by-row path.
''' </summary>
Friend Class prvGXCashFlowBeginningCash

  Public Shared Function Insert(ByRef obj As clsGXCashFlowBeginningCash) As Integer

    ' Keys left empty get GUIDs from the connection first. Because obj is a reference, the caller
    ' sees the new RowID and CashFlowBeginningCashID.
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
    If obj.CashFlowBeginningCashID = String.Empty Then obj.CashFlowBeginningCashID = glbConnections.Connection.GetGuid

    Dim strSql As String

    ' The column list and the VALUES list must stay in matching order.
    strSql = "INSERT INTO [CashFlowBeginningCash] ("
    strSql = strSql & "[RowID],"
    strSql = strSql & "[CashFlowBeginningCashID],"
    strSql = strSql & "[FiscalYearID],"
    strSql = strSql & "[BeginningCash]) VALUES ("
    strSql = strSql & DbString(obj.RowID) & ","
    strSql = strSql & DbString(obj.CashFlowBeginningCashID) & ","
    ' FiscalYearID is written with DbStringFK while the other values use DbString; the update
    ' statement does the same.
    strSql = strSql & DbStringFK(obj.FiscalYearID) & ","
    strSql = strSql & DbString(obj.BeginningCash) & ");"

    ' There is no binary column, so the whole statement is plain text run through Execute, and the
    ' method returns Execute's result.
    Return glbConnections.Connection.Execute(strSql)

  End Function

  Public Shared Function Update(ByRef obj As clsGXCashFlowBeginningCash) As Integer

    Dim strSql As String

    strSql = "UPDATE [CashFlowBeginningCash] SET "
    ' Only FiscalYearID and BeginningCash change; the row is located by CashFlowBeginningCashID.
    strSql = strSql & "[FiscalYearID] = " & DbStringFK(obj.FiscalYearID) & ","
    strSql = strSql & "[BeginningCash] = " & DbString(obj.BeginningCash)
    strSql = strSql & GetPkWhereClause(obj)

    Return glbConnections.Connection.Execute(strSql)

  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

    GetSelectString = GetSelectString(strWhere, strOrderBy)

    ' Splices TOP into the ordinary query by dropping the first seven characters, "SELECT ", and
    ' prefixing "SELECT TOP(n) ", so intRows 3 yields "SELECT TOP(3) [RowID], ...".
    GetSelectString = "SELECT TOP(" & DbString(intRows) & ") " & GetSelectString.Substring(7)

  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

    Dim strSql As String

    strSql = "SELECT "
    ' The column order here fixes the ordinals 0 to 3 used in MapToObject.
    strSql = strSql & "[RowID], [CashFlowBeginningCashID], [FiscalYearID], [BeginningCash] "
    strSql = strSql & "FROM [CashFlowBeginningCash]"

    ' Empty filter or sort text leaves that clause out entirely.
    If Len(strWhere) > 0 Then
      strSql = strSql & " WHERE " & strWhere
    End If

    If Len(strOrderBy) > 0 Then
      strSql = strSql & " ORDER BY " & strOrderBy
    End If

    Return strSql

  End Function

  Public Shared Function Exists(ByVal strCashFlowBeginningCashID As String) As Boolean

    Dim strWhere As String = String.Empty

    strWhere = "[CashFlowBeginningCashID] = " & DbString(strCashFlowBeginningCashID)

    ' At least one row with that ID counts as existing.
    Return Count(strWhere) > 0

  End Function

  Public Shared Function ExistsByFiscalYearID(ByVal strFiscalYearID As String) As Boolean

    ' Needs exactly one row for the fiscal year, so zero rows or two or more rows give False.
    ExistsByFiscalYearID = glbConnections.Connection.Count("[CashFlowBeginningCash]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID)) = 1

  End Function

  Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

    ' Applies the same exactly-one rule to RowID.
    Return glbConnections.Connection.Count("[CashFlowBeginningCash]", "[RowID] = " & DbStringFK(strRowID)) = 1

  End Function

  Public Shared Function Count(ByVal strWhere As String) As Integer

    Return glbConnections.Connection.Count("[CashFlowBeginningCash]", strWhere)

  End Function

  Private Shared Function GetPkWhereClause(ByRef obj As clsGXCashFlowBeginningCash) As String

    ' CashFlowBeginningCashID alone identifies the row for Update and DeleteByKey.
    Return " WHERE " & "[CashFlowBeginningCashID] = " & DbString(obj.CashFlowBeginningCashID)

  End Function

  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

    Return glbConnections.Connection.GetDataReader((GetSelectString(strWhere, strOrderBy)))

  End Function

  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

    Return glbConnections.Connection.GetDataReader((GetSelectString(strWhere, strOrderBy, intRows)))

  End Function

  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

    Return glbConnections.Connection.GetDataset((GetSelectString(strWhere, strOrderBy)))

  End Function

  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCashFlowBeginningCash

    MapToObject = New clsGXCashFlowBeginningCash

    ' Position 2 is FiscalYearID and position 3 is BeginningCash only because of the column list
    ' in GetSelectString.
    With MapToObject
      rdr.MapValue(.RowID, 0)
      rdr.MapValue(.CashFlowBeginningCashID, 1)
      rdr.MapValue(.FiscalYearID, 2)
      rdr.MapValue(.BeginningCash, 3)
    End With

  End Function

  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

    GetHashTable = New Hashtable

    Dim aStaticObj As clsGXCashFlowBeginningCash
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    ' Try/Finally closes the reader even if MapToObject or Hashtable.Add throws, for example when
    ' two rows give the same GetListKey.
    Try
      Do While rdr.Read
        aStaticObj = MapToObject(rdr)
        GetHashTable.Add(aStaticObj.GetListKey, aStaticObj)
      Loop
    Finally
      rdr.Close()
    End Try

  End Function

  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

    GetArrayList = New ArrayList

    Dim aStaticObj As clsGXCashFlowBeginningCash
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    Try
      Do While rdr.Read
        aStaticObj = MapToObject(rdr)
        GetArrayList.Add(aStaticObj)
      Loop
    Finally
      rdr.Close()
    End Try

  End Function

  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXCashFlowBeginningCash)

    GetList = New List(Of clsGXCashFlowBeginningCash)

    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    Try
      ' Rows are added in read order, and no ORDER BY is sent when strOrderBy is empty.
      Do While rdr.Read
        GetList.Add(MapToObject(rdr))
      Loop
    Finally
      rdr.Close()
    End Try

  End Function

  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXCashFlowBeginningCash)

    GetTopList = New List(Of clsGXCashFlowBeginningCash)

    ' The row limit comes from the TOP overload of GetSelectString, and strOrderBy decides which
    ' rows fall within it.
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

    Try
      Do While rdr.Read
        GetTopList.Add(MapToObject(rdr))
      Loop
    Finally
      rdr.Close()
    End Try

  End Function

  Public Shared Function GetListAll() As List(Of clsGXCashFlowBeginningCash)

    ' An empty filter and sort give the plain full-table SELECT.
    Return GetList("", "")

  End Function

  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXCashFlowBeginningCash)

    GetDictionary = New Dictionary(Of String, clsGXCashFlowBeginningCash)

    Dim aStaticObj As clsGXCashFlowBeginningCash
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    Try
      Do While rdr.Read
        aStaticObj = MapToObject(rdr)
        ' A repeated key makes Dictionary.Add throw, and the Finally block still closes the
        ' reader.
        GetDictionary.Add(aStaticObj.GetListKey, aStaticObj)
      Loop
    Finally
      rdr.Close()
    End Try

  End Function

  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCashFlowBeginningCash)

    Return GetDictionary("", "")

  End Function

  Public Shared Function CountAll() As Integer

    ' Passes an empty filter to the connection's Count.
    Return Count("")

  End Function

  Public Shared Function GetByKey(ByVal strCashFlowBeginningCashID As String) As clsGXCashFlowBeginningCash

    Dim aDbRsp As clsDbReader
    Dim strWhere As String = String.Empty
    Dim aStaticObj As clsGXCashFlowBeginningCash = Nothing

    ' An empty key short-circuits to Nothing with no query.
    If strCashFlowBeginningCashID = String.Empty Then Return Nothing

    strWhere = "[CashFlowBeginningCashID] = " & DbString(strCashFlowBeginningCashID)

    aDbRsp = GetDataReader(strWhere, "")
    Try
      ' With several matches the last row read wins; with none the result stays Nothing.
      Do While aDbRsp.Read
        aStaticObj = MapToObject(aDbRsp)
      Loop
    Finally
      aDbRsp.Close()
    End Try

    Return aStaticObj

  End Function

  Public Shared Function GetByFiscalYearID(ByVal strFiscalYearID As String) As clsGXCashFlowBeginningCash

    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty
    Dim aStaticObj As clsGXCashFlowBeginningCash = Nothing

    strWhere = "[FiscalYearID] = " & DbString(strFiscalYearID)

    rdr = GetDataReader(strWhere, "")
    Try
      ' Returns one object for the year; if several rows share the FiscalYearID, the last one read
      ' is kept.
      Do While rdr.Read
        aStaticObj = MapToObject(rdr)
      Loop
    Finally
      rdr.Close()
    End Try

    Return aStaticObj

  End Function

  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXCashFlowBeginningCash

    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty
    Dim aStaticObj As clsGXCashFlowBeginningCash = Nothing

    ' There is no empty-key shortcut, so the query runs for any RowID.
    strWhere = "[RowID] = " & DbString(strRowID)

    rdr = GetDataReader(strWhere, "")
    Try
      Do While rdr.Read
        aStaticObj = MapToObject(rdr)
      Loop
    Finally
      rdr.Close()
    End Try

    Return aStaticObj

  End Function

  ''' <summary>
  ''' Private; Delete, DeleteWhere, DeleteAll and DeleteByFiscalYearID all end up here.
  ''' </summary>
  Private Shared Function DeleteByKey(ByVal strCashFlowBeginningCashID As String) As Integer

    Dim strSql As String

    strSql = "DELETE FROM [CashFlowBeginningCash] WHERE "
    strSql = strSql & "[CashFlowBeginningCashID] = " & DbString(strCashFlowBeginningCashID)

    Return glbConnections.Connection.Execute(strSql)

  End Function

  Public Shared Function Delete(ByRef obj As clsGXCashFlowBeginningCash) As Integer

    Return DeleteByKey(obj.CashFlowBeginningCashID)

  End Function

  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

    ' Fetches the matching objects first and then deletes each by key, summing the results. The
    ' filter is applied once, to the SELECT, not to a DELETE statement.
    For Each aStaticObject As clsGXCashFlowBeginningCash In GetList(strWhere, "")
      DeleteWhere += Delete(aStaticObject)
    Next

  End Function

  Public Shared Function DeleteAll() As Integer

    ' An empty filter loads every row, so all rows are deleted one at a time.
    Return DeleteWhere("")

  End Function

  Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer

    ' Counts every row for the year, whereas ExistsByFiscalYearID only answers whether there is
    ' exactly one.
    Return glbConnections.Connection.Count("[CashFlowBeginningCash]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID))

  End Function

  Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As List(Of clsGXCashFlowBeginningCash)

    ' The filter uses DbStringFK like the other fiscal-year helpers, and no sort is applied.
    Return GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

  End Function

  Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Dictionary(Of String, clsGXCashFlowBeginningCash)

    ' Keyed by GetListKey, so two rows with the same key make the underlying Add throw.
    Return GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")

  End Function

  Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer

    ' Goes through DeleteWhere, so each row for the year is loaded and deleted by
    ' CashFlowBeginningCashID, and the summed count is returned.
    Return DeleteWhere("[FiscalYearID] = " & DbStringFK(strFiscalYearID))

  End Function

End Class
