' Reads and writes rows of the FMPROImportSaleSettings table as clsGXFMPROImportSaleSettings
' objects by building SQL text and handing it to the shared Connection helper. Every row read goes
' through GetSelectString, which fixes the sixteen-column order that MapToObject depends on, and
' then through GetDataReader or GetDataSet. The list, dictionary and lookup readers each loop a
' reader through MapToObject and close it afterwards. Update, Delete and GetByKey find a row by
' the pair FMPRODatabaseID and FMPROCropID, while RowID is matched only by GetByRowID. Each
' foreign-key column gets its own Count, GetList, GetDictionary and Delete wrappers, all built on
' the shared filter-based methods.
Imports System.Collections.Generic
Imports System.Data.SqlServerCe

Namespace AEDB
''' <summary>
''' All members are Shared, so the class is used without an instance and keeps no state of its own
''' between calls.
''' </summary>
Friend Class prvGXFMPROImportSaleSettings

#Region " Insert and Update "

  ''' <summary>
  ''' Writes one new row from obj and returns the result of Connection.Execute, which QuickInsert
  ''' treats as success when it is above zero. Key properties are filled in place on obj before the
  ''' statement runs, so the caller's object carries any generated IDs after the call.
  ''' </summary>
  Public Shared Function Insert(ByRef obj As clsGXFMPROImportSaleSettings) As Integer

    Dim strSQL As String

    ' generate PK of type guid if needed
    If obj.RowID = "" Then obj.RowID = Connection.GetGuid

    ' The two columns that Update, Delete and GetByKey match on are filled the same way when
    ' blank. An object inserted with only its settings still gets a key pair, and a caller who
    ' needs to find the row later must read those values back from obj.
    If obj.FMPRODatabaseID = "" Then obj.FMPRODatabaseID = Connection.GetGuid

    If obj.FMPROCropID = "" Then obj.FMPROCropID = Connection.GetGuid

    ' The column list and the VALUES list below are positional: the sixteen names here must stay
    ' in the same order as the sixteen values that follow, or data lands in the wrong column.
    strSQL = "INSERT INTO [FMPROImportSaleSettings] ("
    strSQL += "[RowID],"
    strSQL += "[FMPRODatabaseID],"
    strSQL += "[FMPROCropID],"
    strSQL += "[TransactionType],"
    strSQL += "[AccountID],"
    strSQL += "[ContactID],"
    strSQL += "[UsePSA],"
    strSQL += "[SaleDeduction1AccountID],"
    strSQL += "[SaleDeduction2AccountID],"
    strSQL += "[SaleDeduction3AccountID],"
    strSQL += "[SaleDeduction4AccountID],"
    strSQL += "[SaleDeduction5AccountID],"
    strSQL += "[SaleDeduction6AccountID],"
    strSQL += "[SaleRebate1AccountID],"
    strSQL += "[SaleRebate2AccountID],"
    strSQL += "[InventoryAdjustmentAccountID]) VALUES ("
    strSQL += DbString(obj.RowID) & ","
    strSQL += DbString(obj.FMPRODatabaseID) & ","
    strSQL += DbString(obj.FMPROCropID) & ","
    strSQL += DbString(obj.TransactionType) & ","
    ' Account and contact references, like every AccountID column, go through DbStringFK, while
    ' RowID, the key pair, TransactionType and UsePSA go through DbString. The filter wrappers at
    ' the end of the class use the same DbStringFK, so a stored value and its lookup are formatted
    ' alike.
    strSQL += DbStringFK(obj.AccountID) & ","
    strSQL += DbStringFK(obj.ContactID) & ","
    strSQL += DbString(obj.UsePSA) & ","
    strSQL += DbStringFK(obj.SaleDeduction1AccountID) & ","
    strSQL += DbStringFK(obj.SaleDeduction2AccountID) & ","
    strSQL += DbStringFK(obj.SaleDeduction3AccountID) & ","
    strSQL += DbStringFK(obj.SaleDeduction4AccountID) & ","
    strSQL += DbStringFK(obj.SaleDeduction5AccountID) & ","
    strSQL += DbStringFK(obj.SaleDeduction6AccountID) & ","
    strSQL += DbStringFK(obj.SaleRebate1AccountID) & ","
    strSQL += DbStringFK(obj.SaleRebate2AccountID) & ","
    strSQL += DbStringFK(obj.InventoryAdjustmentAccountID) & ");"

    ' The Execute result is passed straight back with no check here, leaving callers such as
    ' QuickInsert to judge it.
    Insert = Connection.Execute(strSQL)

  End Function

  ''' <summary>
  ''' Overwrites every non-key column of the row whose FMPRODatabaseID and FMPROCropID match obj,
  ''' and returns Connection.Execute's result. RowID and the two key columns are not in the SET
  ''' list, so they cannot be changed here. If obj's key values were altered, the statement targets
  ''' whichever row has the new pair, possibly none.
  ''' </summary>
  Public Shared Function Update(ByRef obj As clsGXFMPROImportSaleSettings) As Integer

    Dim strSQL As String

    strSQL = "UPDATE [FMPROImportSaleSettings] SET "
    strSQL += "[TransactionType] = " & DbString(obj.TransactionType) & ","
    strSQL += "[AccountID] = " & DbStringFK(obj.AccountID) & ","
    strSQL += "[ContactID] = " & DbStringFK(obj.ContactID) & ","
    strSQL += "[UsePSA] = " & DbString(obj.UsePSA) & ","
    strSQL += "[SaleDeduction1AccountID] = " & DbStringFK(obj.SaleDeduction1AccountID) & ","
    strSQL += "[SaleDeduction2AccountID] = " & DbStringFK(obj.SaleDeduction2AccountID) & ","
    strSQL += "[SaleDeduction3AccountID] = " & DbStringFK(obj.SaleDeduction3AccountID) & ","
    strSQL += "[SaleDeduction4AccountID] = " & DbStringFK(obj.SaleDeduction4AccountID) & ","
    strSQL += "[SaleDeduction5AccountID] = " & DbStringFK(obj.SaleDeduction5AccountID) & ","
    strSQL += "[SaleDeduction6AccountID] = " & DbStringFK(obj.SaleDeduction6AccountID) & ","
    strSQL += "[SaleRebate1AccountID] = " & DbStringFK(obj.SaleRebate1AccountID) & ","
    strSQL += "[SaleRebate2AccountID] = " & DbStringFK(obj.SaleRebate2AccountID) & ","
    ' No trailing comma after the last assignment, because GetPkWhereClause appends its text
    ' starting with a space and WHERE.
    strSQL += "[InventoryAdjustmentAccountID] = " & DbStringFK(obj.InventoryAdjustmentAccountID)
    strSQL &= GetPkWhereClause(obj)

    Update = Connection.Execute(strSQL)

  End Function

#End Region

#Region " Exists / Count "

  ''' <summary>
  ''' Builds a bare filter without the WHERE keyword, because Count hands it to Connection.Count as
  ''' the condition. The result is True when at least one row has this key pair.
  ''' </summary>
  Public Shared Function Exists(ByVal strFMPRODatabaseID As String, ByVal strFMPROCropID As String) As Boolean
    Dim strSQL As String = String.Empty
    strSQL = "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
    strSQL += "[FMPROCropID] = " & DbString(strFMPROCropID)
    Return (Count(strSQL) > 0)
  End Function

  ''' <summary>
  ''' Takes a filter written without the WHERE keyword; Exists and CountAll both route through here,
  ''' and the text is passed on as given.
  ''' </summary>
  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", strWhere)
  End Function

  ''' <summary>
  ''' Unlike the filter in Exists, this one starts with " WHERE " because Update appends it straight
  ''' after its SET list. It matches on the key pair from obj, not on RowID.
  ''' </summary>
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXFMPROImportSaleSettings) As String
    Dim strSQL As String
    strSQL = " WHERE "
    strSQL += "[FMPRODatabaseID] = " & DbString(obj.FMPRODatabaseID) & " AND "
    strSQL += "[FMPROCropID] = " & DbString(obj.FMPROCropID)
    Return strSQL
  End Function

#End Region

#Region " GetDataReader and GetDataSet "

  ''' <summary>
  ''' Reuses the unlimited SELECT and swaps its leading "SELECT " (seven characters, so Substring(7)
  ''' drops exactly that) for a TOP clause. For intRows 5, "SELECT [RowID], ..." becomes "SELECT
  ''' TOP(" &amp; DbString(5) &amp; ") [RowID], ...". This depends on the other overload always
  ''' starting with that exact prefix.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String
    Dim strSQL As String = GetSelectString(strWhere, strOrderBy)
    strSQL = "SELECT TOP(" & DbString(intRows) & ") " & strSQL.Substring(7)
    Return strSQL
  End Function

  ''' <summary>
  ''' The column order here fixes the ordinals 0 to 15 that MapToObject reads, so adding or moving a
  ''' column means changing both. Len returns 0 for Nothing as well as for an empty string, so
  ''' either value leaves out the WHERE or ORDER BY clause.
  ''' </summary>
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String
    Dim strSQL As String
    strSQL = "SELECT "
    strSQL &= "[RowID], [FMPRODatabaseID], [FMPROCropID], [TransactionType], [AccountID], [ContactID], [UsePSA], [SaleDeduction1AccountID], [SaleDeduction2AccountID], [SaleDeduction3AccountID], [SaleDeduction4AccountID], [SaleDeduction5AccountID], [SaleDeduction6AccountID], [SaleRebate1AccountID], [SaleRebate2AccountID], [InventoryAdjustmentAccountID] "
    strSQL &= "FROM [FMPROImportSaleSettings]"
    If Len(strWhere) > 0 Then strSQL &= " WHERE " & strWhere
    If Len(strOrderBy) > 0 Then strSQL &= " ORDER BY " & strOrderBy
    Return strSQL
  End Function

  ''' <summary>
  ''' Callers own the returned reader and must Close it, as every list and lookup method in this
  ''' class does after its Read loop.
  ''' </summary>
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader
    Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))
  End Function

  ''' <summary>
  ''' Same as above but limited to intRows rows through the TOP form of GetSelectString; GetTopList
  ''' uses this overload.
  ''' </summary>
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader
    Return Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))
  End Function

  ''' <summary>
  ''' Runs the same query as GetDataReader but returns it as a DataSet from Connection.GetDataset,
  ''' for callers that want a table rather than objects.
  ''' </summary>
  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet
    Return Connection.GetDataset(GetSelectString(strWhere, strOrderBy))
  End Function

#End Region

#Region " Map To Object "

  ''' <summary>
  ''' Reads the current row only, so the caller must already have called rdr.Read and got True. Each
  ''' ordinal must match the column's position in GetSelectString; for example, ordinal 6 is UsePSA
  ''' because it is the seventh column listed.
  ''' </summary>
  Protected Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXFMPROImportSaleSettings
    Dim obj As New clsGXFMPROImportSaleSettings
    rdr.MapValue(obj.RowID, 0)
    rdr.MapValue(obj.FMPRODatabaseID, 1)
    rdr.MapValue(obj.FMPROCropID, 2)
    rdr.MapValue(obj.TransactionType, 3)
    rdr.MapValue(obj.AccountID, 4)
    rdr.MapValue(obj.ContactID, 5)
    rdr.MapValue(obj.UsePSA, 6)
    rdr.MapValue(obj.SaleDeduction1AccountID, 7)
    rdr.MapValue(obj.SaleDeduction2AccountID, 8)
    rdr.MapValue(obj.SaleDeduction3AccountID, 9)
    rdr.MapValue(obj.SaleDeduction4AccountID, 10)
    rdr.MapValue(obj.SaleDeduction5AccountID, 11)
    rdr.MapValue(obj.SaleDeduction6AccountID, 12)
    rdr.MapValue(obj.SaleRebate1AccountID, 13)
    rdr.MapValue(obj.SaleRebate2AccountID, 14)
    rdr.MapValue(obj.InventoryAdjustmentAccountID, 15)
    Return obj
  End Function

