''' <summary>
''' Reads and writes the OptionalMandatoryInventoryAdjustments table with SQL text built from
''' escaped values and passed to Connection. Queries go GetSelectString → GetDataReader →
''' MapToObject, and the collection and lookup helpers iterate that reader. Insert, Update and
''' Delete each record an entry in mgrGXSynchronizationLog after executing, keyed by the object's
''' RowID. Rows are located by OptionalMandatoryInventoryAdjustmentID and can also be found, counted
''' or deleted by FiscalYearID. Every bulk delete routes through Delete, so each removed row gets
''' its own log entry.
''' </summary>
Friend Class prvGXOptionalMandatoryInventoryAdjustments

    ''' <summary>
    ''' Empty RowID and OptionalMandatoryInventoryAdjustmentID are replaced with new GUIDs on the
    ''' passed object before the SQL is built. FiscalYearID goes through DbStringFK while the other
    ''' values use DbString. The synchronization entry is written after Execute, whatever Execute
    ''' returned, using the RowID the object holds at that point.
    ''' </summary>
    Public Shared Function Insert(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As Integer
        If obj.RowID = String.Empty Then
            obj.RowID = Connection.GetGuid
        End If
        If obj.OptionalMandatoryInventoryAdjustmentID = String.Empty Then
            obj.OptionalMandatoryInventoryAdjustmentID = Connection.GetGuid
        End If

        Dim strSQL As String
        
        strSQL = "INSERT INTO [OptionalMandatoryInventoryAdjustments] ("
        strSQL = strSQL & "[RowID],"
        strSQL = strSQL & "[OptionalMandatoryInventoryAdjustmentID],"
        strSQL = strSQL & "[FiscalYearID],"
        strSQL = strSQL & "[OptionalInventoryAdjustmentAmount],"
        strSQL = strSQL & "[MandatoryInventoryAdjustmentAmount]"
        strSQL = strSQL & ") VALUES ("
        strSQL = strSQL & DbString(obj.RowID) & ","
        strSQL = strSQL & DbString(obj.OptionalMandatoryInventoryAdjustmentID) & ","
        strSQL = strSQL & DbStringFK(obj.FiscalYearID) & ","
        strSQL = strSQL & DbString(obj.OptionalInventoryAdjustmentAmount) & ","
        strSQL = strSQL & DbString(obj.MandatoryInventoryAdjustmentAmount) & ");"

        Insert = Connection.Execute(strSQL)

        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Insert, mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments, obj.RowID)

    End Function

    ''' <summary>
    ''' Rewrites FiscalYearID and both amounts for the row matched on
    ''' OptionalMandatoryInventoryAdjustmentID; RowID is not changed. The log entry uses the RowID
    ''' held by the passed object, not one read back from the table.
    ''' </summary>
    Public Shared Function Update(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As Integer
        Dim strSQL As String

        strSQL = "UPDATE [OptionalMandatoryInventoryAdjustments] SET "
        strSQL = strSQL & "[FiscalYearID] = " & DbStringFK(obj.FiscalYearID) & ","
        strSQL = strSQL & "[OptionalInventoryAdjustmentAmount] = " & DbString(obj.OptionalInventoryAdjustmentAmount) & ","
        strSQL = strSQL & "[MandatoryInventoryAdjustmentAmount] = " & DbString(obj.MandatoryInventoryAdjustmentAmount)

        strSQL = strSQL & GetPkWhereClause(obj)

        Update = Connection.Execute(strSQL)

        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Update, mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments, obj.RowID)

    End Function

    ''' <summary>
    ''' Builds the normal query, then replaces its leading seven characters, "SELECT ", with "SELECT
    ''' TOP(n) ". This relies on the two-argument overload always starting that way.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
        GetSelectString = GetSelectString(strWhere, strOrderBy)
        GetSelectString = "SELECT TOP(" & DbString(intRows) & ") " & GetSelectString.Substring(7)
    End Function

    ''' <summary>
    ''' Empty strWhere or strOrderBy omits that clause, so ("", "") returns all rows. MapToObject's
    ''' ordinals 0 to 4 follow this column order.
    ''' </summary>
    Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

        GetSelectString = "SELECT "
        GetSelectString = GetSelectString & "[RowID], [OptionalMandatoryInventoryAdjustmentID], [FiscalYearID], [OptionalInventoryAdjustmentAmount], [MandatoryInventoryAdjustmentAmount] "
        GetSelectString = GetSelectString & "FROM [OptionalMandatoryInventoryAdjustments]"
        If Len(strWhere) > 0 Then
            GetSelectString = GetSelectString & " WHERE " & strWhere
        End If

        If Len(strOrderBy) > 0 Then
            GetSelectString = GetSelectString & " ORDER BY " & strOrderBy
        End If

    End Function

    ''' <summary>
    ''' True when one or more rows have the given ID.
    ''' </summary>
    Public Shared Function Exists(ByVal strOptionalMandatoryInventoryAdjustmentID As String) As Boolean
        Dim sCriteria As String = String.Empty
        sCriteria = "[OptionalMandatoryInventoryAdjustmentID] = " & DbString(strOptionalMandatoryInventoryAdjustmentID)
        Exists = (Count(sCriteria) > 0)
    End Function

    ''' <summary>
    ''' True only when exactly one row has this FiscalYearID. For example, two adjustment rows for
    ''' the same year give False, as does none.
    ''' </summary>
    Public Shared Function ExistsByFiscalYearID(ByVal strFiscalYearID As String) As Boolean
        ExistsByFiscalYearID = (Connection.Count("[OptionalMandatoryInventoryAdjustments]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID)) = 1)
    End Function

    ''' <summary>
    ''' True only when exactly one row has this RowID.
    ''' </summary>
    Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
        ExistsByRowID = (Connection.Count("[OptionalMandatoryInventoryAdjustments]", "[RowID] = " & DbStringFK(strRowID)) = 1)
    End Function

    Public Shared Function Count(ByVal strWhere As String) As Integer
        Count = Connection.Count("[OptionalMandatoryInventoryAdjustments]", strWhere)
    End Function

    ''' <summary>
    ''' Starts with a space so it can be appended straight after Update's SET list.
    ''' </summary>
    Private Shared Function GetPkWhereClause(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As String
        GetPkWhereClause = " WHERE " _
                    & "[OptionalMandatoryInventoryAdjustmentID] = " & DbString(obj.OptionalMandatoryInventoryAdjustmentID)
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
    End Function

    Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
        GetDataReader = Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
    End Function

    Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
        GetDataSet = Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
    End Function

    ''' <summary>
    ''' Fills the object by column position: 0 RowID, 1 ID, 2 FiscalYearID, 3 optional amount and 4
    ''' mandatory amount. These must stay in step with GetSelectString.
    ''' </summary>
    Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXOptionalMandatoryInventoryAdjustments
        MapToObject = New clsGXOptionalMandatoryInventoryAdjustments
        With rdr
            .MapValue(MapToObject.RowID, 0)
            .MapValue(MapToObject.OptionalMandatoryInventoryAdjustmentID, 1)
            .MapValue(MapToObject.FiscalYearID, 2)
            .MapValue(MapToObject.OptionalInventoryAdjustmentAmount, 3)
            .MapValue(MapToObject.MandatoryInventoryAdjustmentAmount, 4)
        End With
    End Function

    ''' <summary>
    ''' Keys entries by GetListKey. Hashtable.Add throws if two rows yield the same key.
    ''' </summary>
    Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
        Dim rdr As clsDbReader

        GetHashTable = New Hashtable
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXOptionalMandatoryInventoryAdjustments
            obj = MapToObject(rdr)
            GetHashTable.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
    End Function

    Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
        Dim rdr As clsDbReader

        GetArrayList = New ArrayList
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXOptionalMandatoryInventoryAdjustments
            obj = MapToObject(rdr)
            GetArrayList.Add(obj)
        End While
        rdr.Close()
    End Function

    Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXOptionalMandatoryInventoryAdjustments)
        Dim rdr As clsDbReader

        GetList = New List(Of clsGXOptionalMandatoryInventoryAdjustments)
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            GetList.Add(MapToObject(rdr))
        End While
        rdr.Close()
    End Function

    ''' <summary>
    ''' Like GetList, but the number of rows is capped by intRows through the TOP form of the query.
    ''' </summary>
    Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXOptionalMandatoryInventoryAdjustments)
        Dim rdr As clsDbReader

        GetTopList = New List(Of clsGXOptionalMandatoryInventoryAdjustments)
        rdr = GetDataReader(strWhere, strOrderBy, intRows)
        While rdr.Read
            GetTopList.Add(MapToObject(rdr))
        End While
        rdr.Close()
    End Function

    Public Shared Function GetListAll() As List(Of clsGXOptionalMandatoryInventoryAdjustments)
        Return GetList("", "")
    End Function

    ''' <summary>
    ''' Keyed by GetListKey. A repeated key makes Dictionary.Add throw before the reader is closed.
    ''' </summary>
    Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)
        Dim rdr As clsDbReader

        GetDictionary = New Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)
        rdr = GetDataReader(strWhere, strOrderBy)
        While rdr.Read
            Dim obj As clsGXOptionalMandatoryInventoryAdjustments
            obj = MapToObject(rdr)
            GetDictionary.Add(obj.GetListKey, obj)
        End While
        rdr.Close()
    End Function

    Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)
        Return GetDictionary("", "")
    End Function

    Public Shared Function CountAll() As Integer
        Return Count("")
    End Function

    ''' <summary>
    ''' Returns Nothing at once for an empty ID. Otherwise, if several rows match, the last row read
    ''' wins, and no match gives Nothing.
    ''' </summary>
    Public Shared Function GetByKey(ByVal strOptionalMandatoryInventoryAdjustmentID As String) As clsGXOptionalMandatoryInventoryAdjustments
        Dim rdr As clsDbReader
        Dim obj As clsGXOptionalMandatoryInventoryAdjustments = Nothing
        Dim sCriteria As String = String.Empty

        If strOptionalMandatoryInventoryAdjustmentID = String.Empty Then Return Nothing

        rdr = GetDataReader("[OptionalMandatoryInventoryAdjustmentID] = " & DbString(strOptionalMandatoryInventoryAdjustmentID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' No order is given, so if a fiscal year has several rows, the one returned is whichever the
    ''' reader yields last. No match gives Nothing.
    ''' </summary>
    Public Shared Function GetByFiscalYearID(ByVal strFiscalYearID As String) As clsGXOptionalMandatoryInventoryAdjustments
        Dim rdr As clsDbReader
        Dim obj As clsGXOptionalMandatoryInventoryAdjustments = Nothing
        Dim sCriteria As String = String.Empty

        rdr = GetDataReader("[FiscalYearID] = " & DbString(strFiscalYearID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Returns the last matching row or Nothing. Unlike GetByKey, an empty argument still runs the
    ''' query.
    ''' </summary>
    Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXOptionalMandatoryInventoryAdjustments
        Dim rdr As clsDbReader
        Dim obj As clsGXOptionalMandatoryInventoryAdjustments = Nothing
        Dim sCriteria As String = String.Empty

        rdr = GetDataReader("[RowID] = " & DbString(strRowID), "")
        While rdr.Read
            obj = MapToObject(rdr)
        End While
        rdr.Close()
        Return obj
    End Function

    ''' <summary>
    ''' Private and writes no log entry. Delete is the path that pairs removal with synchronization
    ''' logging.
    ''' </summary>
    Private Shared Function DeleteByKey(ByVal strOptionalMandatoryInventoryAdjustmentID As String) As Integer
        Dim strSQL As String

        strSQL = "DELETE FROM [OptionalMandatoryInventoryAdjustments] WHERE "
        strSQL = strSQL & "[OptionalMandatoryInventoryAdjustmentID] = " & DbString(strOptionalMandatoryInventoryAdjustmentID)

        DeleteByKey = Connection.Execute(strSQL)

    End Function

    ''' <summary>
    ''' Deletes by key and then logs a Delete entry with the object's RowID, whatever count
    ''' DeleteByKey returned.
    ''' </summary>
    Public Shared Function Delete(ByRef obj As clsGXOptionalMandatoryInventoryAdjustments) As Integer
        Delete = DeleteByKey(obj.OptionalMandatoryInventoryAdjustmentID)
        mgrGXSynchronizationLog.Log(mgrGXStatic.genmSyncTransactionType.Delete, mgrDbCommon.genmTable.OptionalMandatoryInventoryAdjustments, obj.RowID)
    End Function

    ''' <summary>
    ''' Loads every matching row first, then deletes them one at a time, so each deletion is logged.
    ''' It returns the summed counts, for example 2 for two single-row deletes. An empty strWhere
    ''' deletes everything.
    ''' </summary>
    Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
        For Each obj As clsGXOptionalMandatoryInventoryAdjustments In GetList(strWhere, "")
            DeleteWhere += Delete(obj)
        Next obj
    End Function

    Public Shared Function DeleteAll() As Integer
        Return DeleteWhere("")
    End Function

    ''' <summary>
    ''' Counts all rows for the fiscal year, so it can exceed the single match that
    ''' ExistsByFiscalYearID expects.
    ''' </summary>
    Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer
        CountByFiscalYearID = Connection.Count("[OptionalMandatoryInventoryAdjustments]", "[FiscalYearID] = " & DbStringFK(strFiscalYearID))
    End Function

    ''' <summary>
    ''' Returns every adjustment row for the fiscal year, unordered.
    ''' </summary>
    Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As List(Of clsGXOptionalMandatoryInventoryAdjustments)
        GetListByFiscalYearID = GetList("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
    End Function

    Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Dictionary(Of String, clsGXOptionalMandatoryInventoryAdjustments)
        GetDictionaryByFiscalYearID = GetDictionary("[FiscalYearID] = " & DbStringFK(strFiscalYearID), "")
    End Function

    ''' <summary>
    ''' Goes through DeleteWhere, so each removed row gets its own synchronization log entry.
    ''' </summary>
    Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer
        DeleteByFiscalYearID = DeleteWhere("[FiscalYearID] = " & DbStringFK(strFiscalYearID))
    End Function

End Class
