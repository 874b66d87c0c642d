Option Strict On
Option Explicit On
''' <summary>
''' Shared data access for the MemorizedTransactionDetails table. Every statement is built as SQL
''' text and run on glbConnections.Connection. Rows are mapped to and from
''' clsGXMemorizedTransactionDetails, whose primary key is MemorizedTransactionDetailID.
''' </summary>
Friend Class prvGXMemorizedTransactionDetails

#Region " Insert "
  '''<summary>
  ''' Insert a new MemorizedTransactionDetails record.
  ''' </summary>
  ''' <param name="obj">the db record to insert.</param>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function Insert(ByRef obj As clsGXMemorizedTransactionDetails) As Integer

    ' A blank RowID or key is filled with a new GUID before the insert. The caller's object keeps
    ' the generated values, so it can be updated or deleted right after inserting.
    If obj.RowID = String.Empty Then
      obj.RowID = glbConnections.Connection.GetGuid
    End If

    If obj.MemorizedTransactionDetailID = String.Empty Then
      obj.MemorizedTransactionDetailID = glbConnections.Connection.GetGuid
    End If

    Dim strSQL As String

    '---<tablename>
    '<TempTable>MemorizedTransactionDetails</TempTable>
    '---</tablename>

    '---<insert>
    strSQL = "INSERT INTO [MemorizedTransactionDetails] ("
    ' The column list and the VALUES list below are matched by position only. Keep both in the
    ' same order when a column is added or removed.
    strSQL = strSQL + "[RowID],"
    strSQL = strSQL + "[MemorizedTransactionDetailID],"
    strSQL = strSQL + "[MemorizedTransactionID],"
    strSQL = strSQL + "[SortOrder],"
    strSQL = strSQL + "[TransactionDetailType],"
    strSQL = strSQL + "[AccountID],"
    strSQL = strSQL + "[ContactID],"
    strSQL = strSQL + "[Description],"
    strSQL = strSQL + "[Quantity],"
    strSQL = strSQL + "[Amount],"
    strSQL = strSQL + "[TaxCode],"
    strSQL = strSQL + "[GSTUsed],"
    strSQL = strSQL + "[PSTUsed],"
    strSQL = strSQL + "[GSTAmount],"
    strSQL = strSQL + "[PSTAmount],"
    strSQL = strSQL + "[AddPST],"
    strSQL = strSQL + "[AmountWithoutPST]) VALUES ("
    strSQL = strSQL + utlData.DbString(obj.RowID) + ","
    strSQL = strSQL + utlData.DbString(obj.MemorizedTransactionDetailID) + ","
    ' Foreign key columns, here MemorizedTransactionID, AccountID and ContactID, go through
    ' DbStringFK and all other values through DbString. Keep that split for any new column.
    strSQL = strSQL + utlData.DbStringFK(obj.MemorizedTransactionID) + ","
    strSQL = strSQL + utlData.DbString(obj.SortOrder) + ","
    strSQL = strSQL + utlData.DbString(obj.TransactionDetailType) + ","
    strSQL = strSQL + utlData.DbStringFK(obj.AccountID) + ","
    strSQL = strSQL + utlData.DbStringFK(obj.ContactID) + ","
    strSQL = strSQL + utlData.DbString(obj.Description) + ","
    strSQL = strSQL + utlData.DbString(obj.Quantity) + ","
    strSQL = strSQL + utlData.DbString(obj.Amount) + ","
    strSQL = strSQL + utlData.DbString(obj.TaxCode) + ","
    strSQL = strSQL + utlData.DbString(obj.GSTUsed) + ","
    strSQL = strSQL + utlData.DbString(obj.PSTUsed) + ","
    strSQL = strSQL + utlData.DbString(obj.GSTAmount) + ","
    strSQL = strSQL + utlData.DbString(obj.PSTAmount) + ","
    strSQL = strSQL + utlData.DbString(obj.AddPST) + ","
    strSQL = strSQL + utlData.DbString(obj.AmountWithoutPST) + ");"
    '---</insert>

    Insert = glbConnections.Connection.Execute(strSQL)

  End Function
#End Region

#Region " Update "
  '''<summary>
  ''' Update a MemorizedTransactionDetails record.
  ''' </summary>
  ''' <param name="obj">the db record to update.</param>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function Update(ByRef obj As clsGXMemorizedTransactionDetails) As Integer

    Dim strSQL As String

    '---<update>
    strSQL = "UPDATE [MemorizedTransactionDetails] SET "
    ' RowID and MemorizedTransactionDetailID are never changed here. The row is found by
    ' MemorizedTransactionDetailID, and the RowID stays as it was inserted.
    strSQL = strSQL + "[MemorizedTransactionID] = " + utlData.DbStringFK(obj.MemorizedTransactionID) + ","
    strSQL = strSQL + "[SortOrder] = " + utlData.DbString(obj.SortOrder) + ","
    strSQL = strSQL + "[TransactionDetailType] = " + utlData.DbString(obj.TransactionDetailType) + ","
    strSQL = strSQL + "[AccountID] = " + utlData.DbStringFK(obj.AccountID) + ","
    strSQL = strSQL + "[ContactID] = " + utlData.DbStringFK(obj.ContactID) + ","
    strSQL = strSQL + "[Description] = " + utlData.DbString(obj.Description) + ","
    strSQL = strSQL + "[Quantity] = " + utlData.DbString(obj.Quantity) + ","
    strSQL = strSQL + "[Amount] = " + utlData.DbString(obj.Amount) + ","
    strSQL = strSQL + "[TaxCode] = " + utlData.DbString(obj.TaxCode) + ","
    strSQL = strSQL + "[GSTUsed] = " + utlData.DbString(obj.GSTUsed) + ","
    strSQL = strSQL + "[PSTUsed] = " + utlData.DbString(obj.PSTUsed) + ","
    strSQL = strSQL + "[GSTAmount] = " + utlData.DbString(obj.GSTAmount) + ","
    strSQL = strSQL + "[PSTAmount] = " + utlData.DbString(obj.PSTAmount) + ","
    strSQL = strSQL + "[AddPST] = " + utlData.DbString(obj.AddPST) + ","
    strSQL = strSQL + "[AmountWithoutPST] = " + utlData.DbString(obj.AmountWithoutPST)
    ' Without this WHERE clause the SET would apply to every row in the table. If no row has the
    ' key, nothing changes and 0 is returned.
    strSQL += prvGXMemorizedTransactionDetails.GetPkWhereClause(obj)
    '---</update>

    Update = glbConnections.Connection.Execute(strSQL)

  End Function
#End Region

#Region " Get Data "

#Region " GetSelectString "
  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As String

    Dim strSelect As String = prvGXMemorizedTransactionDetails.GetSelectString(strWhere, strOrderBy)

    ' Substring(7) drops the leading "SELECT " (seven characters) of the base query so TOP can be
    ' put in its place. For example, "SELECT [RowID], ..." with intRows = 10 becomes "SELECT
    ' TOP(10) [RowID], ...". This only works while the other overload starts with exactly "SELECT
    ' ".
    strSelect = "SELECT TOP(" + utlData.DbString(intRows) + ") " + strSelect.Substring(7)

    Return strSelect

  End Function

  Private Shared Function GetSelectString(ByVal strWhere As String, ByVal strOrderBy As String) As String

    Dim strSQL As String

    '---<get>
    strSQL = "SELECT "
    ' The column order here fixes the reader ordinals used in MapToObject, 0 for RowID through 16
    ' for AmountWithoutPST. Add, remove or move a column in both places together.
    strSQL = strSQL + "[RowID], [MemorizedTransactionDetailID], [MemorizedTransactionID], [SortOrder], [TransactionDetailType], [AccountID], [ContactID], [Description], [Quantity], [Amount], [TaxCode], [GSTUsed], [PSTUsed], [GSTAmount], [PSTAmount], [AddPST], [AmountWithoutPST] "
    strSQL = strSQL + "FROM [MemorizedTransactionDetails]"
    ' strWhere and strOrderBy are appended as raw SQL text. Any values inside them must already be
    ' formatted with utlData by the caller. An empty condition selects every row, and an empty
    ' order leaves the row order up to the database.
    If Len(strWhere) > 0 Then
      strSQL = strSQL + " WHERE " + strWhere
    End If
    If Len(strOrderBy) > 0 Then
      strSQL = strSQL + " ORDER BY " + strOrderBy
    End If
    '---</get>

    GetSelectString = strSQL

  End Function
  '---</gets>
#End Region

#Region "Exists"
  '''<summary>
  ''' Checks whether a MemorizedTransactionDetails record exists 
  ''' </summary>
  ''' <param name="strMemorizedTransactionDetailID">the MemorizedTransactionDetailID of the record to check.</param>
  ''' <returns>True if the record exists, else False.</returns>
  '''<remarks></remarks>
  Public Shared Function Exists(strMemorizedTransactionDetailID As String) As Boolean
    Dim strKeys As String = String.Empty
    Dim intCount As Integer

    intCount = Count("[MemorizedTransactionDetailID] = " + utlData.DbString(strMemorizedTransactionDetailID))
    ' Any number of matching rows counts as existing. Exists stays False when the count is 0.
    If intCount > 0 Then
      Exists = True
    End If

  End Function

  Public Shared Function ExistsByRowID(strRowID As String) As Boolean
    Dim intCount As Integer

    intCount = glbConnections.Connection.Count("[MemorizedTransactionDetails]", "[RowID] = " + utlData.DbStringFK(strRowID))
    ' Only exactly one match returns True, so two rows sharing a RowID give False.
    Return (intCount = 1)

  End Function

#End Region

#Region "GetDataReader"
  Public Shared Function Count(ByVal strWhere As String) As Integer
    Return glbConnections.Connection.Count("[MemorizedTransactionDetails]", strWhere)
  End Function
#End Region

#Region " GetPkWhereClause "
  Private Shared Function GetPkWhereClause(ByRef obj As clsGXMemorizedTransactionDetails) As String

    Dim strSQL As String

    strSQL = " WHERE "
    ' The record is identified by MemorizedTransactionDetailID alone. RowID plays no part in
    ' Update or Delete.
    strSQL = strSQL + "[MemorizedTransactionDetailID] = " + utlData.DbString(obj.MemorizedTransactionDetailID)

    GetPkWhereClause = strSQL

  End Function
#End Region

#Region " GetDataReader "
  '''<summary>
  ''' Retrieve all records that match a given condition.
  ''' </summary>
  ''' <param name="strWhere">a SQL condition.</param>
  ''' <param name="strOrderBy">a SQL order by.</param>
  ''' <returns>a data reader.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String) As clsDbReader

    GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy))

  End Function
#End Region

#Region " GetDataReader "
  '''<summary>
  ''' Retrieve top intRow records that match a given condition.
  ''' </summary>
  ''' <param name="strWhere">a SQL condition.</param>
  ''' <param name="strOrderBy">a SQL order by.</param>
  ''' <param name="intRows">the number of rows to return.</param>
  ''' <returns>a data reader.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDataReader(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As clsDbReader

    GetDataReader = glbConnections.Connection.GetDataReader(GetSelectString(strWhere, strOrderBy, intRows))

  End Function
#End Region

#Region " GetDataset "
  '''<summary>
  ''' Retrieve all records that match a given condition.
  ''' </summary>
  ''' <param name="strWhere">a SQL condition.</param>
  ''' <param name="strOrderBy">a SQL order by.</param>
  ''' <returns>a data set.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDataSet(ByVal strWhere As String, ByVal strOrderBy As String) As DataSet

    GetDataSet = glbConnections.Connection.GetDataset(GetSelectString(strWhere, strOrderBy))

  End Function
#End Region

#Region " MapToObject "
  '''<summary>
  ''' Convert the DataReader to an object.
  ''' </summary>
  ''' <param name="rdr">a data reader.</param>
  ''' <returns>the object.</returns>
  '''<remarks></remarks>
  Public Shared Function MapToObject(ByRef rdr As clsDbReader) As clsGXMemorizedTransactionDetails
    Dim obj As New clsGXMemorizedTransactionDetails

    '---<maptoobject>
    rdr.MapValue(obj.RowID, 0)
    ' Each ordinal must match the column's position in the select list of GetSelectString. A shift
    ' puts values into the wrong properties without any error.
    rdr.MapValue(obj.MemorizedTransactionDetailID, 1)
    rdr.MapValue(obj.MemorizedTransactionID, 2)
    rdr.MapValue(obj.SortOrder, 3)
    rdr.MapValue(obj.TransactionDetailType, 4)
    rdr.MapValue(obj.AccountID, 5)
    rdr.MapValue(obj.ContactID, 6)
    rdr.MapValue(obj.Description, 7)
    rdr.MapValue(obj.Quantity, 8)
    rdr.MapValue(obj.Amount, 9)
    rdr.MapValue(obj.TaxCode, 10)
    rdr.MapValue(obj.GSTUsed, 11)
    rdr.MapValue(obj.PSTUsed, 12)
    rdr.MapValue(obj.GSTAmount, 13)
    rdr.MapValue(obj.PSTAmount, 14)
    rdr.MapValue(obj.AddPST, 15)
    rdr.MapValue(obj.AmountWithoutPST, 16)
    '---</maptoobject>

    MapToObject = obj

  End Function
#End Region

#Region " GetHashTable "
  Public Shared Function GetHashTable(ByVal strWhere As String, ByVal strOrderBy As String) As Hashtable

    Dim rdr As clsDbReader
    Dim ht As New Hashtable
    Dim MemorizedTransactionDetails As clsGXMemorizedTransactionDetails

    rdr = prvGXMemorizedTransactionDetails.GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      MemorizedTransactionDetails = MapToObject(rdr)
      ' Hashtable.Add throws on a duplicate key, so the condition must yield rows with distinct
      ' GetListKey values. An empty result gives an empty table.
      ht.Add(MemorizedTransactionDetails.GetListKey, MemorizedTransactionDetails)
    Loop

    rdr.Close()
    GetHashTable = ht

  End Function
#End Region

#Region " GetArrayList "
  Public Shared Function GetArrayList(ByVal strWhere As String, ByVal strOrderBy As String) As ArrayList

    Dim rdr As clsDbReader
    Dim al As New ArrayList
    Dim MemorizedTransactionDetails As clsGXMemorizedTransactionDetails

    rdr = prvGXMemorizedTransactionDetails.GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      MemorizedTransactionDetails = MapToObject(rdr)
      al.Add(MemorizedTransactionDetails)
    Loop

    rdr.Close()
    GetArrayList = al

  End Function
#End Region

#Region " GetList "
  '''<summary>
  ''' Retrieve a List of MemorizedTransactionDetails objects.
  ''' </summary>
  ''' <param name="strWhere">a SQL condition.</param>
  ''' <param name="strOrderBy">a SQL order by list of columns.</param>
  ''' <returns>the List.</returns>
  '''<remarks></remarks>
  Public Shared Function GetList(ByVal strWhere As String, ByVal strOrderBy As String) As List(Of clsGXMemorizedTransactionDetails)

    Dim rdr As clsDbReader
    Dim li As New List(Of clsGXMemorizedTransactionDetails)
    Dim MemorizedTransactionDetails As clsGXMemorizedTransactionDetails

    rdr = prvGXMemorizedTransactionDetails.GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      MemorizedTransactionDetails = MapToObject(rdr)
      li.Add(MemorizedTransactionDetails)
    Loop

    rdr.Close()
    GetList = li

  End Function
#End Region

#Region " GetTopList "
  '''<summary>
  ''' Retrieve a List of MemorizedTransactionDetails objects.
  ''' </summary>
  ''' <param name="strWhere">a SQL condition.</param>
  ''' <param name="strOrderBy">a SQL order by list of columns.</param>
  ''' <param name="intRows">the number of rows to return.</param>
  ''' <returns>the List.</returns>
  '''<remarks></remarks>
  Public Shared Function GetTopList(ByVal strWhere As String, ByVal strOrderBy As String, ByVal intRows As Integer) As List(Of clsGXMemorizedTransactionDetails)

    Dim rdr As clsDbReader
    Dim li As New List(Of clsGXMemorizedTransactionDetails)
    Dim MemorizedTransactionDetails As clsGXMemorizedTransactionDetails

    rdr = prvGXMemorizedTransactionDetails.GetDataReader(strWhere, strOrderBy, intRows)
    Do While rdr.Read
      MemorizedTransactionDetails = MapToObject(rdr)
      li.Add(MemorizedTransactionDetails)
    Loop

    rdr.Close()
    GetTopList = li

  End Function
#End Region

#Region " GetListAll "
  '''<summary>
  ''' Retrieve a list of all the MemorizedTransactionDetails objects.
  ''' </summary>
  ''' <returns>the List.</returns>
  '''<remarks></remarks>
  Public Shared Function GetListAll() As List(Of clsGXMemorizedTransactionDetails)

    ' The empty condition reads every row, ordered by SortOrder.
    GetListAll = prvGXMemorizedTransactionDetails.GetList("", "[SortOrder]")

  End Function
#End Region

#Region " GetDictionary "
  '''<summary>
  ''' Retrieve a Dictionary of MemorizedTransactionDetails objects.
  ''' </summary>
  ''' <param name="strWhere">a SQL condition.</param>
  ''' <param name="strOrderBy">a SQL order by list of columns.</param>
  ''' <returns>the Dictionary.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDictionary(ByVal strWhere As String, ByVal strOrderBy As String) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

    Dim rdr As clsDbReader
    Dim di As New Dictionary(Of String, clsGXMemorizedTransactionDetails)
    Dim MemorizedTransactionDetails As clsGXMemorizedTransactionDetails

    rdr = prvGXMemorizedTransactionDetails.GetDataReader(strWhere, strOrderBy)
    Do While rdr.Read
      MemorizedTransactionDetails = MapToObject(rdr)
      ' Dictionary.Add throws ArgumentException when two rows give the same GetListKey. Callers
      ' must pass a condition whose rows have unique keys.
      di.Add(MemorizedTransactionDetails.GetListKey, MemorizedTransactionDetails)
    Loop

    rdr.Close()
    GetDictionary = di

  End Function
#End Region

#Region " GetDictionaryAll "
  '''<summary>
  ''' Retrieve a Dictionary of all the MemorizedTransactionDetails objects.
  ''' </summary>
  ''' <returns>the Dictionary.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDictionaryAll() As Dictionary(Of String, clsGXMemorizedTransactionDetails)

    ' The empty condition loads every row into memory, keyed by GetListKey.
    GetDictionaryAll = prvGXMemorizedTransactionDetails.GetDictionary("", "[SortOrder]")

  End Function
#End Region

#Region " CountAll "
  '''<summary>
  ''' Retrieve count of all records
  ''' </summary>
  '''<remarks></remarks>
  Public Shared Function CountAll() As Integer

    CountAll = Count("")

  End Function
#End Region

#Region " GetByKey "
  '''<summary>
  ''' Retrieve one record by its Primary Key.
  ''' </summary>
  ''' <param name="strMemorizedTransactionDetailID">the id of the record to retrieve.</param>
  ''' <returns>the MemorizedTransactionDetails</returns>
  '''<remarks></remarks>
  Public Shared Function GetByKey( _
      ByVal strMemorizedTransactionDetailID As String _
    ) As clsGXMemorizedTransactionDetails

    Dim li As List(Of clsGXMemorizedTransactionDetails)
    Dim rdr As clsDbReader
    Dim obj As clsGXMemorizedTransactionDetails = Nothing
    Dim strKeys As String = String.Empty

    ' A blank key returns Nothing without querying the database.
    If strMemorizedTransactionDetailID = String.Empty Then
      GetByKey = Nothing
    Else
      rdr = prvGXMemorizedTransactionDetails.GetDataReader("[MemorizedTransactionDetailID] = " + utlData.DbString(strMemorizedTransactionDetailID), "")
      ' When several rows match, the last one read is returned. When none match, obj stays
      ' Nothing.
      Do While rdr.Read
        obj = MapToObject(rdr)
      Loop
      rdr.Close()
      GetByKey = obj
    End If

  End Function

#End Region

#Region " GetByRowID "
  Public Shared Function GetByRowID(ByVal strRowID As String) As clsGXMemorizedTransactionDetails

    Dim li As List(Of clsGXMemorizedTransactionDetails)
    Dim rdr As clsDbReader
    Dim obj As clsGXMemorizedTransactionDetails = Nothing
    Dim strKeys As String = String.Empty

    ' Unlike GetByKey, a blank RowID is still sent as a query. The result is Nothing when no row
    ' matches, and the last row read when several do.
    rdr = prvGXMemorizedTransactionDetails.GetDataReader("[RowID] = " + utlData.DbString(strRowID), "")
    Do While rdr.Read
      obj = MapToObject(rdr)
    Loop
    rdr.Close()
    GetByRowID = obj

  End Function
#End Region

#End Region

#Region " DeleteByKey "
  '''<summary>
  ''' Delete a record by its Primary Key.
  ''' </summary>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Private Shared Function DeleteByKey( _
      ByVal strMemorizedTransactionDetailID As String _
    ) As Integer

    Dim strSQL As String

    ' This is private, so outside callers delete through Delete, DeleteWhere or the DeleteBy
    ' functions.
    strSQL = "DELETE FROM [MemorizedTransactionDetails] WHERE "
    strSQL = strSQL + "[MemorizedTransactionDetailID] = " + utlData.DbString(strMemorizedTransactionDetailID)

    DeleteByKey = glbConnections.Connection.Execute(strSQL)

  End Function

#End Region

#Region "Delete"
  '''<summary>
  ''' Delete a MemorizedTransactionDetails record
  ''' </summary>
  ''' <param name="obj">the MemorizedTransactionDetails record to delete.</param>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function Delete(ByRef obj As clsGXMemorizedTransactionDetails) As Integer

    ' Only the key of obj is used, and its other properties are ignored. Deleting a key that is
    ' not in the table returns 0.
    Delete = DeleteByKey(obj.MemorizedTransactionDetailID)

  End Function
#End Region

#Region " DeleteWhere "
  '''<summary>
  ''' Delete all records that match a given condition.
  ''' </summary>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function DeleteWhere(ByVal strWhere As String) As Integer

    Dim obj As clsGXMemorizedTransactionDetails

    ' Matching rows are read first and then deleted one at a time by key, and the per-row counts
    ' are added up. Rows that start to match after the list is read are not deleted. When nothing
    ' matches, the result is 0.
    For Each obj In prvGXMemorizedTransactionDetails.GetList(strWhere, "")
      DeleteWhere = DeleteWhere + prvGXMemorizedTransactionDetails.Delete(obj)
    Next

  End Function
#End Region

#Region " DeleteAll "
  '''<summary>
  ''' Delete all MemorizedTransactionDetails records.
  ''' </summary>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function DeleteAll() As Integer

    ' An empty condition matches every row, so each record is read and then deleted one by one.
    DeleteAll = prvGXMemorizedTransactionDetails.DeleteWhere("")

  End Function
#End Region

#Region " Get Data : MemorizedTransactionID "
  '''<summary>
  ''' Count the MemorizedTransactionDetails object by MemorizedTransactionID.
  ''' </summary>
  ''' <param name="strMemorizedTransactionID">the MemorizedTransactionID.</param>
  ''' <returns>the count.</returns>
  '''<remarks></remarks>
  Public Shared Function CountByMemorizedTransactionID( _
      ByVal strMemorizedTransactionID As String _
    ) As Integer

    ' Uses the same DbStringFK formatting as the insert and update of this column, so the count
    ' compares values written the same way.
    CountByMemorizedTransactionID = glbConnections.Connection.Count("[MemorizedTransactionDetails]", "[MemorizedTransactionID] = " + utlData.DbStringFK(strMemorizedTransactionID))

  End Function

  '''<summary>
  ''' Retrieve a List of MemorizedTransactionDetails objects by MemorizedTransactionID.
  ''' </summary>
  ''' <param name="strMemorizedTransactionID">the MemorizedTransactionID.</param>
  ''' <returns>the List.</returns>
  '''<remarks></remarks>
  Public Shared Function GetListByMemorizedTransactionID( _
      ByVal strMemorizedTransactionID As String _
    ) As List(Of clsGXMemorizedTransactionDetails)

    ' The lines of one memorized transaction come back in SortOrder sequence.
    GetListByMemorizedTransactionID = prvGXMemorizedTransactionDetails.GetList("[MemorizedTransactionID] = " + utlData.DbStringFK(strMemorizedTransactionID), "[SortOrder]")

  End Function

  '''<summary>
  ''' Retrieve a Dictionary of MemorizedTransactionDetails objects by MemorizedTransactionID.
  ''' </summary>
  ''' <param name="strMemorizedTransactionID">the MemorizedTransactionID.</param>
  ''' <returns>the Dictionary.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDictionaryByMemorizedTransactionID( _
      ByVal strMemorizedTransactionID As String _
    ) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

    ' No order is given, since dictionary lookups go by GetListKey and not by position.
    GetDictionaryByMemorizedTransactionID = prvGXMemorizedTransactionDetails.GetDictionary("[MemorizedTransactionID] = " + utlData.DbStringFK(strMemorizedTransactionID), "")

  End Function

  '''<summary>
  ''' Delete MemorizedTransactionDetails objects by MemorizedTransactionID.
  ''' </summary>
  ''' <param name="strMemorizedTransactionID">the MemorizedTransactionID.</param>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function DeleteByMemorizedTransactionID( _
      ByVal strMemorizedTransactionID As String _
    ) As Integer

    ' Removes every line of the given memorized transaction through DeleteWhere, one row at a
    ' time.
    DeleteByMemorizedTransactionID = prvGXMemorizedTransactionDetails.DeleteWhere("[MemorizedTransactionID] = " + utlData.DbStringFK(strMemorizedTransactionID))

  End Function

#End Region

#Region " Get Data : AccountID "
  '''<summary>
  ''' Count the MemorizedTransactionDetails object by AccountID.
  ''' </summary>
  ''' <param name="strAccountID">the AccountID.</param>
  ''' <returns>the count.</returns>
  '''<remarks></remarks>
  Public Shared Function CountByAccountID( _
      ByVal strAccountID As String _
    ) As Integer

    CountByAccountID = glbConnections.Connection.Count("[MemorizedTransactionDetails]", "[AccountID] = " + utlData.DbStringFK(strAccountID))

  End Function

  '''<summary>
  ''' Retrieve a List of MemorizedTransactionDetails objects by AccountID.
  ''' </summary>
  ''' <param name="strAccountID">the AccountID.</param>
  ''' <returns>the List.</returns>
  '''<remarks></remarks>
  Public Shared Function GetListByAccountID( _
      ByVal strAccountID As String _
    ) As List(Of clsGXMemorizedTransactionDetails)

    GetListByAccountID = prvGXMemorizedTransactionDetails.GetList("[AccountID] = " + utlData.DbStringFK(strAccountID), "[SortOrder]")

  End Function

  '''<summary>
  ''' Retrieve a Dictionary of MemorizedTransactionDetails objects by AccountID.
  ''' </summary>
  ''' <param name="strAccountID">the AccountID.</param>
  ''' <returns>the Dictionary.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDictionaryByAccountID( _
      ByVal strAccountID As String _
    ) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

    GetDictionaryByAccountID = prvGXMemorizedTransactionDetails.GetDictionary("[AccountID] = " + utlData.DbStringFK(strAccountID), "")

  End Function

  '''<summary>
  ''' Delete MemorizedTransactionDetails objects by AccountID.
  ''' </summary>
  ''' <param name="strAccountID">the AccountID.</param>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function DeleteByAccountID( _
      ByVal strAccountID As String _
    ) As Integer

    ' Every line posted to the account is deleted, no matter which memorized transaction it
    ' belongs to.
    DeleteByAccountID = prvGXMemorizedTransactionDetails.DeleteWhere("[AccountID] = " + utlData.DbStringFK(strAccountID))

  End Function

#End Region

#Region " Get Data : ContactID "
  '''<summary>
  ''' Count the MemorizedTransactionDetails object by ContactID.
  ''' </summary>
  ''' <param name="strContactID">the ContactID.</param>
  ''' <returns>the count.</returns>
  '''<remarks></remarks>
  Public Shared Function CountByContactID( _
      ByVal strContactID As String _
    ) As Integer

    CountByContactID = glbConnections.Connection.Count("[MemorizedTransactionDetails]", "[ContactID] = " + utlData.DbStringFK(strContactID))

  End Function

  '''<summary>
  ''' Retrieve a List of MemorizedTransactionDetails objects by ContactID.
  ''' </summary>
  ''' <param name="strContactID">the ContactID.</param>
  ''' <returns>the List.</returns>
  '''<remarks></remarks>
  Public Shared Function GetListByContactID( _
      ByVal strContactID As String _
    ) As List(Of clsGXMemorizedTransactionDetails)

    GetListByContactID = prvGXMemorizedTransactionDetails.GetList("[ContactID] = " + utlData.DbStringFK(strContactID), "[SortOrder]")

  End Function

  '''<summary>
  ''' Retrieve a Dictionary of MemorizedTransactionDetails objects by ContactID.
  ''' </summary>
  ''' <param name="strContactID">the ContactID.</param>
  ''' <returns>the Dictionary.</returns>
  '''<remarks></remarks>
  Public Shared Function GetDictionaryByContactID( _
      ByVal strContactID As String _
    ) As Dictionary(Of String, clsGXMemorizedTransactionDetails)

    GetDictionaryByContactID = prvGXMemorizedTransactionDetails.GetDictionary("[ContactID] = " + utlData.DbStringFK(strContactID), "")

  End Function

  '''<summary>
  ''' Delete MemorizedTransactionDetails objects by ContactID.
  ''' </summary>
  ''' <param name="strContactID">the ContactID.</param>
  ''' <returns>the number of rows affected.</returns>
  '''<remarks></remarks>
  Public Shared Function DeleteByContactID( _
      ByVal strContactID As String _
    ) As Integer

    ' Every line naming the contact is deleted, no matter which memorized transaction it belongs
    ' to.
    DeleteByContactID = prvGXMemorizedTransactionDetails.DeleteWhere("[ContactID] = " + utlData.DbStringFK(strContactID))

  End Function

#End Region

End Class