#End Region

#Region " QuickInsert "

  ''' <summary>
  ''' Returns Nothing both when obj fails IsValidForInsertUpdateGen and when Insert reports zero or
  ''' fewer rows, so callers cannot tell the two cases apart. Insert fills blank IDs before
  ''' executing, so even after a failed insert obj may already hold new IDs; on success the same obj
  ''' comes back.
  ''' </summary>
  Public Shared Function QuickInsert(ByRef obj As clsGXFMPROImportSaleSettings) As clsGXFMPROImportSaleSettings
    If Not obj.IsValidForInsertUpdateGen() Then Return Nothing
    If (Insert(obj) > 0) Then Return obj
    Return Nothing
  End Function

#End Region

#Region " GetHashTable, GetArrayList, GetList "

  ''' <summary>
  ''' Keys each object by GetListKey. Hashtable.Add throws on a repeated key, and the Finally closes
  ''' the reader even when that error or a mapping error ends the loop early.
  ''' </summary>
  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable
    Dim lst As New Hashtable
    Dim obj As clsGXFMPROImportSaleSettings
    Dim rdr As clsDbReader
    rdr = GetDataReader(strWhere, strOrderBy)
    Try
      Do While rdr.Read()
        obj = MapToObject(rdr)
        lst.Add(obj.GetListKey, obj)
      Loop
    Finally
      rdr.Close()
    End Try
    Return lst
  End Function

  ''' <summary>
  ''' Returns objects in reader order, so strOrderBy decides the list order. An empty result gives
  ''' an empty list, never Nothing.
  ''' </summary>
  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList
    Dim lst As New ArrayList
    Dim obj As clsGXFMPROImportSaleSettings
    Dim rdr As clsDbReader
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      obj = MapToObject(rdr)
      lst.Add(obj)
    Loop
    rdr.Close()
    Return lst
  End Function

  ''' <summary>
  ''' Typed counterpart of GetArrayList and the base for GetListAll, DeleteWhere and every GetListBy
  ''' wrapper below.
  ''' </summary>
  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXFMPROImportSaleSettings)
    Dim lst As New List(Of clsGXFMPROImportSaleSettings)
    Dim rdr As clsDbReader
    rdr = GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read()
      lst.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return lst
  End Function

  ''' <summary>
  ''' Like GetList but capped at intRows rows. Combine it with strOrderBy to choose which rows are
  ''' kept, since TOP without ORDER BY picks them in no set order.
  ''' </summary>
  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXFMPROImportSaleSettings)
    Dim lst As New List(Of clsGXFMPROImportSaleSettings)
    Dim rdr As clsDbReader
    rdr = GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read()
      lst.Add(MapToObject(rdr))
    Loop
    rdr.Close()
    Return lst
  End Function

  Public Shared Function GetListAll() As List(Of clsGXFMPROImportSaleSettings)
    ' With an empty filter and order, GetSelectString adds no WHERE or ORDER BY, so every row is
    ' returned.
    Return GetList("", "")
  End Function

