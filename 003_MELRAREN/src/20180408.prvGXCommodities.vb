''' <summary>
''' Builds SQL text for the [Commodities] table by string concatenation, runs it through the shared
''' glbConnections.Connection, and turns result rows into clsGXCommodities objects. The read methods
''' pass through GetSelectString, then GetDataReader, then MapToObject, which reads columns by
''' position, so the SELECT column order and the MapToObject indices must stay in step. Update and
''' DeleteByKey find a row by CommodityID alone, and Insert fills in an empty RowID or CommodityID
''' with a new GUID before building its statement. Merge and GetUniqueCropYearsAsListItems also work
''' on the transaction and benchmarking tables that hold commodity IDs or crop years.
''' </summary>
Friend Class prvGXCommodities

Public Shared Function Insert(ByRef obj As clsGXCommodities) As Integer

    ' The new keys are written into obj before the SQL is built, so the caller can read the
    ' generated RowID and CommodityID after the insert.
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
    If obj.CommodityID = String.Empty Then obj.CommodityID = glbConnections.Connection.GetGuid()

    '//construct the SQL string
    Dim s As String = "INSERT INTO [Commodities] ("
    ' The column list order must match the VALUES order below, since values are matched to columns
    ' by position.
    s = s & "[RowID],"
    s = s & "[CommodityID],"
    s = s & "[Description],"
    s = s & "[QuantityLabel]) VALUES ("

    s = s & utlData.DbString(obj.RowID) & ","
    s = s & utlData.DbString(obj.CommodityID) & ","
    s = s & utlData.DbString(obj.Description) & ","
    s = s & utlData.DbString(obj.QuantityLabel) & ");"

    ' UpdateUniqueQuantityLabel treats a zero result from Update as failure, so callers compare
    ' this Execute result with zero.
    Return glbConnections.Connection.Execute(s)

End Function

Public Shared Function Update(ByRef obj As clsGXCommodities) As Integer

    ' Only Description and QuantityLabel are written; RowID and CommodityID are left unchanged
    ' because CommodityID is what finds the row.
    Dim s As String = "UPDATE [Commodities] SET "
    s = s & "[Description] = " & utlData.DbString(obj.Description) & ","
    s = s & "[QuantityLabel] = " & utlData.DbString(obj.QuantityLabel)

    ' GetPkWhereClause starts with " WHERE ", so no separator is needed after the QuantityLabel
    ' value.
    s = s & GetPkWhereClause(obj)

    Return glbConnections.Connection.Execute(s)

End Function

Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
    Dim s As String = GetSelectString(strWhere, strOrderBy)
    ' Substring(7) strips the seven characters "SELECT " from the base query, so for intRows 5 the
    ' text becomes "SELECT TOP(" plus DbString(5) plus ") [RowID], ..." with the same WHERE and
    ' ORDER BY.
    s = "SELECT TOP(" & utlData.DbString(intRows) & ") " & s.Substring(7)
    Return s
End Function

Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    Dim s As String = "SELECT "
    ' These four columns are read by MapToObject at indices 0 to 3 in this order.
    s = s & "[RowID], [CommodityID], [Description], [QuantityLabel] "
    s = s & "FROM [Commodities]"
    ' Len returns 0 for both an empty string and Nothing, so either one leaves out the clause. The
    ' strWhere and strOrderBy fragments are inserted as given, so they must already be valid SQL.
    If Len(strWhere) > 0 Then s = s & " WHERE " & strWhere
    If Len(strOrderBy) > 0 Then s = s & " ORDER BY " & strOrderBy
    Return s
End Function

Public Shared Function Exists(ByVal strCommodityID As String) As Boolean
    Dim s As String = String.Empty
    ' Exists is true for any positive count, while ExistsByDescription and ExistsByRowID need
    ' exactly one match.
    Return (Count("[CommodityID] = " & utlData.DbString(strCommodityID)) > 0)
End Function

Public Shared Function ExistsByDescription(ByVal strDescription As String) As Boolean
    ' If two rows share a description the count is 2 and this returns False.
    Return (glbConnections.Connection.Count("[Commodities]", "[Description] = " & utlData.DbStringFK(strDescription)) = 1)
End Function

Public Shared Function ExistsByRowID(ByVal strRowID As String) As Boolean
    Return (glbConnections.Connection.Count("[Commodities]", "[RowID] = " & utlData.DbStringFK(strRowID)) = 1)
End Function

Public Shared Function Count(ByVal strWhere As String) As Integer
    Return glbConnections.Connection.Count("[Commodities]", strWhere)
End Function

Private Shared Function GetPkWhereClause(ByRef obj As clsGXCommodities) As String
    Dim s As String = String.Empty
    s = s & " WHERE "

    ' The key is CommodityID alone, so any row with that CommodityID is matched regardless of
    ' RowID.
    s = s & "[CommodityID] = " & utlData.DbString(obj.CommodityID)

    Return s
End Function

Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    Dim s As String = GetSelectString(strWhere, strOrderBy)
    Return glbConnections.Connection.GetDataReader(s)
End Function

Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
    Dim s As String = GetSelectString(strWhere, strOrderBy, intRows)
    Return glbConnections.Connection.GetDataReader(s)
End Function

Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
    Dim s As String = GetSelectString(strWhere, strOrderBy)
    Return glbConnections.Connection.GetDataset(s)
End Function

Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXCommodities
    Dim obj As clsGXCommodities = New clsGXCommodities
    ' The indices follow the SELECT list in GetSelectString, so reordering either one maps values
    ' into the wrong properties.
    rdr.MapValue(obj.RowID, 0)
    rdr.MapValue(obj.CommodityID, 1)
    rdr.MapValue(obj.Description, 2)
    rdr.MapValue(obj.QuantityLabel, 3)
    Return obj
End Function

Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    GetHashTable = New Hashtable
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Try
    Do While rdr.Read
        Dim obj As clsGXCommodities = MapToObject(rdr)
        ' If two rows yield the same GetListKey, Hashtable.Add throws ArgumentException; the
        ' Finally block still closes the reader.
        GetHashTable.Add(obj.GetListKey, obj)
    Loop
    Finally
    rdr.Close()
    End Try
End Function

Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    GetArrayList = New ArrayList
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
        Dim obj As clsGXCommodities = MapToObject(rdr)
        GetArrayList.Add(obj)
    Loop
    rdr.Close()
End Function

Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXCommodities)
    GetList = New List(Of clsGXCommodities)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
        GetList.Add(MapToObject(rdr))
    Loop
    rdr.Close()
End Function

Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXCommodities)
    GetTopList = New List(Of clsGXCommodities)
    ' Passing intRows selects the overload that adds TOP to the query.
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read
        GetTopList.Add(MapToObject(rdr))
    Loop
    rdr.Close()
End Function

Public Shared Function GetListAll() As List(Of clsGXCommodities)
    ' An empty filter returns every commodity, sorted by Description.
    Return GetList("", "[Description]")
End Function

Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXCommodities)
    GetDictionary = New Dictionary(Of String, clsGXCommodities)
    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Try
    Do While rdr.Read
        Dim obj As clsGXCommodities = MapToObject(rdr)
        ' Dictionary.Add throws ArgumentException on a duplicate GetListKey, which ends the load;
        ' the reader is still closed by Finally.
        GetDictionary.Add(obj.GetListKey, obj)
    Loop
    Finally
    rdr.Close()
    End Try
End Function

Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXCommodities)
    Return GetDictionary("", "[Description]")
End Function

Public Shared Function CountAll() As Integer
    ' An empty filter counts every row in the table.
    Return Count("")
End Function

Public Shared Function GetByKey(ByVal strCommodityID As String) As clsGXCommodities
    GetByKey = Nothing
    Dim s As String = String.Empty
    ' In Visual Basic, Nothing compares equal to String.Empty, so both return Nothing without a
    ' query.
    If strCommodityID = String.Empty Then Return Nothing
    Dim rdr As clsDbReader = GetDataReader("[CommodityID] = " & utlData.DbString(strCommodityID), "")
    ' If no row matches, the result stays Nothing; if several match, the last row read is kept.
    Do While rdr.Read
        GetByKey = MapToObject(rdr)
    Loop
    rdr.Close()
End Function

Public Shared Function GetByDescription(ByVal strDescription As String) As clsGXCommodities
    GetByDescription = Nothing
    Dim s As String = String.Empty
    ' Unlike GetByKey there is no empty check, and with no ORDER BY, duplicate descriptions return
    ' whichever row the reader gives last.
    Dim rdr As clsDbReader = GetDataReader("[Description] = " & utlData.DbString(strDescription), "")
    Do While rdr.Read
        GetByDescription = MapToObject(rdr)
    Loop
    rdr.Close()
End Function

Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXCommodities
    GetByRowID = Nothing
    Dim s As String = String.Empty
    Dim rdr As clsDbReader = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
    Do While rdr.Read
        GetByRowID = MapToObject(rdr)
    Loop
    rdr.Close()
End Function

''' <summary>
''' This is private, so public callers delete through Delete, which supplies obj.CommodityID.
''' </summary>
Private Shared Function DeleteByKey(ByVal strCommodityID As String) As Integer
    Dim s As String = "DELETE FROM [Commodities] WHERE "
    s = s & "[CommodityID] = " & utlData.DbString(strCommodityID)
    Return glbConnections.Connection.Execute(s)
