''' <summary>
''' Reads and writes rows of the BankRecs table as clsGXBankRecs objects by building SQL statements
''' and running them on the shared glbConnections.Connection. Every query is built by
''' GetSelectString, and MapToObject reads its columns by position, so the two must list columns in
''' the same order. Insert supplies missing RowID and BankRecID values. Update and the deletes
''' locate rows by BankRecID, and deletes by filter or by BankAccountID first load the matching
''' objects and then remove them individually. Filter and sort arguments are raw SQL fragments, and
''' an empty one means no restriction.
''' </summary>
Friend Class prvGXBankRecs
    'Private code

    '*** INSERT procedure
    Public Shared Function Insert(ByRef obj As clsGXBankRecs) As Int32
        'create new GUIDs if necessary
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        ' An ID that is empty or Nothing receives a new GUID from the connection. The value is set
        ' on the caller's object, so the caller can read the new key after inserting.
        If obj.BankRecID = String.Empty Then obj.BankRecID = glbConnections.Connection.GetGuid

        ' Values are appended in the same order as the column names. BankAccountID uses DbStringFK
        ' and every other value uses DbString.
        Dim strSQL As String = "INSERT INTO [BankRecs] ("
        strSQL += "[RowID],"
        strSQL += "[BankRecID],"
        strSQL += "[BankAccountID],"
        strSQL += "[BankDate],"
        strSQL += "[BankBalance],"
        strSQL += "[AccountBalance],"
        strSQL += "[Deposits],"
        strSQL += "[Withdrawals]) VALUES ("
        strSQL += DbString(obj.RowID) + ","
        strSQL += DbString(obj.BankRecID) + ","
        strSQL += DbStringFK(obj.BankAccountID) + ","
        strSQL += DbString(obj.BankDate) + ","
        strSQL += DbString(obj.BankBalance) + ","
        strSQL += DbString(obj.AccountBalance) + ","
        strSQL += DbString(obj.Deposits) + ","
        strSQL += DbString(obj.Withdrawals) + ");"

        ' Returns Execute's result for the insert.
        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '*** UPDATE procedure
    Public Shared Function Update(ByRef obj As clsGXBankRecs) As Int32
        ' Only the data columns are set. The keys stay as they are, and the row to change is
        ' picked by the object's BankRecID.
        Dim strSQL As String = "UPDATE [BankRecs] SET "
        strSQL += "[BankAccountID] = " + DbStringFK(obj.BankAccountID) + ","
        strSQL += "[BankDate] = " + DbString(obj.BankDate) + ","
        strSQL += "[BankBalance] = " + DbString(obj.BankBalance) + ","
        strSQL += "[AccountBalance] = " + DbString(obj.AccountBalance) + ","
        strSQL += "[Deposits] = " + DbString(obj.Deposits) + ","
        strSQL += "[Withdrawals] = " + DbString(obj.Withdrawals)
        ' The WHERE clause carries its own leading space because the SET list ends without one.
        strSQL += GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '*** SELECT procedure
    Private Shared Shadows Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As String
        ' Reuses the full statement and swaps its opening seven characters, "SELECT ", for "SELECT
        ' TOP(...) ", so the row limit sits in front of the column list while the filter and sort
        ' stay unchanged.
        Dim strSQL As String = GetSelectString(strWhere, strOrderBy)

        'add row limit to select clause
        strSQL = "SELECT TOP(" & DbString(intRows) & ") " + strSQL.Substring(7)

        Return strSQL
    End Function
    Private Shared Shadows Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
        ' MapToObject reads these columns by position, from RowID at 0 to Withdrawals at 7.
        Dim strSQL As String = "SELECT "
        strSQL += "[RowID], " & _
            "[BankRecID], " & _
            "[BankAccountID], " & _
            "[BankDate], " & _
            "[BankBalance], " & _
            "[AccountBalance], " & _
            "[Deposits], " & _
            "[Withdrawals] "

        strSQL += "FROM [BankRecs]"
        ' An empty or Nothing filter adds no WHERE clause and returns all rows. A sort is added
        ' only when strOrderBy is non-empty.
        If Len(strWhere) > 0 Then strSQL += " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSQL += " ORDER BY " + strOrderBy

        Return strSQL
    End Function

    '*** EXISTS procedure
    Public Shared Function Exists(ByVal strBankRecID As String) As Boolean
        Dim strReturn As String = String.Empty
        ' True if one or more rows have this BankRecID.
        Return (Count("[BankRecID] = " & DbString(strBankRecID)) > 0)
    End Function
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' True only for exactly one matching row; none or several give False.
        Return glbConnections.Connection.Count("[BankRecs]", "[RowID] = " & DbStringFK(strRowID)) = 1
    End Function

    '*** COUNT procedure
    Public Shared Shadows Function Count(ByVal strWhere As String) As Int32
        ' Passes the raw filter through, and an empty filter counts every row.
        Return glbConnections.Connection.Count("[BankRecs]", strWhere)
    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXBankRecs) As String
        ' Used by Update, so the object's BankRecID selects the row to change.
        Return " WHERE " + "[BankRecID] = " & DbString(obj.BankRecID)
    End Function

    '*** GetDataReader
    Public Shared Shadows Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        ' The reader is returned open, and whoever calls this closes it.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function
    Public Shared Shadows Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As clsDbReader
        ' Row-limited variant built from the TOP(...) select.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    '*** GetDataSet
    Public Shared Shadows Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        ' Returns the rows as a DataSet instead of mapped objects.
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    '*** MAP business object
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXBankRecs
        ' The indexes follow the column order in GetSelectString, and a mismatch would put values
        ' into the wrong properties.
        Dim obj As New clsGXBankRecs
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.BankRecID, 1)
            rdr.MapValue(.BankAccountID, 2)
            rdr.MapValue(.BankDate, 3)
            rdr.MapValue(.BankBalance, 4)
            rdr.MapValue(.AccountBalance, 5)
            rdr.MapValue(.Deposits, 6)
            rdr.MapValue(.Withdrawals, 7)
        End With
        Return obj
    End Function

    '*** GetHashTable
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        ' A duplicate GetListKey makes Hashtable.Add throw, and the reader is still closed by the
        ' Finally block.
        Dim coll As New Hashtable
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXBankRecs = MapToObject(rdr)
                coll.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return coll
    End Function

    '*** GetArrayList
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        ' Reads every selected row into an untyped ArrayList, then closes the reader.
        Dim coll As New ArrayList
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXBankRecs = MapToObject(rdr)
            coll.Add(obj)
        End While
        rdr.Close()
        Return coll
    End Function

    '*** GetList
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXBankRecs)
        ' Keeps the reader's row order, so strOrderBy controls the list order.
        Dim coll As New List(Of clsGXBankRecs)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            coll.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return coll
    End Function

    '*** GetTopList
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Int32) As List(Of clsGXBankRecs)
        ' Returns at most intRows rows. Pair it with strOrderBy to control which rows those are.
        Dim coll As New List(Of clsGXBankRecs)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            coll.Add(MapToObject(rdr))
        End While
        rdr.Close()
        Return coll
    End Function

    '*** GetListAll
    Public Shared Function GetListAll() As List(Of clsGXBankRecs)
        ' No filter and no sort, so this returns every BankRecs row.
        Return GetList("", "")
    End Function

    '*** GetDictionary
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXBankRecs)
        ' Rows whose GetListKey values repeat make Dictionary.Add throw, and the reader is closed
        ' in either case.
        Dim coll As New Dictionary(Of String, clsGXBankRecs)
        Dim rdr As clsDbReader
        rdr = GetDataReader(strWhere, strOrderBy)
        Try
            While rdr.Read
                Dim obj As clsGXBankRecs = MapToObject(rdr)
                coll.Add(obj.GetListKey, obj)
            End While
        Finally
            rdr.Close()
        End Try
        Return coll
    End Function

    '*** GetDictionaryAll
    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXBankRecs)
        ' Every row, keyed by GetListKey.
        Return GetDictionary("", "")
    End Function

    '*** CountAll
    Public Shared Function CountAll() As Int32
        ' Counts all rows through the empty filter.
        Return Count("")
    End Function

    '*** GetByKey
    Public Shared Shadows Function GetByKey(ByVal strBankRecID As String) As clsGXBankRecs
        Dim rdr As clsDbReader
        Dim obj As clsGXBankRecs = Nothing
        Dim strReturn As String = String.Empty

        ' An empty or Nothing key short-circuits to Nothing and runs no query.
        If strBankRecID = String.Empty Then
            Return Nothing
        Else
            rdr = GetDataReader("[BankRecID] = " & DbString(strBankRecID), "")
            ' If several rows match, the last one read is returned. With no match, the result
            ' stays Nothing.
            While rdr.Read
                obj = MapToObject(rdr)
            End While
            rdr.Close()
            Return obj
        End If
    End Function

    '*** GetByRowID
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXBankRecs
        Dim rdr As clsDbReader
        Dim obj As clsGXBankRecs = Nothing
        Dim strReturn As String = String.Empty

        ' Always queries, even for an empty RowID. The result is the last matching row read, or
        ' Nothing.
        rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    '*** DELETE BY KEY procedure
    Private Shared Function DeleteByKey(ByVal strBankRecID As String) As Int32
        ' Reached only through Delete, which in turn serves DeleteWhere and DeleteByBankAccountID.
        Dim strSQL As String = "DELETE FROM [BankRecs] WHERE "
        strSQL += "[BankRecID] = " & DbString(strBankRecID)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '*** DELETE BY OBJECT procedure
    Public Shared Function Delete(ByRef obj As clsGXBankRecs) As Int32
        ' Deletes by BankRecID; the object's other values are ignored.
        Return DeleteByKey(obj.BankRecID)
    End Function

    '*** DELETE BY WHERE procedure
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Int32
        ' Builds the complete list before deleting, so no reader is open while the DELETE
        ' statements run. The total is the sum of Execute's results, one statement per loaded row,
        ' and an empty filter removes every row.
        Dim intTotal As Int32
        Dim obj As clsGXBankRecs

        For Each obj In GetList(strWhere, "")
            intTotal += Delete(obj)
        Next

        'Return rows affected
        Return intTotal
    End Function

    '*** DELETE ALL procedure
    Public Shared Function DeleteAll() As Int32
        ' Loads every row and deletes each one separately.
        Return DeleteWhere("")
    End Function


    '*** Foreign Key: BankAccount ***
    '*** COUNT BY FK procedure
    Public Shared Function CountByBankAccountID(ByVal strBankAccountID As String) As Int32
        ' Filters with DbStringFK, the same routine used when the column is written.
        Return glbConnections.Connection.Count("[BankRecs]", "[BankAccountID] = " & DbStringFK(strBankAccountID))
    End Function

    '*** GET LIST BY FK procedure
    Public Shared Function GetListByBankAccountID(ByVal strBankAccountID As String) As List(Of clsGXBankRecs)
        ' Every reconciliation for the given bank account, unsorted.
        Return GetList("[BankAccountID] = " & DbStringFK(strBankAccountID), "")
    End Function

    '*** GET HASH BY FK procedure
    Public Shared Function GetDictionaryByBankAccountID(ByVal strBankAccountID As String) As Dictionary(Of String, clsGXBankRecs)
        ' Same filter, keyed by GetListKey.
        Return GetDictionary("[BankAccountID] = " & DbStringFK(strBankAccountID), "")
    End Function

    '*** DELETE BY FK procedure
    Public Shared Function DeleteByBankAccountID(ByVal strBankAccountID As String) As Int32
        ' Matching rows are loaded and then deleted one by one by BankRecID.
        Return DeleteWhere("[BankAccountID] = " & DbStringFK(strBankAccountID))
    End Function


    '*** INDEX GetListByBankAccountID
    Public Shared Function GetListByBankAccountIDSort(ByVal strBankAccountID As String) As List(Of clsGXBankRecs)
        ' Same filter as GetListByBankAccountID, but the rows are ordered by BankDate. Both
        ' fragments are passed to GetList as raw SQL with unbracketed column names.
        Return GetList("BankAccountID = " & DbStringFK(strBankAccountID), "BankDate")
    End Function

End Class