#End Region

#Region " GetDictionary, GetDictionaryAll "

  ''' <summary>
  ''' Same shape as GetHashTable but typed. Dictionary.Add throws ArgumentException if two rows give
  ''' the same GetListKey, and the Finally still closes the reader.
  ''' </summary>
  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Dim dict As New Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Dim obj As clsGXFMPROImportSaleSettings
    Dim rdr As clsDbReader
    rdr = GetDataReader(strWhere, strOrderBy)
    Try
      Do While rdr.Read()
        obj = MapToObject(rdr)
        dict.Add(obj.GetListKey, obj)
      Loop
    Finally
      rdr.Close()
    End Try
    Return dict
  End Function

  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("", "")
  End Function

#End Region

#Region " CountAll "

  Public Shared Function CountAll() As Integer
    ' Sends an empty filter through Count to Connection.Count.
    Return Count("")
  End Function

#End Region

#Region " GetByKey "

  ''' <summary>
  ''' Looks up by the same key pair that Update and Delete use. VB's = treats Nothing as equal to
  ''' String.Empty, so a Nothing argument also returns Nothing without querying.
  ''' </summary>
  Public Shared Function GetByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPROCropID As String) As clsGXFMPROImportSaleSettings
    Dim obj As clsGXFMPROImportSaleSettings = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty
    If strFMPRODatabaseID = String.Empty Then Return Nothing
    If strFMPROCropID = String.Empty Then Return Nothing
    strWhere = "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
    strWhere &= "[FMPROCropID] = " & DbString(strFMPROCropID)
    rdr = GetDataReader(strWhere, "")
    ' If more than one row matched, the loop leaves obj holding the last one read; with no match
    ' obj stays Nothing.
    Do While rdr.Read()
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

