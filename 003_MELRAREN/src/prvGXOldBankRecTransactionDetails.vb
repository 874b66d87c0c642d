' Reads and writes rows of the OldBankRecTransactionDetails table by concatenating SQL text and
' running it on the shared glbConnections.Connection. All reads share one SELECT builder, and
' MapToObject reads its nine columns back by position. The hash table, array list, list and
' dictionary methods each loop a reader through that mapping. Writes touch only this table:
' Insert, Update and Delete write no synchronization log entry and remove no other rows. Filtered
' deletes load the matching objects first and delete each one by OldTransactionDetailID.
Option Explicit On


'***********************************************************************************
'prvGXOldBankRecTransactionDetails
'***********************************************************************************
'
' Description: Provider class for OldBankRecTransactionDetails table.
'
'***********************************************************************************
Friend Class prvGXOldBankRecTransactionDetails

    '***********************************************************************************
    ' Insert
    '***********************************************************************************
    '
    ' Description: Inserts obj into the database.
    '              New RowID, OldTransactionDetailID set in obj and values persisted.
    '
    '***********************************************************************************
    Public Overloads Shared Function Insert(ByRef obj As clsGXOldBankRecTransactionDetails) As Integer

        ' Insert fills any empty RowID or OldTransactionDetailID with a new GUID from the
        ' connection, writes all nine columns, and returns Execute's result. obj is changed in
        ' place, so the caller can read the generated identifiers afterwards.
        Dim strSQL As String
        Dim rtn As Integer

        ' if RowID was not assigned, assign a new ID
        If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid
        ' if OldTransactionDetailID was not assigned, assign a new ID
        If obj.OldTransactionDetailID = String.Empty Then obj.OldTransactionDetailID = glbConnections.Connection.GetGuid

        ' Column names and values below are paired by position, so both lists must change together
        ' and in the same place.
        strSQL = "INSERT INTO [OldBankRecTransactionDetails] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[OldTransactionDetailID],"
        strSQL = strSQL & "[OldTransactionID],"
        strSQL = strSQL & "[TransactionDetailType],"
        strSQL = strSQL & "[AccountID],"
        strSQL = strSQL & "[Description],"
        strSQL = strSQL & "[Amount],"
        ' Every identifier is bracketed, which also lets the column named Column be written as an
        ' ordinary name.
        strSQL = strSQL & "[Column],"
        strSQL = strSQL & "[ItemClearedOnBankRec]) VALUES ("

        strSQL = strSQL & utlData.DbString(obj.RowID) & ","
        strSQL = strSQL & utlData.DbString(obj.OldTransactionDetailID) & ","
        ' OldTransactionID and AccountID are the only values rendered with DbStringFK. Everything
        ' else uses DbString.
        strSQL = strSQL & utlData.DbStringFK(obj.OldTransactionID) & ","
        strSQL = strSQL & utlData.DbString(obj.TransactionDetailType) & ","
        strSQL = strSQL & utlData.DbStringFK(obj.AccountID) & ","
        strSQL = strSQL & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & utlData.DbString(obj.Column) & ","
        strSQL = strSQL & utlData.DbString(obj.ItemClearedOnBankRec) & ");"

        ' No log call follows, so inserts into this table leave no synchronization entry.
        rtn = glbConnections.Connection.Execute(strSQL)

        Return rtn

    End Function


    '***********************************************************************************
    ' Update
    '***********************************************************************************
    '
    ' Description: Updates row in database with obj values.
    '
    '***********************************************************************************
    Public Overloads Shared Function Update(ByRef obj As clsGXOldBankRecTransactionDetails) As Integer

        ' Update rewrites the seven non-key columns. RowID and OldTransactionDetailID are left
        ' unchanged, and the row is found by OldTransactionDetailID.
        Dim strSQL As String
        Dim rtn As Integer

        strSQL = "UPDATE [OldBankRecTransactionDetails] SET "
        strSQL = strSQL & "[OldTransactionID] = " & utlData.DbStringFK(obj.OldTransactionID) & ","
        strSQL = strSQL & "[TransactionDetailType] = " & utlData.DbString(obj.TransactionDetailType) & ","
        strSQL = strSQL & "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
        strSQL = strSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
        strSQL = strSQL & "[Amount] = " & utlData.DbString(obj.Amount) & ","
        strSQL = strSQL & "[Column] = " & utlData.DbString(obj.Column) & ","
        ' The last SET item has no trailing comma because the WHERE clause from GetPkWhereClause,
        ' which starts with a space, follows directly.
        strSQL = strSQL & "[ItemClearedOnBankRec] = " & utlData.DbString(obj.ItemClearedOnBankRec)
        strSQL = strSQL & GetPkWhereClause(obj)

        ' Returns Execute's result unchanged, with no log entry.
        rtn = glbConnections.Connection.Execute(strSQL)

        Return rtn

    End Function


    ''' <summary>
    ''' Builds a TOP query from the plain one. For intRows 10 the text becomes "SELECT TOP(", then
    ''' DbString(10), then ") [RowID], [OldTransactionDetailID], ...", with any WHERE and ORDER BY
    ''' kept.
    ''' </summary>
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

        Dim strSelect As String

        strSelect = GetSelectString(strWhere, strOrderBy)
        ' Substring(7) removes the seven characters of "SELECT ", so this relies on the other
        ' overload starting with exactly that prefix.
        strSelect = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSelect.Substring(7)

        Return strSelect

    End Function


    '***********************************************************************************
    ' GetSelectString
    '***********************************************************************************
    '
    ' Description: Builds a select statement from parameters.
    '
    '***********************************************************************************
    Private Overloads Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        ' This column order fixes the indexes 0 to 8 used by MapToObject, and every read in the
        ' class goes through it.
        Dim strSelect As String

        strSelect = "SELECT "
        strSelect = strSelect & "[RowID], [OldTransactionDetailID], [OldTransactionID], [TransactionDetailType], [AccountID], [Description], [Amount], [Column], [ItemClearedOnBankRec] "
        strSelect = strSelect & "FROM [OldBankRecTransactionDetails]"

        ' Clauses are added only for non-empty text, and Len is 0 for both an empty string and
        ' Nothing. Both arguments are raw SQL, so callers quote values themselves with utlData.
        If Len(strWhere) > 0 Then strSelect = strSelect & " WHERE " & strWhere
        If Len(strOrderBy) > 0 Then strSelect = strSelect & " ORDER BY " & strOrderBy

        Return strSelect

    End Function


    '***********************************************************************************
    ' Exists
    '***********************************************************************************
    '
    ' Description: Returns true if row with primary key exists.
    '
    '***********************************************************************************
    Public Overloads Shared Function Exists(ByVal strOldTransactionDetailID As String) As Boolean
        Dim strWhere As String = String.Empty
        ' True for one or more rows with this key, counted through Count.
        Return (Count("[OldTransactionDetailID] = " & utlData.DbString(strOldTransactionDetailID)) > 0)
    End Function

    Public Overloads Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ' Needs exactly one match, so zero rows or a duplicated RowID both give False.
        Return (glbConnections.Connection.Count("[OldBankRecTransactionDetails]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
    End Function

    '***********************************************************************************
    ' Count
    '***********************************************************************************
    '
    ' Description: Returns count of records in the collection.
    '
    '***********************************************************************************
    Public Shared Function Count(ByVal strWhere As String) As Integer
        ' Passes the filter text with the table name to the connection's Count. CountAll passes an
        ' empty string.
        Return glbConnections.Connection.Count("[OldBankRecTransactionDetails]", strWhere)
    End Function

    '***********************************************************************************
    ' GetPkWhereClause
    '***********************************************************************************
    '
    ' Description: Builds a where clause to be added to the update statement.
    '
    '***********************************************************************************
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXOldBankRecTransactionDetails) As String
        ' The leading space lets the clause be appended straight onto the SET list. Only
        ' OldTransactionDetailID selects the row.
        Return " WHERE " & "[OldTransactionDetailID] = " & utlData.DbString(obj.OldTransactionDetailID)
    End Function

    '***********************************************************************************
    ' GetDataReader
    '***********************************************************************************
    '
    ' Description: Returns a DataReader object.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        ' The caller owns the returned reader and must close it after reading.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Overloads Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        ' Row-limited reader used by GetTopList.
        Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    '***********************************************************************************
    ' GetDataSet
    '***********************************************************************************
    '
    ' Description: Returns a DataSet object.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        ' Same SELECT text as the readers, so the DataSet's columns follow the MapToObject order.
        Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    '***********************************************************************************
    ' MapToObject
    '***********************************************************************************
    '
    ' Description: Maps a reader object to the class.
    '
    '***********************************************************************************
    Public Overloads Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXOldBankRecTransactionDetails
        ' Reads the current row by position after a successful Read. The indexes 0 to 8 match the
        ' column list in GetSelectString, so the two must change together.
        Dim obj As clsGXOldBankRecTransactionDetails

        obj = New clsGXOldBankRecTransactionDetails
        rdr.MapValue(obj.RowID, 0)
        rdr.MapValue(obj.OldTransactionDetailID, 1)
        rdr.MapValue(obj.OldTransactionID, 2)
        rdr.MapValue(obj.TransactionDetailType, 3)
        rdr.MapValue(obj.AccountID, 4)
        rdr.MapValue(obj.Description, 5)
        rdr.MapValue(obj.Amount, 6)
        rdr.MapValue(obj.Column, 7)
        rdr.MapValue(obj.ItemClearedOnBankRec, 8)

        Return obj

    End Function

    '***********************************************************************************
    ' GetHashTable
    '***********************************************************************************
    '
    ' Description: Returns a hashtable keyed by ListKey. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        ' Keys come from GetListKey, and Hashtable.Add throws ArgumentException on a repeated key,
        ' so keys must be unique within the selected rows.
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactionDetails
        Dim hash As Hashtable

        hash = New Hashtable
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            hash.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()

        Return hash
    End Function

    '***********************************************************************************
    ' GetArrayList
    '***********************************************************************************
    '
    ' Description: Returns a ArrayList of class objects. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        ' Returns an empty ArrayList when nothing matches.
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactionDetails
        Dim array As ArrayList

        array = New ArrayList
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            array.Add(obj)
        Loop
        rdr.Close()

        Return array
    End Function

    '***********************************************************************************
    ' GetList
    '***********************************************************************************
    '
    ' Description: Returns a List(Of) class objects. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXOldBankRecTransactionDetails)
        ' Row order comes from strOrderBy, or from the database when it is empty.
        Dim rdr As clsDbReader
        Dim list As List(Of clsGXOldBankRecTransactionDetails)

        list = New List(Of clsGXOldBankRecTransactionDetails)
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            list.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return list
    End Function

    ''' <summary>
    ''' Returns at most intRows objects.
    ''' </summary>
    Public Overloads Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXOldBankRecTransactionDetails)
        Dim rdr As clsDbReader
        Dim list As List(Of clsGXOldBankRecTransactionDetails)

        list = New List(Of clsGXOldBankRecTransactionDetails)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        Do While rdr.Read
            list.Add(MapToObject(rdr))
        Loop
        rdr.Close()

        Return list
    End Function

    Public Overloads Shared Function GetListAll() As List(Of clsGXOldBankRecTransactionDetails)
        ' Every row, with no ORDER BY.
        Return GetList("", "")
    End Function


    '***********************************************************************************
    ' GetDictionary
    '***********************************************************************************
    '
    ' Description: Returns a Dictionary(Of string, class object) of class objects keyed
    '              by ListKey. Can be called with empty string
    '              values for get all.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        ' Dictionary.Add throws ArgumentException when two selected rows share a GetListKey.
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactionDetails
        Dim dic As Dictionary(Of String, clsGXOldBankRecTransactionDetails)

        dic = New Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        rdr = GetDataReader(strWhere, strOrderBy)
        Do While rdr.Read
            obj = MapToObject(rdr)
            dic.Add(obj.GetListKey, obj)
        Loop
        rdr.Close()

        Return dic
    End Function

    Public Overloads Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        ' Every row keyed by GetListKey, with no ordering.
        Return GetDictionary("", "")
    End Function

    Public Overloads Shared Function CountAll() As Integer
        ' An empty filter counts the whole table.
        Return Count("")
    End Function

    '***********************************************************************************
    ' GetByKey
    '***********************************************************************************
    '
    ' Description: Returns class object for passed primary key values.
    '
    '***********************************************************************************
    Public Overloads Shared Function GetByKey( _
        ByVal strOldTransactionDetailID As String) As clsGXOldBankRecTransactionDetails
        ' An empty key returns Nothing without a query. Otherwise it returns Nothing for no match,
        ' or the last row read if several match.
        Dim rdr As clsDbReader
        Dim obj As clsGXOldBankRecTransactionDetails
        Dim strWhere As String = String.Empty

        obj = Nothing

        If strOldTransactionDetailID = String.Empty Then
            Return Nothing
        End If

        rdr = GetDataReader("[OldTransactionDetailID] = " & utlData.DbString(strOldTransactionDetailID), "")

        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function


    Public Overloads Shared Function GetByRowID( _
        ByVal strRowID As String) As clsGXOldBankRecTransactionDetails

        Dim rdr As clsDbReader
        ' There is no empty-key check here, so an empty RowID still runs a query and usually
        ' yields Nothing.
        Dim obj As clsGXOldBankRecTransactionDetails = Nothing
        Dim strWhere As String = String.Empty

        rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")

        Do While rdr.Read
            obj = MapToObject(rdr)
        Loop
        rdr.Close()

        Return obj

    End Function


    '***********************************************************************************
    ' DeleteByKey
    '***********************************************************************************
    '
    ' Description: Deletes database row with passed values.
    '
    '***********************************************************************************
    Private Overloads Shared Function DeleteByKey( _
        ByVal strOldTransactionDetailID As String) As Integer
        ' Deletes one row by OldTransactionDetailID. Delete is its only caller in this class.
        Dim strSQL As String

        strSQL = "DELETE FROM [OldBankRecTransactionDetails] WHERE "
        strSQL = strSQL & "[OldTransactionDetailID] = " & utlData.DbString(strOldTransactionDetailID)

        Return glbConnections.Connection.Execute(strSQL)
    End Function

    '***********************************************************************************
    ' Delete
    '***********************************************************************************
    '
    ' Description: Deletes database row using the object primary key values.
    '
    '***********************************************************************************
    Public Overloads Shared Function Delete(ByRef obj As clsGXOldBankRecTransactionDetails) As Integer
        Dim rtn As Integer


        ' Delete adds nothing beyond DeleteByKey: no child rows and no log entry are touched.
        rtn = DeleteByKey(obj.OldTransactionDetailID)

        Return rtn
    End Function

    '***********************************************************************************
    ' DeleteWhere
    '***********************************************************************************
    '
    ' Description: Deletes database rows based on where clause.
    '              This is implemented by getting the list of objects to be deleted
    '              and then calling delete for each of those objects.
    '
    '***********************************************************************************
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

        ' intRows starts at 0. The full list is loaded before any delete runs.
        Dim intRows As Integer
        Dim list As List(Of clsGXOldBankRecTransactionDetails)
        Dim obj As clsGXOldBankRecTransactionDetails

        list = GetList(strWhere, "")
        For Each obj In list
            ' The total is the sum of each Delete result: four matched rows that each return 1
            ' give 4.
            intRows = intRows + Delete(obj)
        Next
        Return intRows

    End Function

    Public Shared Function DeleteAll() As Integer
        ' An empty filter selects and deletes every row in the table, one at a time.
        Return DeleteWhere("")
    End Function

    Public Shared Function CountByOldTransactionID(ByVal strOldTransactionID As String) As Integer
        ' The By methods for OldTransactionID and AccountID quote the ID with DbStringFK, the
        ' helper these columns use on insert and update.
        Return glbConnections.Connection.Count("[OldBankRecTransactionDetails]", "[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID))
    End Function

    Public Shared Function GetListByOldTransactionID(ByVal strOldTransactionID As String) As List(Of clsGXOldBankRecTransactionDetails)
        ' Lists and dictionaries from the By methods pass no ordering.
        Return GetList("[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID), "")
    End Function

    Public Shared Function GetDictionaryByOldTransactionID(ByVal strOldTransactionID As String) As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        Return GetDictionary("[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID), "")
    End Function

    Public Shared Function DeleteByOldTransactionID(ByVal strOldTransactionID As String) As Integer
        ' Goes through DeleteWhere, so matching rows are loaded first and deleted one by one.
        Return DeleteWhere("[OldTransactionID] = " & utlData.DbStringFK(strOldTransactionID))
    End Function

    Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
        ' Counts rows whose AccountID matches, quoted the same way as on insert.
        Return glbConnections.Connection.Count("[OldBankRecTransactionDetails]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

    Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXOldBankRecTransactionDetails)
        Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXOldBankRecTransactionDetails)
        Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
    End Function

    Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
        ' Deletes each row for this AccountID through DeleteWhere and returns the summed results.
        Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
    End Function

End Class
