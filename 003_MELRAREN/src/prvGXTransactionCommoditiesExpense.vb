''' <summary>
''' Reads and writes rows of the [TransactionCommoditiesExpense] table, each tying a transaction
''' detail to a commodity with a crop year and an amount, by building SQL text and passing it to
''' glbConnections.Connection. Every read goes through GetSelectString, whose fixed column order
''' MapToObject relies on, and the list, dictionary and single-row helpers differ only in how they
''' collect the mapped objects. Update, Delete and the key lookups find a row by the
''' TransactionDetailID and CommodityID pair, while RowID is set on insert and used only by
''' ExistsByRowID and GetByRowID. GetDefaultsDictionaryByAccountID combines this table with the
''' transaction and detail providers to return the latest commodity split for an account.
''' </summary>
Friend Class prvGXTransactionCommoditiesExpense
#Region "Enterprise Framework Generated Data Access Code"

  ''' <summary>
  ''' Returns whatever Connection.Execute reports for the INSERT statement.
  ''' </summary>
  Public Shared Function Insert(ByRef obj As clsGXTransactionCommoditiesExpense) As Integer
    ' An empty RowID is replaced with a value from Connection.GetGuid before the SQL is built, so
    ' the caller's object carries the RowID that gets stored.
    If obj.RowID = String.Empty Then
      obj.RowID = glbConnections.Connection.GetGuid
    End If

    Dim sql As String
    sql = "INSERT INTO [TransactionCommoditiesExpense] ("
    sql = sql & "[RowID],"
    sql = sql & "[TransactionDetailID],"
    sql = sql & "[CommodityID],"
    sql = sql & "[CropYear],"
    sql = sql & "[Amount]) VALUES ("
    sql = sql & utlData.DbString(obj.RowID) & ","
    sql = sql & utlData.DbStringFK(obj.TransactionDetailID) & ","
    sql = sql & utlData.DbStringFK(obj.CommodityID) & ","
    sql = sql & utlData.DbString(obj.CropYear) & ","
    sql = sql & utlData.DbString(obj.Amount) & ");"

    Return glbConnections.Connection.Execute(sql)
  End Function

  ''' <summary>
  ''' Only CropYear and Amount are written, and the key pair picks the row through GetPkWhereClause,
  ''' so changing TransactionDetailID or CommodityID on the object makes the statement target a
  ''' different row, or none, instead of moving the row.
  ''' </summary>
  Public Shared Function Update(ByRef obj As clsGXTransactionCommoditiesExpense) As Integer
    Dim strSql As String
    strSql = "UPDATE [TransactionCommoditiesExpense] SET "
    strSql = strSql & "[CropYear] = " & utlData.DbString(obj.CropYear) & ","
    strSql = strSql & "[Amount] = " & utlData.DbString(obj.Amount)
    ' GetPkWhereClause supplies its own leading " WHERE ", so nothing is appended after the Amount
    ' value.
    strSql = strSql & GetPkWhereClause(obj)
    Return glbConnections.Connection.Execute(strSql)
  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
    ' Builds the plain SELECT and then replaces its leading "SELECT ", which is 7 characters, so
    ' Substring(7) keeps everything from "[RowID]" on; with intRows = 1 the text becomes "SELECT
    ' TOP(" plus the DbString form of 1, then ") [RowID], ...". This relies on the other overload
    ' always starting with exactly "SELECT ".
    Dim strSql As String = GetSelectString(strWhere, strOrderBy)
    strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)
    Return strSql
  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    Dim sql As String
    sql = "SELECT "
    ' MapToObject reads these columns by ordinals 0 to 4, so any column added, removed or
    ' reordered here must be matched there.
    sql = sql & "[RowID], "
    sql = sql & "[TransactionDetailID], "
    sql = sql & "[CommodityID], "
    sql = sql & "[CropYear], "
    sql = sql & "[Amount] "
    sql = sql & "FROM [TransactionCommoditiesExpense]"
    ' Len returns 0 for an empty string or Nothing, so either leaves out the WHERE or ORDER BY
    ' clause; the *All helpers read every row this way.
    If Len(strWhere) > 0 Then sql = sql & " WHERE " & strWhere
    If Len(strOrderBy) > 0 Then sql = sql & " ORDER BY " & strOrderBy

    Return sql
  End Function

  Public Shared Function Exists(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As Boolean
    Dim strWhere As String = ""

    strWhere = strWhere & "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID) & " AND "
    strWhere = strWhere & "[CommodityID] = " & utlData.DbString(strCommodityID)

    ' True for any count above zero, using the same two-column key as GetPkWhereClause.
    Return Count(strWhere) > 0
  End Function

  Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
    ' Compares to exactly 1, so no matching row and more than one matching row both give False.
    Return glbConnections.Connection.Count("[TransactionCommoditiesExpense]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
  End Function

  Public Shared Function Count(ByVal strWhere As String) As Integer
    ' strWhere is passed unchanged; callers in this class pass either an empty string or a bare
    ' condition without the WHERE keyword.
    Return glbConnections.Connection.Count("[TransactionCommoditiesExpense]", strWhere)
  End Function

  Private Shared Function GetPkWhereClause(ByRef obj As clsGXTransactionCommoditiesExpense) As String
    Dim strWhere As String
    ' Starts with a space and WHERE so Update can append it directly after the SET list.
    strWhere = " WHERE "
    strWhere = strWhere & "[TransactionDetailID] = " & utlData.DbString(obj.TransactionDetailID) & " AND "
    strWhere = strWhere & "[CommodityID] = " & utlData.DbString(obj.CommodityID)
    Return strWhere
  End Function

  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
    Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Fills a new object from the reader's current row, so the caller must already have advanced the
  ''' reader with Read.
  ''' </summary>
  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTransactionCommoditiesExpense
    Dim obj As New clsGXTransactionCommoditiesExpense
    rdr.MapValue(obj.RowID, 0)
    rdr.MapValue(obj.TransactionDetailID, 1)
    rdr.MapValue(obj.CommodityID, 2)
    rdr.MapValue(obj.CropYear, 3)
    rdr.MapValue(obj.Amount, 4)
    Return obj
  End Function

  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    Dim obj As clsGXTransactionCommoditiesExpense
    Dim rdr As clsDbReader
    ' Assigning to the function name sets the return value; Hashtable.Add throws if two rows give
    ' the same GetListKey.
    GetHashTable = New Hashtable
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      obj = MapToObject(rdr)
      GetHashTable.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
  End Function

  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    Dim obj As clsGXTransactionCommoditiesExpense
    Dim rdr As clsDbReader
    GetArrayList = New ArrayList
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      obj = MapToObject(rdr)
      GetArrayList.Add(obj)
    Loop
    rdr.Close()
  End Function

  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
    Dim obj As clsGXTransactionCommoditiesExpense
    Dim rdr As clsDbReader
    GetList = New System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      obj = MapToObject(rdr)
      GetList.Add(obj)
    Loop
    rdr.Close()
  End Function

  ''' <summary>
  ''' Same as GetList but capped through the TOP overload of GetDataReader; which rows survive the
  ''' cap depends on strOrderBy.
  ''' </summary>
  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
    Dim obj As clsGXTransactionCommoditiesExpense
    Dim rdr As clsDbReader
    GetTopList = New System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
    rdr = GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read
      obj = MapToObject(rdr)
      GetTopList.Add(obj)
    Loop
    rdr.Close()
  End Function

  Public Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
    Return GetList("", "")
  End Function

  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)
    Dim obj As clsGXTransactionCommoditiesExpense
    Dim rdr As clsDbReader
    GetDictionary = New System.Collections.Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      obj = MapToObject(rdr)
      ' Dictionary.Add throws ArgumentException when two rows share a GetListKey value, so that
      ' key must be unique among the filtered rows.
      GetDictionary.Add(obj.GetListKey, obj)
    Loop
    rdr.Close()
  End Function

  Public Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)
    Return GetDictionary("", "")
  End Function

  Public Shared Function CountAll() As Integer
    Return Count("")
  End Function

  Public Shared Function GetByKey(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As clsGXTransactionCommoditiesExpense
    Dim strWhere As String = String.Empty
    Dim obj As clsGXTransactionCommoditiesExpense = Nothing

    strWhere = strWhere & "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID) & " AND "
    strWhere = strWhere & "[CommodityID] = " & utlData.DbString(strCommodityID)

    Dim rdr As clsDbReader
    ' These checks run before any query, so an empty key part returns Nothing without touching the
    ' database.
    If strTransactionDetailID = String.Empty Then Return Nothing
    If strCommodityID = String.Empty Then Return Nothing

    rdr = GetDataReader(strWhere, "")
    ' Every matching row is mapped and the last one read is kept; with no match obj stays Nothing.
    Do While rdr.Read
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXTransactionCommoditiesExpense
    Dim obj As clsGXTransactionCommoditiesExpense = Nothing
    Dim strWhere As String = String.Empty

    strWhere = strWhere & "[RowID] = " & utlData.DbString(strRowID)

    Dim rdr As clsDbReader
    rdr = GetDataReader(strWhere, "")
    ' As in GetByKey, the last row read wins and no match returns Nothing; an empty strRowID is
    ' still sent to the database.
    Do While rdr.Read
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

  Private Shared Function DeleteByKey(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As Integer
    ' The -1 is overwritten by the Execute result below.
    DeleteByKey = -1
    Dim strSql As String
    strSql = "DELETE FROM [TransactionCommoditiesExpense] WHERE "
    strSql = strSql & "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID) & " AND "
    strSql = strSql & "[CommodityID] = " & utlData.DbString(strCommodityID)
    DeleteByKey = glbConnections.Connection.Execute(strSql)
  End Function

  Public Shared Function Delete(ByRef obj As clsGXTransactionCommoditiesExpense) As Integer
    ' Deletes by the TransactionDetailID and CommodityID pair rather than by RowID, so every row
    ' sharing that pair is removed.
    Return DeleteByKey(obj.TransactionDetailID, obj.CommodityID)
  End Function

  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    Dim iCnt As Integer
    Dim obj As clsGXTransactionCommoditiesExpense
    ' Matching rows are loaded into a list first and then deleted one by one by key, so the total
    ' is the sum of each Execute result; DeleteAll's empty filter loads and deletes every row this
    ' way.
    For Each obj In GetList(strWhere, "")
      iCnt = iCnt + Delete(obj)
    Next

    Return iCnt
  End Function

  Public Shared Function DeleteAll() As Integer
    Return DeleteWhere("")
  End Function

  Public Shared Function CountByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
    ' The by-TransactionDetailID and by-CommodityID helpers below each build the same one-column
    ' condition with DbStringFK and pass it to Count, GetList, GetDictionary or DeleteWhere.
    Return glbConnections.Connection.Count("[TransactionCommoditiesExpense]", "[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))
  End Function
  Public Shared Function GetListByTransactionDetailID(ByVal strTransactionDetailID As String) As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
    Return GetList("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")
  End Function
  Public Shared Function GetDictionaryByTransactionDetailID(ByVal strTransactionDetailID As String) As System.Collections.Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)
    Return GetDictionary("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")
  End Function
  Public Shared Function DeleteByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer
    Return DeleteWhere("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))
  End Function

  Public Shared Function CountByCommodityID(ByVal strCommodityID As String) As Integer
    Return glbConnections.Connection.Count("[TransactionCommoditiesExpense]", "[CommodityID] = " & utlData.DbStringFK(strCommodityID))
  End Function
  Public Shared Function GetListByCommodityID(ByVal strCommodityID As String) As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense)
    Return GetList("[CommodityID] = " & utlData.DbStringFK(strCommodityID), "")
  End Function
  Public Shared Function GetDictionaryByCommodityID(ByVal strCommodityID As String) As System.Collections.Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)
    Return GetDictionary("[CommodityID] = " & utlData.DbStringFK(strCommodityID), "")
  End Function
  Public Shared Function DeleteByCommodityID(ByVal strCommodityID As String) As Integer
    Return DeleteWhere("[CommodityID] = " & utlData.DbStringFK(strCommodityID))
  End Function

  ''' <summary>
  ''' Same query as GetByKey without its empty-value checks, so empty IDs still reach the database;
  ''' the last matching row wins.
  ''' </summary>
  Public Shared Function GetByTransactionDetailIDCommodityID(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As clsGXTransactionCommoditiesExpense
    Dim rdr As clsDbReader
    Dim obj As clsGXTransactionCommoditiesExpense = Nothing
    Dim strWhere As String = String.Empty

    strWhere = strWhere & "[TransactionDetailID] = " & utlData.DbString(strTransactionDetailID) & " AND "
    strWhere = strWhere & "[CommodityID] = " & utlData.DbString(strCommodityID)

    rdr = GetDataReader(strWhere, "")
    Do While rdr.Read
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

  Public Shared Function GetDefaultsDictionaryByAccountID(ByVal strAccountID As String) As Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)
    Dim strWhere As String
    ' The subquery names [Transactions] without listing it in its own FROM, so it correlates with
    ' the outer query built by prvGXTransactions and keeps only transactions that have a detail
    ' for this account with at least one commodity expense row.
    strWhere = "EXISTS (SELECT NULL FROM [TransactionDetails], [TransactionCommoditiesExpense] WHERE "
    strWhere = strWhere & "        [TransactionDetails].[TransactionID] = [Transactions].[TransactionID] AND "
    strWhere = strWhere & "        [TransactionDetails].[TransactionDetailID] = [TransactionCommoditiesExpense].[TransactionDetailID] AND "
    strWhere = strWhere & "        [TransactionDetails].[AccountID] = " & utlData.DbString(strAccountID) & ")"

    Dim strOrderBy As String = "[AuditNumber] DESC"

    ' Descending AuditNumber with a limit of one picks the qualifying transaction with the highest
    ' AuditNumber; if none qualifies the function returns Nothing.
    Dim objTrans As System.Collections.Generic.List(Of clsGXTransactions) = prvGXTransactions.GetTopList(strWhere, strOrderBy, 1)

    If objTrans.Count = 0 Then Return Nothing

    Dim objTranDet As clsGXTransactionDetails

    ' Details of that transaction are scanned in list order, and the first one for this account
    ' that has expense rows decides the result; details for the account without expense rows are
    ' skipped.
    For Each objTranDet In prvGXTransactionDetails.GetListByTransactionID(objTrans(0).TransactionID)

      If objTranDet.AccountID = strAccountID Then
        Dim objCommExpense As System.Collections.Generic.List(Of clsGXTransactionCommoditiesExpense) = GetListByTransactionDetailID(objTranDet.TransactionDetailID)

        If objCommExpense.Count > 0 Then
          Dim objCommExpenseDic As New System.Collections.Generic.Dictionary(Of String, clsGXTransactionCommoditiesExpense)

          Dim objCommExp As clsGXTransactionCommoditiesExpense

          For Each objCommExp In objCommExpense
            ' TempPercent is each expense's share of the detail amount as a positive percentage:
            ' Amount 250 against a detail Amount of -1000 gives 250 / -1000 * 100 = -25, which Abs
            ' turns into 25. Update never writes TempPercent, so it lives only on the returned
            ' objects.
            objCommExp.TempPercent = System.Math.Abs(utlCmn.Round(objCommExp.Amount / objTranDet.Amount * 100, 1))
            ' Keyed by CommodityID, so Add throws if one detail has two expense rows for the same
            ' commodity.
            objCommExpenseDic.Add(objCommExp.CommodityID, objCommExp)
          Next
          Return objCommExpenseDic
        End If
      End If
    Next

    ' Reached when no detail of the chosen transaction for this account has any expense rows.
    Return Nothing
  End Function



#End Region
End Class