#End Region

#Region " GetByRowID "

  ''' <summary>
  ''' Unlike GetByKey there is no empty-argument check, so an empty strRowID still runs a query. The
  ''' result is Nothing when no row matches and the last row read when several do.
  ''' </summary>
  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXFMPROImportSaleSettings
    Dim obj As clsGXFMPROImportSaleSettings = Nothing
    Dim rdr As clsDbReader
    Dim strWhere As String = String.Empty
    strWhere = "[RowID] = " & DbString(strRowID)
    rdr = GetDataReader(strWhere, "")
    Do While rdr.Read()
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    Return obj
  End Function

#End Region

#Region " Delete "

  ''' <summary>
  ''' Private, so outside code deletes through Delete or DeleteWhere; it returns
  ''' Connection.Execute's result for the single DELETE.
  ''' </summary>
  Private Shared Function DeleteByKey(ByVal strFMPRODatabaseID As String, ByVal strFMPROCropID As String) As Integer
    Dim strSQL As String
    strSQL = "DELETE FROM [FMPROImportSaleSettings] WHERE "
    strSQL += "[FMPRODatabaseID] = " & DbString(strFMPRODatabaseID) & " AND "
    strSQL += "[FMPROCropID] = " & DbString(strFMPROCropID)
    DeleteByKey = Connection.Execute(strSQL)
  End Function

  ''' <summary>
  ''' Only the key pair of obj is used; its other fields, including RowID, are ignored.
  ''' </summary>
  Public Shared Function Delete(ByRef obj As clsGXFMPROImportSaleSettings) As Integer
    Delete = DeleteByKey(obj.FMPRODatabaseID, obj.FMPROCropID)
  End Function

  ''' <summary>
  ''' Reads the matching rows first, then deletes each by its key pair and adds up what each DELETE
  ''' returns. A filter matching three rows with distinct key pairs runs three statements and, if
  ''' each removes one row, returns 3. An empty filter selects every row, which is how DeleteAll
  ''' works.
  ''' </summary>
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer
    Dim intCount As Integer
    For Each obj As clsGXFMPROImportSaleSettings In GetList(strWhere, "")
      intCount += Delete(obj)
    Next
    Return intCount
  End Function

  Public Shared Function DeleteAll() As Integer
    Return DeleteWhere("")
  End Function

#End Region

#Region " GetListByAccountID "

  ''' <summary>
  ''' Each foreign-key region repeats this pattern: count, list, dictionary and delete, filtered on
  ''' one column, with the value formatted by DbStringFK the same way Insert stores it.
  ''' </summary>
  Public Shared Function CountByAccountID(ByVal strAccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[AccountID] = " & DbStringFK(strAccountID))
  End Function

  Public Shared Function GetListByAccountID(ByVal strAccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[AccountID] = " & DbStringFK(strAccountID), "")
  End Function

  Public Shared Function GetDictionaryByAccountID(ByVal strAccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[AccountID] = " & DbStringFK(strAccountID), "")
  End Function

  ''' <summary>
  ''' Deletes row by row through DeleteWhere rather than with one DELETE statement, so the return
  ''' value is the summed count.
  ''' </summary>
  Public Shared Function DeleteByAccountID(ByVal strAccountID As String) As Integer
    Return DeleteWhere("[AccountID] = " & DbStringFK(strAccountID))
  End Function

#End Region

#Region " GetListByContactID "

  ''' <summary>
  ''' The same four wrappers, applied to the ContactID column.
  ''' </summary>
  Public Shared Function CountByContactID(ByVal strContactID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[ContactID] = " & DbStringFK(strContactID))
  End Function

  Public Shared Function GetListByContactID(ByVal strContactID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[ContactID] = " & DbStringFK(strContactID), "")
  End Function

  Public Shared Function GetDictionaryByContactID(ByVal strContactID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[ContactID] = " & DbStringFK(strContactID), "")
  End Function

  Public Shared Function DeleteByContactID(ByVal strContactID As String) As Integer
    Return DeleteWhere("[ContactID] = " & DbStringFK(strContactID))
  End Function

#End Region

#Region " GetListBySaleDeduction1AccountID "

  Public Shared Function CountBySaleDeduction1AccountID(ByVal strSaleDeduction1AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction1AccountID] = " & DbStringFK(strSaleDeduction1AccountID))
  End Function

  Public Shared Function GetListBySaleDeduction1AccountID(ByVal strSaleDeduction1AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction1AccountID] = " & DbStringFK(strSaleDeduction1AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleDeduction1AccountID(ByVal strSaleDeduction1AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction1AccountID] = " & DbStringFK(strSaleDeduction1AccountID), "")
  End Function

  Public Shared Function DeleteBySaleDeduction1AccountID(ByVal strSaleDeduction1AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction1AccountID] = " & DbStringFK(strSaleDeduction1AccountID))
  End Function

#End Region

#Region " GetListBySaleDeduction2AccountID "

  Public Shared Function CountBySaleDeduction2AccountID(ByVal strSaleDeduction2AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction2AccountID] = " & DbStringFK(strSaleDeduction2AccountID))
  End Function

  Public Shared Function GetListBySaleDeduction2AccountID(ByVal strSaleDeduction2AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction2AccountID] = " & DbStringFK(strSaleDeduction2AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleDeduction2AccountID(ByVal strSaleDeduction2AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction2AccountID] = " & DbStringFK(strSaleDeduction2AccountID), "")
  End Function

  Public Shared Function DeleteBySaleDeduction2AccountID(ByVal strSaleDeduction2AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction2AccountID] = " & DbStringFK(strSaleDeduction2AccountID))
  End Function

#End Region

#Region " GetListBySaleDeduction3AccountID "

  Public Shared Function CountBySaleDeduction3AccountID(ByVal strSaleDeduction3AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction3AccountID] = " & DbStringFK(strSaleDeduction3AccountID))
  End Function

  Public Shared Function GetListBySaleDeduction3AccountID(ByVal strSaleDeduction3AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction3AccountID] = " & DbStringFK(strSaleDeduction3AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleDeduction3AccountID(ByVal strSaleDeduction3AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction3AccountID] = " & DbStringFK(strSaleDeduction3AccountID), "")
  End Function

  Public Shared Function DeleteBySaleDeduction3AccountID(ByVal strSaleDeduction3AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction3AccountID] = " & DbStringFK(strSaleDeduction3AccountID))
  End Function

