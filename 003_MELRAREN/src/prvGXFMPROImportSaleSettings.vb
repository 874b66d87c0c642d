''' <summary>
''' Reads and writes rows of the FMPROImportSaleSettings table by building SQL text and passing it
''' to the shared glbConnections.Connection. Updates and deletes find a row by the pair
''' FMPRODatabaseID and FMPROCropID. RowID is written on insert and searched by ExistsByRowID and
''' GetByRowID, but it never selects the row to update or delete. Every read goes through
''' GetSelectString, and MapToObject relies on its fixed column order to copy each reader row into a
''' clsGXFMPROImportSaleSettings; the list, dictionary and hashtable builders all loop over that
''' mapping. Helpers for the account and contact columns wrap the same Count, GetList, GetDictionary
''' and DeleteWhere paths with one equality condition.
''' </summary>
Class prvGXFMPROImportSaleSettings
  Shared Function Insert(ByRef obj As clsGXFMPROImportSaleSettings) As Integer
    ' Each of the three identifier fields that is empty gets a value from Connection.GetGuid
    ' before the SQL is built, and a non-empty value is kept as given. Because the value is
    ' written onto obj, the caller can read the stored identifiers after the call.
    If obj.RowID = String.Empty Then
      obj.RowID = glbConnections.Connection.GetGuid
    End If
    ' Filling FMPRODatabaseID and FMPROCropID here means a row inserted without them still gets a
    ' complete key pair, which Update, Delete and GetByKey later match on.
    If obj.FMPRODatabaseID = String.Empty Then
      obj.FMPRODatabaseID = glbConnections.Connection.GetGuid
    End If
    If obj.FMPROCropID = String.Empty Then
      obj.FMPROCropID = glbConnections.Connection.GetGuid
    End If
    ' The column list and the VALUES list must stay in the same order, fifteen entries each. The
    ' two key columns, RowID and TransactionType go through utlData.DbString, and the account and
    ' contact columns go through utlData.DbStringFK.
    Dim strSql As String = "INSERT INTO [FMPROImportSaleSettings] ("
    strSql += "[RowID],"
    strSql += "[FMPRODatabaseID],"
    strSql += "[FMPROCropID],"
    strSql += "[TransactionType],"
    strSql += "[AccountID],"
    strSql += "[ContactID],"
    strSql += "[SaleDeduction1AccountID],"
    strSql += "[SaleDeduction2AccountID],"
    strSql += "[SaleDeduction3AccountID],"
    strSql += "[SaleDeduction4AccountID],"
    strSql += "[SaleDeduction5AccountID],"
    strSql += "[SaleDeduction6AccountID],"
    strSql += "[SaleRebate1AccountID],"
    strSql += "[SaleRebate2AccountID],"
    strSql += "[InventoryAdjustmentAccountID]) VALUES ("
    strSql += utlData.DbString(obj.RowID) & ","
    strSql += utlData.DbString(obj.FMPRODatabaseID) & ","
    strSql += utlData.DbString(obj.FMPROCropID) & ","
    strSql += utlData.DbString(obj.TransactionType) & ","
    strSql += utlData.DbStringFK(obj.AccountID) & ","
    strSql += utlData.DbStringFK(obj.ContactID) & ","
    strSql += utlData.DbStringFK(obj.SaleDeduction1AccountID) & ","
    strSql += utlData.DbStringFK(obj.SaleDeduction2AccountID) & ","
    strSql += utlData.DbStringFK(obj.SaleDeduction3AccountID) & ","
    strSql += utlData.DbStringFK(obj.SaleDeduction4AccountID) & ","
    strSql += utlData.DbStringFK(obj.SaleDeduction5AccountID) & ","
    strSql += utlData.DbStringFK(obj.SaleDeduction6AccountID) & ","
    strSql += utlData.DbStringFK(obj.SaleRebate1AccountID) & ","
    strSql += utlData.DbStringFK(obj.SaleRebate2AccountID) & ","
    strSql += utlData.DbStringFK(obj.InventoryAdjustmentAccountID) & ");"

    ' Returns whatever Connection.Execute reports for the INSERT statement.
    Return glbConnections.Connection.Execute(strSql)

  End Function

  ''' <summary>
  ''' Rewrites every non-key column of the row whose FMPRODatabaseID and FMPROCropID match obj.
  ''' RowID and both key columns are not in the SET list, so changing them on obj has no effect
  ''' here, and a key pair that matches no row updates nothing.
  ''' </summary>
  Shared Function Update(ByRef obj As clsGXFMPROImportSaleSettings) As Integer
    Dim strSql As String = "UPDATE [FMPROImportSaleSettings] SET "
    strSql += "[TransactionType] = " & utlData.DbString(obj.TransactionType) & ","
    strSql += "[AccountID] = " & utlData.DbStringFK(obj.AccountID) & ","
    strSql += "[ContactID] = " & utlData.DbStringFK(obj.ContactID) & ","
    strSql += "[SaleDeduction1AccountID] = " & utlData.DbStringFK(obj.SaleDeduction1AccountID) & ","
    strSql += "[SaleDeduction2AccountID] = " & utlData.DbStringFK(obj.SaleDeduction2AccountID) & ","
    strSql += "[SaleDeduction3AccountID] = " & utlData.DbStringFK(obj.SaleDeduction3AccountID) & ","
    strSql += "[SaleDeduction4AccountID] = " & utlData.DbStringFK(obj.SaleDeduction4AccountID) & ","
    strSql += "[SaleDeduction5AccountID] = " & utlData.DbStringFK(obj.SaleDeduction5AccountID) & ","
    strSql += "[SaleDeduction6AccountID] = " & utlData.DbStringFK(obj.SaleDeduction6AccountID) & ","
    strSql += "[SaleRebate1AccountID] = " & utlData.DbStringFK(obj.SaleRebate1AccountID) & ","
    strSql += "[SaleRebate2AccountID] = " & utlData.DbStringFK(obj.SaleRebate2AccountID) & ","
    ' The last assignment has no trailing comma because GetPkWhereClause supplies the clause,
    ' starting with a space and WHERE.
    strSql += "[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(obj.InventoryAdjustmentAccountID)
    strSql += GetPkWhereClause(obj)

    Return glbConnections.Connection.Execute(strSql)

  End Function

    ''' <summary>
    ''' Builds the plain SELECT, cuts off its first seven characters, which are exactly "SELECT ",
    ''' and puts that keyword back followed by TOP(n). For intRows 5 the text becomes SELECT TOP(
    ''' then utlData.DbString(5) then ) and the same columns, FROM, WHERE and ORDER BY. This only
    ''' works while the two-argument overload keeps starting with "SELECT ".
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String, intRows As Integer) As String
      Dim strSql As String
      strSql = GetSelectString(strWhere, strOrderBy)
      strSql = "SELECT TOP(" & utlData.DbString(intRows) & ") " & (strSql.Substring(7))
      Return strSql
    End Function

    ''' <summary>
    ''' The column order here fixes the ordinals 0 to 14 that MapToObject reads back, so adding,
    ''' removing or moving a column needs the same change there. strWhere and strOrderBy are
    ''' inserted as raw SQL without their keywords. Len returns 0 for both Nothing and an empty
    ''' string, so either one leaves the clause out.
    ''' </summary>
    Private Shared Function GetSelectString(strWhere As String, strOrderBy As String) As String
    Dim strSql As String = "SELECT "
    strSql += "[RowID], [FMPRODatabaseID], [FMPROCropID], [TransactionType], [AccountID], [ContactID], [SaleDeduction1AccountID], [SaleDeduction2AccountID], [SaleDeduction3AccountID], [SaleDeduction4AccountID], [SaleDeduction5AccountID], [SaleDeduction6AccountID], [SaleRebate1AccountID], [SaleRebate2AccountID], [InventoryAdjustmentAccountID] "
    strSql += "FROM [FMPROImportSaleSettings]"
    If Len(strWhere) > 0 Then
      strSql += " WHERE " & strWhere
    End If
    If Len(strOrderBy) > 0 Then
      strSql += " ORDER BY " & strOrderBy
    End If
    GetSelectString = strSql
  End Function

  ''' <summary>
  ''' True when at least one row has this FMPRODatabaseID and FMPROCropID pair. The condition text
  ''' matches what GetPkWhereClause builds, minus the WHERE keyword.
  ''' </summary>
  Shared Function Exists(strFMPRODatabaseID As String, strFMPROCropID As String) As Boolean
    Dim blnExists As Boolean = False

    Dim criteria As String = String.Empty
      criteria += "[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND "
    criteria += "[FMPROCropID] = " & utlData.DbString(strFMPROCropID)

    blnExists = Count(criteria) > 0

    Return blnExists
  End Function

  ''' <summary>
  ''' The count is compared to exactly 1, so both zero rows and more than one row with this RowID
  ''' give False. Unlike GetByRowID, it formats the value with DbStringFK.
  ''' </summary>
  Shared Function ExistsByRowID(strRowID As String) As Boolean
    Return (glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[RowID] = " & utlData.DbStringFK(strRowID))) = 1
  End Function

  ''' <summary>
  ''' strWhere is handed unchanged to Connection.Count as a raw condition; CountAll uses this path
  ''' with an empty string.
  ''' </summary>
  Shared Function Count(strWhere As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", strWhere)
  End Function

  ''' <summary>
  ''' The leading space lets the result be appended straight after the last SET assignment in
  ''' Update. Only the two key columns form the match, so every row sharing that pair is affected.
  ''' </summary>
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXFMPROImportSaleSettings) As String
    Dim strCriteria As String = " WHERE "
    strCriteria += "[FMPRODatabaseID] = " & utlData.DbString(obj.FMPRODatabaseID) & " AND "
    strCriteria += "[FMPROCropID] = " & utlData.DbString(obj.FMPROCropID)
    Return strCriteria
  End Function

  ''' <summary>
  ''' The returned reader is left open; each reading helper below closes it with rdr.Close after it
  ''' finishes reading.
  ''' </summary>
  Shared Function GetDataReader(strWhere As String, strOrderBy As String) As clsDbReader
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Same as the overload above, but limited to intRows rows through the TOP overload of
  ''' GetSelectString.
  ''' </summary>
  Shared Function GetDataReader(strWhere As String, strOrderBy As String, intRows As Integer) As clsDbReader
    Return glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  ''' <summary>
  ''' Loads the same query into a DataSet in one call through Connection.GetDataset, so there is no
  ''' reader for the caller to close.
  ''' </summary>
  Shared Function GetDataSet(strWhere As String, strOrderBy As String) As DataSet
    Return glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Reads only the current row, so the caller must advance rdr with Read before each call. The
  ''' ordinals follow the column order in GetSelectString; for example, ordinal 3 is TransactionType
  ''' because it is the fourth column listed there.
  ''' </summary>
  Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFMPROImportSaleSettings
    Dim obj As New clsGXFMPROImportSaleSettings
    With obj
      rdr.MapValue(.RowID, 0)
      rdr.MapValue(.FMPRODatabaseID, 1)
      rdr.MapValue(.FMPROCropID, 2)
      rdr.MapValue(.TransactionType, 3)
      rdr.MapValue(.AccountID, 4)
      rdr.MapValue(.ContactID, 5)
      rdr.MapValue(.SaleDeduction1AccountID, 6)
      rdr.MapValue(.SaleDeduction2AccountID, 7)
      rdr.MapValue(.SaleDeduction3AccountID, 8)
      rdr.MapValue(.SaleDeduction4AccountID, 9)
      rdr.MapValue(.SaleDeduction5AccountID, 10)
      rdr.MapValue(.SaleDeduction6AccountID, 11)
      rdr.MapValue(.SaleRebate1AccountID, 12)
      rdr.MapValue(.SaleRebate2AccountID, 13)
      rdr.MapValue(.InventoryAdjustmentAccountID, 14)
    End With

    Return obj
  End Function

  ''' <summary>
  ''' Keys come from each object's GetListKey. Hashtable.Add throws if two rows give the same key,
  ''' and the Finally block still closes the reader in that case.
  ''' </summary>
  Shared Function GetHashTable(strWhere As String, strOrderBy As String) As Hashtable
    Dim rdr As clsDbReader
    Dim tbl As New Hashtable

    rdr = GetDataReader(strWhere, strOrderBy)
    Try
      Do While rdr.Read
        Dim obj As clsGXFMPROImportSaleSettings
        obj = MapToObject(rdr)
        tbl.Add(obj.GetListKey, obj)
      Loop
    Finally
      rdr.Close()
    End Try

    Return tbl
  End Function

  ''' <summary>
  ''' Keeps rows in the order the reader returns them and closes the reader once every row is read.
  ''' </summary>
  Shared Function GetArrayList(strWhere As String, strOrderBy As String) As ArrayList
    Dim rdr As clsDbReader
    Dim lst As New ArrayList()

    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXFMPROImportSaleSettings
      obj = MapToObject(rdr)
      lst.Add(obj)
    Loop
    rdr.Close()

    Return lst
  End Function

  ''' <summary>
  ''' Same loop as GetArrayList but returns a typed list. GetListAll, DeleteWhere and every
  ''' GetListBy helper end up here.
  ''' </summary>
  Shared Function GetList(strWhere As String, strOrderBy As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Dim rdr As clsDbReader
    Dim lst As New System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)

    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      Dim obj As clsGXFMPROImportSaleSettings
      obj = MapToObject(rdr)
      lst.Add(obj)
    Loop
    rdr.Close()

    Return lst
  End Function

   ''' <summary>
   ''' Like GetList, but asks GetDataReader for at most intRows rows, so strOrderBy decides which
   ''' rows make the cut.
   ''' </summary>
   Shared Function GetTopList(strWhere As String, strOrderBy As String, intRows As Integer) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
      Dim rdr As clsDbReader
      Dim lst As New System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)

      rdr = GetDataReader(strWhere, strOrderBy, intRows)
      Do While rdr.Read
         Dim obj As clsGXFMPROImportSaleSettings
         obj = MapToObject(rdr)
         lst.Add(obj)
      Loop
      rdr.Close()

      Return lst
   End Function

  ''' <summary>
  ''' An empty filter and order make GetSelectString leave out both WHERE and ORDER BY, so every row
  ''' is returned.
  ''' </summary>
  Shared Function GetListAll() As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("", "")
  End Function

  ''' <summary>
  ''' Dictionary.Add throws ArgumentException on a repeated GetListKey value, and the Finally block
  ''' closes the reader whether or not that happens.
  ''' </summary>
  Shared Function GetDictionary(strWhere As String, strOrderBy As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Dim rdr As clsDbReader
    Dim lst As New System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)

    rdr = GetDataReader(strWhere, strOrderBy)
    Try
      Do While rdr.Read
        Dim obj As clsGXFMPROImportSaleSettings
        obj = MapToObject(rdr)
        lst.Add(obj.GetListKey(), obj)
      Loop
    Finally
      rdr.Close()
    End Try

    Return lst
  End Function

  ''' <summary>
  ''' With an empty filter, every row is returned, keyed by GetListKey.
  ''' </summary>
  Shared Function GetDictionaryAll() As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("", "")
  End Function

  ''' <summary>
  ''' Passes an empty filter through Count to Connection.Count.
  ''' </summary>
  Shared Function CountAll() As Integer
    Return Count("")
  End Function

  ''' <summary>
  ''' Returns Nothing without querying when either key part is empty. Otherwise each matching row is
  ''' mapped in turn and the last one read is kept; with no match the result stays Nothing.
  ''' </summary>
  Shared Function GetByKey(strFMPRODatabaseID As String, strFMPROCropID As String) As clsGXFMPROImportSaleSettings
    Dim value As clsGXFMPROImportSaleSettings = Nothing

    Dim criteria As String = String.Empty

    If strFMPRODatabaseID = String.Empty Then
      Return Nothing
    ElseIf strFMPROCropID = String.Empty Then
      Return Nothing
    End If

    Dim rdr As clsDbReader

    ' Builds the same key-pair condition as GetPkWhereClause, without the WHERE keyword, because
    ' GetSelectString adds it.
    criteria += "[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND "
    criteria += "[FMPROCropID] = " & utlData.DbString(strFMPROCropID)

    ' The empty order string means no ORDER BY, so if several rows share the pair, which one ends
    ' up last depends on the order the database returns them.
    rdr = GetDataReader(criteria, "")
    Do While rdr.Read
      value = MapToObject(rdr)
    Loop
    rdr.Close()

    Return value
  End Function

  ''' <summary>
  ''' Unlike GetByKey, there is no empty-value check: the query runs for any strRowID. The last
  ''' matching row read wins, and the result is Nothing when none match.
  ''' </summary>
  Shared Function GetByRowID(strRowID As String) As clsGXFMPROImportSaleSettings
    Dim value As clsGXFMPROImportSaleSettings = Nothing

    Dim criteria As String = String.Empty

    Dim rdr As clsDbReader

    rdr = GetDataReader("[RowID] = " & utlData.DbString(strRowID), "")
    Do While rdr.Read
      value = MapToObject(rdr)
    Loop
    rdr.Close()

    Return value
  End Function

  ''' <summary>
  ''' Private, so callers outside this class delete through Delete or the Where-based helpers.
  ''' Removes every row whose key pair matches and returns what Execute returns.
  ''' </summary>
  Private Shared Function DeleteByKey(strFMPRODatabaseID As String, strFMPROCropID As String) As Integer
    Dim strSql As String = "DELETE FROM [FMPROImportSaleSettings] WHERE "
    strSql += "[FMPRODatabaseID] = " & utlData.DbString(strFMPRODatabaseID) & " AND "
    strSql += "[FMPROCropID] = " & utlData.DbString(strFMPROCropID)

    Return glbConnections.Connection.Execute(strSql)
  End Function

  ''' <summary>
  ''' Only the two key fields of obj decide which rows are removed; RowID and the other fields play
  ''' no part.
  ''' </summary>
  Shared Function Delete(ByRef obj As clsGXFMPROImportSaleSettings) As Integer
    Return DeleteByKey(obj.FMPRODatabaseID, obj.FMPROCropID)
  End Function

  ''' <summary>
  ''' Loads the matching rows first, then deletes each by its key pair and adds up the values
  ''' Execute returns. intRows starts at 0, so no match returns 0. Example: three loaded rows, each
  ''' returning 1, give 3.
  ''' </summary>
  Shared Function DeleteWhere(strWhere As String) As Integer
    Dim intRows As Integer

    ' GetList is evaluated once before the loop starts, so rows deleted inside the loop do not
    ' change the list being walked.
    For Each obj As clsGXFMPROImportSaleSettings In GetList(strWhere, "")
      intRows += Delete(obj)
    Next

    Return intRows
  End Function

  ''' <summary>
  ''' The empty filter loads every row, so each row is deleted by its own key-pair statement rather
  ''' than by one DELETE for the table.
  ''' </summary>
  Shared Function DeleteAll() As Integer
    Return DeleteWhere("")
  End Function

  ''' <summary>
  ''' Counts rows that point at the given AccountID. This helper and the next three build one
  ''' equality condition with DbStringFK and pass it to Connection.Count, GetList, GetDictionary or
  ''' DeleteWhere.
  ''' </summary>
  Shared Function CountByAccountID(strAccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[AccountID] = " & utlData.DbStringFK(strAccountID))
  End Function

  Shared Function GetListByAccountID(strAccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
  End Function

  Shared Function GetDictionaryByAccountID(strAccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[AccountID] = " & utlData.DbStringFK(strAccountID), "")
  End Function

  ''' <summary>
  ''' Deletes row by row through DeleteWhere, so the result is the sum of the Execute results for
  ''' each key-pair delete.
  ''' </summary>
  Shared Function DeleteByAccountID(strAccountID As String) As Integer
    Return DeleteWhere("[AccountID] = " & utlData.DbStringFK(strAccountID))
  End Function

  ''' <summary>
  ''' The ContactID group repeats the AccountID pattern: the same condition is built once for each
  ''' of the Count, GetList, GetDictionary and DeleteWhere paths.
  ''' </summary>
  Shared Function CountByContactID(strContactID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[ContactID] = " & utlData.DbStringFK(strContactID))
  End Function

  Shared Function GetListByContactID(strContactID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[ContactID] = " & utlData.DbStringFK(strContactID), "")
  End Function

  Shared Function GetDictionaryByContactID(strContactID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[ContactID] = " & utlData.DbStringFK(strContactID), "")
  End Function

  Shared Function DeleteByContactID(strContactID As String) As Integer
    Return DeleteWhere("[ContactID] = " & utlData.DbStringFK(strContactID))
  End Function

  ''' <summary>
  ''' Each of the six SaleDeduction groups filters on its own column only. A row that uses one
  ''' account in several deduction slots is found separately by each slot's helpers.
  ''' </summary>
  Shared Function CountBySaleDeduction1AccountID(strSaleDeduction1AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction1AccountID] = " & utlData.DbStringFK(strSaleDeduction1AccountID))
  End Function

  Shared Function GetListBySaleDeduction1AccountID(strSaleDeduction1AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction1AccountID] = " & utlData.DbStringFK(strSaleDeduction1AccountID), "")
  End Function

  ''' <summary>
  ''' Passes its condition straight to GetDictionary, so a repeated GetListKey among the matches
  ''' throws there as well.
  ''' </summary>
  Shared Function GetDictionaryBySaleDeduction1AccountID(strSaleDeduction1AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction1AccountID] = " & utlData.DbStringFK(strSaleDeduction1AccountID), "")
  End Function

  ''' <summary>
  ''' Goes through DeleteWhere, so matching rows are loaded first and then removed one key pair at a
  ''' time.
  ''' </summary>
  Shared Function DeleteBySaleDeduction1AccountID(strSaleDeduction1AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction1AccountID] = " & utlData.DbStringFK(strSaleDeduction1AccountID))
  End Function

  Shared Function CountBySaleDeduction2AccountID(strSaleDeduction2AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction2AccountID] = " & utlData.DbStringFK(strSaleDeduction2AccountID))
  End Function

  Shared Function GetListBySaleDeduction2AccountID(strSaleDeduction2AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction2AccountID] = " & utlData.DbStringFK(strSaleDeduction2AccountID), "")
  End Function

  Shared Function GetDictionaryBySaleDeduction2AccountID(strSaleDeduction2AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction2AccountID] = " & utlData.DbStringFK(strSaleDeduction2AccountID), "")
  End Function

  Shared Function DeleteBySaleDeduction2AccountID(strSaleDeduction2AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction2AccountID] = " & utlData.DbStringFK(strSaleDeduction2AccountID))
  End Function

  Shared Function CountBySaleDeduction3AccountID(strSaleDeduction3AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction3AccountID] = " & utlData.DbStringFK(strSaleDeduction3AccountID))
  End Function

  Shared Function GetListBySaleDeduction3AccountID(strSaleDeduction3AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction3AccountID] = " & utlData.DbStringFK(strSaleDeduction3AccountID), "")
  End Function

  Shared Function GetDictionaryBySaleDeduction3AccountID(strSaleDeduction3AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction3AccountID] = " & utlData.DbStringFK(strSaleDeduction3AccountID), "")
  End Function

  Shared Function DeleteBySaleDeduction3AccountID(strSaleDeduction3AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction3AccountID] = " & utlData.DbStringFK(strSaleDeduction3AccountID))
  End Function

  Shared Function CountBySaleDeduction4AccountID(strSaleDeduction4AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction4AccountID] = " & utlData.DbStringFK(strSaleDeduction4AccountID))
  End Function

  Shared Function GetListBySaleDeduction4AccountID(strSaleDeduction4AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction4AccountID] = " & utlData.DbStringFK(strSaleDeduction4AccountID), "")
  End Function

  Shared Function GetDictionaryBySaleDeduction4AccountID(strSaleDeduction4AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction4AccountID] = " & utlData.DbStringFK(strSaleDeduction4AccountID), "")
  End Function

  Shared Function DeleteBySaleDeduction4AccountID(strSaleDeduction4AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction4AccountID] = " & utlData.DbStringFK(strSaleDeduction4AccountID))
  End Function

  Shared Function CountBySaleDeduction5AccountID(strSaleDeduction5AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction5AccountID] = " & utlData.DbStringFK(strSaleDeduction5AccountID))
  End Function

  Shared Function GetListBySaleDeduction5AccountID(strSaleDeduction5AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction5AccountID] = " & utlData.DbStringFK(strSaleDeduction5AccountID), "")
  End Function

  Shared Function GetDictionaryBySaleDeduction5AccountID(strSaleDeduction5AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction5AccountID] = " & utlData.DbStringFK(strSaleDeduction5AccountID), "")
  End Function

  Shared Function DeleteBySaleDeduction5AccountID(strSaleDeduction5AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction5AccountID] = " & utlData.DbStringFK(strSaleDeduction5AccountID))
  End Function

  Shared Function CountBySaleDeduction6AccountID(strSaleDeduction6AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction6AccountID] = " & utlData.DbStringFK(strSaleDeduction6AccountID))
  End Function

  Shared Function GetListBySaleDeduction6AccountID(strSaleDeduction6AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction6AccountID] = " & utlData.DbStringFK(strSaleDeduction6AccountID), "")
  End Function

  Shared Function GetDictionaryBySaleDeduction6AccountID(strSaleDeduction6AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction6AccountID] = " & utlData.DbStringFK(strSaleDeduction6AccountID), "")
  End Function

  Shared Function DeleteBySaleDeduction6AccountID(strSaleDeduction6AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction6AccountID] = " & utlData.DbStringFK(strSaleDeduction6AccountID))
  End Function

  ''' <summary>
  ''' The two SaleRebate groups follow the same four-helper pattern against their own columns.
  ''' </summary>
  Shared Function CountBySaleRebate1AccountID(strSaleRebate1AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleRebate1AccountID] = " & utlData.DbStringFK(strSaleRebate1AccountID))
  End Function

  Shared Function GetListBySaleRebate1AccountID(strSaleRebate1AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleRebate1AccountID] = " & utlData.DbStringFK(strSaleRebate1AccountID), "")
  End Function

  Shared Function GetDictionaryBySaleRebate1AccountID(strSaleRebate1AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleRebate1AccountID] = " & utlData.DbStringFK(strSaleRebate1AccountID), "")
  End Function

  ''' <summary>
  ''' Like the other DeleteBy helpers, this returns the summed Execute results from DeleteWhere.
  ''' </summary>
  Shared Function DeleteBySaleRebate1AccountID(strSaleRebate1AccountID As String) As Integer
    Return DeleteWhere("[SaleRebate1AccountID] = " & utlData.DbStringFK(strSaleRebate1AccountID))
  End Function

  Shared Function CountBySaleRebate2AccountID(strSaleRebate2AccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[SaleRebate2AccountID] = " & utlData.DbStringFK(strSaleRebate2AccountID))
  End Function

  Shared Function GetListBySaleRebate2AccountID(strSaleRebate2AccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleRebate2AccountID] = " & utlData.DbStringFK(strSaleRebate2AccountID), "")
  End Function

  Shared Function GetDictionaryBySaleRebate2AccountID(strSaleRebate2AccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleRebate2AccountID] = " & utlData.DbStringFK(strSaleRebate2AccountID), "")
  End Function

  Shared Function DeleteBySaleRebate2AccountID(strSaleRebate2AccountID As String) As Integer
    Return DeleteWhere("[SaleRebate2AccountID] = " & utlData.DbStringFK(strSaleRebate2AccountID))
  End Function

  ''' <summary>
  ''' InventoryAdjustmentAccountID is the fifteenth column, ordinal 14 in MapToObject; its helpers
  ''' are the last of the per-column groups.
  ''' </summary>
  Shared Function CountByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As Integer
    Return glbConnections.Connection.Count("[FMPROImportSaleSettings]", "[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID))
  End Function

  Shared Function GetListByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As System.Collections.Generic.List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID), "")
  End Function

  Shared Function GetDictionaryByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As System.Collections.Generic.Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID), "")
  End Function

  ''' <summary>
  ''' Deletes every row whose InventoryAdjustmentAccountID matches, using one key-pair DELETE for
  ''' each row found.
  ''' </summary>
  Shared Function DeleteByInventoryAdjustmentAccountID(strInventoryAdjustmentAccountID As String) As Integer
    Return DeleteWhere("[InventoryAdjustmentAccountID] = " & utlData.DbStringFK(strInventoryAdjustmentAccountID))
  End Function

End Class
