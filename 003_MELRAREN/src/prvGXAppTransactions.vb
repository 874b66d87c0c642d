''' <summary>
''' Reads and writes rows of the AppTransactions table for clsGXAppTransactions objects through the
''' shared glbConnections connection. Every read goes through GetSelectString, and MapToObject's
''' ordinals 0 to 7 depend on its fixed column order. The list, dictionary, hashtable and
''' single-record getters all open a reader with that query, map each row and then close the reader.
''' Writes build SQL text with DbString values, except for the receipt image, which travels as a
''' command parameter. Deletion by filter loads the matching objects first and deletes them one at a
''' time by key.
''' </summary>
Friend Class prvGXAppTransactions

  Public Shared Function Insert(ByRef obj As clsGXAppTransactions) As Integer

    ' Empty keys get a new GUID from the connection before the SQL is built. Because obj is a
    ' reference, the caller's object keeps the generated RowID and AppTransactionID.
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
    If obj.AppTransactionID = String.Empty Then obj.AppTransactionID = glbConnections.Connection.GetGuid

    Dim strSql As String

    ' The column list and the VALUES list must stay in the same order; every value is inlined as
    ' text except ReceiptImage.
    strSql = "INSERT INTO [AppTransactions] ("
    strSql = strSql & "[RowID],"
    strSql = strSql & "[AppTransactionID],"
    strSql = strSql & "[TransactionDate],"
    strSql = strSql & "[TransactionDetailType],"
    strSql = strSql & "[Description],"
    strSql = strSql & "[Amount],"
    strSql = strSql & "[InternalNotes],"
    strSql = strSql & "[ReceiptImage]) VALUES ("
    strSql = strSql & DbString(obj.RowID) & ","
    strSql = strSql & DbString(obj.AppTransactionID) & ","
    strSql = strSql & DbString(obj.TransactionDate) & ","
    strSql = strSql & DbString(obj.TransactionDetailType) & ","
    strSql = strSql & DbString(obj.Description) & ","
    strSql = strSql & DbString(obj.Amount) & ","
    strSql = strSql & DbString(obj.InternalNotes) & ","
    ' ReceiptImage is bound through @ParamReceiptImage instead of being concatenated, so its
    ' contents never pass through DbString.
    strSql = strSql & "@ParamReceiptImage" & ");"

    Dim aRsp As clsDbCommand = glbConnections.Connection.GetCommand(strSql)

    aRsp.AddParameter("@ParamReceiptImage", obj.ReceiptImage)

    ' Returns whatever ExecuteNonQuery reports for the insert.
    Return aRsp.ExecuteNonQuery()

  End Function

  Public Shared Function Update(ByRef obj As clsGXAppTransactions) As Integer

    Dim strSql As String

    ' Rewrites every non-key column. RowID and AppTransactionID are left unchanged, and the row is
    ' found by AppTransactionID alone.
    strSql = "UPDATE [AppTransactions] SET "
    strSql = strSql & "[TransactionDate] = " & DbString(obj.TransactionDate) & ","
    strSql = strSql & "[TransactionDetailType] = " & DbString(obj.TransactionDetailType) & ","
    strSql = strSql & "[Description] = " & DbString(obj.Description) & ","
    strSql = strSql & "[Amount] = " & DbString(obj.Amount) & ","
    strSql = strSql & "[InternalNotes] = " & DbString(obj.InternalNotes) & ","
    strSql = strSql & "[ReceiptImage] = " & "@ParamReceiptImage"
    strSql = strSql & GetPkWhereClause(obj)

    Dim aRsp As clsDbCommand = glbConnections.Connection.GetCommand(strSql)

    aRsp.AddParameter("@ParamReceiptImage", obj.ReceiptImage)

    Return aRsp.ExecuteNonQuery()

  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

    ' Builds the normal query and then splices TOP into it. Substring(7) drops the leading "SELECT
    ' ", so with intRows 5 the result reads "SELECT TOP(5) [RowID], ...". This depends on the
    ' other overload starting with exactly those seven characters.
    GetSelectString = GetSelectString(strWhere, strOrderBy)

    GetSelectString = "SELECT TOP(" & DbString(intRows) & ") " & GetSelectString.Substring(7)

  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

    Dim strSql As String

    strSql = "SELECT "
    ' This column order fixes the ordinals used in MapToObject, so adding or moving a column means
    ' changing both.
    strSql = strSql & "[RowID], [AppTransactionID], [TransactionDate], [TransactionDetailType], [Description], [Amount], [InternalNotes], [ReceiptImage] "
    strSql = strSql & "FROM [AppTransactions]"

    ' Empty filter or sort text adds no WHERE or ORDER BY clause; non-empty text is appended
    ' exactly as given.
    If Len(strWhere) > 0 Then
      strSql = strSql & " WHERE " & strWhere
    End If

    If Len(strOrderBy) > 0 Then
      strSql = strSql & " ORDER BY " & strOrderBy
    End If

    Return strSql

  End Function

  Public Shared Function Exists(ByVal strAppTransactionID As String) As Boolean

    Dim strWhere As String = String.Empty

    strWhere = "[AppTransactionID] = " & DbString(strAppTransactionID)

    ' Returns True when one or more rows match.
    Return Count(strWhere) > 0

  End Function

  Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

    ' Unlike Exists, this requires exactly one match, so two rows with the same RowID give False.
    Return glbConnections.Connection.Count("[AppTransactions]", "[RowID] = " & DbStringFK(strRowID)) = 1

  End Function

  Public Shared Function Count(ByVal strWhere As String) As Integer

    Return glbConnections.Connection.Count("[AppTransactions]", strWhere)

  End Function

  Private Shared Function GetPkWhereClause(ByRef obj As clsGXAppTransactions) As String

    ' AppTransactionID is the key for updates and deletes; RowID plays no part.
    Return " WHERE " & "[AppTransactionID] = " & DbString(obj.AppTransactionID)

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

  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAppTransactions

    MapToObject = New clsGXAppTransactions

    ' Reads by position, not by name: index 7 is ReceiptImage only because it is the eighth column
    ' in GetSelectString.
    With MapToObject
      rdr.MapValue(.RowID, 0)
      rdr.MapValue(.AppTransactionID, 1)
      rdr.MapValue(.TransactionDate, 2)
      rdr.MapValue(.TransactionDetailType, 3)
      rdr.MapValue(.Description, 4)
      rdr.MapValue(.Amount, 5)
      rdr.MapValue(.InternalNotes, 6)
      rdr.MapValue(.ReceiptImage, 7)
    End With

  End Function

  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

    GetHashTable = New Hashtable

    Dim aStaticObj As clsGXAppTransactions
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    ' Hashtable.Add throws on a repeated key, so two rows with the same GetListKey value stop the
    ' load with an exception.
    Do While rdr.Read
      aStaticObj = MapToObject(rdr)
      GetHashTable.Add(aStaticObj.GetListKey, aStaticObj)
    Loop
    rdr.Close()

  End Function

  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

    GetArrayList = New ArrayList

    Dim aStaticObj As clsGXAppTransactions
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    Do While rdr.Read
      aStaticObj = MapToObject(rdr)
      ' Keeps every row in read order with no key, so duplicates are allowed here.
      GetArrayList.Add(aStaticObj)
    Loop
    rdr.Close()

  End Function

  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXAppTransactions)

    GetList = New List(Of clsGXAppTransactions)

    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    Do While rdr.Read
      GetList.Add(MapToObject(rdr))
    Loop
    rdr.Close()

  End Function

  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXAppTransactions)

    GetTopList = New List(Of clsGXAppTransactions)

    ' Works like GetList, but GetSelectString's TOP splice limits the query to intRows rows, and
    ' the sort text decides which rows those are.
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

    Do While rdr.Read
      GetTopList.Add(MapToObject(rdr))
    Loop
    rdr.Close()

  End Function

  Public Shared Function GetListAll() As List(Of clsGXAppTransactions)

    ' An empty filter and sort make GetSelectString produce a plain SELECT over the whole table.
    Return GetList("", "")

  End Function

  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXAppTransactions)

    GetDictionary = New Dictionary(Of String, clsGXAppTransactions)

    Dim aStaticObj As clsGXAppTransactions
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

    Do While rdr.Read
      aStaticObj = MapToObject(rdr)
      ' Dictionary.Add also throws on a duplicate key.
      GetDictionary.Add(aStaticObj.GetListKey, aStaticObj)
    Loop
    rdr.Close()

  End Function

  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAppTransactions)

    Return GetDictionary("", "")

  End Function

  Public Shared Function CountAll() As Integer

    ' Passes an empty filter to the connection's Count.
    Return Count("")

  End Function

  Public Shared Function GetByKey(ByVal strAppTransactionID As String) As clsGXAppTransactions

    Dim aDbRsp As clsDbReader
    Dim strWhere As String = String.Empty
    Dim aStaticObj As clsGXAppTransactions = Nothing

    ' An empty key returns Nothing without touching the database.
    If strAppTransactionID = String.Empty Then Return Nothing

    strWhere = "[AppTransactionID] = " & DbString(strAppTransactionID)

    aDbRsp = GetDataReader(strWhere, "")
    ' If several rows match, each one overwrites the previous object and the last row read is
    ' returned; if none match, the result stays Nothing.
    Do While aDbRsp.Read
      aStaticObj = MapToObject(aDbRsp)
    Loop
    aDbRsp.Close()

    Return aStaticObj

  End Function

  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAppTransactions

    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty
    Dim aStaticObj As clsGXAppTransactions = Nothing

    ' There is no empty-key shortcut here, so an empty RowID is still queried.
    strWhere = "[RowID] = " & DbString(strRowID)

    rdr = GetDataReader(strWhere, "")
    Do While rdr.Read
      aStaticObj = MapToObject(rdr)
    Loop
    rdr.Close()

    Return aStaticObj

  End Function

  ''' <summary>
  ''' Private, so outside code deletes through Delete or DeleteWhere; returns the count from
  ''' Execute.
  ''' </summary>
  Private Shared Function DeleteByKey(ByVal strAppTransactionID As String) As Integer

    Dim strSql As String

    strSql = "DELETE FROM [AppTransactions] WHERE "
    strSql = strSql & "[AppTransactionID] = " & DbString(strAppTransactionID)

    Return glbConnections.Connection.Execute(strSql)

  End Function

  Public Shared Function Delete(ByRef obj As clsGXAppTransactions) As Integer

    Return DeleteByKey(obj.AppTransactionID)

  End Function

  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

    ' Loads the matching objects first and then deletes each one by AppTransactionID, adding up
    ' the per-row results rather than issuing one set-based DELETE.
    For Each aStaticObject As clsGXAppTransactions In GetList(strWhere, "")
      DeleteWhere += Delete(aStaticObject)
    Next

  End Function

  Public Shared Function DeleteAll() As Integer

    ' An empty filter selects every row, so this removes the whole table one row at a time.
    Return DeleteWhere("")

  End Function

End Class