#End Region

#Region " GetListBySaleDeduction4AccountID "

  Public Shared Function CountBySaleDeduction4AccountID(ByVal strSaleDeduction4AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction4AccountID] = " & DbStringFK(strSaleDeduction4AccountID))
  End Function

  Public Shared Function GetListBySaleDeduction4AccountID(ByVal strSaleDeduction4AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction4AccountID] = " & DbStringFK(strSaleDeduction4AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleDeduction4AccountID(ByVal strSaleDeduction4AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction4AccountID] = " & DbStringFK(strSaleDeduction4AccountID), "")
  End Function

  Public Shared Function DeleteBySaleDeduction4AccountID(ByVal strSaleDeduction4AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction4AccountID] = " & DbStringFK(strSaleDeduction4AccountID))
  End Function

#End Region

#Region " GetListBySaleDeduction5AccountID "

  Public Shared Function CountBySaleDeduction5AccountID(ByVal strSaleDeduction5AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction5AccountID] = " & DbStringFK(strSaleDeduction5AccountID))
  End Function

  Public Shared Function GetListBySaleDeduction5AccountID(ByVal strSaleDeduction5AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction5AccountID] = " & DbStringFK(strSaleDeduction5AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleDeduction5AccountID(ByVal strSaleDeduction5AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction5AccountID] = " & DbStringFK(strSaleDeduction5AccountID), "")
  End Function

  Public Shared Function DeleteBySaleDeduction5AccountID(ByVal strSaleDeduction5AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction5AccountID] = " & DbStringFK(strSaleDeduction5AccountID))
  End Function