End Function

Public Shared Function Delete(ByRef obj As clsGXCommodities) As Integer
    Return DeleteByKey(obj.CommodityID)
End Function

Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    ' The matching rows are loaded first and then deleted one at a time by CommodityID. The
    ' implicit return variable starts at 0 and adds up each Execute result.
    For Each obj As clsGXCommodities In GetList(strWhere, "")
        DeleteWhere += Delete(obj)
    Next
End Function

Public Shared Function DeleteAll() As Integer
    ' An empty filter loads every commodity and deletes each one in turn.
    Return DeleteWhere("")
End Function

    'Returns a list of unique Quantity Labels.
    Public Shared Function GetUniqueQuantityLabelsAsListItems() As List(Of GARDENIA.AEListItemString)
        ' The connection helper gathers the distinct QuantityLabel values from the table.
        Return glbConnections.Connection.GetUniqueAsListItems("[Commodities]", "[QuantityLabel]")
    End Function

    'Updates all Unique Quantity Labels that match 'From' with 'To'.
    'Does not check for uniqueness.
    Public Shared Function UpdateUniqueQuantityLabel(ByVal strFrom As String, ByVal strTo As String) As Boolean

        ' The loop stops at the first invalid object or zero-result update and returns False; rows
        ' updated before that keep the new label.
        Dim lstGXCommodities As List(Of clsGXCommodities) = GetList("[QuantityLabel] = " & utlData.DbString(strFrom), "")
        For Each objGXCommodities As clsGXCommodities In lstGXCommodities

            objGXCommodities.QuantityLabel = strTo
            If Not objGXCommodities.IsValidForInsertUpdateGen() Then Return False
            If Update(objGXCommodities) = 0 Then Return False

        Next
        Return True

    End Function

    'Set all Common Commodities from strCommodityIDOld to strCommodityIDNew.
    Public Shared Function Merge(ByVal strCommodityIDOld As String, ByVal strCommodityIDNew As String) As Boolean

        '//Commodities in TransactionCommoditiesExpense
        For Each objGXTransactionCommoditiesExpense As clsGXTransactionCommoditiesExpense In prvGXTransactionCommoditiesExpense.GetListByCommodityID(strCommodityIDOld)
            ' Update results are ignored here, so only a failed validation returns False, and that
            ' early return leaves the later tables unprocessed. The old commodity row itself is
            ' not removed.
            objGXTransactionCommoditiesExpense.CommodityID = strCommodityIDNew
            If Not objGXTransactionCommoditiesExpense.IsValidForInsertUpdateGen() Then Return False
            prvGXTransactionCommoditiesExpense.Update(objGXTransactionCommoditiesExpense)
        Next

        '//Commodities in BenchmarkingSettings
        For Each objGXBenchmarkingSettings As clsGXBenchmarkingSettings In prvGXBenchmarkingSettings.GetListByCostOfProductionCommodityID(strCommodityIDOld)
            objGXBenchmarkingSettings.CostOfProductionCommodityID = strCommodityIDNew
            If Not objGXBenchmarkingSettings.IsValidForInsertUpdateGen() Then Return False
            prvGXBenchmarkingSettings.Update(objGXBenchmarkingSettings)
        Next

        '//Commodities in TransactionCommoditiesProduction
        For Each objGXTransactionCommoditiesProduction As clsGXTransactionCommoditiesProduction In prvGXTransactionCommoditiesProduction.GetListByCommodityID(strCommodityIDOld)
            objGXTransactionCommoditiesProduction.CommodityID = strCommodityIDNew
            If Not objGXTransactionCommoditiesProduction.IsValidForInsertUpdateGen() Then Return False
            prvGXTransactionCommoditiesProduction.Update(objGXTransactionCommoditiesProduction)
        Next

        Return True

    End Function

    '//Returns a list of all Unique Crop Years.
    Public Shared Function GetUniqueCropYearsAsListItems() As List(Of GARDENIA.AEListItemInteger)

        ' Expense crop years form the base list, and production years not already present are
        ' appended after them.
        Dim lstAEListItems As List(Of GARDENIA.AEListItemInteger) = glbConnections.Connection.GetUniqueAsListItemsInteger("[TransactionCommoditiesExpense]", "[CropYear]")
        For Each objAEListItemInteger As GARDENIA.AEListItemInteger In glbConnections.Connection.GetUniqueAsListItemsInteger("[TransactionCommoditiesProduction]", "[CropYear]")
            ' Matching is by ID. For example, expense IDs 1 and 2 and production IDs 2 and 3 give
            ' 1, 2, 3, with the second 2 skipped.
            If lstAEListItems.Find(Function(x) x.ID = objAEListItemInteger.ID) Is Nothing Then lstAEListItems.Add(objAEListItemInteger)
        Next

        Return lstAEListItems

    End Function

End Class
