Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Namespace AEDB
''' <summary>
''' Shared data-access methods for the AgriStabilityAcresPlanted table. Every statement is built as
''' SQL text, with values formatted by utlData.DbString or utlData.DbStringFK, and run through
''' glbConnections.Connection. Rows are identified by AgriStabilityAcresPlantedID. RowID is a second
''' generated identifier, read in this class only by GetByRowID.
''' </summary>
Friend Class prvGXAgriStabilityAcresPlanted

#Region "Standard Select, Insert, Update, Delete Methods Generated"

  ' ************************************************************************************************
  ' <summary>
  ' Insert a record into the AgriStabilityAcresPlanted table using a clsGXAgriStabilityAcresPlanted object.
  ' </summary>
  ' <param name="obj">An initialized clsGXAgriStabilityAcresPlanted object.</param>
  ' ************************************************************************************************
  Public Shared Function Insert(ByRef obj As clsGXAgriStabilityAcresPlanted) As Integer
    ' Insert record and return number of rows inserted
    Dim intRows As Integer
    ' The generated RowID and key are written onto obj before the statement runs. The caller's
    ' object therefore carries them even when Execute inserts no row. A caller that sets
    ' AgriStabilityAcresPlantedID itself keeps its own value.
    Dim strSQL As String

    ' Assign Guid for RowID
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

    ' Assign Guid for primary key if not provided
    If obj.AgriStabilityAcresPlantedID = String.Empty Then obj.AgriStabilityAcresPlantedID = glbConnections.Connection.GetGuid()

    ' INSERT INTO [AgriStabilityAcresPlanted] ([AgriStabilityAcresPlantedID], [AgriStabilityCommodityID], [Acres]) VALUES (...)
    strSQL = "INSERT INTO [AgriStabilityAcresPlanted] ("
    ' The column names here and the values below are matched by position only. A column added or
    ' moved in one list must be added or moved at the same place in the other.
    strSQL = strSQL & "[RowID],"
    strSQL = strSQL & "[AgriStabilityAcresPlantedID],"
    strSQL = strSQL & "[AgriStabilityCommodityID],"
    strSQL = strSQL & "[AccountID],"
    strSQL = strSQL & "[FiscalYearID],"
    strSQL = strSQL & "[Acres]) VALUES ("
    strSQL = strSQL & utlData.DbString(obj.RowID) & ","
    strSQL = strSQL & utlData.DbString(obj.AgriStabilityAcresPlantedID) & ","
    ' Foreign keys go through DbStringFK, and the generated IDs and Acres go through DbString.
    ' Update and the CountBy and GetListBy filters use the same helper for each column, so a
    ' change here should be mirrored there.
    strSQL = strSQL & utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
    strSQL = strSQL & utlData.DbStringFK(obj.AccountID) & ","
    strSQL = strSQL & utlData.DbStringFK(obj.FiscalYearID) & ","
    strSQL = strSQL & utlData.DbString(obj.Acres) & ");"

    ' Execute Insert SQL statement
    intRows = glbConnections.Connection.Execute(strSQL)

    ' Return number of rows inserted
    Return intRows
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Update a record in the AgriStabilityAcresPlanted table using a clsGXAgriStabilityAcresPlanted object.
  ' </summary>
  ' <param name="obj">An initialized clsGXAgriStabilityAcresPlanted object.</param>
  ' ************************************************************************************************
  Public Shared Function Update(ByRef obj As clsGXAgriStabilityAcresPlanted) As Integer
    ' Update record and return number of rows updated
    Dim intRows As Integer
    ' Neither RowID nor AgriStabilityAcresPlantedID is written. The key only selects the row, so a
    ' key that matches nothing returns 0 and no row is created.
    Dim strSQL As String

    ' UPDATE [AgriStabilityAcresPlanted] SET [AgriStabilityCommodityID] = ..., [Acres] = ... WHERE [AgriStabilityAcresPlantedID] = ...
    strSQL = "UPDATE [AgriStabilityAcresPlanted] SET "
    strSQL = strSQL & "[AgriStabilityCommodityID] = " & utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
    strSQL = strSQL & "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
    strSQL = strSQL & "[FiscalYearID] = " & utlData.DbStringFK(obj.FiscalYearID) & ","
    ' Acres is the last SET item and has no trailing comma. The WHERE text that follows supplies
    ' its own leading space.
    strSQL = strSQL & "[Acres] = " & utlData.DbString(obj.Acres)
    strSQL = strSQL & GetPkWhereClause(obj)

    ' Execute Update SQL Statement
    intRows = glbConnections.Connection.Execute(strSQL)

    ' Return number of rows updated
    Return intRows
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get SQL SELECT statement for this object.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, _
                ByVal intRows As Integer) As String
    ' The TOP form is derived from the plain SELECT rather than built separately. Both overloads
    ' therefore always share the same column list, WHERE and ORDER BY.
    Dim strSQL As String

    strSQL = GetSelectString(strWhere, strOrderBy)

    ' Mid(strSQL, 8) drops the first 7 characters, which are exactly "SELECT " (six letters and a
    ' space). What remains starts at the column list and is put behind "SELECT TOP(n) ". For
    ' intRows 10 the statement starts SELECT TOP( followed by DbString(10), then ) [RowID],
    ' [AgriStabilityAcresPlantedID], and so on. Without an ORDER BY, which rows fall inside the
    ' limit is not fixed.
    strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & Mid(strSQL, 8)

    Return strSQL
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get SQL SELECT statement for this object.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    Dim strSQL As String

    ' This prefix must stay exactly "SELECT " with one trailing space, because the TOP overload
    ' cuts it off at character 8.
    strSQL = "SELECT "
    ' This column order fixes the ordinals 0 to 5 read in MapToObject. Reorder both together.
    strSQL &= "[RowID], [AgriStabilityAcresPlantedID], [AgriStabilityCommodityID], [AccountID], [FiscalYearID], [Acres] "
    strSQL &= "FROM [AgriStabilityAcresPlanted]"

    ' Len returns 0 for both Nothing and an empty string, so either one leaves out the WHERE
    ' clause and selects every row.
    If Len(strWhere) > 0 Then
      ' strWhere is appended as raw SQL text. Any literal inside it must already be formatted, as
      ' the By methods do with DbString and DbStringFK.
      strSQL = strSQL & " WHERE " & strWhere
    End If

    If Len(strOrderBy) > 0 Then
      strSQL = strSQL & " ORDER BY " & strOrderBy
    End If

    Return strSQL
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Check existence of a record by primary key.
  ' </summary>
  ' <param name="strAgriStabilityAcresPlantedID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function Exists(strAgriStabilityAcresPlantedID As String) As Boolean
    ' Unlike GetByKey, there is no empty-key check here; the count query runs for any input.
    Dim strWhere As String = String.Empty

    ' Get count based on WHERE clause
    strWhere = "[AgriStabilityAcresPlantedID] = " & utlData.DbString(strAgriStabilityAcresPlantedID)

    ' True for one matching row or more, so a duplicated key still reports existence.
    Return (Count(strWhere) > 0)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Return number of records in the AgriStabilityAcresPlanted table.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", strWhere)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get WHERE clause that identifies Primary Key.
  ' </summary>
  ' ************************************************************************************************
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityAcresPlanted) As String
    ' The key is the single column AgriStabilityAcresPlantedID, so Update and DeleteByKey act on
    ' every row holding that value.
    Dim strWhere As String

    ' The leading space lets the clause be appended directly after the last SET item in Update.
    strWhere = " WHERE "
    strWhere = strWhere & "[AgriStabilityAcresPlantedID] = " & utlData.DbString(obj.AgriStabilityAcresPlantedID)

    Return strWhere
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get initialized instance of clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetDataReader(ByVal strWhere As String, _
                ByVal strOrderBy As String) As clsDbReader
    ' The caller owns the returned reader and must close it. Every loader in this class closes it
    ' after its read loop.
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get initialized instance of clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetDataReader(ByVal strWhere As String, _
                ByVal strOrderBy As String, _
                ByVal intRows As Integer) As clsDbReader
    ' intRows is placed into the TOP clause by the private overload of GetSelectString.
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get strongly-typed dataset of clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetDataSet(ByVal strWhere As String, _
                ByVal strOrderBy As String) As System.Data.DataSet
    Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Map a data reader object to an object of type clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <returns>An initialized object of type clsGXAgriStabilityAcresPlanted.</returns>
  ' <param name="rdr">An open data reader.</param>
  ' ************************************************************************************************
  Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityAcresPlanted
    ' Values are read by ordinal, so index n here must be the nth column in GetSelectString. A
    ' mismatch maps values onto the wrong properties.
    Dim obj As clsGXAgriStabilityAcresPlanted

    obj = New clsGXAgriStabilityAcresPlanted
    With obj
      rdr.MapValue(.RowID, 0)
      rdr.MapValue(.AgriStabilityAcresPlantedID, 1)
      rdr.MapValue(.AgriStabilityCommodityID, 2)
      rdr.MapValue(.AccountID, 3)
      rdr.MapValue(.FiscalYearID, 4)
      rdr.MapValue(.Acres, 5)
    End With

    Return obj
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Quick insert of a clsGXAgriStabilityAcresPlanted object.
  ' </summary>
  ' <param name="obj">An initialized clsGXAgriStabilityAcresPlanted object.</param>
  ' <returns>An initialized clsGXAgriStabilityAcresPlanted object, or Nothing.</returns>
  ' ************************************************************************************************
  Public Shared Function QuickInsert(ByRef obj As clsGXAgriStabilityAcresPlanted) As clsGXAgriStabilityAcresPlanted

    ' Validation runs before Insert assigns the GUIDs, so IsValidForInsertUpdateGen sees the IDs
    ' as the caller left them. A rejected object gets no generated IDs and causes no database
    ' call.
    If Not obj.IsValidForInsertUpdateGen Then
      Return Nothing
    End If

    ' Insert record and return number of rows inserted
    If Insert(obj) > 0 Then
      ' The same instance is returned, now carrying any RowID and key generated by Insert.
      Return obj
    Else
      ' Nothing here means Execute reported zero rows; the object may already hold generated IDs.
      Return Nothing
    End If
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Load a hashtable using a data reader.
  ' </summary>
  ' <returns>A Hashtable of objects with the type of generated class.</returns>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetHashTable(ByVal strWhere As String, _
                ByVal strOrderBy As String) As Hashtable
    Dim ht As Hashtable
    Dim obj As clsGXAgriStabilityAcresPlanted
    Dim rdr As clsDbReader

    ' Hashtable.Add throws ArgumentException when GetListKey returns a key already added, so the
    ' key must be unique across the selected rows. An exception in the loop leaves it before
    ' rdr.Close runs.
    ht = New Hashtable
    rdr = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      obj = MapToObject(rdr)
      ht.Add(obj.GetListKey(), obj)
    End While
    rdr.Close()

    Return ht
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Load a collection using a data reader.
  ' </summary>
  ' <returns>An ArrayList of objects with the type of generated class.</returns>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetArrayList(ByVal strWhere As String, _
                ByVal strOrderBy As String) As ArrayList
    Dim al As ArrayList
    Dim obj As clsGXAgriStabilityAcresPlanted
    Dim rdr As clsDbReader

    al = New ArrayList
    rdr = GetDataReader(strWhere, strOrderBy)
    ' Rows are kept in the order the reader returns them, duplicates included.
    While rdr.Read()
      obj = MapToObject(rdr)
      al.Add(obj)
    End While
    rdr.Close()

    Return al
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Load a collection using a data reader.
  ' </summary>
  ' <returns>A generic List(Of clsGXAgriStabilityAcresPlanted).</returns>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetList(ByVal strWhere As String, _
                ByVal strOrderBy As String) As List(Of clsGXAgriStabilityAcresPlanted)
    Dim list As List(Of clsGXAgriStabilityAcresPlanted)
    Dim rdr As clsDbReader

    list = New List(Of clsGXAgriStabilityAcresPlanted)
    ' DeleteWhere, the GetListBy methods and the two FiscalYearID lookups all read through this
    ' method.
    rdr = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      list.Add(MapToObject(rdr))
    End While
    rdr.Close()

    Return list
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Load a generic list of objects.
  ' </summary>
  ' <returns>A generic List of objects with the type of generated class.</returns>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' <param name="intRows">Number of rows to retrieve.</param>
  ' ************************************************************************************************
  Public Shared Function GetTopList(ByVal strWhere As String, _
                ByVal strOrderBy As String, _
                ByVal intRows As Integer) As List(Of clsGXAgriStabilityAcresPlanted)
    Dim list As List(Of clsGXAgriStabilityAcresPlanted)
    Dim rdr As clsDbReader

    list = New List(Of clsGXAgriStabilityAcresPlanted)
    ' intRows only limits the row count. Pass an ORDER BY if the choice of rows matters.
    rdr = GetDataReader(strWhere, strOrderBy, intRows)
    While rdr.Read()
      list.Add(MapToObject(rdr))
    End While
    rdr.Close()

    Return list
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Load a generic list of all objects.
  ' </summary>
  ' <returns>A List of objects of type clsGXAgriStabilityAcresPlanted.</returns>
  ' ************************************************************************************************
  Public Shared Function GetListAll() As List(Of clsGXAgriStabilityAcresPlanted)
    ' With no filter and no ORDER BY, the list holds every row in whatever order the database
    ' returns.
    Return GetList(String.Empty, String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Load a generic dictionary using a data reader.
  ' </summary>
  ' <returns>A generic list of objects with the type of generated class.</returns>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetDictionary(ByVal strWhere As String, _
                ByVal strOrderBy As String) As Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
    Dim dict As Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
    Dim obj As clsGXAgriStabilityAcresPlanted
    Dim rdr As clsDbReader

    dict = New Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
    rdr = GetDataReader(strWhere, strOrderBy)
    While rdr.Read()
      obj = MapToObject(rdr)
      ' Dictionary.Add throws ArgumentException on a repeated GetListKey value, as the Hashtable
      ' version does.
      dict.Add(obj.GetListKey(), obj)
    End While
    rdr.Close()

    Return dict
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Load a generic dictionary of all objects.
  ' </summary>
  ' <returns>A Dictionary of objects of type clsGXAgriStabilityAcresPlanted.</returns>
  ' ************************************************************************************************
  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
    Return GetDictionary(String.Empty, String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get count of all records in the AgriStabilityAcresPlanted table.
  ' </summary>
  ' ************************************************************************************************
  Public Shared Function CountAll() As Integer
    Return Count(String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Given a primary key, return an object of type clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <param name="strAgriStabilityAcresPlantedID">A String.</param>
  ' ************************************************************************************************
  Public Shared Function GetByKey( _
                ByVal strAgriStabilityAcresPlantedID As String) As clsGXAgriStabilityAcresPlanted
    ' obj stays Nothing when the key is empty or no row matches, so callers must test for Nothing.
    Dim obj As clsGXAgriStabilityAcresPlanted = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty

    ' Return nothing if key fields are not provided
    If strAgriStabilityAcresPlantedID = String.Empty Then
      Return Nothing
    End If

    ' [AgriStabilityAcresPlantedID] = 'string'
    strWhere = "[AgriStabilityAcresPlantedID] = " & utlData.DbString(strAgriStabilityAcresPlantedID)

    rdr = GetDataReader(strWhere, String.Empty)
    ' If more than one row carries the key, each pass overwrites obj and the last row read is
    ' returned.
    While rdr.Read()
      obj = MapToObject(rdr)
    End While
    rdr.Close()
    Return obj
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Given the Row ID, return an object of type clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <param name="strRowID">A String.</param>
  ' ************************************************************************************************
  Public Shared Function GetByRowID(strRowID As String) As clsGXAgriStabilityAcresPlanted
    ' There is no empty check here. An unmatched RowID returns Nothing, and several matches return
    ' the last one read.
    Dim obj As clsGXAgriStabilityAcresPlanted = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty

    ' [RowID] = 'string'
    strWhere = "[RowID] = " & utlData.DbString(strRowID)

    rdr = GetDataReader(strWhere, String.Empty)
    While rdr.Read()
      obj = MapToObject(rdr)
    End While
    rdr.Close()
    Return obj
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete from AgriStabilityAcresPlanted table by primary key.
  ' </summary>
  ' ************************************************************************************************
  Private Shared Function DeleteByKey( _
                ByVal strAgriStabilityAcresPlantedID As String) As Integer
    ' Delete record and return number of rows deleted
    Dim intRows As Integer
    ' This method is private. Callers delete through Delete or DeleteWhere, which supply the key
    ' from a given or loaded object.
    Dim strSQL As String

    ' DELETE FROM [AgriStabilityAcresPlanted] WHERE [AgriStabilityAcresPlantedID] = ...
    strSQL = "DELETE FROM [AgriStabilityAcresPlanted] WHERE "
    strSQL = strSQL & "[AgriStabilityAcresPlantedID] = " & utlData.DbString(strAgriStabilityAcresPlantedID)

    ' Execute Delete SQL Statement
    intRows = glbConnections.Connection.Execute(strSQL)

    ' Return number of rows deleted
    Return intRows
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete from AgriStabilityAcresPlanted table by object.
  ' </summary>
  ' ************************************************************************************************
  Public Shared Function Delete(ByRef obj As clsGXAgriStabilityAcresPlanted) As Integer
    ' Only AgriStabilityAcresPlantedID is used; the other fields of obj are ignored. Returns 0
    ' when no row has that key.
    Return DeleteByKey(obj.AgriStabilityAcresPlantedID)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete records from the AgriStabilityAcresPlanted table using a WHERE expression.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    Dim intRows As Integer = 0
    ' GetList reads every matching row and closes its reader before the first DELETE runs, so no
    ' reader is open while rows are removed. Each row is then deleted by its key in its own
    ' statement, and the return value is the sum of those counts. An empty strWhere deletes every
    ' row in the table.
    For Each obj As clsGXAgriStabilityAcresPlanted In GetList(strWhere, String.Empty)
      intRows += Delete(obj)
    Next

    Return intRows
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete all records from the AgriStabilityAcresPlanted table.
  ' </summary>
  ' ************************************************************************************************
  Public Shared Function DeleteAll() As Integer
    ' An empty filter makes GetList return the whole table, so this deletes every row one by one.
    Return DeleteWhere(String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Return number of records in the AgriStabilityAcresPlanted table.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function CountByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Integer
    ' The foreign key is formatted with DbStringFK, matching how Insert and Update write this
    ' column.
    Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", _
                                           "[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic list of clsGXAgriStabilityAcresPlanted objects.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetListByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As List(Of clsGXAgriStabilityAcresPlanted)
    Return GetList("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic dictionary of clsGXAgriStabilityAcresPlanted objects.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetDictionaryByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
    Return GetDictionary("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete records from the AgriStabilityAcresPlanted table by a AgriStabilityCommodity foreign key.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function DeleteByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Integer
    ' Goes through DeleteWhere, so matching rows are loaded first and removed one at a time by
    ' their own key.
    Return DeleteWhere("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Return number of records in the AgriStabilityAcresPlanted table.
  ' </summary>
  ' <param name="strAccountID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", _
                                           "[AccountID] = " & utlData.DbStringFK(strAccountID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic list of clsGXAgriStabilityAcresPlanted objects.
  ' </summary>
  ' <param name="strAccountID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXAgriStabilityAcresPlanted)
    Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic dictionary of clsGXAgriStabilityAcresPlanted objects.
  ' </summary>
  ' <param name="strAccountID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
    Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete records from the AgriStabilityAcresPlanted table by a Account foreign key.
  ' </summary>
  ' <param name="strAccountID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
    ' Removes every row for the account across all commodities and fiscal years, one statement per
    ' row.
    Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Return number of records in the AgriStabilityAcresPlanted table.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityAcresPlanted]", _
                                           "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic list of clsGXAgriStabilityAcresPlanted objects.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As List(Of clsGXAgriStabilityAcresPlanted)
    Return GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic dictionary of clsGXAgriStabilityAcresPlanted objects.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Dictionary(Of String, clsGXAgriStabilityAcresPlanted)
    Return GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete records from the AgriStabilityAcresPlanted table by a FiscalYear foreign key.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    ' Removes every row for the fiscal year across all accounts and commodities, one statement per
    ' row.
    Return DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

#End Region ' Standard Select, Insert, Update, Delete Methods Generated

#Region "Static Load Methods Generated"

  ' ************************************************************************************************
  ' <summary>
  ' Given a AccountID key, return an object of type clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <param name="strAccountID">A String.</param>
  ' <param name="strFiscalYearID">A String.</param>
  ' ************************************************************************************************
  Public Shared Function GetByAccountIDFiscalYearID(strAccountID As String, strFiscalYearID As String) As clsGXAgriStabilityAcresPlanted
    ' No unique rule on AccountID and FiscalYearID appears in this class, and each row also has a
    ' commodity, so several rows can match. Only the first one read is returned.
    Dim objs As List(Of clsGXAgriStabilityAcresPlanted)
    Dim strWhere As String

    strWhere = "[AccountID] = " & utlData.DbStringFK(strAccountID) & " AND [FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID)
    objs = GetList(strWhere, String.Empty)
    ' No match returns Nothing rather than an empty object.
    If objs.Count = 0 Then
      Return Nothing
    End If

    ' Without an ORDER BY, which of several matching rows comes first is not fixed.
    Return objs(0)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Given a AgriStabilityCommodityID key, return an object of type clsGXAgriStabilityAcresPlanted.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String.</param>
  ' <param name="strFiscalYearID">A String.</param>
  ' ************************************************************************************************
  Public Shared Function GetByAgriStabilityCommodityIDFiscalYearID(strAgriStabilityCommodityID As String, strFiscalYearID As String) As clsGXAgriStabilityAcresPlanted
    ' The same rule applies here: several accounts can share a commodity and fiscal year, and only
    ' the first row read is returned.
    Dim objs As List(Of clsGXAgriStabilityAcresPlanted)
    Dim strWhere As String

    strWhere = "[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID) & " AND [FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID)
    objs = GetList(strWhere, String.Empty)
    If objs.Count = 0 Then
      Return Nothing
    End If

    Return objs(0)
  End Function

#End Region ' Static Load Methods Generated


End Class


End Namespace