#End Region

#Region " GetListBySaleDeduction6AccountID "

  Public Shared Function CountBySaleDeduction6AccountID(ByVal strSaleDeduction6AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleDeduction6AccountID] = " & DbStringFK(strSaleDeduction6AccountID))
  End Function

  Public Shared Function GetListBySaleDeduction6AccountID(ByVal strSaleDeduction6AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleDeduction6AccountID] = " & DbStringFK(strSaleDeduction6AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleDeduction6AccountID(ByVal strSaleDeduction6AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleDeduction6AccountID] = " & DbStringFK(strSaleDeduction6AccountID), "")
  End Function

  Public Shared Function DeleteBySaleDeduction6AccountID(ByVal strSaleDeduction6AccountID As String) As Integer
    Return DeleteWhere("[SaleDeduction6AccountID] = " & DbStringFK(strSaleDeduction6AccountID))
  End Function

#End Region

#Region " GetListBySaleRebate1AccountID "

  Public Shared Function CountBySaleRebate1AccountID(ByVal strSaleRebate1AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleRebate1AccountID] = " & DbStringFK(strSaleRebate1AccountID))
  End Function

  Public Shared Function GetListBySaleRebate1AccountID(ByVal strSaleRebate1AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleRebate1AccountID] = " & DbStringFK(strSaleRebate1AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleRebate1AccountID(ByVal strSaleRebate1AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleRebate1AccountID] = " & DbStringFK(strSaleRebate1AccountID), "")
  End Function

  Public Shared Function DeleteBySaleRebate1AccountID(ByVal strSaleRebate1AccountID As String) As Integer
    Return DeleteWhere("[SaleRebate1AccountID] = " & DbStringFK(strSaleRebate1AccountID))
  End Function

