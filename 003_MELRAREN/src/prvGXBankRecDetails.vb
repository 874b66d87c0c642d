''' <summary>
''' Reads and writes rows of the BankRecDetails table as clsGXBankRecDetails objects by building SQL
''' text and passing it to the shared glbConnections.Connection. Every read goes through
''' GetSelectString, whose fixed column order is the one MapToObject relies on, and each collection
''' builder (hash table, array list, list, dictionary) loops a reader through MapToObject. Writes
''' find rows by BankRecDetailID: Insert first fills in any missing RowID and BankRecDetailID,
''' Update and the deletes target that ID, and the filter-based and foreign-key deletes load the
''' matching objects and then delete them one at a time. Filter and sort arguments are raw SQL
''' fragments inserted as given, and an empty string means no filter or no sort.
''' </summary>
Friend Class prvGXBankRecDetails
    'Private code

    '*** INSERT procedure
    Public Shared Function Insert(ByRef obj As clsGXBankRecDetails) As Int32
        'create new GUIDs if necessary
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        ' Both IDs are filled only when empty, and VB's = treats Nothing as equal to String.Empty,
        ' so an unset ID also gets a new GUID. Because obj is the caller's object, the generated
        ' IDs stay on it after the call and can be used to find the new row.
        If obj.BankRecDetailID = String.Empty Then obj.BankRecDetailID = glbConnections.Connection.GetGuid

        ' The column list and the value list are built in the same order, so a column added to one
        ' must go at the same position in the other. The two foreign-key columns go through
        ' DbStringFK and the rest through DbString.
        Dim strSQL As String = "INSERT INTO [BankRecDetails] ("
        strSQL += "[RowID],"
        strSQL += "[BankRecDetailID],"
        strSQL += "[BankRecID],"
        strSQL += "[TransactionDetailID],"
        strSQL += "[TransactionDate],"
        strSQL += "[Reference],"
        strSQL += "[Description],"
        strSQL += "[ItemCleared],"
        strSQL += "[Column],"
        strSQL += "[Amount]) VALUES ("
        strSQL += DbString(obj.RowID) + ","
        strSQL += DbString(obj.BankRecDetailID) + ","
        strSQL += DbStringFK(obj.BankRecID) + ","
        strSQL += DbStringFK(obj.TransactionDetailID) + ","
        strSQL += DbString(obj.TransactionDate) + ","
        strSQL += DbString(obj.Reference) + ","
        strSQL += DbString(obj.Description) + ","
        strSQL += DbString(obj.ItemCleared) + ","
        strSQL += DbString(obj.Column) + ","
        strSQL += DbString(obj.Amount) + ");"

        ' Returns whatever the connection's Execute reports for this statement.
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '*** UPDATE procedure
    Public Shared Function Update(ByRef obj As clsGXBankRecDetails) As Int32
        ' RowID and BankRecDetailID are never written here. The row is found by BankRecDetailID
        ' alone, so changing that property on obj points the update at a different row, or at
        ' none.
        Dim strSQL As String = "UPDATE [BankRecDetails] SET "
        strSQL += "[BankRecID] = " + DbStringFK(obj.BankRecID) + ","
        strSQL += "[TransactionDetailID] = " + DbStringFK(obj.TransactionDetailID) + ","
        strSQL += "[TransactionDate] = " + DbString(obj.TransactionDate) + ","
        strSQL += "[Reference] = " + DbString(obj.Reference) + ","
        strSQL += "[Description] = " + DbString(obj.Description) + ","
        strSQL += "[ItemCleared] = " + DbString(obj.ItemCleared) + ","
        strSQL += "[Column] = " + DbString(obj.Column) + ","
        strSQL += "[Amount] = " + DbString(obj.Amount)
        ' The clause starts with a space because the last SET item above ends without one.
        strSQL += GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '*** SELECT procedure
    Private Shared Shadows Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As String
        ' Builds the unlimited statement first and then rewrites its head, so the column list,
        ' filter and sort stay in one place. Substring(7) drops the seven characters of "SELECT "
        ' that the two-argument overload always begins with, and TOP(...) takes their place. For
        ' example, "SELECT [RowID], ..." becomes "SELECT TOP(n) [RowID], ...".
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

        'add row limit to select clause
        strSQL = "SELECT TOP(" & DbString(intRows) & ") " + strSQL.Substring(7)

        Return strSQL
    End Function
    Private Shared Shadows Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        ' This column order fixes the ordinals that MapToObject reads, from RowID at 0 to Amount
        ' at 9, so the two lists must change together.
        Dim strSQL As String = "SELECT "
        strSQL += "[RowID], " & _
            "[BankRecDetailID], " & _
            "[BankRecID], " & _
            "[TransactionDetailID], " & _
            "[TransactionDate], " & _
            "[Reference], " & _
            "[Description], " & _
            "[ItemCleared], " & _
            "[Column], " & _
            "[Amount] "

        strSQL += "FROM [BankRecDetails]"
        ' Len gives zero for Nothing as well as for an empty string, so either one leaves out the
        ' WHERE clause and selects every row.
        If Len(strWhere) > 0 Then strSQL += " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL += " ORDER BY " + strOrderBy

        Return strSQL
    End Function

    '*** EXISTS procedure
    Public Shared Function Exists(ByVal strBankRecDetailID As String) As Boolean
        Dim strReturn As String = String.Empty
        ' True when at least one row has the given BankRecDetailID.
        Return (Count("[BankRecDetailID] = " & DbString(strBankRecDetailID)) > 0)
    End Function
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Unlike Exists, this needs exactly one match, so both zero rows and duplicate RowIDs give
        ' False.
        Return glbConnections.Connection.Count("[BankRecDetails]", "[RowID] = " & DbStringFK(strRowID)) = 1
    End Function

    '*** COUNT procedure
    Public Shared Shadows Function Count(ByVal strWhere As String) As Int32
        ' strWhere is passed through as raw SQL. An empty string counts the whole table, which
        ' CountAll relies on.
        Return glbConnections.Connection.Count("[BankRecDetails]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXBankRecDetails) As String
        ' Only Update uses this, so the object's current BankRecDetailID alone decides which row
        ' is changed.
        Return " WHERE " + "[BankRecDetailID] = " & DbString(obj.BankRecDetailID)
    End Function

    '*** GetDataReader
    Public Shared Shadows Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        ' The caller gets an open reader and must close it. The methods below close theirs after
        ' reading.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function
    Public Shared Shadows Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As clsDbReader
        ' Same as the overload above, but it uses the TOP(...) form of the select built from
        ' intRows.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    '*** GetDataSet
    Public Shared Shadows Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        ' Runs the same select as the reader overload but returns a DataSet, so MapToObject is not
        ' involved.
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    '*** MAP business object
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBankRecDetails
        ' Each MapValue index is that column's position in GetSelectString's list. If either list
        ' is reordered, values land in the wrong properties.
        Dim obj As New clsGXBankRecDetails
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.BankRecDetailID, 1)
            rdr.MapValue(.BankRecID, 2)
            rdr.MapValue(.TransactionDetailID, 3)
            rdr.MapValue(.TransactionDate, 4)
            rdr.MapValue(.Reference, 5)
            rdr.MapValue(.Description, 6)
            rdr.MapValue(.ItemCleared, 7)
            rdr.MapValue(.Column, 8)
            rdr.MapValue(.Amount, 9)
        End With
        Return obj
    End Function

    '*** GetHashTable
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        ' Keys come from GetListKey. Hashtable.Add throws on a duplicate key, and the Finally
        ' block still closes the reader when it does.
        Dim coll As New Hashtable
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXBankRecDetails = MapToObject(rdr)
                coll.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return coll
    End Function

    '*** GetArrayList
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        ' Same reading loop as GetList, but it fills an untyped ArrayList.
        Dim coll As New ArrayList
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXBankRecDetails = MapToObject(rdr)
            coll.Add(obj)
        End While
        rdr.Close()
        Return coll
    End Function

    '*** GetList
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXBankRecDetails)
        ' Rows are added in the order the reader returns them, which follows strOrderBy when one
        ' is given.
        Dim coll As New List(Of clsGXBankRecDetails)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            coll.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return coll
    End Function

    '*** GetTopList
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As List(Of clsGXBankRecDetails)
        ' Like GetList, but capped at intRows rows through the TOP(...) select. Without
        ' strOrderBy, the database decides which rows are returned.
        Dim coll As New List(Of clsGXBankRecDetails)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            coll.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return coll
    End Function

    '*** GetListAll
    Public Shared Function GetListAll() As List(Of clsGXBankRecDetails)
        ' An empty filter and sort return the whole table in whatever order the database gives.
        Return GetList("", "")
    End Function

    '*** GetDictionary
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXBankRecDetails)
        ' Dictionary.Add throws on a repeated GetListKey, so keys must be unique across the
        ' selected rows. The Finally block still closes the reader.
        Dim coll As New Dictionary(Of String, clsGXBankRecDetails)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXBankRecDetails = MapToObject(rdr)
                coll.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return coll
    End Function

    '*** GetDictionaryAll
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBankRecDetails)
        ' Loads every row, keyed by GetListKey.
        Return GetDictionary("", "")
    End Function

    '*** CountAll
    Public Shared Function CountAll() As Int32
        ' The empty filter makes Count cover every row.
        Return Count("")
    End Function

    '*** GetByKey
    Public Shared Shadows Function GetByKey(ByVal strBankRecDetailID As String) As clsGXBankRecDetails
        Dim rdr As clsDbReader
        Dim obj As clsGXBankRecDetails = Nothing
        Dim strReturn As String = String.Empty

        ' An empty or Nothing key returns Nothing without querying the database.
        If strBankRecDetailID = String.Empty Then
            Return Nothing
        Else
            rdr = GetDataReader("[BankRecDetailID] = " & DbString(strBankRecDetailID), "")
            ' The loop keeps the last row read, so when nothing matches, obj stays Nothing and
            ' Nothing is returned.
            While rdr.Read
                obj = MapToObject(rdr)
            End While
            rdr.Close()
            Return obj
        End If
    End Function

    '*** GetByRowID
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXBankRecDetails
        Dim rdr As clsDbReader
        Dim obj As clsGXBankRecDetails = Nothing
        Dim strReturn As String = String.Empty

        ' Unlike GetByKey, there is no empty-key check here, so the query always runs. As there,
        ' the last row read wins and no match gives Nothing.
        rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    '*** DELETE BY KEY procedure
    Private Shared Function DeleteByKey(ByVal strBankRecDetailID As String) As Int32
        ' Private. Delete, DeleteWhere and the foreign-key deletes all end here.
        Dim strSQL As String = "DELETE FROM [BankRecDetails] WHERE "
        strSQL += "[BankRecDetailID] = " & DbString(strBankRecDetailID)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '*** DELETE BY OBJECT procedure
    Public Shared Function Delete(ByRef obj As clsGXBankRecDetails) As Int32
        ' Only BankRecDetailID is used; RowID and the other properties play no part.
        Return DeleteByKey(obj.BankRecDetailID)
    End Function

    '*** DELETE BY WHERE procedure
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32
        ' The matching rows are first read into a full list, which closes the reader before any
        ' DELETE runs. Each row is then deleted by its own BankRecDetailID and Execute's results
        ' are summed. An empty filter deletes every row. For example, a filter matching 3 rows
        ' issues 3 DELETE statements and returns the sum of their 3 results.
        Dim intTotal As Int32
        Dim obj As clsGXBankRecDetails

        For Each obj In GetList(strWhere, "")
            intTotal += Delete(obj)
        Next

        'Return rows affected
        Return intTotal
    End Function

    '*** DELETE ALL procedure
    Public Shared Function DeleteAll() As Int32
        ' With an empty filter, every row is loaded and then deleted one at a time.
        Return DeleteWhere("")
    End Function


    '*** Foreign Key: BankRec ***
    '*** COUNT BY FK procedure
    Public Shared Function CountByBankRecID(ByVal strBankRecID As String) As Int32
        ' The foreign-key methods build their filters with DbStringFK, the same routine Insert and
        ' Update use to write this column.
        Return glbConnections.Connection.Count("[BankRecDetails]", "[BankRecID] = " & DbStringFK(strBankRecID))
    End Function

    '*** GET LIST BY FK procedure
    Public Shared Function GetListByBankRecID(ByVal strBankRecID As String) As List(Of clsGXBankRecDetails)
        ' All details belonging to one BankRec, in the database's order.
        Return GetList("[BankRecID] = " & DbStringFK(strBankRecID), "")
    End Function

    '*** GET HASH BY FK procedure
    Public Shared Function GetDictionaryByBankRecID(ByVal strBankRecID As String) As Dictionary(Of String, clsGXBankRecDetails)
        ' Same filter as GetListByBankRecID, keyed by GetListKey.
        Return GetDictionary("[BankRecID] = " & DbStringFK(strBankRecID), "")
    End Function

    '*** DELETE BY FK procedure
    Public Shared Function DeleteByBankRecID(ByVal strBankRecID As String) As Int32
        ' Loads the BankRec's details and deletes them singly through DeleteWhere.
        Return DeleteWhere("[BankRecID] = " & DbStringFK(strBankRecID))
    End Function


    '*** Foreign Key: TransactionDetail ***
    '*** COUNT BY FK procedure
    Public Shared Function CountByTransactionDetailID(ByVal strTransactionDetailID As String) As Int32
        ' Counts the details that reference the given transaction detail.
        Return glbConnections.Connection.Count("[BankRecDetails]", "[TransactionDetailID] = " & DbStringFK(strTransactionDetailID))
    End Function

    '*** GET LIST BY FK procedure
    Public Shared Function GetListByTransactionDetailID(ByVal strTransactionDetailID As String) As List(Of clsGXBankRecDetails)
        ' All details that reference the given transaction detail, unsorted.
        Return GetList("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID), "")
    End Function

    '*** GET HASH BY FK procedure
    Public Shared Function GetDictionaryByTransactionDetailID(ByVal strTransactionDetailID As String) As Dictionary(Of String, clsGXBankRecDetails)
        ' Same filter as the list version, keyed by GetListKey, which must be unique among the
        ' results.
        Return GetDictionary("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID), "")
    End Function

    '*** DELETE BY FK procedure
    Public Shared Function DeleteByTransactionDetailID(ByVal strTransactionDetailID As String) As Int32
        ' Each matching detail is loaded and then deleted by its own BankRecDetailID.
        Return DeleteWhere("[TransactionDetailID] = " & DbStringFK(strTransactionDetailID))
    End Function

End Class
