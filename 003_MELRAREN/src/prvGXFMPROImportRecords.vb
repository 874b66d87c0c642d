''' <summary>
''' Maps rows of the FMPROImportRecords table to clsGXFMPROImportRecords objects and back, building
''' SQL text and running it on glbConnections.Connection. Every read goes through GetSelectString,
''' and MapToObject depends on that method's fixed column order, reading columns by position.
''' Results are collected into lists, or into dictionaries and hashtables keyed by GetListKey.
''' Update, Delete and GetByKey find a row by the three columns FMPRODatabaseID, FMPRORecordType and
''' FMPRORowID, while RowID is a lookup key only in ExistsByRowID and GetByRowID. Bulk deletes first
''' read the matching rows and then delete each one by that three-column key.
''' </summary>
Friend Class prvGXFMPROImportRecords

    Public Shared Function Insert(ByRef obj As clsGXFMPROImportRecords) As Integer

        ' Make sure we have a value for the primary key before insert
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
        ' Only three of the four key-like fields are filled in here, and FMPRORecordType is not,
        ' so it is written exactly as given.
        If obj.FMPRODatabaseID = String.Empty Then obj.FMPRODatabaseID = glbConnections.Connection.GetGuid()
        If obj.FMPRORowID = String.Empty Then obj.FMPRORowID = glbConnections.Connection.GetGuid()

        ' The column names and the values below must stay in the same order, because the VALUES
        ' list matches columns by position.
        Dim Sql As String = "INSERT INTO [FMPROImportRecords] ("
        Sql &= "[RowID],"
        Sql &= "[FMPRODatabaseID],"
        Sql &= "[FMPRORecordType],"
        Sql &= "[FMPRORowID],"
        Sql &= "[TransactionID]) VALUES ("
        Sql &= utlData.DbString(obj.RowID) & ","
        Sql &= utlData.DbString(obj.FMPRODatabaseID) & ","
        Sql &= utlData.DbString(obj.FMPRORecordType) & ","
        Sql &= utlData.DbString(obj.FMPRORowID) & ","
        ' TransactionID goes through DbStringFK rather than DbString, and every TransactionID
        ' filter in this class does the same.
        Sql &= utlData.DbStringFK(obj.TransactionID) & ");"

        Return glbConnections.Connection.Execute(Sql)

    End Function

    Public Shared Function Update(ByRef obj As clsGXFMPROImportRecords) As Integer

        ' Only TransactionID is rewritten, so the three key columns and RowID keep their stored
        ' values.
        Dim Sql As String = "UPDATE [FMPROImportRecords] SET "
        Sql &= "[TransactionID] = " & utlData.DbStringFK(obj.TransactionID)
        ' The row is found by the composite key, not by RowID, so changing a key field on obj
        ' before calling this targets a different row.
        Sql &= GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(Sql)

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim Sql As String
        Sql = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) drops the leading "SELECT " (seven characters) from the two-argument
        ' builder's output, so "SELECT [RowID], ..." becomes "SELECT TOP(5) [RowID], ..." when
        ' intRows is 5; this depends on that builder always starting with "SELECT ".
        Sql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & Sql.Substring(7)

        Return Sql

    End Function

    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim Sql As String

        Sql = "SELECT "
        ' MapToObject reads these five columns by position 0 to 4, so reordering or inserting a
        ' column here breaks the mapping.
        Sql &= "[RowID], [FMPRODatabaseID], [FMPRORecordType], [FMPRORowID], [TransactionID] "
        Sql &= "FROM [FMPROImportRecords]"

        ' Len returns 0 for both an empty string and Nothing, so either one leaves out the WHERE
        ' clause and selects every row.
        If Len(strWhere) > 0 Then
            Sql = Sql & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            Sql = Sql & " ORDER BY " & strOrderBy
        End If

        Return Sql

    End Function

    Public Shared Function Exists(ByVal strFMPRODatabaseID As String, ByVal strFMPRORecordType As String, ByVal strFMPRORowID As String) As Boolean

        Dim strWhere As String = String.Empty
        strWhere = "[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND "
        strWhere &= "[FMPRORecordType] = " & utlData.DbString(strFMPRORecordType) & " AND "
        strWhere &= "[FMPRORowID] = " & utlData.DbString(strFMPRORowID)
        ' Counts rows that match the full composite key, so this is True for one match or for
        ' several.
        Return Count(strWhere) > 0

    End Function

    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' This is True only when exactly one row has the RowID; zero matches or more than one
        ' match give False.
        Return glbConnections.Connection.Count("[FMPROImportRecords]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Return glbConnections.Connection.Count("[FMPROImportRecords]", strWhere)
    End Function

    ''' <summary>
    ''' The result starts with " WHERE " including the leading space, so callers append it straight
    ''' after the SET clause.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXFMPROImportRecords) As String

        Dim strWhere As String
        strWhere = " WHERE "
        strWhere &= "[FMPRODatabaseID] = " & utlData.DbString(obj.FMPRODatabaseID) & " AND "
        strWhere &= "[FMPRORecordType] = " & utlData.DbString(obj.FMPRORecordType) & " AND "
        strWhere &= "[FMPRORowID] = " & utlData.DbString(obj.FMPRORowID)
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

    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFMPROImportRecords

        Dim obj As New clsGXFMPROImportRecords

        ' The ordinals 0 to 4 follow the column list in GetSelectString.
        With obj
            rdr.MapValue(.RowID, 0)
            rdr.MapValue(.FMPRODatabaseID, 1)
            rdr.MapValue(.FMPRORecordType, 2)
            rdr.MapValue(.FMPRORowID, 3)
            rdr.MapValue(.TransactionID, 4)

        End With

        Return obj

    End Function

    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim tbl As New Hashtable()
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Try
            Do While rdr.Read()

                Dim obj As clsGXFMPROImportRecords = MapToObject(rdr)
                ' Hashtable.Add throws on a duplicate GetListKey, and the Finally block still
                ' closes the reader in that case.
                tbl.Add(obj.GetListKey(), obj)

            Loop
        Finally
            rdr.Close()
        End Try

        Return tbl

    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim list As New ArrayList()
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read()
            Dim obj As clsGXFMPROImportRecords = MapToObject(rdr)
            list.Add(obj)
        Loop

        ' The reader is closed only after the loop finishes without an exception.
        rdr.Close()

        Return list

    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.List(Of clsGXFMPROImportRecords)

        Dim list As New Generic.List(Of clsGXFMPROImportRecords)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Do While rdr.Read()
            list.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return list

    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As Generic.List(Of clsGXFMPROImportRecords)

        Dim list As New Generic.List(Of clsGXFMPROImportRecords)
        ' The row limit is applied through the three-argument GetSelectString, which adds TOP to
        ' the query.
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)

        Do While rdr.Read()
            list.Add(MapToObject(rdr))
        Loop

        rdr.Close()

        Return list

    End Function

    Public Shared Function GetListAll() As Generic.List(Of clsGXFMPROImportRecords)
        ' Empty strings leave out both WHERE and ORDER BY, so this returns every row in database
        ' order.
        Return GetList("", "")
    End Function

    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Generic.Dictionary(Of String, clsGXFMPROImportRecords)

        Dim dic As New Generic.Dictionary(Of String, clsGXFMPROImportRecords)
        Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)

        Try
            Do While rdr.Read()
                Dim obj As clsGXFMPROImportRecords = MapToObject(rdr)
                ' Dictionary.Add throws on a duplicate GetListKey, which ends the whole read; the
                ' reader is still closed by Finally.
                dic.Add(obj.GetListKey, obj)
            Loop
        Finally
            rdr.Close()
        End Try

        Return dic

    End Function

    Public Shared Function GetDictionaryAll() As Generic.Dictionary(Of String, clsGXFMPROImportRecords)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    Public Shared Function GetByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPRORecordType As String, ByVal strFMPRORowID As String) As clsGXFMPROImportRecords

        Dim obj As clsGXFMPROImportRecords = Nothing
        Dim rdr As clsDbReader

        Dim strWhere As String = String.Empty
        ' An empty database ID or row ID returns Nothing without querying, but an empty record
        ' type is still searched for.
        If strFMPRODatabaseID = String.Empty Then Return Nothing
        If strFMPRORowID = String.Empty Then Return Nothing
        strWhere = "[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND "
        strWhere &= "[FMPRORecordType] = " & utlData.DbString(strFMPRORecordType) & " AND "
        strWhere &= "[FMPRORowID] = " & utlData.DbString(strFMPRORowID)
        rdr = GetDataReader(strWhere, "")

        ' If several rows match, each one overwrites obj, so the last row read is returned; no
        ' match returns Nothing.
        While rdr.Read()
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function

    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXFMPROImportRecords

        Dim obj As clsGXFMPROImportRecords = Nothing
        Dim rdr As clsDbReader

        Dim strWhere As String = String.Empty
        ' There is no empty-string guard here, unlike GetByKey, so an empty RowID is still
        ' queried.
        strWhere = "[RowID] = " & utlData.DbString(strRowID)
        rdr = GetDataReader(strWhere, "")

        ' As in GetByKey, the last matching row read wins.
        While rdr.Read()
            obj = MapToObject(rdr)
        End While

        rdr.Close()

        Return obj

    End Function

    ''' <summary>
    ''' Private, so outside code deletes through Delete, DeleteWhere or the TransactionID helpers.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPRORecordType As String, ByVal strFMPRORowID As String) As Integer

        Dim Sql As String = "DELETE FROM [FMPROImportRecords] WHERE "
        Sql &= "[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND "
        Sql &= "[FMPRORecordType] = " & utlData.DbString(strFMPRORecordType) & " AND "
        Sql &= "[FMPRORowID] = " & utlData.DbString(strFMPRORowID)
        Return glbConnections.Connection.Execute(Sql)

    End Function

    Public Shared Function Delete(ByRef obj As clsGXFMPROImportRecords) As Integer
        Return DeleteByKey(obj.FMPRODatabaseID, obj.FMPRORecordType, obj.FMPRORowID)
    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim intRowCount As Integer
        ' The whole matching set is loaded before anything is deleted, and then each row is
        ' removed by its composite key.
        For Each obj As clsGXFMPROImportRecords In GetList(strWhere, "")
            ' Sums what Execute returns for each delete; for example, three matched rows that each
            ' report 1 give 3.
            intRowCount = intRowCount + Delete(obj)
        Next

        Return intRowCount

    End Function

    Public Shared Function DeleteAll() As Integer
        ' An empty filter selects every row in GetList, so each row in the table is read and
        ' deleted one at a time.
        Return DeleteWhere("")
    End Function

    Public Shared Function CountByTransactionID(ByVal strTransactionID As String) As Integer
        Return glbConnections.Connection.Count("[FMPROImportRecords]", "[TransactionID] = " & utlData.DbStringFK(strTransactionID))
    End Function

    Public Shared Function GetListByTransactionID(ByVal strTransactionID As String) As Generic.List(Of clsGXFMPROImportRecords)
        Return GetList("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")
    End Function

    Public Shared Function GetDictionaryByTransactionID(ByVal strTransactionID As String) As Generic.Dictionary(Of String, clsGXFMPROImportRecords)
        Return GetDictionary("[TransactionID] = " & utlData.DbStringFK(strTransactionID), "")
    End Function

    Public Shared Function DeleteByTransactionID(ByVal strTransactionID As String) As Integer
        ' Goes through DeleteWhere, so rows are read first and deleted one by one, not in a single
        ' DELETE statement.
        Return DeleteWhere("[TransactionID] = " & utlData.DbStringFK(strTransactionID))
    End Function

End Class
