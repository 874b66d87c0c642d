' Reads and writes rows of the AgriStabilityCommodities table by building SQL text and running it
' through glbConnections.Connection, and maps each result row onto a clsGXAgriStabilityCommodities
' object. The lookup and list methods all funnel through GetSelectString, then GetDataReader, then
' MapToObject, so the column order written in GetSelectString must match the ordinals used in
' MapToObject. Writes go through Insert, Update and DeleteByKey; Update and DeleteByKey find their
' row by AgriStabilityCommodityID. Every value placed into SQL is first passed through
' utlData.DbString. GetStaticList does not touch the database; it picks a loader by province code
' and commodity type number and fills a fresh list with it.
Namespace AEDB
Partial Friend Class prvGXAgriStabilityCommodities

  '***********************************************************************************************
  ' Insert
  ' Accepts: ByRef obj As clsGXAgriStabilityCommodities
  ' Returns: Integer - The RC from the Execute call
  '***********************************************************************************************
  Public Shared Function Insert(ByRef obj As clsGXAgriStabilityCommodities) As Integer

    ' Fills in any missing keys on the object, then issues one INSERT covering all five columns.
    ' The caller's object carries the generated keys afterward, so it can be used for a later
    ' Update or Delete without being read back.
    Dim intRC As Integer
    Dim strSQL As String

    ' Set the Primary Key
    If obj.RowID = String.Empty Then obj.RowID = glbConnections.Connection.GetGuid()
    ' Each key is checked on its own, so an object that already has one key keeps it and only the
    ' empty one is given a new value from GetGuid.
    If obj.AgriStabilityCommodityID = String.Empty Then obj.AgriStabilityCommodityID = glbConnections.Connection.GetGuid()

    ' The column list and the VALUES list are built in the same order, RowID,
    ' AgriStabilityCommodityID, CommodityType, Description, AgriStabilityCode, so a new column
    ' must be added at the same position in both.
    strSQL = "INSERT INTO [AgriStabilityCommodities] ("
    strSQL = strSQL & "[RowID],"
    strSQL = strSQL & "[AgriStabilityCommodityID],"
    strSQL = strSQL & "[CommodityType],"
    strSQL = strSQL & "[Description],"
    strSQL = strSQL & "[AgriStabilityCode]) VALUES ("
    strSQL = strSQL & utlData.DbString(obj.RowID) & ","
    strSQL = strSQL & utlData.DbString(obj.AgriStabilityCommodityID) & ","
    strSQL = strSQL & utlData.DbString(obj.CommodityType) & ","
    strSQL = strSQL & utlData.DbString(obj.Description) & ","
    strSQL = strSQL & utlData.DbString(obj.AgriStabilityCode) & ");"

    ' Whatever Execute returns is passed back unchanged; QuickInsert treats a value above zero as
    ' a successful insert.
    intRC = glbConnections.Connection.Execute(strSQL)

    Return intRC

  End Function

  '***********************************************************************************************
  ' Update
  ' Accepts: ByRef obj As clsGXAgriStabilityCommodities
  ' Returns: Integer - The RC from the Execute call
  '***********************************************************************************************
  Public Shared Function Update(ByRef obj As clsGXAgriStabilityCommodities) As Integer

    ' Rewrites the three data columns of the row whose AgriStabilityCommodityID matches the
    ' object. RowID and the ID itself are never changed here, so changing an object's ID before
    ' calling this targets a different row rather than renaming this one.
    Dim intRC As Integer
    Dim strSQL As String

    strSQL = "UPDATE [AgriStabilityCommodities] SET "
    strSQL = strSQL & "[CommodityType] = " & utlData.DbString(obj.CommodityType) & ","
    strSQL = strSQL & "[Description] = " & utlData.DbString(obj.Description) & ","
    strSQL = strSQL & "[AgriStabilityCode] = " & utlData.DbString(obj.AgriStabilityCode)
    ' GetPkWhereClause supplies its own leading " WHERE ", which is why nothing is added between
    ' the last SET value and this call.
    strSQL = strSQL & GetPkWhereClause(obj)

    intRC = glbConnections.Connection.Execute(strSQL)

    Return intRC

  End Function
  '**********************************************************************************************
  ' GetSelectString
  ' Returns: The formatted SELECT string
  '**********************************************************************************************
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

    ' Builds the plain SELECT first, then swaps its leading "SELECT " (seven characters, hence
    ' Substring(7)) for a TOP clause. For intRows 5, "SELECT [RowID], ..." becomes "SELECT TOP("
    ' plus DbString of 5 plus ") [RowID], ...", and any WHERE and ORDER BY are kept as they were.
    Dim strSQL As String

    strSQL = GetSelectString(strWhere, strOrderBy)

    ' Replace the opening portion of select statement with SELECT TOP.
    strSQL = "SELECT TOP(" & utlData.DbString(intRows) & ") " & strSQL.Substring(7)

    ' This relies on the base string always starting with exactly "SELECT "; changing that prefix
    ' in the other overload would cut the wrong number of characters here.
    Return strSQL

  End Function
  '***********************************************************************************************
  ' GetSelectString
  '***********************************************************************************************
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

    ' Builds the query used by every reader, list, dictionary and data set method in this class.
    Dim strSQL As String

    strSQL = "SELECT "
    ' The column positions here, 0 through 4, are the ordinals MapToObject reads, so reordering or
    ' inserting columns requires the same change there.
    strSQL = strSQL & "[RowID], [AgriStabilityCommodityID], [CommodityType], [Description], [AgriStabilityCode] "
    strSQL = strSQL & "FROM [AgriStabilityCommodities]"

    ' An empty strWhere or strOrderBy leaves that clause out, so GetSelectString("", "") returns
    ' every row in whatever order the database gives.
    If Len(strWhere) > 0 Then strSQL = strSQL & " WHERE " & strWhere
    If Len(strOrderBy) > 0 Then strSQL = strSQL & " ORDER BY " & strOrderBy

    Return strSQL

  End Function
  '***********************************************************************************************
  ' Exists
  ' Accepts: strAgriStabilityCommodityID
  ' Returns: A boolean if the row exists in the DB
  '***********************************************************************************************
  Public Shared Function Exists(ByVal strAgriStabilityCommodityID As String) As Boolean
    Dim strWhere As String = String.Empty

    ' The ID is the only condition, so the result reflects whether at least one row holds this ID
    ' according to Count.
    strWhere = "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID)
    Return Count(strWhere) > 0
  End Function
  '***********************************************************************************************
  ' Count
  ' Accepts: strWhere - A where clause to use
  ' Returns: The number of matching rows in the DB
  '***********************************************************************************************
  Public Shared Function Count(ByVal strWhere As String) As Integer
    ' The table name and the where text go to the connection's own Count; an empty strWhere is how
    ' CountAll counts every row.
    Return glbConnections.Connection.Count("[AgriStabilityCommodities]", strWhere)
  End Function

  '***********************************************************************************************
  ' GetPKWhereClause
  ' Accepts: ByRef obj As clsGXAgriStabilityCommodities
  ' Returns: The where clause for the PK fields
  '***********************************************************************************************
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXAgriStabilityCommodities) As String

    ' Used by Update to pick the row by AgriStabilityCommodityID alone; RowID is not part of the
    ' condition.
    Dim strWhere As String

    strWhere = " WHERE "
    ' The returned text starts with a space, so it can be appended straight onto the end of a
    ' statement.
    strWhere = strWhere & "[AgriStabilityCommodityID] = " & utlData.DbString(obj.AgriStabilityCommodityID)

    Return strWhere

  End Function
  '**********************************************************************************************
  ' GetDataReader
  '**********************************************************************************************
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    ' The reader comes back open; each caller in this class closes it once it has read all rows.
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function
  '**********************************************************************************************
  ' GetDataReader
  ' Returns: A data reader object 
  '**********************************************************************************************
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
    ' Same as the two-argument overload, but limited to the first intRows rows through the TOP
    ' variant of GetSelectString.
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function
  '**********************************************************************************************
  ' GetDataSet
  ' Returns: A data set object 
  '**********************************************************************************************
  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As Data.DataSet
    ' Runs the same SELECT as GetDataReader but returns the whole result as a DataSet, so there is
    ' no reader for the caller to close.
    Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

  '**********************************************************************************************
  ' MapToObject
  '**********************************************************************************************
  Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXAgriStabilityCommodities

    ' Creates a new object for the row the reader is on; the caller must already have called Read
    ' and got True.
    Dim obj As clsGXAgriStabilityCommodities = New clsGXAgriStabilityCommodities

    ' Each property is filled from the column at the given ordinal, which depends on the column
    ' order in GetSelectString.
    rdr.MapValue(obj.RowID, 0)
    rdr.MapValue(obj.AgriStabilityCommodityID, 1)
    rdr.MapValue(obj.CommodityType, 2)
    rdr.MapValue(obj.Description, 3)
    rdr.MapValue(obj.AgriStabilityCode, 4)

    Return obj

  End Function
  '***********************************************************************************************
  ' QuickInsert
  ' Accepts: ByRef obj As clsGXAgriStabilityCommodities
  ' Returns: The inserted object, or Nothing if it is not valid or was not inserted
  '***********************************************************************************************
  Public Shared Function QuickInsert(ByRef obj As clsGXAgriStabilityCommodities) As clsGXAgriStabilityCommodities

    ' An object that fails IsValidForInsertUpdateGen is never sent to the database, and the caller
    ' gets Nothing as if the insert had failed.
    If obj.IsValidForInsertUpdateGen = False Then Return Nothing

    ' On success the same object is returned, now carrying any keys Insert generated.
    If Insert(obj) > 0 Then Return obj

    Return Nothing

  End Function
  '***********************************************************************************************
  ' GetHashTable
  '***********************************************************************************************
  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

    ' Keys each object by its GetListKey value.
    Dim hshRecords As New Hashtable

    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Try
      Do While rdr.Read()
        Dim obj As clsGXAgriStabilityCommodities = MapToObject(rdr)
        ' Hashtable.Add throws if two rows give the same key; the Finally block still closes the
        ' reader when that happens.
        hshRecords.Add(obj.GetListKey, obj)
      Loop
    Finally
      ' Runs whether the loop completes or throws, so the reader is closed either way.
      rdr.Close()
    End Try

    Return hshRecords

  End Function

  '***********************************************************************************************
  ' GetArrayList
  '***********************************************************************************************
  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

    ' Returns the rows as an untyped ArrayList in query order; GetByTypeDescriptionAndCode reads
    ' its first element.
    Dim arr As New ArrayList

    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      Dim obj As clsGXAgriStabilityCommodities = MapToObject(rdr)
      arr.Add(obj)
    Loop

    ' Reached only after the loop has read every row.
    rdr.Close()

    Return arr

  End Function
  '***********************************************************************************************
  ' GetList
  '***********************************************************************************************
  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXAgriStabilityCommodities)

    ' Typed list of every matching row in query order; DeleteWhere and the GetListBy methods all
    ' build on this.
    Dim lst As New List(Of clsGXAgriStabilityCommodities)

    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      Dim obj As clsGXAgriStabilityCommodities = MapToObject(rdr)
      lst.Add(obj)
    Loop

    rdr.Close()

    Return lst

  End Function
  '***********************************************************************************************
  ' GetTopList
  '***********************************************************************************************
  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXAgriStabilityCommodities)

    ' Same as GetList but capped at intRows rows through the TOP form of the SELECT, so strOrderBy
    ' decides which rows are kept.
    Dim lst As New List(Of clsGXAgriStabilityCommodities)

    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read()
      Dim obj As clsGXAgriStabilityCommodities = MapToObject(rdr)
      lst.Add(obj)
    Loop

    rdr.Close()

    Return lst

  End Function
  '***********************************************************************************************
  ' GetListAll
  '***********************************************************************************************
  Public Shared Function GetListAll() As List(Of clsGXAgriStabilityCommodities)

    ' No filter, sorted by Description.
    Return GetList("", "[Description]")

  End Function
  '***********************************************************************************************
  ' GetDictionary
  '***********************************************************************************************
  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXAgriStabilityCommodities)

    ' Keyed by GetListKey; Dictionary.Add throws on a repeated key, and the Finally block closes
    ' the reader in that case too.
    Dim dic As New Dictionary(Of String, clsGXAgriStabilityCommodities)

    Dim rdr As clsDbReader = GetDataReader(strWhere, strOrderBy)
    Try
      Do While rdr.Read()
        Dim obj As clsGXAgriStabilityCommodities = MapToObject(rdr)
        dic.Add(obj.GetListKey, obj)
      Loop
    Finally
      rdr.Close()
    End Try

    Return dic

  End Function
  '***********************************************************************************************
  ' GetDictionaryAll
  '***********************************************************************************************
  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXAgriStabilityCommodities)

    ' Every row, keyed by GetListKey and read in Description order.
    Return GetDictionary("", "[Description]")

  End Function
  '***********************************************************************************************
  ' CountAll
  '***********************************************************************************************
  Public Shared Function CountAll() As Integer
    ' An empty where clause counts every row in the table.
    Return Count("")
  End Function
  '**********************************************************************************************
  ' GetByKey
  '**********************************************************************************************
  Public Shared Function GetByKey(ByVal strAgriStabilityCommodityID As String) As clsGXAgriStabilityCommodities
    ' Looks up a single object by AgriStabilityCommodityID and returns Nothing when no row
    ' matches.
    Dim obj As clsGXAgriStabilityCommodities = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty

    ' An empty ID returns Nothing at once without querying.
    If strAgriStabilityCommodityID = String.Empty Then Return Nothing
    strWhere = "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID)
    rdr = GetDataReader(strWhere, "")
    ' Each row read overwrites obj, so if more than one row matched, the last one read is
    ' returned.
    Do While rdr.Read()
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function
  '**********************************************************************************************
  ' GetByRowID
  '**********************************************************************************************
  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXAgriStabilityCommodities
    ' Same pattern as GetByKey but matched on RowID, and with no early return for an empty value;
    ' the query runs with whatever DbString makes of it.
    Dim obj As clsGXAgriStabilityCommodities = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty

    ' When several rows share the RowID, the last one read is the one returned.
    strWhere = "[RowID] = " & utlData.DbString(strRowID)
    rdr = GetDataReader(strWhere, "")
    Do While rdr.Read()
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function


  '**********************************************************************************************
  ' DeleteByKey
  '**********************************************************************************************
  Private Shared Function DeleteByKey(ByVal strAgriStabilityCommodityID As String) As Integer
    ' Deletes every row holding the given AgriStabilityCommodityID and returns Execute's result;
    ' only Delete calls it from this class.
    Dim strSQL As String
    Dim intRC As Integer
    strSQL = "DELETE FROM [AgriStabilityCommodities] WHERE "
    strSQL = strSQL & "[AgriStabilityCommodityID] = " & utlData.DbString(strAgriStabilityCommodityID)
    intRC = glbConnections.Connection.Execute(strSQL)
    Return intRC
  End Function
  '*****************************************************************************************************
  ' Delete
  ' Accepts: By ref object
  ' Returns: Integer - The RC from the delete
  '******************************************************************************************************
  Public Shared Function Delete(ByRef obj As clsGXAgriStabilityCommodities) As Integer
    Dim intRC As Integer
    ' Only the object's AgriStabilityCommodityID is used; its other properties play no part in
    ' which row is removed.
    intRC = DeleteByKey(obj.AgriStabilityCommodityID)
    Return intRC
  End Function
  '**********************************************************************************************
  ' DeleteWhere
  ' Accepts: String containing where clause to use
  ' Returns: Int - number of rows deleted
  '**********************************************************************************************
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    Dim intRC As Integer
    ' Loads the matching rows first, then deletes each one by its ID and adds up the return codes.
    ' An empty strWhere matches every row, which is how DeleteAll works.
    For Each obj As clsGXAgriStabilityCommodities In GetList(strWhere, "")
      intRC += Delete(obj)
    Next
    Return intRC
  End Function
  '**********************************************************************************************
  ' DeleteAll
  '**********************************************************************************************
  Public Shared Function DeleteAll() As Integer
    ' Goes through DeleteWhere, so rows are removed one at a time by ID rather than in a single
    ' statement.
    Return DeleteWhere("")
  End Function
  '**********************************************************************************************
  ' GetByCommodityTypeDescriptionAgriStabilityCode
  '**********************************************************************************************
  Public Shared Function GetByCommodityTypeDescriptionAgriStabilityCode(ByVal intCommodityType As Int32, ByVal strDescription As String, ByVal strAgriStabilityCode As String) As clsGXAgriStabilityCommodities
    ' Matches on all three data columns together; if several rows match, the loop keeps the last
    ' one read, and if none match it returns Nothing.
    Dim obj As clsGXAgriStabilityCommodities = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty

    ' The integer type goes through DbString like the string values, and the three conditions are
    ' joined with AND.
    strWhere = "[CommodityType] = " & utlData.DbString(intCommodityType) & " AND "
    strWhere = strWhere & "[Description] = " & utlData.DbString(strDescription) & " AND "
    strWhere = strWhere & "[AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode)
    rdr = GetDataReader(strWhere, "")
    Do While rdr.Read()
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

  Public Shared Function GetByTypeDescriptionAndCode(ByVal intCommodityType As Int32, ByVal strDescription As String, ByVal strAgriStabilityCode As String) As clsGXAgriStabilityCommodities
    ' Same filter as GetByCommodityTypeDescriptionAgriStabilityCode, but this one returns the
    ' first matching row rather than the last, or Nothing when the list is empty.
    Dim lst As ArrayList = GetArrayList("[CommodityType] = " & utlData.DbString(intCommodityType) & " AND [Description] = " & utlData.DbString(strDescription) & " AND [AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode), "")
    If lst.Count > 0 Then
      Return CType(lst.Item(0), clsGXAgriStabilityCommodities)
    Else
      Return Nothing
    End If
  End Function

  Public Shared Function GetCountByTypeDescriptionAndCode(ByVal intCommodityType As Int32, ByVal strDescription As String, ByVal strAgriStabilityCode As String) As Integer
    ' Counts rows that share all three values.
    Return Count("[CommodityType] = " & utlData.DbString(intCommodityType) & " AND [Description] = " & utlData.DbString(strDescription) & " AND [AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode))
  End Function

  '**********************************************************************************************
  ' GetCountByTypeDescriptionAndCodeExcludeID
  '**********************************************************************************************
  Public Shared Function GetCountByTypeDescriptionAndCodeExcludeID(ByVal intCommodityType As Int32, ByVal strDescription As String, ByVal strAgriStabilityCode As String, ByVal strAgriStabilityCommodityID As String) As Integer
    ' Counts rows that share the type, description and code but have a different
    ' AgriStabilityCommodityID, so an object already saved does not count itself.
    Dim strWhere As String = String.Empty

    strWhere = "[CommodityType] = " & utlData.DbString(intCommodityType) & " AND "
    strWhere = strWhere & "[Description] = " & utlData.DbString(strDescription) & " AND "
    strWhere = strWhere & "[AgriStabilityCode] = " & utlData.DbString(strAgriStabilityCode) & " AND "
    ' Uses <> on the ID; rows with any other ID value are counted.
    strWhere = strWhere & "[AgriStabilityCommodityID] <> " & utlData.DbString(strAgriStabilityCommodityID)

    Return Count(strWhere)

  End Function
  '**********************************************************************************************
  ' GetListByCommodityType
  '**********************************************************************************************
  Public Shared Function GetListByCommodityType(ByVal intCommodityType As Int32) As List(Of clsGXAgriStabilityCommodities)
    ' Every row of the given type, sorted by Description.
    Return GetList("[CommodityType] = " & utlData.DbString(intCommodityType), "[Description]")
  End Function
  '**********************************************************************************************
  ' GetListByCommodityTypeOrAccountID
  ' Returns commodities for the given type along with any for the AccountID even if account crop type
  ' doesn't match the commodity type
  '**********************************************************************************************
  Public Shared Function GetListByCommodityTypeOrAccountID(ByVal intCommodityType As Int32, ByVal strAccountID As String) As List(Of clsGXAgriStabilityCommodities)
    Dim strWhere As String

    ' The type test and the EXISTS test are joined by OR, so a row is returned if either holds on
    ' its own.
    strWhere = "[CommodityType] = " & utlData.DbString(intCommodityType) & " "
    strWhere = strWhere & "OR EXISTS (SELECT NULL FROM [TransactionDetails] "
    strWhere = strWhere & "WHERE [AccountID] = " & utlData.DbString(strAccountID) & " "
    ' The subquery is tied to the outer row through
    ' [AgriStabilityCommodities].[AgriStabilityCommodityID], so EXISTS is true for a commodity
    ' when this account has a TransactionDetails row for it.
    strWhere = strWhere & "AND [AgriStabilityCommodityID] = [AgriStabilityCommodities].[AgriStabilityCommodityID])"

    Return GetList(strWhere, "[Description]")

  End Function

  Public Shared Function GetListByCommodityTypeNotResale(ByVal intCommodityType As Int32) As List(Of clsGXAgriStabilityCommodities)
    ' Rows of the given type whose ID does not appear among the IDs from GetResaleExcludeSQL,
    ' sorted by Description.
    Return GetList("[CommodityType] = " & utlData.DbString(intCommodityType) & " And AgristabilityCommodityID Not In " & GetResaleExcludeSQL(), "[Description]")
  End Function

  Public Shared Function GetResaleExcludeSQL() As String
    Dim strResult As String = ""

    ' Produces a parenthesised subquery listing the AgristabilityCommodityID of every
    ' TransactionDetails row whose account appears in AgriStabilityPEIResaleAccounts, joined
    ' through Accounts. It is meant to follow "Not In" in a where clause.
    strResult = strResult & "(Select TD.AgristabilityCommodityID"
    strResult = strResult & " From AgriStabilityPEIResaleAccounts R"
    strResult = strResult & " join Accounts A "
    strResult = strResult & " On A.AccountID = R.AccountID"
    strResult = strResult & " join TransactionDetails TD on TD.AccountID = A.AccountID)"

    Return strResult
  End Function

  '**********************************************************************************************
  ' GetListByCommodityTypeAndList
  ' Adds any unknown commodity IDs currently in use by the details
  '**********************************************************************************************
  Public Shared Function GetListByCommodityTypeAndList(ByVal intCommodityType As Int32, ByVal objDetails As clsGXInventoryDetails) As List(Of clsGXAgriStabilityCommodities)
    ' lstDetailIDs exists only to catch repeated IDs; strIDsToInclude holds the same IDs as SQL
    ' values joined by commas.
    Dim lstDetailIDs As New List(Of String)
    Dim strIDsToInclude As String = String.Empty

    ' Gather up the IDs
    For Each objDetail As clsGXInventoryDetail In objDetails.Details

      ' Skip anything that hasn't been set yet because these have never saved
      If objDetail.AgriStabilityCommodityID = String.Empty Then Continue For

      ' Skip repeats
      If lstDetailIDs.Contains(objDetail.AgriStabilityCommodityID) Then Continue For

      ' A comma goes in only before the second and later IDs. For details with IDs A, empty, A, B,
      ' the empty one and the repeat are skipped and the text ends up as DbString(A) and
      ' DbString(B) separated by a comma.
      lstDetailIDs.Add(objDetail.AgriStabilityCommodityID)
      If strIDsToInclude <> String.Empty Then strIDsToInclude = strIDsToInclude & ","
      strIDsToInclude = strIDsToInclude & utlData.DbString(objDetail.AgriStabilityCommodityID)
    Next

    If strIDsToInclude <> String.Empty Then
      ' When no detail has an ID, this stays empty and the query filters on CommodityType alone.
      strIDsToInclude = " OR [AgriStabilityCommodityID] IN (" & strIDsToInclude & ")"
    End If

    ' The type test and the IN list are joined with OR, so commodities of other types are still
    ' returned when a detail uses them.
    Return GetList("[CommodityType] = " & utlData.DbString(intCommodityType) & strIDsToInclude, "[Description]")

  End Function

  Public Shared Function GetStaticList(ByVal strProvince As String, ByVal intCommodityType As Integer) As List(Of clsGXAgriStabilityCommodities)
    ' Starts empty, so a province and type pair that no case matches returns an empty list.
    Dim lst As New List(Of clsGXAgriStabilityCommodities)

    ' Select Case True runs the first case whose condition is True. The type number picks the
    ' loader: 1 Crops, 2 Inputs, 3 Livestock, 4 Perishable. Province codes are compared exactly,
    ' so case and spacing must match.
    Select Case True
      Case strProvince = "AB" And intCommodityType = 1
        LoadAlbertaCrops(lst)

      Case strProvince = "AB" And intCommodityType = 2
        LoadAlbertaInputs(lst)

      Case strProvince = "AB" And intCommodityType = 3
        LoadAlbertaLivestock(lst)

      Case strProvince = "AB" And intCommodityType = 4
        LoadAlbertaPerishable(lst)

      Case strProvince = "BC" And intCommodityType = 1
        LoadBritishColumbiaCrops(lst)

      Case strProvince = "BC" And intCommodityType = 2
        LoadBritishColumbiaInputs(lst)

      Case strProvince = "BC" And intCommodityType = 3
        LoadBritishColumbiaLivestock(lst)

      Case strProvince = "BC" And intCommodityType = 4
        LoadBritishColumbiaPerishable(lst)

      Case strProvince = "MB" And intCommodityType = 1
        LoadManitobaCrops(lst)

      Case strProvince = "MB" And intCommodityType = 2
        LoadManitobaInputs(lst)

      Case strProvince = "MB" And intCommodityType = 3
        LoadManitobaLivestock(lst)

      Case strProvince = "MB" And intCommodityType = 4
        LoadManitobaPerishable(lst)

      Case strProvince = "NB" And intCommodityType = 1
        LoadNewBrunswickCrops(lst)

      Case strProvince = "NB" And intCommodityType = 2
        LoadNewBrunswickInputs(lst)

      Case strProvince = "NB" And intCommodityType = 3
        LoadNewBrunswickLivestock(lst)

      Case strProvince = "NB" And intCommodityType = 4
        LoadNewBrunswickPerishable(lst)


      Case strProvince = "NL" And intCommodityType = 1
        LoadNewfoundlandAndLabradorCrops(lst)

      Case strProvince = "NL" And intCommodityType = 2
        LoadNewfoundlandAndLabradorInputs(lst)

      Case strProvince = "NL" And intCommodityType = 3
        LoadNewfoundlandAndLabradorLivestock(lst)

      Case strProvince = "NL" And intCommodityType = 4
        LoadNewfoundlandAndLabradorPerishable(lst)

      Case strProvince = "NS" And intCommodityType = 1
        LoadNovaScotiaCrops(lst)

      Case strProvince = "NS" And intCommodityType = 2
        LoadNovaScotiaInputs(lst)

      Case strProvince = "NS" And intCommodityType = 3
        LoadNovaScotiaLivestock(lst)

      Case strProvince = "NS" And intCommodityType = 4
        LoadNovaScotiaPerishable(lst)

      Case strProvince = "ON" And intCommodityType = 1
        LoadOntarioCrops(lst)

      Case strProvince = "ON" And intCommodityType = 2
        LoadOntarioInputs(lst)

      Case strProvince = "ON" And intCommodityType = 3
        LoadOntarioLivestock(lst)

      Case strProvince = "ON" And intCommodityType = 4
        LoadOntarioPerishable(lst)

      Case strProvince = "PE" And intCommodityType = 1
        LoadPrinceEdwardIslandCrops(lst)

      Case strProvince = "PE" And intCommodityType = 2
        LoadPrinceEdwardIslandInputs(lst)

      Case strProvince = "PE" And intCommodityType = 3
        LoadPrinceEdwardIslandLivestock(lst)

      Case strProvince = "PE" And intCommodityType = 4
        LoadPrinceEdwardIslandPerishable(lst)

      Case strProvince = "QC" And intCommodityType = 1
        LoadQuebecCrops(lst)

      Case strProvince = "QC" And intCommodityType = 2
        LoadQuebecInputs(lst)

      Case strProvince = "QC" And intCommodityType = 3
        LoadQuebecLivestock(lst)

      Case strProvince = "QC" And intCommodityType = 4
        LoadQuebecPerishable(lst)

      Case strProvince = "SK" And intCommodityType = 1
        LoadSaskatchewanCrops(lst)

      Case strProvince = "SK" And intCommodityType = 2
        LoadSaskatchewanInputs(lst)

      Case strProvince = "SK" And intCommodityType = 3
        LoadSaskatchewanLivestock(lst)

      Case strProvince = "SK" And intCommodityType = 4
        LoadSaskatchewanPerishable(lst)

      ' YT, NU and NT all share the North loaders, so these three codes give the same lists for
      ' each type.
      Case (strProvince = "YT" Or strProvince = "NU" Or strProvince = "NT") And intCommodityType = 1
        LoadNorthCrops(lst)

      Case (strProvince = "YT" Or strProvince = "NU" Or strProvince = "NT") And intCommodityType = 2
        LoadNorthInputs(lst)

      Case (strProvince = "YT" Or strProvince = "NU" Or strProvince = "NT") And intCommodityType = 3
        LoadNorthLivestock(lst)

      Case (strProvince = "YT" Or strProvince = "NU" Or strProvince = "NT") And intCommodityType = 4
        LoadNorthPerishable(lst)

    End Select

    ' The list is built on each call from the loaders; no database access takes place in this
    ' method.
    Return lst

  End Function

End Class
End Namespace
