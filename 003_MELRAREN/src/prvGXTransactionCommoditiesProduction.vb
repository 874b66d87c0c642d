''' <summary>
''' Reads and writes TransactionCommoditiesProduction rows by building SQL text and running it on
''' the shared glbConnections.Connection. It also totals signed production quantities for one
''' commodity and crop year from posted transaction details. Every row read goes through
''' GetSelectString, whose column order MapToObject reads by position, so readers from GetDataReader
''' feed MapToObject and then the list, dictionary, hashtable and key lookup methods. Update,
''' GetByKey and the deletes address a row by the pair TransactionDetailID and CommodityID, while
''' RowID is a separate identifier filled in on insert. Bulk deletes first load the matching rows
''' and then delete each one by that pair.
''' </summary>
Friend Class prvGXTransactionCommoditiesProduction

    ''' <summary>
    ''' Adds up signed quantities from detail lines of type "V" that are linked to this commodity
    ''' and crop year, leaving out opening balance transactions. The result is whatever
    ''' GetItemDecimal returns for the single SumQuantity column.
    ''' </summary>
    Public Shared Function GetCommodityProductionQuantity(ByVal strCommodityId As String, ByVal intCropYear As Integer) As Decimal
        Dim strSQL As String = ""
        strSQL &= "SELECT "
        ' For accounts numbered 200000 to 499999 a credit ('C') counts as positive, and for all
        ' other accounts a debit ('D') counts as positive; the other column subtracts. Example:
        ' account 300000, column C, quantity 50 gives +50; account 100000, column C, quantity 20
        ' gives -20; the sum is 30.
        strSQL &= "    SUM((CASE WHEN [Accounts].[AccountNumber] BETWEEN 200000 AND 499999 THEN "
        strSQL &= "           CASE WHEN [TransactionDetails].[Column] = 'C' THEN 1 ELSE -1 END ELSE "
        strSQL &= "           CASE WHEN [TransactionDetails].[Column] = 'D' THEN 1 ELSE -1 END END) * [TransactionDetails].[Quantity]) AS SumQuantity "
        strSQL &= "FROM "
        strSQL &= "    Transactions, "
        strSQL &= "    TransactionDetails, "
        strSQL &= "    Accounts, "
        strSQL &= "    TransactionCommoditiesProduction "
        strSQL &= "WHERE "
        strSQL &= "    Transactions.TransactionID = TransactionDetails.TransactionID AND "
        strSQL &= "    [TransactionDetails].[AccountID] = [Accounts].[AccountID] AND "
        strSQL &= "    Transactions.IsOpeningBalance = " & utlData.DbString(False) & " AND "
        strSQL &= "    TransactionDetails.TransactionDetailID = TransactionCommoditiesProduction.TransactionDetailID AND "
        strSQL &= "    TransactionDetails.TransactionDetailType = " & utlData.DbString("V") & " AND "
        strSQL &= "    TransactionCommoditiesProduction.CommodityId = " & utlData.DbString(strCommodityId) & " AND "
        strSQL &= "    TransactionCommoditiesProduction.CropYear = " & utlData.DbString(intCropYear) & " "
        ' All three grouping columns are fixed by the WHERE conditions, so the query yields at
        ' most one row.
        strSQL &= "GROUP BY "
        strSQL &= "    TransactionDetails.TransactionDetailType, "
        strSQL &= "    TransactionCommoditiesProduction.CropYear, "
        strSQL &= "    TransactionCommoditiesProduction.CommodityId "
        Return glbConnections.Connection.GetItemDecimal(strSQL)
    End Function

    ''' <summary>
    ''' When RowID is empty, a new one from the connection's GetGuid is written onto the passed
    ''' object before the insert, so the caller can read it afterwards. Returns the value of
    ''' Execute.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXTransactionCommoditiesProduction) As Integer
        Dim strSQL As String

        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If

        strSQL = "INSERT INTO [TransactionCommoditiesProduction] ("
        strSQL &= "[RowID],"
        strSQL &= "[TransactionDetailID],"
        strSQL &= "[CommodityID],"
        strSQL &= "[CropYear],"
        strSQL &= "[Quantity]) VALUES ("
        strSQL &= utlData.DbString(obj.RowID) & ","
        ' The two link columns are formatted with DbStringFK, and the remaining values with
        ' DbString.
        strSQL &= utlData.DbStringFK(obj.TransactionDetailID) & ","
        strSQL &= utlData.DbStringFK(obj.CommodityID) & ","
        strSQL &= utlData.DbString(obj.CropYear) & ","
        strSQL &= utlData.DbString(obj.Quantity) & ");"

        Return glbConnections.Connection.Execute(strSQL)

    End Function

    ''' <summary>
    ''' Changes only CropYear and Quantity. The key pair on the object selects which row is updated,
    ''' so editing TransactionDetailID or CommodityID on the object points the update at a different
    ''' row instead of rekeying this one.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXTransactionCommoditiesProduction) As Integer
        Dim strSQL As String

        strSQL = "UPDATE [TransactionCommoditiesProduction] SET "
        strSQL &= "[CropYear] = " & utlData.DbString(obj.CropYear) & ","
        strSQL &= "[Quantity] = " & utlData.DbString(obj.Quantity)
        strSQL &= GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSQL)

    End Function

    ''' <summary>
    ''' Builds the normal select and replaces its first seven characters, the leading "SELECT ",
    ''' with "SELECT TOP(n) ". This relies on the other overload always starting with exactly that
    ''' text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        Dim strSQL As String

        strSQL = GetSelectString(strWhere, strOrderBy)
        strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

        Return strSQL
    End Function

    ''' <summary>
    ''' The column order here must match the positions 0 to 4 read in MapToObject. An empty strWhere
    ''' or strOrderBy adds no clause, so an empty filter selects every row. strWhere is inserted as
    ''' raw SQL condition text.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        Dim strSQL As String

        strSQL = "SELECT "
        strSQL &= "[RowID], [TransactionDetailID], [CommodityID], [CropYear], [Quantity] "
        strSQL &= "FROM [TransactionCommoditiesProduction]"
        If Len(strWhere) > 0 Then
            strSQL &= " WHERE " & strWhere
        End If
        If Len(strOrderBy) > 0 Then
            strSQL &= " ORDER BY " & strOrderBy
        End If

        Return strSQL
    End Function

    ''' <summary>
    ''' Counts rows matching the key pair and reports True for one or more.
    ''' </summary>
    Public Shared Function Exists(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As Boolean
        Dim strWhere As String = String.Empty
        strWhere &= "[TransactionDetailID] = " + utlData.DbString(strTransactionDetailID) + " AND "
        strWhere &= "[CommodityID] = " + utlData.DbString(strCommodityID)
        Return Count(strWhere) > 0
    End Function

    ''' <summary>
    ''' True only when exactly one row has this RowID. Zero matches and multiple matches both give
    ''' False.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean

        Return glbConnections.Connection.Count("[TransactionCommoditiesProduction]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1

    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[TransactionCommoditiesProduction]", strWhere)
    End Function

    ''' <summary>
    ''' Begins with " WHERE " and its leading space, so Update can append it straight after the SET
    ''' list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXTransactionCommoditiesProduction) As String
        Dim strWhere As String = String.Empty

        strWhere &= " WHERE "
        strWhere &= "[TransactionDetailID] = " & utlData.DbString(obj.TransactionDetailID) & " AND "
        strWhere &= "[CommodityID] = " & utlData.DbString(obj.CommodityID)

        Return strWhere
    End Function

    ''' <summary>
    ''' The caller owns the returned reader and must close it, as the list and lookup methods below
    ''' do after their read loops.
    ''' </summary>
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
    ''' Reads the current row of an already advanced reader by column position. The indices follow
    ''' the column list in GetSelectString, so the two must be changed together.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXTransactionCommoditiesProduction

        Dim obj As New clsGXTransactionCommoditiesProduction
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.TransactionDetailID, 1)
            rdr.MapValue(.CommodityID, 2)
            rdr.MapValue(.CropYear, 3)
            rdr.MapValue(.Quantity, 4)
        End With

        Return obj

    End Function

    ''' <summary>
    ''' Keys come from GetListKey. A second row with the same key makes Hashtable.Add throw an
    ''' ArgumentException.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim obj As clsGXTransactionCommoditiesProduction
        Dim ht As New Hashtable

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            ht.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()

        Return ht
    End Function

    ''' <summary>
    ''' Keeps rows in the order the reader returns them, which follows strOrderBy when one is given.
    ''' </summary>
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim obj As clsGXTransactionCommoditiesProduction
        Dim ar As New ArrayList

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            ar.Add(obj)
        Loop
        rdr.Close()

        Return ar
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXTransactionCommoditiesProduction)
        Dim ls As New List(Of clsGXTransactionCommoditiesProduction)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            ls.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return ls
    End Function

    ''' <summary>
    ''' Same as GetList but limited to intRows rows by the TOP form of the select.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXTransactionCommoditiesProduction)
        Dim ls As New List(Of clsGXTransactionCommoditiesProduction)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            ls.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return ls
    End Function

    Public Shared Function GetListAll() As List(Of clsGXTransactionCommoditiesProduction)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' As with GetHashTable, a duplicate GetListKey value makes Dictionary.Add throw.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXTransactionCommoditiesProduction)
        Dim obj As clsGXTransactionCommoditiesProduction
        Dim dict As New Dictionary(Of String, clsGXTransactionCommoditiesProduction)

        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            dict.Add(obj.GetListKey(), obj)
        Loop
        rdr.Close()

        Return dict
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXTransactionCommoditiesProduction)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' An empty value in either key part returns Nothing without querying. If no row matches, the
    ''' result stays Nothing; if several match, the last one read wins.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As clsGXTransactionCommoditiesProduction
        Dim obj As clsGXTransactionCommoditiesProduction = Nothing
        Dim rdr As clsDbReader
        Dim strWhere As String = String.Empty

        If strTransactionDetailID = String.Empty Then
            Return Nothing
        End If

        If strCommodityID = String.Empty Then
            Return Nothing
        End If

        strWhere &= "[TransactionDetailID] = " + utlData.DbString(strTransactionDetailID) + " AND "
        strWhere &= "[CommodityID] = " + utlData.DbString(strCommodityID)
        rdr = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Unlike GetByKey there is no empty-value guard, so an empty RowID is still queried. When
    ''' several rows match, the last one read is returned.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXTransactionCommoditiesProduction
        Dim obj As clsGXTransactionCommoditiesProduction = Nothing
        Dim strWhere As String = String.Empty

        strWhere = "[RowID] = " & utlData.DbString(strRowID)

        Dim rdr As clsDbReader = GetDataReader(strWhere, "")
        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj
    End Function

    Private Shared Function DeleteByKey(ByVal strTransactionDetailID As String, ByVal strCommodityID As String) As Integer
        Dim strSQL As String

        strSQL = "DELETE FROM [TransactionCommoditiesProduction] WHERE "
        strSQL &= "[TransactionDetailID] = " + utlData.DbString(strTransactionDetailID) + " AND "
        strSQL &= "[CommodityID] = " + utlData.DbString(strCommodityID)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    Public Shared Function Delete(ByRef obj As clsGXTransactionCommoditiesProduction) As Integer
        Return DeleteByKey(obj.TransactionDetailID, obj.CommodityID)
    End Function

    ''' <summary>
    ''' Loads all matching rows first, then deletes each by its key pair and adds up the Execute
    ''' results. An empty strWhere matches every row, which is how DeleteAll works. Example: three
    ''' matched rows whose deletes each return 1 give 3.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        Dim intAffected As Integer

        For Each obj As clsGXTransactionCommoditiesProduction In GetList(strWhere, "")
            intAffected += Delete(obj)
        Next

        Return intAffected
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' The filter value is formatted with DbStringFK, as in the other ByTransactionDetailID
    ''' methods.
    ''' </summary>
    Public Shared Function CountByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer

        Return glbConnections.Connection.Count("[TransactionCommoditiesProduction]", "[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))

    End Function

    Public Shared Function GetListByTransactionDetailID(ByVal strTransactionDetailID As String) As List(Of clsGXTransactionCommoditiesProduction)

        Return GetList("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")

    End Function

    Public Shared Function GetDictionaryByTransactionDetailID(ByVal strTransactionDetailID As String) As Dictionary(Of String, clsGXTransactionCommoditiesProduction)

        Return GetDictionary("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID), "")

    End Function

    ''' <summary>
    ''' Goes through DeleteWhere, so the rows are loaded and then deleted one at a time.
    ''' </summary>
    Public Shared Function DeleteByTransactionDetailID(ByVal strTransactionDetailID As String) As Integer

        Return DeleteWhere("[TransactionDetailID] = " & utlData.DbStringFK(strTransactionDetailID))

    End Function

    ''' <summary>
    ''' The filter value is formatted with DbStringFK, as in the other ByCommodityID methods.
    ''' </summary>
    Public Shared Function CountByCommodityID(ByVal strCommodityID As String) As Integer

        Return glbConnections.Connection.Count("[TransactionCommoditiesProduction]", "[CommodityID] = " & utlData.DbStringFK(strCommodityID))

    End Function

    Public Shared Function GetListByCommodityID(ByVal strCommodityID As String) As List(Of clsGXTransactionCommoditiesProduction)

        Return GetList("[CommodityID] = " & utlData.DbStringFK(strCommodityID), "")

    End Function

    Public Shared Function GetDictionaryByCommodityID(ByVal strCommodityID As String) As Dictionary(Of String, clsGXTransactionCommoditiesProduction)

        Return GetDictionary("[CommodityID] = " & utlData.DbStringFK(strCommodityID), "")

    End Function

    ''' <summary>
    ''' Goes through DeleteWhere, so each matching row is deleted separately by its key pair.
    ''' </summary>
    Public Shared Function DeleteByCommodityID(ByVal strCommodityID As String) As Integer

        Return DeleteWhere("[CommodityID] = " & utlData.DbStringFK(strCommodityID))

    End Function

End Class
