Option Explicit On
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Namespace AEDB
''' <summary>
''' Shared data-access methods for the AgriStabilityAcresUnharvested table. A row is identified by
''' the pair AgriStabilityCommodityID and FiscalYearID. There is no separate ID column and no
''' account, and RowID is generated on insert.
''' </summary>
Friend Class prvGXAgriStabilityAcresUnharvested

#Region "Standard Select, Insert, Update, Delete Methods Generated"

  ' ************************************************************************************************
  ' <summary>
  ' Insert a record into the AgriStabilityAcresUnharvested table using a clsGXAgriStabilityAcresUnharvested object.
  ' </summary>
  ' <param name="obj">An initialized clsGXAgriStabilityAcresUnharvested object.</param>
  ' ************************************************************************************************
  Public Shared Function Insert(ByRef obj As clsGXAgriStabilityAcresUnharvested) As Integer
    ' Insert record and return number of rows inserted
    Dim intRows As Integer
    ' Only RowID is generated. Both key columns must be set by the caller, because Insert does not
    ' check them; QuickInsert validates first.
    Dim strSQL As String

    ' Assign Guid for RowID
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()

    ' INSERT INTO [AgriStabilityAcresUnharvested] ([AgriStabilityCommodityID], [FiscalYearID], [Acres]) VALUES (...)
    strSQL = "INSERT INTO [AgriStabilityAcresUnharvested] ("
    ' Column names and values are matched by position; keep both lists in the same order.
    strSQL = strSQL & "[RowID],"
    strSQL = strSQL & "[AgriStabilityCommodityID],"
    strSQL = strSQL & "[FiscalYearID],"
    strSQL = strSQL & "[Acres]) VALUES ("
    strSQL = strSQL & utlData.DbString(obj.RowID) & ","
    strSQL = strSQL & utlData.DbStringFK(obj.AgriStabilityCommodityID) & ","
    strSQL = strSQL & utlData.DbStringFK(obj.FiscalYearID) & ","
    strSQL = strSQL & utlData.DbString(obj.Acres) & ");"

    ' Execute Insert SQL statement
    intRows = glbConnections.Connection.Execute(strSQL)

    ' Return number of rows inserted
    Return intRows
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Update a record in the AgriStabilityAcresUnharvested table using a clsGXAgriStabilityAcresUnharvested object.
  ' </summary>
  ' <param name="obj">An initialized clsGXAgriStabilityAcresUnharvested object.</param>
  ' ************************************************************************************************
  Public Shared Function Update(ByRef obj As clsGXAgriStabilityAcresUnharvested) As Integer
    ' Update record and return number of rows updated
    Dim intRows As Integer
    ' Only Acres is written. AgriStabilityCommodityID and FiscalYearID form the WHERE clause, so
    ' changing either on obj makes Update look for a different row rather than move this one.
    ' Moving a record takes Delete then Insert.
    Dim strSQL As String

    ' UPDATE [AgriStabilityAcresUnharvested] SET [Acres] = ... WHERE [AgriStabilityCommodityID] = ... AND [FiscalYearID] = ...
    strSQL = "UPDATE [AgriStabilityAcresUnharvested] SET "
    ' Acres has no trailing comma, and GetPkWhereClause begins with a space, so the two join as
    ' "... = value WHERE ...".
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
    ' The TOP form is derived from the plain SELECT, so both overloads always share the same
    ' columns, WHERE and ORDER BY.
    Dim strSQL As String

    strSQL = GetSelectString(strWhere, strOrderBy)

    ' Mid(strSQL, 8) removes the 7-character "SELECT " prefix and keeps the text from the column
    ' list on, then "SELECT TOP(n) " is put in front. Without an ORDER BY, the rows inside the
    ' limit are not fixed.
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

    ' This prefix must stay exactly "SELECT " with one space, since the TOP overload cuts at
    ' character 8.
    strSQL = "SELECT "
    ' This column order fixes the ordinals 0 to 3 used in MapToObject.
    strSQL &= "[RowID], [AgriStabilityCommodityID], [FiscalYearID], [Acres] "
    strSQL &= "FROM [AgriStabilityAcresUnharvested]"

    ' Nothing and an empty string both have length 0, so either one leaves out the WHERE clause
    ' and selects every row.
    If Len(strWhere) > 0 Then
      ' strWhere is used as raw SQL text; literals in it must already be formatted.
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
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function Exists(strAgriStabilityCommodityID As String, strFiscalYearID As String) As Boolean
    ' Both key parts are compared, so a match needs the same commodity in the same fiscal year.
    ' There is no empty check; the count runs for any input.
    Dim strWhere As String = String.Empty

    ' Get count based on WHERE clause
    strWhere = "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID) & " AND "
    strWhere &= "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)

    ' True for one matching row or more.
    Return (Count(strWhere) > 0)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Return number of records in the AgriStabilityAcresUnharvested table.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return glbConnections.Connection.Count("[AgriStabilityAcresUnharvested]", strWhere)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get WHERE clause that identifies Primary Key.
  ' </summary>
  ' ************************************************************************************************
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityAcresUnharvested) As String
    ' Both key columns must match. With only one, Update and DeleteByKey would touch every fiscal
    ' year of a commodity, or every commodity of a year.
    Dim strWhere As String

    ' The leading space lets Update append this clause right after the Acres value.
    strWhere = " WHERE "
    strWhere = strWhere & "[AgriStabilityCommodityID] = " & utlData.DbString(obj.AgriStabilityCommodityID) & " AND "
    strWhere = strWhere & "[FiscalYearID] = " & utlData.DbString(obj.FiscalYearID)

    Return strWhere
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get initialized instance of clsGXAgriStabilityAcresUnharvested.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetDataReader(ByVal strWhere As String, _
                ByVal strOrderBy As String) As clsDbReader
    ' The caller owns the returned reader and must close it. The loaders in this class close it
    ' after their read loop.
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get initialized instance of clsGXAgriStabilityAcresUnharvested.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetDataReader(ByVal strWhere As String, _
                ByVal strOrderBy As String, _
                ByVal intRows As Integer) As clsDbReader
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get strongly-typed dataset of clsGXAgriStabilityAcresUnharvested.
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
  ' Map a data reader object to an object of type clsGXAgriStabilityAcresUnharvested.
  ' </summary>
  ' <returns>An initialized object of type clsGXAgriStabilityAcresUnharvested.</returns>
  ' <param name="rdr">An open data reader.</param>
  ' ************************************************************************************************
  Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityAcresUnharvested
    ' Values are read by ordinal, so index n must be the nth column in GetSelectString.
    Dim obj As clsGXAgriStabilityAcresUnharvested

    obj = New clsGXAgriStabilityAcresUnharvested
    With obj
      rdr.MapValue(.RowID, 0)
      rdr.MapValue(.AgriStabilityCommodityID, 1)
      rdr.MapValue(.FiscalYearID, 2)
      rdr.MapValue(.Acres, 3)
    End With

    Return obj
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Quick insert of a clsGXAgriStabilityAcresUnharvested object.
  ' </summary>
  ' <param name="obj">An initialized clsGXAgriStabilityAcresUnharvested object.</param>
  ' <returns>An initialized clsGXAgriStabilityAcresUnharvested object, or Nothing.</returns>
  ' ************************************************************************************************
  Public Shared Function QuickInsert(ByRef obj As clsGXAgriStabilityAcresUnharvested) As clsGXAgriStabilityAcresUnharvested

    ' Validation runs before Insert assigns RowID, so a rejected object gets no RowID and causes
    ' no database call.
    If Not obj.IsValidForInsertUpdateGen Then
      Return Nothing
    End If

    ' Insert record and return number of rows inserted
    If Insert(obj) > 0 Then
      ' The same instance is returned, now carrying the RowID from Insert.
      Return obj
    Else
      ' Nothing here means Execute reported zero rows; obj may already hold a generated RowID.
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
    Dim obj As clsGXAgriStabilityAcresUnharvested
    Dim rdr As clsDbReader

    ht = New Hashtable
    ' Hashtable.Add throws ArgumentException on a repeated GetListKey value. An exception in the
    ' loop leaves it before rdr.Close runs.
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
    Dim obj As clsGXAgriStabilityAcresUnharvested
    Dim rdr As clsDbReader

    al = New ArrayList
    rdr = GetDataReader(strWhere, strOrderBy)
    ' Rows stay in reader order, duplicates included.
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
  ' <returns>A generic List(Of clsGXAgriStabilityAcresUnharvested).</returns>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' <param name="strOrderBy">A valid SQL ORDER BY expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function GetList(ByVal strWhere As String, _
                ByVal strOrderBy As String) As List(Of clsGXAgriStabilityAcresUnharvested)
    Dim list As List(Of clsGXAgriStabilityAcresUnharvested)
    Dim rdr As clsDbReader

    list = New List(Of clsGXAgriStabilityAcresUnharvested)
    ' DeleteWhere and the GetListBy methods read through this method.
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
                ByVal intRows As Integer) As List(Of clsGXAgriStabilityAcresUnharvested)
    Dim list As List(Of clsGXAgriStabilityAcresUnharvested)
    Dim rdr As clsDbReader

    list = New List(Of clsGXAgriStabilityAcresUnharvested)
    ' intRows only limits the count. Add an ORDER BY if the choice of rows matters.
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
  ' <returns>A List of objects of type clsGXAgriStabilityAcresUnharvested.</returns>
  ' ************************************************************************************************
  Public Shared Function GetListAll() As List(Of clsGXAgriStabilityAcresUnharvested)
    ' With no filter and no ORDER BY, the list holds every row in database order.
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
                ByVal strOrderBy As String) As Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)
    Dim dict As Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)
    Dim obj As clsGXAgriStabilityAcresUnharvested
    Dim rdr As clsDbReader

    dict = New Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)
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
  ' <returns>A Dictionary of objects of type clsGXAgriStabilityAcresUnharvested.</returns>
  ' ************************************************************************************************
  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)
    Return GetDictionary(String.Empty, String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Get count of all records in the AgriStabilityAcresUnharvested table.
  ' </summary>
  ' ************************************************************************************************
  Public Shared Function CountAll() As Integer
    Return Count(String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Given some primary key, return an object of type clsGXAgriStabilityAcresUnharvested.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String.</param>
  ' <param name="strFiscalYearID">A String.</param>
  ' ************************************************************************************************
  Public Shared Function GetByKey( _
                ByVal strAgriStabilityCommodityID As String, _
                ByVal strFiscalYearID As String) As clsGXAgriStabilityAcresUnharvested
    ' obj stays Nothing when either key part is empty or no row matches.
    Dim obj As clsGXAgriStabilityAcresUnharvested = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty

    ' Return nothing if key fields are not provided
    If strAgriStabilityCommodityID = String.Empty Then
      Return Nothing
    End If

    ' Both parts are required. A commodity without a fiscal year, or the reverse, does not
    ' identify one row.
    If strFiscalYearID = String.Empty Then
      Return Nothing
    End If

    ' [AgriStabilityCommodityID] = 'string' AND [FiscalYearID] = 'string'
    strWhere = "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID) & " AND "
    strWhere = strWhere & "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)

    rdr = GetDataReader(strWhere, String.Empty)
    ' If several rows match, each pass overwrites obj and the last row read is returned.
    While rdr.Read()
      obj = MapToObject(rdr)
    End While
    rdr.Close()
    Return obj
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Given the Row ID, return an object of type clsGXAgriStabilityAcresUnharvested.
  ' </summary>
  ' <param name="strRowID">A String.</param>
  ' ************************************************************************************************
  Public Shared Function GetByRowID(strRowID As String) As clsGXAgriStabilityAcresUnharvested
    ' There is no empty check here. An unmatched RowID returns Nothing, and several matches return
    ' the last one read.
    Dim obj As clsGXAgriStabilityAcresUnharvested = Nothing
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
  ' Delete from AgriStabilityAcresUnharvested table by primary key.
  ' </summary>
  ' ************************************************************************************************
  Private Shared Function DeleteByKey( _
                ByVal strAgriStabilityCommodityID As String, _
                ByVal strFiscalYearID As String) As Integer
    ' Delete record and return number of rows deleted
    Dim intRows As Integer
    ' This method is private. It is reached through Delete and DeleteWhere, with both key parts
    ' taken from an object.
    Dim strSQL As String

    ' DELETE FROM [AgriStabilityAcresUnharvested] WHERE [AgriStabilityCommodityID] = ... AND [FiscalYearID] = ...
    strSQL = "DELETE FROM [AgriStabilityAcresUnharvested] WHERE "
    ' Both parts must match, so this removes one commodity's row for one fiscal year, as long as
    ' the pair is unique.
    strSQL = strSQL & "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID) & " AND "
    strSQL = strSQL & "[FiscalYearID] = " & utlData.DbString(strFiscalYearID)

    ' Execute Delete SQL Statement
    intRows = glbConnections.Connection.Execute(strSQL)

    ' Return number of rows deleted
    Return intRows
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete from AgriStabilityAcresUnharvested table by object.
  ' </summary>
  ' ************************************************************************************************
  Public Shared Function Delete(ByRef obj As clsGXAgriStabilityAcresUnharvested) As Integer
    ' Only the two key fields are used; Acres and RowID on obj are ignored. Returns 0 when no row
    ' has that pair.
    Return DeleteByKey(obj.AgriStabilityCommodityID, obj.FiscalYearID)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete records from the AgriStabilityAcresUnharvested table using a WHERE expression.
  ' </summary>
  ' <param name="strWhere">A valid SQL WHERE expression, or String.Empty.</param>
  ' ************************************************************************************************
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    ' GetList reads all matching rows and closes its reader before any DELETE runs. Each row is
    ' then deleted by its key pair, and the return value is the sum of those counts.
    Dim intRows As Integer = 0
    For Each obj As clsGXAgriStabilityAcresUnharvested In GetList(strWhere, String.Empty)
      intRows += Delete(obj)
    Next

    Return intRows
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete all records from the AgriStabilityAcresUnharvested table.
  ' </summary>
  ' ************************************************************************************************
  Public Shared Function DeleteAll() As Integer
    ' An empty filter loads the whole table, so every row is deleted one statement at a time.
    Return DeleteWhere(String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Return number of records in the AgriStabilityAcresUnharvested table.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function CountByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Integer
    ' The filter uses DbStringFK, matching how Insert writes this column.
    Return glbConnections.Connection.Count("[AgriStabilityAcresUnharvested]", _
                                           "[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic list of clsGXAgriStabilityAcresUnharvested objects.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetListByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As List(Of clsGXAgriStabilityAcresUnharvested)
    Return GetList("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic dictionary of clsGXAgriStabilityAcresUnharvested objects.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetDictionaryByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)
    Return GetDictionary("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete records from the AgriStabilityAcresUnharvested table by a AgriStabilityCommodity foreign key.
  ' </summary>
  ' <param name="strAgriStabilityCommodityID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function DeleteByAgriStabilityCommodityID(ByVal strAgriStabilityCommodityID As String) As Integer
    ' Goes through DeleteWhere, so every fiscal year's row for the commodity is loaded and removed
    ' by its key pair.
    Return DeleteWhere("[AgriStabilityCommodityID] = " & utlData.DbStringFK(strAgriStabilityCommodityID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Return number of records in the AgriStabilityAcresUnharvested table.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function CountByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    ' The filter uses DbStringFK, matching how Insert writes this column.
    Return glbConnections.Connection.Count("[AgriStabilityAcresUnharvested]", _
                                           "[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic list of clsGXAgriStabilityAcresUnharvested objects.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetListByFiscalYearID(ByVal strFiscalYearID As String) As List(Of clsGXAgriStabilityAcresUnharvested)
    Return GetList("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Gets a generic dictionary of clsGXAgriStabilityAcresUnharvested objects.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function GetDictionaryByFiscalYearID(ByVal strFiscalYearID As String) As Dictionary(Of String, clsGXAgriStabilityAcresUnharvested)
    Return GetDictionary("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID), String.Empty)
  End Function

  ' ************************************************************************************************
  ' <summary>
  ' Delete records from the AgriStabilityAcresUnharvested table by a FiscalYear foreign key.
  ' </summary>
  ' <param name="strFiscalYearID">A String value.</param>
  ' ************************************************************************************************
  Public Shared Function DeleteByFiscalYearID(ByVal strFiscalYearID As String) As Integer
    ' Removes every commodity's row for the fiscal year, one statement per row.
    Return DeleteWhere("[FiscalYearID] = " & utlData.DbStringFK(strFiscalYearID))
  End Function

#End Region ' Standard Select, Insert, Update, Delete Methods Generated

  ' ************************************************************************************************
  ' <summary>
  ' Sum the value in the Acres column.
  ' </summary>
  ' ************************************************************************************************
  Public Shared Function GetSumAcres() As Decimal
    ' The sum covers the whole table, every commodity and fiscal year, with no filter; rows of
    ' 12.5 and 7.5 acres give 20. In SQL, SUM over no rows, or over only NULL Acres, yields NULL
    ' rather than 0, and the Decimal returned then depends on GetItemDecimal.
    Dim oValue As Decimal = glbConnections.Connection.GetItemDecimal("SELECT SUM(Acres) FROM AgriStabilityAcresUnharvested")
    Return oValue
  End Function

End Class


End Namespace
