''' <summary>
''' Records synchronization entries in the SynchronizationLog table, each holding a batch ID, a row
''' ID, a DB table ID and a transaction type. Entries are mapped to clsGXSynchronizationLog objects
''' through SQL text run on glbConnections.Connection. Insert writes BatchID, RowID, DBTableID and
''' TransactionType but never SequenceID. That column is only read back, yet Update, Exists,
''' GetByKey and the delete path all find rows by it. Reads share GetSelectString, whose five
''' columns line up with MapToObject's ordinals 0 to 4, and the unfiltered list and dictionary
''' helpers order by SequenceID.
''' </summary>
Friend Class prvGXSynchronizationLog

    Public Shared Function Insert(ByRef obj As clsGXSynchronizationLog) As Integer

        ' An empty BatchID gets a fresh GUID on each call. Rows meant to share a batch therefore
        ' need the same BatchID set on every object before Insert.
        If obj.BatchID = String.Empty Then
            obj.BatchID = glbConnections.Connection.GetGuid
        End If

        ' RowID is filled the same way, independently of BatchID.
        If obj.RowID = String.Empty Then
            obj.RowID = glbConnections.Connection.GetGuid
        End If


        Dim strSql As String

        ' SequenceID is not inserted, and Insert does not set obj.SequenceID afterwards. An object
        ' therefore needs its SequenceID from a read through MapToObject before Update or Delete
        ' can find its row.
        strSql = "INSERT INTO [SynchronizationLog] ("
        strSql += "[BatchID],"
        strSql += "[RowID],"
        strSql += "[DBTableID],"
        strSql += "[TransactionType]"
        strSql += ") VALUES ("
        strSql += utlData.DbString(obj.BatchID) & ","
        strSql += utlData.DbString(obj.RowID) & ","
        strSql += utlData.DbString(obj.DBTableID) & ","
        strSql += utlData.DbString(obj.TransactionType)
        strSql += ");"

        Return glbConnections.Connection.Execute(strSql)

    End Function

    Public Shared Function Update(ByRef obj As clsGXSynchronizationLog) As Integer

        Dim strSql As String

        ' Only DBTableID and TransactionType change; BatchID and RowID keep their inserted values.
        strSql = "UPDATE [SynchronizationLog] SET "
        strSql += "[DBTableID] = " & utlData.DbString(obj.DBTableID) & ","
        strSql += "[TransactionType] = " & utlData.DbString(obj.TransactionType)
        ' The appended clause has a leading space and matches on obj.SequenceID.
        strSql += GetPkWhereClause(obj)

        Return glbConnections.Connection.Execute(strSql)

    End Function

#Region " Selection Functions "   'Generated

    ' Return a select string including a selection list from the SynchronizationLog table
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSql As String

        strSql = GetSelectString(strWhere, strOrderBy)
        ' The seven characters of "SELECT " are cut off and replaced by SELECT TOP( intRows ), so
        ' the two-argument overload must keep that exact prefix.
        strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSql.Substring(7)

        Return strSql
    End Function

    ' Return a select string including a selection list from the SynchronizationLog table
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        Dim strSql As String

        strSql = "SELECT "
        ' SequenceID comes first here at ordinal 0, so every other column sits one place later
        ' than in the insert list.
        strSql += "[SequenceID], [BatchID], [RowID], [DBTableID], [TransactionType] "
        strSql += "FROM [SynchronizationLog]"

        ' An empty or Nothing filter has Len 0 and selects every row.
        If Len(strWhere) > 0 Then
            strSql += " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            strSql += " ORDER BY " & strOrderBy
        End If

        Return strSql
    End Function

    ' Exists Function
    Public Shared Function Exists(ByVal intSequenceID As Integer) As Boolean

        Dim strCriteria As String

        strCriteria = String.Empty

        ' True for one or more rows with this SequenceID.
        strCriteria &= "[SequenceID] = " & utlData.DbString(intSequenceID)

        Return (Count(strCriteria) > 0)

    End Function

    ' Count Function
    Public Shared Function Count(ByVal strWhere As String) As Integer

        ' The filter text is passed to the connection's Count unchanged.
        Return glbConnections.Connection.Count("[SynchronizationLog]", strWhere)

    End Function

    Private Shared Function GetPkWhereClause(ByRef obj As clsGXSynchronizationLog) As String

        Dim strWhere As String

        strWhere = " WHERE "
        strWhere &= "[SequenceID] = " & utlData.DbString(obj.SequenceID)

        Return strWhere
    End Function

#End Region

#Region " DataReader Methods "   'Generated

    ' Return the datareader for the selection list from the SynchronizationLog table
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    ' Return the datareader for the selection list from the SynchronizationLog table
    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

    End Function

#End Region

#Region " DataSet Methods "   'Generated

    ' Return the dataset for the selection list from the SynchronizationLog table
    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

    End Function

#End Region

#Region " MapToObject "   'Generated

    ' Map the current row in the DataReader to an instance of clsGXSynchronizationLog
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXSynchronizationLog

        Dim obj As New clsGXSynchronizationLog

        ' Ordinals 0 to 4 follow GetSelectString's column order; changing one without the other
        ' puts values into the wrong properties.
        rdr.MapValue(obj.SequenceID, 0)
        rdr.MapValue(obj.BatchID, 1)
        rdr.MapValue(obj.RowID, 2)
        rdr.MapValue(obj.DBTableID, 3)
        rdr.MapValue(obj.TransactionType, 4)

        Return obj

    End Function

#End Region

#Region " GetHashTable, GetArrayList, GetList, GetTopList GetListAll, GetDictionary, GetDictionaryAll, CountAll, FillByXXX "   'Generated

    ' Return the selection list from the SynchronizationLog table as a HashTable
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

        Dim rdr As clsDbReader
        Dim clsGXSynchronizationLog As clsGXSynchronizationLog
        Dim ht As New Hashtable

        ' Each row is keyed by GetListKey, and Hashtable.Add throws if two rows give the same key.
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXSynchronizationLog = MapToObject(rdr)
            ht.Add(clsGXSynchronizationLog.GetListKey, clsGXSynchronizationLog)
        End While

        rdr.Close()

        Return ht
    End Function

    ' Return the selection list from the SynchronizationLog table as an ArrayList
    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

        Dim rdr As clsDbReader
        Dim clsGXSynchronizationLog As clsGXSynchronizationLog
        Dim al As New ArrayList

        ' Rows are added in reader order, which follows strOrderBy when one is given.
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXSynchronizationLog = MapToObject(rdr)
            al.Add(clsGXSynchronizationLog)
        End While

        rdr.Close()

        Return al
    End Function

    ' Return the selection list from the SynchronizationLog table as a List of clsGXSynchronizationLog
    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXSynchronizationLog)

        Dim rdr As clsDbReader
        Dim clsGXSynchronizationLog As clsGXSynchronizationLog
        Dim serList As New List(Of clsGXSynchronizationLog)

        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXSynchronizationLog = MapToObject(rdr)
            serList.Add(clsGXSynchronizationLog)
        End While

        rdr.Close()

        Return serList
    End Function

    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXSynchronizationLog)

        Dim rdr As clsDbReader
        Dim clsGXSynchronizationLog As clsGXSynchronizationLog
        Dim serList As New List(Of clsGXSynchronizationLog)

        ' Capped at intRows rows through the TOP form of the query.
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            clsGXSynchronizationLog = MapToObject(rdr)
            serList.Add(clsGXSynchronizationLog)
        End While

        rdr.Close()

        Return serList
    End Function

    Public Shared Function GetListAll() As List(Of clsGXSynchronizationLog)
        ' Unlike the other unfiltered helpers in this layer, this one orders by SequenceID,
        ' ascending by SQL default, so entries come back in sequence order.
        Return GetList("", "[SequenceID]")
    End Function

    ' Return the selection list from the SynchronizationLog table as a Dictionary
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXSynchronizationLog)

        Dim rdr As clsDbReader
        Dim clsGXSynchronizationLog As clsGXSynchronizationLog
        Dim dic As New Dictionary(Of String, clsGXSynchronizationLog)

        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            clsGXSynchronizationLog = MapToObject(rdr)
            dic.Add(clsGXSynchronizationLog.GetListKey, clsGXSynchronizationLog)
        End While

        rdr.Close()

        Return dic
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXSynchronizationLog)
        ' Rows are read in SequenceID order before being keyed by GetListKey; a repeated key makes
        ' Dictionary.Add throw.
        Return GetDictionary("", "[SequenceID]")
    End Function

    ' Count all rows in SynchronizationLog
    Public Shared Function CountAll() As Integer
        ' An empty filter counts every log entry.
        Return Count("")
    End Function

#End Region

#Region " GetByKey "   'Generated

    ' Return the row from the SynchronizationLog matching the passed key
    Public Shared Function GetByKey(ByVal intSequenceID As Integer) As clsGXSynchronizationLog

        Dim strWhere As String
        Dim clsGXSynchronizationLog As clsGXSynchronizationLog = Nothing
        Dim rdr As clsDbReader
        Dim strOrderBy As String

        'Lets create the where clause
        strWhere = String.Empty

        'Lets add conditions to WHERE clause
        strWhere &= "[SequenceID] = " & utlData.DbString(intSequenceID)

        ' There is no guard on the integer key, so a SequenceID of 0 is queried like any other
        ' value.
        strOrderBy = ""

        rdr = GetDataReader(strWhere, strOrderBy)

        ' The last matching row read wins; with no match, Nothing is returned.
        While rdr.Read
            clsGXSynchronizationLog = MapToObject(rdr)
        End While

        rdr.Close()

        Return clsGXSynchronizationLog

    End Function

#End Region

#Region " Delete "   'Generated

    Private Shared Function DeleteByKey(ByVal intSequenceID As Integer) As Integer

        Dim strSql As String

        strSql = "DELETE FROM [SynchronizationLog] WHERE "
        ' Matches on SequenceID alone, the same key that Update uses.
        strSql += "[SequenceID] = " & utlData.DbString(intSequenceID)

        Return glbConnections.Connection.Execute(strSql)
    End Function

    ' Delete the passed object from the SynchronizationLog table
    Public Shared Function Delete(ByRef obj As clsGXSynchronizationLog) As Integer

        ' Only obj.SequenceID is used, so an object that never had SequenceID mapped from a read
        ' matches on whatever value it holds.
        Return DeleteByKey(obj.SequenceID)

    End Function

    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        Dim clsGXSynchronizationLog As clsGXSynchronizationLog
        Dim intCount As Integer = Nothing

        ' GetList reads and closes first, and then each entry is deleted by its SequenceID. The
        ' count sums the Execute results from 0, and an empty filter, as DeleteAll passes, removes
        ' every entry.
        For Each clsGXSynchronizationLog In GetList(strWhere, "")
            intCount += Delete(clsGXSynchronizationLog)
        Next

        Return intCount

    End Function

    Public Shared Function DeleteAll() As Integer

        Return DeleteWhere("")

    End Function

#End Region

End Class