#End Region

#Region " GetListBySaleRebate2AccountID "

  Public Shared Function CountBySaleRebate2AccountID(ByVal strSaleRebate2AccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[SaleRebate2AccountID] = " & DbStringFK(strSaleRebate2AccountID))
  End Function

  Public Shared Function GetListBySaleRebate2AccountID(ByVal strSaleRebate2AccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[SaleRebate2AccountID] = " & DbStringFK(strSaleRebate2AccountID), "")
  End Function

  Public Shared Function GetDictionaryBySaleRebate2AccountID(ByVal strSaleRebate2AccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[SaleRebate2AccountID] = " & DbStringFK(strSaleRebate2AccountID), "")
  End Function

  Public Shared Function DeleteBySaleRebate2AccountID(ByVal strSaleRebate2AccountID As String) As Integer
    Return DeleteWhere("[SaleRebate2AccountID] = " & DbStringFK(strSaleRebate2AccountID))
  End Function

#End Region

#Region " GetListByInventoryAdjustmentAccountID "

  ''' <summary>
  ''' The last region follows the same pattern for InventoryAdjustmentAccountID.
  ''' </summary>
  Public Shared Function CountByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As Integer
    Return Connection.Count("[FMPROImportSaleSettings]", "[InventoryAdjustmentAccountID] = " & DbStringFK(strInventoryAdjustmentAccountID))
  End Function

  Public Shared Function GetListByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As List(Of clsGXFMPROImportSaleSettings)
    Return GetList("[InventoryAdjustmentAccountID] = " & DbStringFK(strInventoryAdjustmentAccountID), "")
  End Function

  Public Shared Function GetDictionaryByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As Dictionary(Of String, clsGXFMPROImportSaleSettings)
    Return GetDictionary("[InventoryAdjustmentAccountID] = " & DbStringFK(strInventoryAdjustmentAccountID), "")
  End Function

  Public Shared Function DeleteByInventoryAdjustmentAccountID(ByVal strInventoryAdjustmentAccountID As String) As Integer
    ' Like the other DeleteBy wrappers, this loads the matching rows and removes them one at a
    ' time by key pair.
    Return DeleteWhere("[InventoryAdjustmentAccountID] = " & DbStringFK(strInventoryAdjustmentAccountID))
  End Function

#End Region

End Class
End Namespace
